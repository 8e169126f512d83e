' Salon dağıtımı ekranı, ana pencereden bir kullanıcı gibi: iki oturum, dört salon, oturum başına altı öğrenci.
<TestFixture>
Public Class Frm211Testleri
    <SetUp>
    Public Sub Hazırla()
        ' Each test starts from freshly built databases and an empty message log. Every message
        ' box is answered Yes unless a test says otherwise.
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.Yes)
        ' Four halls hold 20 seats in all. 9-A and 9-B are named like classes and have a building
        ' and a floor. Z1 has only a building and the KIZ type, and Z2 only a floor and the ERKEK
        ' type.
        Ekle(conn, "Salonlar", "salonadı", "9-A", "bina", "A", "kat", "1", "kapasite", "6")
        Ekle(conn, "Salonlar", "salonadı", "9-B", "bina", "A", "kat", "2", "kapasite", "6")
        Ekle(conn, "Salonlar", "salonadı", "Z1", "bina", "B", "tür", "KIZ", "kapasite", "4")
        Ekle(conn, "Salonlar", "salonadı", "Z2", "kat", "3", "tür", "ERKEK", "kapasite", "4")
        ' Elif's AynıSalon flag lets her be seated in her own class's hall when CBoxAynıSalon is
        ' ticked.
        Ekle(conn, "Ögrenciler", "sınıf", "9-B", "okulno", "202", "adısoyadı", "Elif Şahin", "AynıSalon", "True")
        ' Exam-file tables are written through ConnA between BaglanSinav and BaglanKapatSinav, and
        ' student tables through conn.
        BaglanSinav(SınavDosyası)
        ' Each session string splits into code, date, day, time, the course of 9-A and 9-B, and
        ' the course of 10-A.
        For Each oturum In {"1|01.06.2026|Pazartesi|09:00|Matematik|Fizik", "2|02.06.2026|Salı|10:00|Türkçe|Kimya"}
            Dim o = oturum.Split("|"c)
            ' An empty tamam marks the session as not yet distributed.
            Ekle(ConnA, "PRGTarihler", "kod", o(0), "tarih", o(1), "gün", o(2), "saat", o(3), "tamam", "")
            For Each sınıf In {"9-A", "9-B", "10-A"}
                Ekle(ConnA, "SınavProgramı", "kod", o(0), "sınıf", sınıf, "ders", If(sınıf = "10-A", o(5), o(4)))
            Next
            ' Both sessions hold the same six students: two per class, one girl and one boy each.
            For Each ögr In {"9-A|101|Ali Yılmaz|Erkek", "9-A|102|Ayşe Kaya|Kız", "9-B|201|Can Öztürk|Erkek", "9-B|202|Elif Şahin|Kız", "10-A|301|Deniz Çelik|Kız", "10-A|302|Emre Doğan|Erkek"}
                Dim b = ögr.Split("|"c)
                ' The course is the class level joined to the session's course. So in session 1
                ' four students take 9-Matematik and two take 10-Fizik.
                Ekle(conn, "Ögrencidersleri", "ögrsınıf", b(0), "ögrno", b(1), "ögrad", b(2), "ögrcins", b(3), "ögrybdil", "İngilizce",
                     "dersadı", SeviyeAl(b(0)) & "-" & If(b(0) = "10-A", o(5), o(4)), "sınavkodu", o(0))
            Next
        Next
        BaglanKapatSinav()
    End Sub

    ' Opens the screen from the main window, runs iş on it and closes it.
    Private Sub Ekranda(iş As Action(Of Frm211SalonDagitim))
        ' Using disposes the main window after iş has run, even when an assertion fails.
        Using ana As New AnaFrm2
            ana.Show()
            Diyalogda(Of Frm211SalonDagitim)(Sub() Tıkla(ana, "BtnSalonDagitim"), iş)
        End Using
    End Sub

    ' A click on a grid cell: the cell becomes current and the grid raises CellClick.
    Private Sub HücreyeTıkla(grid As DataGridView, sütun As Integer, satır As Integer)
        grid.CurrentCell = grid.Rows(satır).Cells(sütun)
        ' OnCellClick is protected, so reflection raises CellClick. The cell is made current
        ' first, as a real click would do.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(sütun, satır)})
        ' DoEvents lets work queued by the click handlers run before the test reads the screen.
        Application.DoEvents()
    End Sub

    ' Ticks or unticks the row whose column 2 reads ad.
    Private Sub İşaretle(grid As DataGridView, ad As String)
        ' Column 1 holds the tick box. First throws when no row has that name, so a wrong name
        ' fails the test instead of being ignored.
        HücreyeTıkla(grid, 1, grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(2).Value & "" = ad).Index)
    End Sub

    Private Function Sınav(sorgu As String) As List(Of String())
        Dim bağlantı As New ADODB.Connection
        bağlantı.Open("Data Source=" & SınavDosyası)
        ' Each call opens and closes its own connection to the exam file, apart from ConnA.
        Sınav = Satırlar(bağlantı, sorgu)
        bağlantı.Close()
    End Function

    ' The seats of a session as "no:salon/yer", sorted.
    Private Function Yerler(kod As String) As String
        ' Ali on seat 3 of Z2 reads "101:Z2/3". The entries are sorted as strings, so the result
        ' does not depend on the order the rows come back in.
        Return String.Join(" ", Sınav("select ögrno, salonadı, yerno from SınavDagıtım where sınavkodu='" & kod & "'").Select(Function(s) s(0) & ":" & s(1) & "/" & s(2)).OrderBy(Function(s) s))
    End Function

    ' The seats held in the student grid as "salon/yer" by course, sorted.
    Private Function Izgara(f As Frm211SalonDagitim, ders As String) As String
        ' Column 5 is the course, 6 the hall and 7 the seat. Students with no hall are left out,
        ' so an undistributed course gives "".
        Return String.Join(" ", f.ÖgrenciList.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(5).Value & "" = ders AndAlso r.Cells(6).Value & "" <> "").Select(Function(r) r.Cells(6).Value & "/" & r.Cells(7).Value).OrderBy(Function(s) s))
    End Function

    ' Deletes every seat and every "Tamam", as if nothing had been distributed.
    Private Sub Sıfırla()
        ' Used between runs in one test, so the next distribution starts from nothing.
        BaglanSinav(SınavDosyası)
        Çalıştır(ConnA, "delete from SınavDagıtım")
        Çalıştır(ConnA, "update PRGTarihler set tamam=''")
        BaglanKapatSinav()
    End Sub

    Private Sub Yükle(f As Frm211SalonDagitim)
        ' Loading the shown session's students and halls is what enables distribution, as the
        ' loading test checks.
        Tıkla(f, "BtnSalonÖgrenciYükle")
    End Sub

    ' Adds a seat to the exam file: YerEkle("sınavkodu", "1", "ögrno", "101", ...).
    Private Sub YerEkle(ParamArray alanlarDeğerler As String())
        BaglanSinav(SınavDosyası)
        ' The arguments alternate field and value and are passed on to Ekle unchanged.
        Ekle(ConnA, "SınavDagıtım", alanlarDeğerler)
        BaglanKapatSinav()
    End Sub

    <Test>
    Public Sub AçılıştaOturumlarıVeSalonlarıListelerDersSayılarıSeçimleGüncellenir()
        Ekranda(Sub(f)
                    Assert.AreEqual(2, f.TarihList.Rows.Count)
                    ' The screen opens on session 1, and SınavKodu holds the shown session's code.
                    Assert.AreEqual("1", SınavKodu)
                    Assert.IsTrue(f.TarihList.Rows(0).Selected)
                    Assert.AreEqual({"9-A", "9-B", "Z1", "Z2"}, f.SalonList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(2).Value).ToArray())
                    ' Column 3 joins building and floor as "A-1" when both are set, and otherwise
                    ' shows whichever is set. Column 4 holds the type.
                    Assert.AreEqual("A-1|B|3|KIZ", f.SalonList.Rows(0).Cells(3).Value & "|" & f.SalonList.Rows(2).Cells(3).Value & "|" & f.SalonList.Rows(3).Cells(3).Value & "|" & f.SalonList.Rows(2).Cells(4).Value)
                    Dim mat = f.DersList.Rows(0)
                    ' For 9-Matematik, column 3 counts four students, and columns 4 and 5 count
                    ' two of each gender. Column 8 reads 4 before anyone is seated.
                    Assert.AreEqual("9-Matematik 4 2 2 4", String.Join(" ", {2, 3, 4, 5, 8}.Select(Function(i) mat.Cells(i).Value)))
                    ' Every course starts ticked, so TxtCinsiyet0 totals all six students.
                    Assert.AreEqual("6", f.TxtCinsiyet0.Text)
                    İşaretle(f.DersList, "10-Fizik")
                    ' Unticking 10-Fizik leaves one course of four students, two of each gender.
                    Assert.AreEqual("1|4|2|2", f.LBLSeçilenDersSayısı.Text & "|" & f.TxtCinsiyet0.Text & "|" & f.TxtCinsiyet1.Text & "|" & f.TxtCinsiyet2.Text)
                    ' Clicking session 2's row switches the shown session and reloads its courses,
                    ' all ticked again.
                    HücreyeTıkla(f.TarihList, 3, 1)
                    Assert.AreEqual("2", SınavKodu)
                    Assert.AreEqual("9-Türkçe", f.DersList.Rows(0).Cells(2).Value)
                    Assert.AreEqual("2|6", f.LBLSeçilenDersSayısı.Text & "|" & f.TxtCinsiyet0.Text)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    ' Ticking every hall gives 6 + 6 + 4 + 4 = 20 seats, and unticking Z2 leaves
                    ' 16.
                    Assert.AreEqual("4|20", f.LBLSeçilenSalonSayısı.Text & "|" & f.LBLSalonlarıKapasitesi.Text)
                    İşaretle(f.SalonList, "Z2")
                    Assert.AreEqual("3|16", f.LBLSeçilenSalonSayısı.Text & "|" & f.LBLSalonlarıKapasitesi.Text)
                    ' the halls named as the students' classes
                    f.CBox1.Checked = True
                    ' With CBox1 only 9-A and 9-B stay, giving 12 seats, and Z1's row is hidden.
                    Assert.AreEqual("2|12", f.LBLSeçilenSalonSayısı.Text & "|" & f.LBLSalonlarıKapasitesi.Text)
                    Assert.IsFalse(f.SalonList.Rows(2).Visible)
                End Sub)
    End Sub

    <Test>
    Public Sub SalonVeÖğrenciYükleÖğrencileriVeKayıtlıYerleriGösterir()
        ' A seat saved earlier: Ali, in session 1, on seat 3 of Z2.
        YerEkle("sınavkodu", "1", "ögrsınıf", "9-A", "ögrno", "101", "dersadı", "9-Matematik", "salonadı", "Z2", "yerno", "3", "binakat", "3", "ögrcinsiyet", "Erkek")
        Ekranda(Sub(f)
                    ' Before loading, distribution cannot start.
                    Assert.IsFalse(f.BtnDagıtımaBasla.Enabled)
                    Yükle(f)
                    Assert.AreEqual("1", f.LBLGösterilenSınavKodu.Text)
                    Assert.AreEqual(6, f.ÖgrenciList.Rows.Count)
                    Dim ali = f.ÖgrenciList.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(3).Value = "101")
                    ' Ali's row shows his saved hall and seat. The language takes the class level,
                    ' so "İngilizce" becomes "9-İngilizce".
                    Assert.AreEqual("9-A|Ali Yılmaz|9-Matematik|Z2|3|Erkek|9-İngilizce|3", String.Join("|", {2, 4, 5, 6, 7, 8, 9, 10}.Select(Function(i) ali.Cells(i).Value)))
                    ' Z2 is row 3 of the hall list. Its column 6 counts one seated student, and
                    ' column 9 names the course.
                    Assert.AreEqual("1", f.SalonList.Rows(3).Cells(6).Value & "")
                    Assert.AreEqual("9-Matematik", f.SalonList.Rows(3).Cells(9).Value)
                    ' For 9-Matematik, column 8 drops from 4 to 3 once Ali's saved seat is
                    ' counted.
                    Assert.AreEqual("0 1 3", String.Join(" ", {6, 7, 8}.Select(Function(i) f.DersList.Rows(0).Cells(i).Value)))
                    Assert.IsTrue(f.BtnDagıtımaBasla.Enabled)
                End Sub)
    End Sub

    <Test>
    Public Sub DağıtımaBaşlaSeçilenDersleriSalonlaraYatayYerleştirirVeKaydeder()
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    ' No session has been distributed yet, so the click seats all six students and
                    ' saves them.
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' each course takes every fourth seat, hall after hall
                    Assert.AreEqual("9-A/1 9-A/5 9-B/1 9-B/5", Izgara(f, "9-Matematik"))
                    ' The two 10-Fizik students end on the first seat of Z1 and of Z2.
                    Assert.AreEqual("Z1/1 Z2/1", Izgara(f, "10-Fizik"))
                    Assert.AreEqual("Tamam", f.TarihList.Rows(0).Cells(6).Value)
                End Sub)
        ' All six saved seats carry the session's code, date, day and time, with sıra 1, question
        ' group A and girmedi 0.
        Assert.AreEqual(6, Sınav("select * from SınavDagıtım where sınavkodu='1' and sınavtarihi='01.06.2026' and sınavgünü='Pazartesi' and sınavsaati='09:00' and sıra='1' and sorugrup='A' and girmedi='0'").Count)
        ' The session is marked Tamam both in the grid and in PRGTarihler.
        Assert.AreEqual("Tamam", Sınav("select tamam from PRGTarihler where kod='1'")(0)(0))
    End Sub

    <Test>
    Public Sub DikeyDağıtımDersiSalonlaraYayar()
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    ' OptYatayDikey1 switches to vertical order. 9-Matematik takes the first seat
                    ' of each of the four halls, and 10-Fizik goes on from seat 5 of 9-A and 9-B.
                    f.OptYatayDikey1.Checked = True
                    Tıkla(f, "BtnDagıtımaBasla")
                    Assert.AreEqual("9-A/1 9-B/1 Z1/1 Z2/1", Izgara(f, "9-Matematik"))
                    Assert.AreEqual("9-A/5 9-B/5", Izgara(f, "10-Fizik"))
                End Sub)
    End Sub

    ' 9-A now has five seats; seats 2, 3, 4 and 6 were saved when it had more: a full hall takes no one more.
    <TestCase(False), TestCase(True)>
    Public Sub DolanSalonaKapasitesindenFazlaÖğrenciOturmaz(dikey As Boolean)
        Çalıştır(conn, "update Salonlar set kapasite='5' where salonadı='9-A'")
        ' Four students are already saved in 9-A, on seats 2, 3, 4 and 6. The last of these is
        ' beyond the new capacity of 5.
        For Each s In {"201|9-B|9-Matematik|2", "202|9-B|9-Matematik|3", "301|10-A|10-Fizik|4", "302|10-A|10-Fizik|6"}
            Dim b = s.Split("|"c)
            YerEkle("sınavkodu", "1", "ögrno", b(0), "ögrsınıf", b(1), "dersadı", b(2), "salonadı", "9-A", "yerno", b(3))
        Next
        Ekranda(Sub(f)
                    Yükle(f)
                    ' Only 9-A is ticked, so the two students left, 101 and 102, can get only the
                    ' one seat the capacity still allows.
                    İşaretle(f.SalonList, "9-A")
                    f.OptYatayDikey1.Checked = dikey
                    Tıkla(f, "BtnDagıtımaBasla")
                    Dim oturan = f.ÖgrenciList.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.Cells(6).Value & "" = "9-A")
                    ' In either order 9-A ends with five students in the grid and a seated count
                    ' of 5. One newcomer sits, and the other stays without a seat.
                    Assert.AreEqual("5 5", oturan & " " & f.SalonList.Rows(0).Cells(6).Value)
                End Sub)
    End Sub

    <Test>
    Public Sub CinsiyetSeçenekleriKızlarıVeErkekleriAyırır()
        Ekranda(Sub(f)
                    Yükle(f)
                    ' girls to the KIZ hall, boys to the ERKEK hall
                    f.CBoxTümü.Checked = True
                    ' Three girls and three boys each fit into a four-seat hall, so every student
                    ' must sit in the hall of the matching type.
                    f.OptCinsiyet1.Checked = True
                    Tıkla(f, "BtnDagıtımaBasla")
                    For Each r As DataGridViewRow In f.ÖgrenciList.Rows
                        ' Column 8 holds the gender.
                        Assert.AreEqual(If(r.Cells(8).Value = "Kız", "Z1", "Z2"), r.Cells(6).Value)
                    Next
                End Sub)
        ' Clears session 1's seats and Tamam, so the second part starts from nothing.
        Sıfırla()
        For i = 1 To 8
            ' Eight more 9-Matematik students of class 9-C are added, boys on odd numbers and
            ' girls on even. With 10-Fizik unticked below, twelve students compete for Z1's four
            ' seats.
            Ekle(conn, "Ögrencidersleri", "ögrsınıf", "9-C", "ögrno", CStr(900 + i), "ögrad", "Ek " & i, "ögrcins", If(i Mod 2 = 0, "Kız", "Erkek"), "dersadı", "9-Matematik", "sınavkodu", "1")
        Next
        Ekranda(Sub(f)
                    ' side by side sit only girls or only boys: a seat of even number takes the gender of the seat before it
                    Yükle(f)
                    İşaretle(f.DersList, "10-Fizik")
                    İşaretle(f.SalonList, "Z1")
                    f.OptCinsiyet2.Checked = True
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' ToDictionary throws on a repeated seat number, so two students on one seat
                    ' of Z1 also fail the test.
                    Dim cins = f.ÖgrenciList.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(6).Value = "Z1").ToDictionary(Function(r) CInt(r.Cells(7).Value), Function(r) r.Cells(8).Value & "")
                    ' At least one pair must have its second seat filled, or the pair check below
                    ' would prove nothing.
                    Assert.IsTrue(cins.ContainsKey(2) OrElse cins.ContainsKey(4), String.Join(" ", cins.Keys))
                    For Each yer In {1, 3}
                        ' The pairs are seats 1-2 and 3-4. A pair whose even seat is empty is not
                        ' checked.
                        If cins.ContainsKey(yer + 1) Then Assert.AreEqual(cins(yer), cins(yer + 1))
                    Next
                End Sub)
    End Sub

    <Test>
    Public Sub KendiSınıfıSeçiliyseİşaretliÖğrenciÖnceKendiSalonunaOturur()
        For Each kendi In {False, True}
            ' Each run starts with no seats and no Tamam.
            Sıfırla()
            Ekranda(Sub(f)
                        Yükle(f)
                        İşaretle(f.SalonList, "Z1")
                        İşaretle(f.SalonList, "Z2")
                        ' Only Z1 and Z2 are ticked, eight seats for six students.
                        f.CBoxAynıSalon.Checked = kendi
                        Tıkla(f, "BtnDagıtımaBasla")
                        Dim elif = f.ÖgrenciList.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(3).Value = "202")
                        If kendi Then
                            ' With the box ticked, Elif sits on seat 1 of 9-B, her class's hall,
                            ' though that hall was not ticked. She takes 9-B's building and floor,
                            ' "A-2".
                            Assert.AreEqual("9-B 1 A-2", elif.Cells(6).Value & " " & elif.Cells(7).Value & " " & elif.Cells(10).Value)
                        Else
                            StringAssert.StartsWith("Z", elif.Cells(6).Value)
                        End If
                    End Sub)
            ' Six seats are saved in both runs.
            Assert.AreEqual(6, Sınav("select * from SınavDagıtım where sınavkodu='1'").Count)
        Next
    End Sub

    <Test>
    Public Sub DağıtımaBaşlaHatalardaUyarırVeHiçbirŞeyiDeğiştirmez()
        Ekranda(Sub(f)
                    Yükle(f)
                    ' no hall ticked
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' no course ticked
                    f.CBoxTümü.Checked = True
                    ' Select-all ticks every hall, and the two clicks untick both courses, leaving
                    ' none ticked.
                    İşaretle(f.DersList, "9-Matematik")
                    İşaretle(f.DersList, "10-Fizik")
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' more students than seats, asked and refused
                    İşaretle(f.DersList, "9-Matematik")
                    İşaretle(f.DersList, "10-Fizik")
                    f.CBoxTümü.Checked = False
                    İşaretle(f.SalonList, "Z1")
                    ' The question about going on with too few seats is answered No, which must
                    ' seat nobody.
                    MesajlaraYanıt(DialogResult.No)
                    Tıkla(f, "BtnDagıtımaBasla")
                    Assert.AreEqual("", Izgara(f, "9-Matematik") & Izgara(f, "10-Fizik"))
                    ' a finished session
                    f.CBoxTümü.Checked = True
                    ' With every hall the run goes through and marks the session Tamam, so the
                    ' next click is refused.
                    Tıkla(f, "BtnDagıtımaBasla")
                    Dim önceki = Yerler("1")
                    Tıkla(f, "BtnDagıtımaBasla")
                    Assert.AreEqual(önceki, Yerler("1"))
                End Sub)
        ' The four warnings come in this order, and the successful run adds no message of its own.
        Assert.AreEqual(4, Mesajlar.Count, String.Join(vbLf, Mesajlar))
        StringAssert.Contains("Salon seçmediniz", Mesajlar(0))
        StringAssert.Contains("dersi / dersleri seçmediniz", Mesajlar(1))
        StringAssert.Contains("DEVAM EDİLSİN Mİ?", Mesajlar(2))
        StringAssert.Contains("daha önce tamamlanmış", Mesajlar(3))
        ' Only the one successful distribution's six seats were saved.
        Assert.AreEqual(6, Sınav("select * from SınavDagıtım").Count)
    End Sub

    <Test>
    Public Sub KaydetYarımDağıtımıBirKezKaydeder()
        Ekranda(Sub(f)
                    Yükle(f)
                    İşaretle(f.SalonList, "Z1")
                    ' Z1 seats four of the six, and the setup's Yes goes on with the rest left
                    ' unseated.
                    Tıkla(f, "BtnDagıtımaBasla")
                    StringAssert.Contains("2 öğrenci dağıtılamadı", Mesajlar.Last())
                    ' With students left over, distributing saves nothing until Kaydet is clicked.
                    Assert.AreEqual(0, Sınav("select * from SınavDagıtım").Count)
                    Tıkla(f, "BtnKaydet")
                    ' A second Kaydet must not save the same seats again: four rows, not eight.
                    Tıkla(f, "BtnKaydet")
                    Assert.AreEqual(4, Sınav("select * from SınavDagıtım where sınavkodu='1' and salonadı='Z1' and binakat='B'").Count)
                    ' Column 7 of the session row marks the saved partial distribution with "K".
                    Assert.AreEqual("K", f.TarihList.Rows(0).Cells(7).Value)
                End Sub)
        Assert.AreEqual(4, Sınav("select * from SınavDagıtım").Count)
    End Sub

    <Test>
    Public Sub OtomatikDağıtHerOturumuDağıtırİptalSıradakindenÖnceDurdurur()
        Ekranda(Sub(f)
                    Yükle(f)
                    ' CBox1 keeps the class-named halls 9-A and 9-B, twelve seats, enough for each
                    ' session's six students.
                    f.CBox1.Checked = True
                    Tıkla(f, "BtnOtoDagıt")
                End Sub)
        Assert.AreEqual("Tamam Tamam", String.Join(" ", Sınav("select tamam from PRGTarihler order by kod").Select(Function(s) s(0))))
        ' Six seats per session, all in those two halls.
        Assert.AreEqual(12, Sınav("select * from SınavDagıtım where salonadı in ('9-A','9-B')").Count)
        ' Hazırla rebuilds the databases, so the second run starts from scratch.
        Hazırla()
        Dim iptal As New Timer With {.Interval = 20}
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBox1.Checked = True
                    ' Every 20 ms the tick clicks Btniptal whenever the button is enabled,
                    ' cancelling the automatic run once cancelling is possible.
                    AddHandler iptal.Tick, Sub() If f.Btniptal.Enabled Then f.Btniptal.PerformClick()
                    iptal.Start()
                    Tıkla(f, "BtnOtoDagıt")
                    iptal.Stop()
                End Sub)
        iptal.Dispose()
        ' Session 1 finished before the cancel took effect, and session 2 was never distributed:
        ' its tamam is empty and it has no seats.
        Assert.AreEqual("Tamam ", String.Join(" ", Sınav("select tamam from PRGTarihler order by kod").Select(Function(s) s(0))))
        Assert.AreEqual(0, Sınav("select * from SınavDagıtım where sınavkodu='2'").Count)
    End Sub

    <Test>
    Public Sub OtomatikDağıtTümüSeçiliykenHerOturumuBütünSalonlaraOturtur()
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    Tıkla(f, "BtnOtoDagıt")
                End Sub)
        For Each kod In {"1", "2"}
            Dim yerler = Sınav("select ögrno, salonadı, yerno from SınavDagıtım where sınavkodu='" & kod & "'")
            Assert.AreEqual(6, yerler.Select(Function(s) s(0)).Distinct().Count())
            ' With every hall ticked, each session gets the same six seats as a single horizontal
            ' run.
            Assert.AreEqual("9-A/1 9-A/5 9-B/1 9-B/5 Z1/1 Z2/1", String.Join(" ", yerler.Select(Function(s) s(1) & "/" & s(2)).OrderBy(Function(s) s)))
        Next
    End Sub

    <Test>
    Public Sub CinsiyetiBoşÖğrenciDağıtımıKaydetmedenDurdururEkranKapanırProgramSürer()
        ' Ada has an empty gender. With AynıSalon set she also goes through the own-classroom
        ' step.
        Ekle(conn, "Ögrencidersleri", "ögrsınıf", "9-A", "ögrno", "105", "ögrad", "Ada Nur", "ögrcins", "", "dersadı", "9-Matematik", "sınavkodu", "1")
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "105", "adısoyadı", "Ada Nur", "AynıSalon", "True")
        ' by hand through the random search, then Otomatik Dağıt through the own-classroom step
        For Each kendi In {False, True}
            ' Cleared on each run so that Last reads this run's message.
            Mesajlar.Clear()
            Dim kapandı As Boolean = False
            Ekranda(Sub(f)
                        Yükle(f)
                        f.CBoxTümü.Checked = True
                        f.CBoxAynıSalon.Checked = kendi
                        Tıkla(f, If(kendi, "BtnOtoDagıt", "BtnDagıtımaBasla"))
                        ' The screen closes itself on this error, while the main window and the
                        ' test run go on.
                        kapandı = Not f.Visible
                    End Sub)
            Assert.IsTrue(kapandı)
            ' the warning is the last thing shown: nothing of the run goes on after it
            Assert.That(Mesajlar.Last(), Does.Contain("9-A - 105 - Ada Nur").And.Contain("cinsiyeti belli değil"), String.Join(vbLf, Mesajlar))
            ' No seat of session 1 was saved.
            Assert.AreEqual("", Yerler("1"))
        Next
    End Sub

    <Test>
    Public Sub DağıtımSilVeDersSilYerleriSiler()
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' the delete of the ticked courses of the shown session
                    İşaretle(f.DersList, "10-Fizik")
                    Tıkla(f, "BtnDgtDersSil")
                    Assert.AreEqual("10-Fizik Z1/1 10-Fizik Z2/1", String.Join(" ", Sınav("select dersadı, salonadı, yerno from SınavDagıtım order by salonadı").Select(Function(r) r(0) & " " & r(1) & "/" & r(2))))
                    ' Deleting a course's seats clears the session's Tamam.
                    Assert.AreEqual("", Sınav("select tamam from PRGTarihler where kod='1'")(0)(0))
                    ' the delete of the ticked sessions
                    f.CBoxTümü.Checked = True
                    ' Distributes again, so the session is Tamam before the whole-session delete.
                    Tıkla(f, "BtnDagıtımaBasla")
                    Assert.AreEqual("Tamam", Sınav("select tamam from PRGTarihler where kod='1'")(0)(0))
                    ' Column 1 of the session row is its tick box.
                    HücreyeTıkla(f.TarihList, 1, 0)
                    Tıkla(f, "BtnDagıtımSil")
                    ' Both the Tamam mark and the K mark of the row are cleared.
                    Assert.AreEqual("", f.TarihList.Rows(0).Cells(6).Value & f.TarihList.Rows(0).Cells(7).Value)
                End Sub)
        ' Nothing of session 1 is left.
        Assert.AreEqual("", Yerler("1"))
        Assert.AreEqual("", Sınav("select tamam from PRGTarihler where kod='1'")(0)(0))
    End Sub

    <Test>
    Public Sub BaşkaOturumİşaretlemekGösterilenOturumuDeğiştirmez()
        Ekranda(Sub(f)
                    Yükle(f)
                    f.CBoxTümü.Checked = True
                    Tıkla(f, "BtnDagıtımaBasla")
                    ' session 2 ticked while session 1 is shown: saving again and deleting session 2 keep to session 1
                    HücreyeTıkla(f.TarihList, 1, 1)
                    Tıkla(f, "BtnKaydet")
                    ' Saving again adds no row.
                    Assert.AreEqual(6, Sınav("select * from SınavDagıtım").Count)
                    Tıkla(f, "BtnDagıtımSil")
                    ' After the delete the screen still shows session 1 and its courses.
                    Assert.AreEqual("1 9-Matematik", f.LBLGösterilenSınavKodu.Text & " " & f.DersList.Rows(0).Cells(2).Value)
                End Sub)
    End Sub

    <Test>
    Public Sub ÖğrencisiOlmayanDersSilinirkenBaşkaSınavdakiProgramıKalır()
        BaglanSinav(SınavDosyası)
        For Each kod In {"1", "2"}
            ' Both sessions schedule 11-A's Biyoloji, with the level course in seviyeders.
            Ekle(ConnA, "SınavProgramı", "kod", kod, "sınıf", "11-A", "ders", "Biyoloji", "seviyeders", "11-Biyoloji")
        Next
        BaglanKapatSinav()
        ' Only session 2 has a student for it.
        Ekle(conn, "Ögrencidersleri", "ögrsınıf", "11-A", "ögrno", "401", "ögrad", "Fatma Ak", "ögrcins", "Kız", "dersadı", "11-Biyoloji", "sınavkodu", "2")
        ' session 1 is shown on opening: its course without students is deleted when asked
        Ekranda(Sub(f) Assert.AreEqual(2, f.DersList.Rows.Count))
        ' The first message names the course, and the setup's Yes confirms deleting it.
        StringAssert.Contains("11-Biyoloji", Mesajlar(0))
        ' Only session 2's schedule row is left.
        Assert.AreEqual("2", String.Join(" ", Sınav("select kod from SınavProgramı where seviyeders='11-Biyoloji'").Select(Function(s) s(0))))
    End Sub

    <Test>
    Public Sub DağıtılmayanlarPdfListesiniYazarVeAçar()
        Dim pdf = IO.Path.Combine(Klasör, "menZ0Ndemorapor.pdf")
        ' File.Delete does nothing when the file is missing. Removing it first makes the check
        ' read this run's output.
        IO.File.Delete(pdf)
        Ekranda(Sub(f)
                    Yükle(f)
                    İşaretle(f.SalonList, "Z1")
                    ' With only Z1 ticked two students are left without a seat, which enables
                    ' BtnDagitilmayanlar.
                    Tıkla(f, "BtnDagıtımaBasla")
                    Assert.IsTrue(f.BtnDagitilmayanlar.Enabled)
                    Tıkla(f, "BtnDagitilmayanlar")
                End Sub)
        ' pdftotext with -layout keeps each table row on one line, and "-" writes the text to
        ' standard output.
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim metin = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        StringAssert.Contains("DAĞITILMAYAN ÖĞRENCİLER LİSTESİ (01.06.2026 Pazartesi - 09:00)", metin)
        ' Each undistributed student's row contains "Ders Dağıtılmadı.".
        Dim satırlar = metin.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(s) s.Contains("Ders Dağıtılmadı.")).ToList()
        Assert.AreEqual(2, satırlar.Count, metin)
        StringAssert.Contains("10-A", satırlar(0))
        StringAssert.Contains("10-Fizik", satırlar(1))
        ' The list is written only under the name above.
        Assert.IsFalse(IO.File.Exists(IO.Path.Combine(Klasör, "dagitilmayanlar.pdf")))
    End Sub

    <Test>
    Public Sub SabitDağıtımÖğrencileriSeçilenOturumdakiYerlerineOturtur()
        ' Session 1's saved seats for all six students. binakat is "k" joined to the hall name,
        ' such as "kZ1".
        For Each s In {"101|9-A|Z2|1", "102|9-A|Z1|1", "201|9-B|Z2|2", "202|9-B|Z1|2", "301|10-A|9-A|4", "302|10-A|9-B|4"}
            Dim b = s.Split("|"c)
            YerEkle("sınavkodu", "1", "sınavtarihi", "01.06.2026", "ögrno", b(0), "ögrsınıf", b(1), "salonadı", b(2), "yerno", b(3), "binakat", "k" & b(2))
        Next
        ' already seated in session 2, and a seat of session 1 already taken in session 2
        YerEkle("sınavkodu", "2", "ögrno", "101", "ögrsınıf", "9-A", "salonadı", "9-B", "yerno", "4")
        Ekranda(Sub(f)
                    ' Session 2 is shown and loaded before the fixed distribution.
                    HücreyeTıkla(f.TarihList, 3, 1)
                    Yükle(f)
                    Diyalogda(Of Frm211SabitDagitim)(Sub() Tıkla(f, "BtnSabitDagitim"),
                                                       Sub(d)
                                                           Dim liste = Denetim(Of DataGridView)(d, "SınavList")
                                                           ' Only session 1 is offered as a source.
                                                           Assert.AreEqual(1, liste.Rows.Count)
                                                           Assert.AreEqual("1 01.06.2026", liste.Rows(0).Cells(0).Value & " " & liste.Rows(0).Cells(1).Value)
                                                           Tıkla(d, "BtnSabitDagit")
                                                       End Sub)
                End Sub)
        ' 101 keeps the seat it already had in session 2. 302 is left out, because its session 1
        ' seat, 9-B/4, is taken in session 2 by 101. The others take their session 1 seats.
        Assert.AreEqual("101:9-B/4 102:Z1/1 201:Z2/2 202:Z1/2 301:9-A/4", Yerler("2"))
        Dim ayşe = Sınav("select sınavtarihi, sınavgünü, sınavsaati, ögradısoyadı, dersadı, ögrcinsiyet, ögryabancıdil, binakat, sıra, soruyolu1, sorugrup, görevliögretmen, dgtmkodu, atamakayıt, girmedi from SınavDagıtım where sınavkodu='2' and ögrno='102'")(0)
        ' The copied seat takes session 2's date, day, time and course, the student's name, gender
        ' and level-prefixed language, and binakat from session 1.
        Assert.AreEqual("02.06.2026|Salı|10:00|Ayşe Kaya|9-Türkçe|Kız|9-İngilizce|kZ1|1|x|A|xx|00|00|0", String.Join("|", ayşe))
    End Sub

    <Test>
    Public Sub AçıklamalarYardımıGösterirKapatEkranıKapatır()
        Dim kapandı As Boolean = False
        Ekranda(Sub(f)
                    Diyalogda(Of Frm211Aciklamalar)(Sub() Tıkla(f, "Button1"),
                                                      Sub(d)
                                                          Dim metin = Denetim(Of TextBox)(d, "TxtAçıklama").Text
                                                          ' Each distribution option has its own topic in the
                                                          ' help text.
                                                          For Each konu In {"Karma", "KIZ", "kız erkek ayrı", "Yatay", "Dikey", "kendi sınıfına", "OTOMATİK DAĞIT", "SABİT DAĞITIM", "DAĞITILMAYANLAR"}
                                                              StringAssert.Contains(konu, metin)
                                                          Next
                                                      End Sub)
                    ' BtnKapat closes the screen from inside, so it is no longer visible.
                    Tıkla(f, "BtnKapat")
                    kapandı = Not f.Visible
                End Sub)
        Assert.IsTrue(kapandı)
    End Sub
End Class
