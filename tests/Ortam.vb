Imports System.Reflection

' Test helpers: fresh databases made from the schema files, rows put in and read back through the
' program's own ADO stand-in, and answers to the message boxes and dialogs that the screens open.
<SetUpFixture>
Public Class TestKurulumu
    <OneTimeSetUp>
    Public Sub Kur()
        ' the reports take their fonts from the system's fonts folder
        Dim fontlar = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
        IO.Directory.CreateDirectory(fontlar)
        For Each f In {"arial.ttf", "tahoma.ttf"}
            If Not IO.File.Exists(IO.Path.Combine(fontlar, f)) Then Throw New Exception(f & " yok: " & fontlar)
        Next
    End Sub
End Class

Module Ortam
    Public ReadOnly Property Klasör As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public ReadOnly Property SınavDosyası As String
        Get
            Return IO.Path.Combine(Klasör, "SinavDosyasi.db")
        End Get
    End Property

    ' Makes a fresh main database and exam file from the schema files, opens conn on the main one
    ' and writes the exam file's path into KurumBilgileri.
    Sub VeritabanlarınıKur()
        BaglanKapatSinav()
        If conn IsNot Nothing Then conn.Close()
        For Each ad In {"AnaVeritabani", "SinavDosyasi"}
            Dim yol = IO.Path.Combine(Klasör, ad & ".db")
            IO.File.Delete(yol)
            Dim bağlantı As New ADODB.Connection
            bağlantı.Open("Data Source=" & yol)
            For Each komut In IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ad & ".sql")).Split(";"c)
                If komut.Trim() <> "" Then Çalıştır(bağlantı, komut)
            Next
            bağlantı.Close()
        Next
        conn = New ADODB.Connection
        conn.Open("Data Source=" & IO.Path.Combine(Klasör, "AnaVeritabani.db"))
        Ekle(conn, "KurumBilgileri", "okuladı", "Deneme Lisesi", "ili", "Ankara", "ilçe", "Çankaya", "sinavdosyayolu", SınavDosyası)
        KurumBilgileriYükleme()
    End Sub

    Sub Çalıştır(bağlantı As ADODB.Connection, komut As String)
        Dim kayıt As New ADODB.Recordset
        kayıt.Open(komut, bağlantı, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    ' Adds a row: Ekle(conn, "Salonlar", "salonadı", "A1", "kapasite", "20").
    Sub Ekle(bağlantı As ADODB.Connection, tablo As String, ParamArray alanlarDeğerler As String())
        Dim kayıt As New ADODB.Recordset
        kayıt.Open("select * from " & tablo, bağlantı, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        kayıt.AddNew()
        For i = 0 To alanlarDeğerler.Length - 1 Step 2
            kayıt.Fields(alanlarDeğerler(i)).Value = alanlarDeğerler(i + 1)
        Next
        kayıt.Update()
        kayıt.Close()
    End Sub

    ' The rows of a select, each a list of its fields as text.
    Function Satırlar(bağlantı As ADODB.Connection, sorgu As String) As List(Of String())
        Dim sonuç As New List(Of String())
        Dim kayıt As New ADODB.Recordset
        kayıt.Open(sorgu, bağlantı, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do Until kayıt.EOF
            Dim satır As New List(Of String)
            Dim i = 0
            Do
                Try
                    satır.Add(kayıt.Fields(i).Value & "")
                Catch
                    Exit Do
                End Try
                i += 1
            Loop
            sonuç.Add(satır.ToArray())
            kayıt.MoveNext()
        Loop
        kayıt.Close()
        Return sonuç
    End Function

    ' The first field of the first row, as text ("" when there is none).
    Function Değer(bağlantı As ADODB.Connection, sorgu As String) As String
        Dim s = Satırlar(bağlantı, sorgu)
        Return If(s.Count = 0, "", s(0)(0))
    End Function

    ' Every message box's text as it was shown, in order.
    Public Mesajlar As New List(Of String)
    Private Yanıt As DialogResult = DialogResult.OK
    ' a box stays visible a little while after its answer: it is answered once
    Private SonYanıtlanan As Form
    Private WithEvents Yanıtlayıcı As New Timer With {.Interval = 100}

    ' From now on each message box is answered with the button of this result (or its first button).
    Sub MesajlaraYanıt(cevap As DialogResult)
        Yanıt = cevap
        Yanıtlayıcı.Start()
    End Sub

    Private Sub Yanıtlayıcı_Tick(sender As Object, e As EventArgs) Handles Yanıtlayıcı.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible OrElse f Is SonYanıtlanan Then Continue For
            Dim metin = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            Dim düğmeler = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button()).Where(Function(b) b IsNot Nothing).ToList()
            If düğmeler.Count = 0 Then Continue For
            Mesajlar.Add(f.Text & ": " & metin)
            ' Mono's Yes button has DialogResult None and its No button Cancel: the text names the answer
            Dim düğme = If(düğmeler.FirstOrDefault(Function(b) b.Text = Yanıt.ToString()), If(düğmeler.FirstOrDefault(Function(b) b.DialogResult = Yanıt), düğmeler(0)))
            SonYanıtlanan = f
            düğme.PerformClick()
        Next
    End Sub

    ' Runs aç, which opens a modal form; once a form of type T is shown, runs iş on it and closes it.
    Sub Diyalogda(Of T As Form)(aç As Action, iş As Action(Of T))
        Dim hata As Exception = Nothing
        Dim yapıldı = False
        Dim zamanlayıcı As New Timer With {.Interval = 200}
        AddHandler zamanlayıcı.Tick, Sub()
                                         Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                         If f Is Nothing Then Return
                                         ' a Load that calls DoEvents lets the timer tick before it has finished
                                         If New StackTrace().GetFrames().Any(Function(k) k.GetMethod().Name = "OnLoad") Then Return
                                         If Not yapıldı Then
                                             yapıldı = True
                                             zamanlayıcı.Stop()
                                             Try
                                                 iş(f)
                                             Catch ex As Exception
                                                 hata = ex
                                             End Try
                                             zamanlayıcı.Start()
                                         End If
                                         ' a close that comes before the form is shown is lost: it is repeated until the form is gone
                                         If Not f.IsDisposed Then f.Close()
                                     End Sub
        zamanlayıcı.Start()
        aç()
        zamanlayıcı.Dispose()
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
    End Sub

    ' The control of this name on the form (designer fields are Friend; tests find them by name).
    Function Denetim(Of T As Control)(form As Control, ad As String) As T
        Return CType(form.Controls.Find(ad, True).Single(), T)
    End Function

    ' Clicks the named button as a user would.
    Sub Tıkla(form As Control, ad As String)
        Denetim(Of Button)(form, ad).PerformClick()
        Application.DoEvents()
    End Sub
End Module
