' Tests run on an STA thread so WinForms modal loops and message boxes work. Hazırla gives each
' test fresh databases, an empty message log and an OK answer for any box. Genel.Main and
' ShowDialog block until their form closes, so each test inspects and closes the form from a timer
' tick.
<Assembly: Apartment(Threading.ApartmentState.STA)>

' The program's start and the shared message window.
<TestFixture>
Public Class ProgramTestleri
    <SetUp>
    Public Sub Hazırla()
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.OK)
    End Sub

    <Test>
    Public Sub ProgramAnaVeritabanıylaAçılırVeAnaPencereyiGösterir()
        conn.Close()
        Dim görünen As Boolean = False
        Dim okul As String = ""
        Dim zamanlayıcı As New Timer With {.Interval = 200}
        ' The tick waits for a visible main window, reads its school label, then closes it so that
        ' Main can return.
        AddHandler zamanlayıcı.Tick, Sub()
                                         Dim ana = Application.OpenForms.OfType(Of AnaFrm2)().FirstOrDefault()
                                         If ana Is Nothing OrElse Not ana.Visible Then Return
                                         zamanlayıcı.Stop()
                                         görünen = True
                                         okul = Denetim(Of Label)(ana, "LBLokul").Text
                                         ana.Close()
                                     End Sub
        zamanlayıcı.Start()
        Genel.Main()
        zamanlayıcı.Dispose()
        Assert.IsTrue(görünen)
        Assert.AreEqual("Deneme Lisesi", okul)
        ' This must match the exam path that VeritabanlarınıKur wrote into KurumBilgileri.
        Assert.AreEqual(SınavDosyası, SinavDosyaYolu)
    End Sub

    <Test>
    Public Sub OtomatikMesajMetniniGösterirVeKendiniKapatır()
        Dim f As New AutoMessage("Bilgi", "Kaydedildi.", 0, 1)
        Dim metin As String = ""
        Dim kendiKapandı As Boolean = True
        Dim başla = DateTime.Now
        Dim zamanlayıcı As New Timer With {.Interval = 50}
        AddHandler zamanlayıcı.Tick, Sub()
                                         If f.Visible Then metin = Denetim(Of Label)(f, "LBLmesaj").Text
                                         ' After 30 seconds the test closes the form itself and
                                         ' records that it failed to close, so the run cannot
                                         ' hang.
                                         If (DateTime.Now - başla).TotalSeconds > 30 Then kendiKapandı = False : f.Close()
                                     End Sub
        zamanlayıcı.Start()
        f.ShowDialog()
        zamanlayıcı.Dispose()
        Assert.AreEqual("Kaydedildi.", metin)
        Assert.IsTrue(kendiKapandı)
        ' it stays up for a while before it closes itself
        Assert.GreaterOrEqual((DateTime.Now - başla).TotalSeconds, 1)
    End Sub
End Class
