' Frm214NakilGelen opened from the main window: classes, students and their courses, halls and
' seats, the free-seat dialog Frm214BosSalonlar, question booklets and the two printed PDFs.
<TestFixture>
Public Class Frm214Testleri
    ''' <summary>
    ''' Exam-file connection opened in Hazırla and closed in Bitir; Yer, Yerleri and the tests share
    ''' it.
    ''' </summary>
    Private sınav As ADODB.Connection
    ''' <summary>
    ''' Paths to the 3-page booklet, the student photo and the fake viewer's record file.
    ''' </summary>
    Private Kitapçık, Foto, Açılan As String

    ''' <summary>
    ''' Runs once: puts a recording `xdg-open` first on PATH so the tests can read which PDF was
    ''' opened.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Kur()
        ' PdfRaporGöster hands each PDF to xdg-open: this one writes down what it was given.
        Dim dizin = IO.Path.Combine(Klasör, "xdg")
        IO.Directory.CreateDirectory(dizin)
        Açılan = IO.Path.Combine(dizin, "açılan.txt")
        ' Appends its first argument and exits, so each opened file becomes one line in the
        ' record.
        IO.File.WriteAllText(IO.Path.Combine(dizin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Açılan & """" & vbLf)
        ' A file written with WriteAllText is not executable until chmod marks it so.
        Araç("chmod", "+x """ & IO.Path.Combine(dizin, "xdg-open") & """")
        Environment.SetEnvironmentVariable("PATH", dizin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ''' <summary>
    ''' Rebuilds everything per test: a fresh database, no messages, OK as the default answer, and
    ''' no PDFs or booklet folder left from earlier tests.
    ''' </summary>
    <SetUp>
    Public Sub Hazırla()
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.OK)
        IO.File.Delete(Açılan)
        ' Printed reports land in the program folder as PDFs, so old ones are removed before the
        ' next test can mistake them for its own.
        For Each eski In IO.Directory.GetFiles(Klasör, "*.pdf")
            IO.File.Delete(eski)
        Next
        If IO.Directory.Exists(IO.Path.Combine(Klasör, "sorular")) Then IO.Directory.Delete(IO.Path.Combine(Klasör, "sorular"), True)

        Kitapçık = IO.Path.Combine(Klasör, "kitapcik.pdf")
        Dim belge As New iTextSharp.text.Document()
        ' Each page carries "SORU i", which later tests look for in the rebuilt and printed
        ' booklets.
        iTextSharp.text.pdf.PdfWriter.GetInstance(belge, New IO.FileStream(Kitapçık, IO.FileMode.Create))
        belge.Open()
        For i = 1 To 3
            If i > 1 Then belge.NewPage()
            belge.Add(New iTextSharp.text.Paragraph("SORU " & i))
        Next
        belge.Close()
        Foto = IO.Path.Combine(Klasör, "foto.jpg")
        ' A 30×40 picture stored as student 103's photo; the photo test checks these dimensions.
        Using resim As New Bitmap(30, 40)
            resim.Save(Foto, Imaging.ImageFormat.Jpeg)
        End Using

        ' 101 has a foreign language, 103 has a photo, 102 has neither, and 201 is the only 10-B
        ' student.
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "101", "adısoyadı", "Ali Yılmaz", "cinsiyeti", "Erkek", "yabancıdili", "İNGİLİZCE")
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "103", "adısoyadı", "Can Demir", "cinsiyeti", "Erkek", "resimyolu", Foto)
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "102", "adısoyadı", "Ayşe Kaya", "cinsiyeti", "Kız")
        Ekle(conn, "Ögrenciler", "sınıf", "10-B", "okulno", "201", "adısoyadı", "Zeynep Şahin", "cinsiyeti", "Kız")
        For Each ders In {"Fizik", "Kimya"}
            Ekle(conn, "sınıfdersleri", "sınıfadı", "9-A", "dersadı", ders)
        Next
        Ekle(conn, "sınıfdersleri", "sınıfadı", "10-B", "dersadı", "Tarih")
        ' A1 holds 2 seats and B2 holds 5, so the seat lists and the free-seat search are bounded
        ' by these capacities.
        Ekle(conn, "Salonlar", "salonadı", "A1", "bina", "Ana Bina", "kat", "1", "tür", "Derslik", "kapasite", "2")
        Ekle(conn, "Salonlar", "salonadı", "B2", "bina", "Ek Bina", "kat", "2", "tür", "Laboratuvar", "kapasite", "5")
        ' Only 101 and 102 take courses, so 103 starts with none.
        For Each no In {"101", "102"}
            ÖgrenciDersi(no, "Fizik")
            ÖgrenciDersi(no, "Kimya")
        Next

        sınav = New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        ' One programme row per exam code and class, each with its current student count.
        Ekle(sınav, "SınavProgramı", "kod", "F1", "tarih", "12.01.2027", "gün", "Salı", "saat", "09:00", "sınıf", "9-A", "ders", "Fizik", "seviyeders", "9-Fizik", "ögrsay", "2")
        Ekle(sınav, "SınavProgramı", "kod", "K1", "tarih", "13.01.2027", "gün", "Çarşamba", "saat", "10:00", "sınıf", "9-A", "ders", "Kimya", "seviyeders", "9-Kimya", "ögrsay", "2")
        Ekle(sınav, "SınavProgramı", "kod", "T1", "tarih", "14.01.2027", "gün", "Perşembe", "saat", "11:00", "sınıf", "10-B", "ders", "Tarih", "seviyeders", "10-Tarih", "ögrsay", "1")
        ' Seats in the setup: 101 sits in A1/1 for both exams, with a booklet in group A for Fizik
        ' and the path "x" with no group for Kimya; 102 sits in A1/2 for Fizik and in B2/1 for
        ' Kimya, with group B for both.
        Yer("101", "Ali Yılmaz", "Fizik", "A1", "1", Kitapçık, "A")
        Yer("101", "Ali Yılmaz", "Kimya", "A1", "1", "x", "")
        Yer("102", "Ayşe Kaya", "Fizik", "A1", "2", Kitapçık, "B")
        Yer("102", "Ayşe Kaya", "Kimya", "B2", "1", Kitapçık, "B")
    End Sub

    <TearDown>
    Public Sub Bitir()
        ' Closes the per-test connection opened in Hazırla.
        sınav.Close()
    End Sub

    ''' <summary>
    ''' Gives a 9-A student a level course with its exam code, time and slot; every number besides
    ''' 101 and 102 is given the third student's name.
    ''' </summary>
    Private Sub ÖgrenciDersi(no As String, ders As String)
        Dim ad = If(no = "101", "Ali Yılmaz", If(no = "102", "Ayşe Kaya", "Can Demir"))
        ' Any course other than Fizik gets the K1 exam data.
        Dim s = If(ders = "Fizik", {"F1", "12.01.2027", "Salı", "09:00"}, {"K1", "13.01.2027", "Çarşamba", "10:00"})
        Ekle(conn, "Ögrencidersleri", "ögrsınıf", "9-A", "ögrno", no, "ögrad", ad, "ögrcins", "Erkek", "dersadı", "9-" & ders,
             "sınavkodu", s(0), "sınavtarihi", s(1), "sınavgünü", s(2), "sınavsaati", s(3))
    End Sub

    ' A seat in SınavDagıtım; soruyolu1 stays NULL when soru is Nothing.
    Private Sub Yer(no As String, ad As String, ders As String, salon As String, yerNo As String, Optional soru As String = Nothing, Optional grup As String = "")
        Dim s = If(ders = "Fizik", {"F1", "12.01.2027", "Salı", "09:00"}, {"K1", "13.01.2027", "Çarşamba", "10:00"})
        ' The class is always 9-A, and the building-floor text follows the hall; gender and
        ' language are not set here, which is why they come back empty in Yerleri.
        Ekle(sınav, "SınavDagıtım", "sınavkodu", s(0), "sınavtarihi", s(1), "sınavgünü", s(2), "sınavsaati", s(3), "ögrsınıf", "9-A", "ögrno", no,
             "ögradısoyadı", ad, "dersadı", "9-" & ders, "salonadı", salon, "binakat", If(salon = "A1", "Ana Bina-1", "Ek Bina-2"),
             "yerno", yerNo, "soruyolu1", soru, "sorugrup", grup)
    End Sub

    ' Starts the main window, opens the screen with its button, runs iş on it and closes it.
    Private Sub Aç(iş As Action(Of Frm214NakilGelen))
        ' Opens the screen the same way a user does, through the main window's button.
        Dim ana As New AnaFrm2
        ana.Show()
        Try
            Diyalogda(Of Frm214NakilGelen)(Sub() Tıkla(ana, "BtnNakilGelen"), iş)
        Finally
            ' Closes the main window even if an assertion inside iş fails.
            ana.Close()
        End Try
    End Sub

    ' A click on a row of a grid, as the grid raises it.
    Private Sub HücreTıkla(grid As DataGridView, satır As Integer)
        ' Always clicks column 1, since the handlers use only the row.
        grid.CurrentCell = grid.Rows(satır).Cells(1)
        ' Setting CurrentCell does not raise CellClick, so the protected OnCellClick is invoked
        ' through reflection.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, satır)})
        Application.DoEvents()
    End Sub

    ' Each row's cells from ilk to son, joined with "|".
    Private Function Hücreler(grid As DataGridView, ilk As Integer, son As Integer) As List(Of String)
        ' Range(ilk, son - ilk + 1) covers ilk to son inclusive, so 1 and 6 give six cells; empty
        ' cells become "".
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", Enumerable.Range(ilk, son - ilk + 1).Select(Function(i) r.Cells(i).Value & ""))).ToList()
    End Function

    Private Function Yerleri(no As String) As List(Of String)
        ' Ordered by course and then hall, so each student's seat rows come back in a stable order
        ' for comparison.
        Return Satırlar(sınav, "select dersadı, salonadı, binakat, yerno, ögrsınıf, ögradısoyadı, ögrcinsiyet, ögryabancıdil, sınavkodu from SınavDagıtım where ögrno='" & no & "' order by dersadı, salonadı").Select(Function(r) String.Join("|", r)).ToList()
    End Function

    ' Answers the open-file dialog with this file, as a user types it and clicks Open.
    Private Sub DosyaSeç(f As Frm214NakilGelen, yol As String)
        ' The dialog is modal, so a timer ticking inside its message loop has to answer it while
        ' Tıkla waits.
        Dim zamanlayıcı As New Timer With {.Interval = 200}
        AddHandler zamanlayıcı.Tick, Sub()
                                         Dim pencere = CType(GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.PdfAc), Form)
                                         ' Until the dialog's private form is showing, the tick
                                         ' does nothing and waits for the next one.
                                         If pencere Is Nothing OrElse Not pencere.Visible Then Return
                                         ' Stopped before typing, so the path is entered only
                                         ' once.
                                         zamanlayıcı.Stop()
                                         CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.PdfAc), ComboBox).Text = yol
                                         CType(GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.PdfAc), Button).PerformClick()
                                     End Sub
        zamanlayıcı.Start()
        Tıkla(f, "BtnSoruAc")
        zamanlayıcı.Dispose()
    End Sub

    ' What xdg-open was given (it runs apart from the program, so it is waited for).
    Private Function AçılanPdf() As String
        Dim başla = DateTime.Now
        ' Waits only until the record exists, up to 5 seconds, so a second line written later may
        ' not be read yet.
        Do Until IO.File.Exists(Açılan) OrElse (DateTime.Now - başla).TotalSeconds > 5
            Threading.Thread.Sleep(100)
        Loop
        ' The whole record is returned, trimmed, so two opened files come back joined by a line
        ' break; the result is "" when nothing was opened.
        Return If(IO.File.Exists(Açılan), IO.File.ReadAllText(Açılan).Trim(), "")
    End Function

    Private Shared Function Araç(ad As String, argümanlar As String) As String
        ' Output is read fully before waiting, so the tool cannot block on a full pipe, and Using
        ' releases the process afterwards.
        Using p = Process.Start(New ProcessStartInfo(ad, argümanlar) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim çıktı = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return çıktı
        End Using
    End Function

    ''' <summary>
    ''' Values are captured inside the screen and checked after it closes, so every assertion runs
    ''' with the windows gone.
    ''' </summary>
    <Test>
    Public Sub AçılıncaSınıflarVeSalonlarGelirİlkSınıfınDersleriVeÖgrencileriSayılarıylaGörünür()
        Dim sınıflar As List(Of String) = Nothing, salonlar As List(Of String) = Nothing, dersler As List(Of String) = Nothing
        Dim ögrenciler As List(Of String) = Nothing, renkler As List(Of Color) = Nothing, dersSayısı As String = ""
        Dim başkaDersler As List(Of String) = Nothing, başkaÖgrenciler As List(Of String) = Nothing, solGenişlik As Integer
        Aç(Sub(f)
               sınıflar = f.ComboSınıf.Items.Cast(Of String)().ToList()
               salonlar = f.TxtSalonAdı.Items.Cast(Of String)().ToList()
               dersSayısı = f.LBLderssayisi.Text
               ' The first class is selected on opening; columns 1 to 6 of its course rows include
               ' the tick and the exam code, time and slot.
               dersler = Hücreler(f.TLdersler, 1, 6)
               ögrenciler = Hücreler(f.TLögrenciler, 0, 8)
               renkler = f.TLögrenciler.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.BackColor).ToList()
               ' Switching to 10-B reloads both grids for that class alone.
               f.ComboSınıf.SelectedIndex = 1
               başkaDersler = Hücreler(f.TLdersler, 2, 6)
               başkaÖgrenciler = Hücreler(f.TLögrenciler, 1, 2)
               ' Widening the form to 1050 checks that the left panel stays 300 wide.
               f.Width = 1050
               solGenişlik = f.GroupBox1.Width
           End Sub)
        CollectionAssert.AreEqual({"9-A", "10-B"}, sınıflar)
        CollectionAssert.AreEqual({"A1", "B2"}, salonlar)
        Assert.AreEqual("2", dersSayısı)
        CollectionAssert.AreEqual({"True|Fizik|F1|12.01.2027|Salı|09:00", "True|Kimya|K1|13.01.2027|Çarşamba|10:00"}, dersler)
        ' 103 has no courses, so its course count is 0 and the columns after it are empty.
        CollectionAssert.AreEqual({"1|101|Ali Yılmaz|Erkek|İNGİLİZCE||2|2|1", "2|102|Ayşe Kaya|Kız|||2|2|2", "3|103|Can Demir|Erkek||" & Foto & "|0||"}, ögrenciler)
        ' Each of the three rows gets its own background colour.
        CollectionAssert.AreEqual({Color.FromArgb(100, 230, 30), Color.FromArgb(30, 200, 210), Color.FromArgb(240, 111, 111)}, renkler)
        CollectionAssert.AreEqual({"Tarih|T1|14.01.2027|Perşembe|11:00"}, başkaDersler)
        CollectionAssert.AreEqual({"201|Zeynep Şahin"}, başkaÖgrenciler)
        Assert.AreEqual(300, solGenişlik)
    End Sub

    ''' <summary>
    ''' Clicking a student fills the details and photo, and for a student with no courses it shows a
    ''' warning and disables the tabs.
    ''' </summary>
    <Test>
    Public Sub ÖgrenciTıklanıncaBilgileriFotoğrafıVeDersleriSalonYerSoruVeGrupİleGörünür()
        Dim canBilgi As String = "", canFoto As Boolean, canUyarı As Boolean, canDersSayısı As Integer
        Dim aliBilgi As String = "", aliFoto As Boolean, aliDersleri As List(Of String) = Nothing, seçiliDers As String = ""
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               canBilgi = String.Join("|", f.TxtSınıf.Text, f.TxtOkulno.Text, f.TxtAdSoyad.Text, f.TxtCinsiyet.Text)
               canFoto = f.ögrimage.Image IsNot Nothing
               canUyarı = f.LBLuyari.Visible AndAlso Not f.TabControl1.Enabled
               canDersSayısı = f.TLatananDersler.Rows.Count
               HücreTıkla(f.TLögrenciler, 0)
               aliBilgi = String.Join("|", f.TxtSınıf.Text, f.TxtOkulno.Text, f.TxtAdSoyad.Text, f.TxtCinsiyet.Text)
               aliFoto = f.ögrimage.Image IsNot Nothing
               ' Columns 0 to 9 are index, course, exam code, time data, hall with building-floor,
               ' seat, booklet path and group.
               aliDersleri = Hücreler(f.TLatananDersler, 0, 9)
               seçiliDers = String.Join("|", f.TxtDersAdı.Text, f.TxtSalonAdı.Text, f.TxtYerNo.Text, f.LBLbina.Text, f.ComboGrup.Text, f.LBLsayfaSayisi.Text)
           End Sub)
        Assert.AreEqual("9-A|103|Can Demir|Erkek", canBilgi)
        Assert.IsTrue(canFoto)
        Assert.IsTrue(canUyarı)
        Assert.AreEqual(0, canDersSayısı)
        Assert.AreEqual("9-A|101|Ali Yılmaz|Erkek", aliBilgi)
        Assert.IsFalse(aliFoto)
        CollectionAssert.AreEqual({"1|9-Fizik|F1|12.01.2027|Salı|09:00|A1-Ana Bina-1|1|" & Kitapçık & "|A", "2|9-Kimya|K1|13.01.2027|Çarşamba|10:00|A1-Ana Bina-1|1||"}, aliDersleri)
        ' The first course is selected automatically, and the booklet's 3 pages are shown as its
        ' page count.
        Assert.AreEqual("9-Fizik|A1|1|Ana Bina-1|A|3", seçiliDers)
    End Sub

    ''' <summary>
    ''' The class changes while the clicked student's seats are still loading, and the screen must
    ''' show the new class without failing.
    ''' </summary>
    <Test>
    Public Sub ÖgrencininSalonlarıDolarkenSınıfDeğişinceÇökmezYeniSınıfGörünür()
        Dim ekrandaki As String = ""
        Aç(Sub(f)
               ' the user picks another class as soon as the screen takes a click or key
               Dim zamanlayıcı As New Timer With {.Interval = 1}
               AddHandler zamanlayıcı.Tick, Sub()
                                                zamanlayıcı.Stop()
                                                f.ComboSınıf.SelectedIndex = 1
                                            End Sub
               zamanlayıcı.Start()
               ' The 50 ms sleep makes the 1 ms timer due, so it fires during the click's own
               ' message processing.
               Threading.Thread.Sleep(50)
               HücreTıkla(f.TLögrenciler, 1)
               ekrandaki = String.Join("|", f.TxtSınıf.Text, f.TxtAdSoyad.Text, f.TLatananDersler.Rows.Count)
           End Sub)
        ' 10-B's only student is shown, and no course rows remain from the earlier class.
        Assert.AreEqual("10-B|Zeynep Şahin|0", ekrandaki)
    End Sub

    ''' <summary>
    ''' No leaves the student without courses; Yes gives the class's courses once, even when clicked
    ''' twice, and updates only this class's programme counts.
    ''' </summary>
    <Test>
    Public Sub DersAtaHayırdaDokunmazEvetteSınıfınDersleriniVerirVeYalnızBuSınıfınSayısınıBirKezArtırır()
        ' 9-B takes the same level course in its own row
        Ekle(sınav, "SınavProgramı", "kod", "F1", "sınıf", "9-B", "seviyeders", "9-Fizik", "ögrsay", "4")
        ' a programme row with no count yet starts from none
        Çalıştır(sınav, "update SınavProgramı set ögrsay=null where kod='K1'")
        Dim hayırdanSonra As Integer, dersler As List(Of String) = Nothing, sayı As String = ""
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               MesajlaraYanıt(DialogResult.No)
               Tıkla(f, "BtnDersAta")
               ' Counted before Yes is set up, so a nonzero count would come only from the No
               ' answer.
               hayırdanSonra = Satırlar(conn, "select * from Ögrencidersleri where ögrno='103'").Count
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnDersAta")
               ' The second Yes click must not add duplicate courses or raise the counts again.
               Tıkla(f, "BtnDersAta")
               dersler = Hücreler(f.TLatananDersler, 1, 5)
               sayı = f.TLögrenciler.Rows(2).Cells(6).Value & ""
           End Sub)
        Assert.AreEqual(0, hayırdanSonra)
        StringAssert.StartsWith("ONAY: Sınıfa atanan dersler öğrenciye kaydedilecek.", Mesajlar(0))
        CollectionAssert.AreEqual({"9-Fizik|F1|12.01.2027|Salı|09:00|9-A|Can Demir|Erkek", "9-Kimya|K1|13.01.2027|Çarşamba|10:00|9-A|Can Demir|Erkek"},
                                  Satırlar(conn, "select dersadı, sınavkodu, sınavtarihi, sınavgünü, sınavsaati, ögrsınıf, ögrad, ögrcins from Ögrencidersleri where ögrno='103' order by dersadı").Select(Function(r) String.Join("|", r)))
        ' F1 for 9-A goes from 2 to 3 and 9-B's F1 stays at 4; K1 for 9-A goes from no count to 1.
        CollectionAssert.AreEqual({"F1|9-A|3", "F1|9-B|4", "K1|9-A|1", "T1|10-B|1"}, Satırlar(sınav, "select kod, sınıf, ögrsay from SınavProgramı order by kod, sınıf").Select(Function(r) String.Join("|", r)))
        CollectionAssert.AreEqual({"9-Fizik|F1|12.01.2027|Salı|09:00", "9-Kimya|K1|13.01.2027|Çarşamba|10:00"}, dersler)
        ' Column 6 of student 103's row now shows its 2 courses.
        Assert.AreEqual("2", sayı)
    End Sub

    ''' <summary>
    ''' With nothing clicked, the shown course is the first student's 9-Fizik, and Yes removes it
    ''' from the student, from the seating and from the count.
    ''' </summary>
    <Test>
    Public Sub DersSilEvetteGösterilenDersiÖgrencidenSalonundanVeSayıdanSiler()
        Dim dersler As List(Of String) = Nothing
        Aç(Sub(f)
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnDersSil")
               dersler = Hücreler(f.TLatananDersler, 1, 1)
           End Sub)
        StringAssert.StartsWith("UYARI: Aşağıdaki ders öğrenciden silinecek.", Mesajlar(0))
        StringAssert.Contains("Dersi: 9-Fizik", Mesajlar(0))
        CollectionAssert.AreEqual({"9-Kimya"}, Satırlar(conn, "select dersadı from Ögrencidersleri where ögrno='101'").Select(Function(r) r(0)))
        ' Only the Kimya seat row remains; gender and language are empty because Yer did not set
        ' them.
        CollectionAssert.AreEqual({"9-Kimya|A1|Ana Bina-1|1|9-A|Ali Yılmaz|||K1"}, Yerleri("101"))
        ' F1's count drops from 2 to 1.
        Assert.AreEqual("1", Değer(sınav, "select ögrsay from SınavProgramı where kod='F1'"))
        CollectionAssert.AreEqual({"9-Kimya"}, dersler)
    End Sub

    ''' <summary>
    ''' Works on 102's Kimya row: A1 offers seats 1 to 2, seat 1 at K1 belongs to 101, so No
    ''' cancels; seat 2 is then saved and Salon Sil clears it.
    ''' </summary>
    <Test>
    Public Sub SalonSeçilinceYerlerDolarKaydetDoluYeriSorarBoşYereOturturSalonSilBoşaltır()
        Dim yerler As List(Of Object) = Nothing, hayırdanSonra As List(Of String) = Nothing, kayıttanSonra As List(Of String) = Nothing
        Dim hücre As String = "", silindikten As String = ""
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 1)
               HücreTıkla(f.TLatananDersler, 1)
               f.TxtSalonAdı.SelectedIndex = 0
               ' A1's capacity of 2 fills the seat list with 1 and 2.
               yerler = f.TxtYerNo.Items.Cast(Of Object)().ToList()
               f.TxtYerNo.SelectedIndex = 0
               MesajlaraYanıt(DialogResult.No)
               ' Mesajlar(0) is the occupied-seat question and Mesajlar(1) is the cancel notice.
               Tıkla(f, "BtnSalonKaydet")
               hayırdanSonra = Yerleri("102")
               ' Seat 2 at K1 is free, so the save goes through without asking.
               f.TxtYerNo.SelectedIndex = 1
               Tıkla(f, "BtnSalonKaydet")
               kayıttanSonra = Yerleri("102")
               ' Columns 6 and 7 show hall with building-floor and the seat.
               hücre = f.TLatananDersler.Rows(1).Cells(6).Value & "|" & f.TLatananDersler.Rows(1).Cells(7).Value
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnSalonSil")
               silindikten = f.TLatananDersler.Rows(1).Cells(6).Value & "|" & f.TLatananDersler.Rows(1).Cells(7).Value
           End Sub)
        CollectionAssert.AreEqual({1, 2}, yerler)
        StringAssert.StartsWith("UYARI: Bu tarih ve saatte, seçilen salonda ve yerde başka öğrenci var.", Mesajlar(0))
        StringAssert.Contains("Salondaki Öğrenci: " & vbTab & "9-A - 101 - Ali Yılmaz", Mesajlar(0))
        StringAssert.StartsWith("UYARI: İŞLEM İPTAL EDİLDİ", Mesajlar(1))
        CollectionAssert.AreEqual({"9-Fizik|A1|Ana Bina-1|2|9-A|Ayşe Kaya|||F1", "9-Kimya|B2|Ek Bina-2|1|9-A|Ayşe Kaya|||K1"}, hayırdanSonra)
        ' The save also fills the seat row's gender and language from the student data.
        CollectionAssert.AreEqual({"9-Fizik|A1|Ana Bina-1|2|9-A|Ayşe Kaya|||F1", "9-Kimya|A1|Ana Bina-1|2|9-A|Ayşe Kaya|Kız|9-İNGİLİZCE|K1"}, kayıttanSonra)
        Assert.AreEqual("A1-Ana Bina-1|2", hücre)
        StringAssert.StartsWith("UYARI: 9-Kimya dersinin salon ve yer dağıtımı silinecek.", Mesajlar(2))
        ' Salon Sil removes the Kimya seat row entirely and does not just blank its hall.
        CollectionAssert.AreEqual({"9-Fizik|A1|Ana Bina-1|2|9-A|Ayşe Kaya|||F1"}, Yerleri("102"))
        Assert.AreEqual("|", silindikten)
    End Sub

    ''' <summary>
    ''' Answering Yes on an occupied seat gives 102 the seat: the K1 row at A1/1 is rewritten for
    ''' 102, and 102's old B2/1 row disappears.
    ''' </summary>
    <Test>
    Public Sub DoluYerdeEvetÖncekiÖgrencininKaydınıBuÖgrenciyleDeğiştirirVeEskiYeriniSiler()
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 1)
               HücreTıkla(f.TLatananDersler, 1)
               f.TxtSalonAdı.SelectedIndex = 0
               f.TxtYerNo.SelectedIndex = 0
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnSalonKaydet")
           End Sub)
        StringAssert.StartsWith("BİLGİ: Değiştirildi.", Mesajlar(1))
        ' 101 keeps only its Fizik seat after losing the Kimya one.
        CollectionAssert.AreEqual({"9-Fizik|A1|Ana Bina-1|1|9-A|Ali Yılmaz|||F1"}, Yerleri("101"))
        CollectionAssert.AreEqual({"102|Ayşe Kaya|Kız|9-İNGİLİZCE|9-Kimya"}, Satırlar(sınav, "select ögrno, ögradısoyadı, ögrcinsiyet, ögryabancıdil, dersadı from SınavDagıtım where sınavkodu='K1' and salonadı='A1' and yerno='1'").Select(Function(r) String.Join("|", r)))
        CollectionAssert.AreEqual({"9-Fizik|A1|Ana Bina-1|2|9-A|Ayşe Kaya|||F1", "9-Kimya|A1|Ana Bina-1|1|9-A|Ayşe Kaya|Kız|9-İNGİLİZCE|K1"}, Yerleri("102"))
    End Sub

    ''' <summary>
    ''' 103 takes both courses but has no seats; the free-seat dialog proposes the first free seat
    ''' for each course, and its Kaydet stores them.
    ''' </summary>
    <Test>
    Public Sub OtomatikSalonBelirleHerSalonsuzDersİçinİlkBoşYeriBulurVeKaydeder()
        ÖgrenciDersi("103", "Fizik")
        ÖgrenciDersi("103", "Kimya")
        Dim liste As List(Of String) = Nothing, başlık As String = "", ekrandaki As List(Of String) = Nothing, sayı As String = ""
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               ' The dialog opens from a click on the screen and is read and saved from inside,
               ' before control returns.
               Diyalogda(Of Frm214BosSalonlar)(Sub() Tıkla(f, "BtnOtoSalonBelirle"),
                                               Sub(d)
                                                   başlık = d.LBLögrenci.Text
                                                   liste = Hücreler(d.TLbosYerler, 0, 7)
                                                   Tıkla(d, "BtnKaydet")
                                               End Sub)
               ekrandaki = Hücreler(f.TLatananDersler, 6, 7)
               sayı = f.TLögrenciler.Rows(2).Cells(7).Value & ""
           End Sub)
        Assert.AreEqual("9-A - 103 - Can Demir", başlık)
        ' A1 is full at F1 (B2's seat 1 is Ayşe's at K1); at K1 Ali holds A1's seat 1 (seat 2 is Ayşe's at F1).
        CollectionAssert.AreEqual({"9-Fizik|F1|12.01.2027|Salı|09:00|B2|Ek Bina-2|1", "9-Kimya|K1|13.01.2027|Çarşamba|10:00|A1|Ana Bina-1|2"}, liste)
        CollectionAssert.AreEqual({"9-Fizik|B2|Ek Bina-2|1|9-A|Can Demir|Erkek|9-İNGİLİZCE|F1", "9-Kimya|A1|Ana Bina-1|2|9-A|Can Demir|Erkek|9-İNGİLİZCE|K1"}, Yerleri("103"))
        CollectionAssert.AreEqual({"B2-Ek Bina-2|1", "A1-Ana Bina-1|2"}, ekrandaki)
        ' Column 7 of 103's row now shows its 2 seats.
        Assert.AreEqual("2", sayı)
    End Sub

    ''' <summary>
    ''' 103 is already seated for Fizik, so only Kimya is searched, and every seat at K1 is taken:
    ''' A1's 1 and 2, and B2's 1 to 5.
    ''' </summary>
    <Test>
    Public Sub BoşSalonlarYeriOlanDersiAtlarYerKalmayanıListeleyipKaydetmez()
        ÖgrenciDersi("103", "Fizik")
        ÖgrenciDersi("103", "Kimya")
        Yer("103", "Can Demir", "Fizik", "B2", "3")
        Yer("104", "Efe Ak", "Kimya", "A1", "2")
        ' Numbers "120" to "150" fill B2 seats 2 to 5 at K1.
        For n = 2 To 5
            Yer("1" & n & "0", "Öğrenci " & n, "Kimya", "B2", n.ToString())
        Next
        Dim liste As List(Of String) = Nothing
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               Diyalogda(Of Frm214BosSalonlar)(Sub() Tıkla(f, "BtnOtoSalonBelirle"),
                                               Sub(d)
                                                   liste = Hücreler(d.TLbosYerler, 0, 7)
                                                   Tıkla(d, "BtnKaydet")
                                               End Sub)
           End Sub)
        ' The course with no free seat is listed with an empty hall, building-floor and seat, and
        ' nothing is saved for it.
        CollectionAssert.AreEqual({"9-Kimya|K1|13.01.2027|Çarşamba|10:00|||"}, liste)
        CollectionAssert.AreEqual({"9-Fizik|B2|Ek Bina-2|3|9-A|Can Demir|||F1"}, Yerleri("103"))
    End Sub

    <Test>
    Public Sub SoruAçSayfaSayısınıGösterirSoruKaydetKitapçığıYenidenYazarSoruSilTemizler()
        Dim sayfa As String = "", kayıt As List(Of String) = Nothing, hücre As String = "", silindikten As List(Of String) = Nothing
        Dim yeniSayfa As String = "", yazdırılır As Boolean
        Dim yeni = IO.Path.Combine(Klasör, "sorular", "101-Ali Yılmaz-9-Kimya0.pdf")
        Aç(Sub(f)
               HücreTıkla(f.TLatananDersler, 1)
               f.TabControl1.SelectedIndex = 1
               DosyaSeç(f, Kitapçık)
               sayfa = f.LBLsayfaSayisi.Text
               ' Group index 1 is B.
               f.ComboGrup.SelectedIndex = 1
               Tıkla(f, "BtnSoruKaydet")
               kayıt = Satırlar(sınav, "select soruyolu1, sorugrup, sayfasay from SınavDagıtım where ögrno='101' and dersadı='9-Kimya'")(0).ToList()
               hücre = f.TLatananDersler.Rows(1).Cells(8).Value & "|" & f.TLatananDersler.Rows(1).Cells(9).Value
               yeniSayfa = f.LBLsayfaSayisi.Text
               yazdırılır = f.BtnSoruYazdir.Enabled
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnSoruSil")
               silindikten = Satırlar(sınav, "select soruyolu1, sorugrup from SınavDagıtım where ögrno='101' and dersadı='9-Kimya'")(0).ToList()
           End Sub)
        Assert.AreEqual("3", sayfa)
        Assert.AreEqual("BİLGİ: Kaydedildi.", Mesajlar(0))
        ' The stored path is built from StartupPath with a backslash, while the file check below
        ' uses Path.Combine.
        Assert.AreEqual(Application.StartupPath & "\sorular\101-Ali Yılmaz-9-Kimya0.pdf", kayıt(0))
        CollectionAssert.AreEqual({"B", "3"}, kayıt.Skip(1))
        Assert.AreEqual(kayıt(0) & "|B", hücre)
        ' The rebuilt booklet has 4 pages, one more than the 3 source pages.
        Assert.AreEqual(4, New iTextSharp.text.pdf.PdfReader(yeni).NumberOfPages)
        StringAssert.Contains("SORU 3", Araç("pdftotext", """" & yeni & """ -"))
        Assert.AreEqual("4", yeniSayfa)
        Assert.IsTrue(yazdırılır)
        StringAssert.StartsWith("UYARI: Soru yolu silinecek.", Mesajlar(1))
        CollectionAssert.AreEqual({"", ""}, silindikten)
    End Sub

    ''' <summary>
    ''' Saving without picking a file warns, leaves the cursor at default, keeps the old path and
    ''' creates no folder.
    ''' </summary>
    <Test>
    Public Sub SoruKaydetSoruDosyasıSeçilmedenUyarırVeBirŞeyYazmaz()
        Dim imleç As Cursor = Nothing
        Aç(Sub(f)
               HücreTıkla(f.TLatananDersler, 1)
               f.TabControl1.SelectedIndex = 1
               Tıkla(f, "BtnSoruKaydet")
               imleç = f.Cursor
           End Sub)
        StringAssert.StartsWith("UYARI: Soru dosyası seçilmemiş", Mesajlar(0))
        Assert.AreEqual(Cursors.Default, imleç)
        Assert.AreEqual("x", Değer(sınav, "select soruyolu1 from SınavDagıtım where ögrno='101' and dersadı='9-Kimya'"))
        Assert.IsFalse(IO.Directory.Exists(IO.Path.Combine(Klasör, "sorular")))
    End Sub

    ''' <summary>
    ''' Prints the first student's exam programme with the note typed here, stamped as a demo, and
    ''' hands the PDF to the viewer.
    ''' </summary>
    <Test>
    Public Sub YazdırÖgrencininDemoDamgalıSınavProgramınıYazarVeAçar()
        Aç(Sub(f)
               f.RTB01.Text = "Sınava kimlik kartınızla gelin."
               Tıkla(f, "BtnYazdir")
           End Sub)
        Dim pdf = IO.Path.Combine(Klasör, "menZ0Ndemorapor.pdf")
        Assert.AreEqual(pdf, AçılanPdf())
        ' The intermediate programme file does not remain in the folder.
        Assert.IsFalse(IO.File.Exists(IO.Path.Combine(Klasör, "ögrsinavprg.pdf")))
        Dim metin = Araç("pdftotext", "-layout """ & pdf & """ -")
        For Each parça In {"ÖĞRENCİ SINAV PROGRAMI", "Deneme Lisesi", "Adı Soyadı:", "Ali Yılmaz", "Numarası:", "101", "Sınava kimlik kartınızla gelin.", "Okul Müdürü"}
            StringAssert.Contains(parça, metin)
        Next
        ' `-layout` keeps the table's columns on one line, so each course row can be matched with
        ' spaces between fields.
        StringAssert.IsMatch("1 +F1 +12\.01\.2027 +09:00 +9-Fizik +A1-Ana Bina-1 +1", metin)
        StringAssert.IsMatch("2 +K1 +13\.01\.2027 +10:00 +9-Kimya +A1-Ana Bina-1 +1", metin)
        ' the stamp m-img.jpg under the page; Ali has no photo
        Assert.AreEqual(1, Araç("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Count(Function(s) s.Contains(" image ")))
    End Sub

    ''' <summary>
    ''' Without the stamp image, the demo print is refused, no PDF is opened and no programme file
    ''' remains.
    ''' </summary>
    <Test>
    Public Sub YazdırDemodaDamgaResmiYoksaReddederVeProgramıSiler()
        Dim damga = IO.Path.Combine(Klasör, "m-img.jpg")
        IO.File.Move(damga, damga & ".yedek")
        Try
            Aç(Sub(f) Tıkla(f, "BtnYazdir"))
        Finally
            ' The stamp is put back even if opening the screen fails, since other print tests need
            ' it.
            IO.File.Move(damga & ".yedek", damga)
        End Try
        StringAssert.StartsWith("UYARI: Programı DEMO olarak çalıştırdığınız için", Mesajlar(0))
        Assert.IsFalse(IO.File.Exists(IO.Path.Combine(Klasör, "ögrsinavprg.pdf")))
        Assert.AreEqual("", AçılanPdf())
    End Sub

    ''' <summary>
    ''' Prints the first student's first booklet (9-Fizik, group A) with its header, then Kapat
    ''' closes the screen.
    ''' </summary>
    <Test>
    Public Sub SoruYazdırBaşlıklıKitapçığıArkaSayfasıylaYazarVeAçarKapatEkranıKapatır()
        Dim açık As Boolean = True
        Aç(Sub(f)
               f.TabControl1.SelectedIndex = 1
               Tıkla(f, "BtnSoruYazdir")
               Tıkla(f, "BtnKapat")
               açık = f.Visible
           End Sub)
        ' The printed file is named from "Sorular_" plus the booklet's file name.
        Dim pdf = IO.Path.Combine(Klasör, "Sorular_101-Ali Yılmaz-9-Fizik0.pdf")
        Assert.AreEqual(pdf, AçılanPdf())
        Dim metin = Araç("pdftotext", "-layout """ & pdf & """ -")
        ' the header block heads every odd page; the 3-page booklet gets its blank 4th page
        Assert.AreEqual(4, New iTextSharp.text.pdf.PdfReader(pdf).NumberOfPages)
        ' The header appears on pages 1 and 3 of the 4, so the hall line matches twice.
        Assert.AreEqual(2, System.Text.RegularExpressions.Regex.Matches(metin, "SINAV SALONU: +A1-Ana Bina-1").Count)
        For Each parça In {"YER NO:", "ADI SOYADI:", "Ali Yılmaz", "DERS ADI:", "9-Fizik", "9-A - 101", "12.01.2027 / 09:00", "F1 / A", "SORU 1", "SORU 3"}
            StringAssert.Contains(parça, metin)
        Next
        Assert.IsFalse(açık)
        Assert.IsNull(ConnA)
    End Sub

    <Test>
    Public Sub SoruYazdırEkranYeniletinceGösterilenTıklanıncaTıklananDersinKitapçığınıYazar()
        ' Can's courses come from the database as Kimya, Fizik: once sorted, Fizik is shown in row 0
        ' while the grid's current cell has moved with Kimya to row 1
        ÖgrenciDersi("103", "Kimya")
        ÖgrenciDersi("103", "Fizik")
        ' Both courses are seated with the same booklet, so only the course name decides which
        ' file is printed.
        Yer("103", "Can Demir", "Fizik", "B2", "3", Kitapçık, "A")
        Yer("103", "Can Demir", "Kimya", "B2", "2", Kitapçık, "A")
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               f.TabControl1.SelectedIndex = 1
               Tıkla(f, "BtnSoruYazdir")
               HücreTıkla(f.TLatananDersler, 1)
               ' After clicking row 1, the second print must use the clicked course and not the
               ' one first shown.
               Tıkla(f, "BtnSoruYazdir")
           End Sub)
        ' The record holds one line per opened file, in order, so the two paths are compared as
        ' one text.
        Assert.AreEqual(IO.Path.Combine(Klasör, "Sorular_103-Can Demir-9-Fizik0.pdf") & vbLf & IO.Path.Combine(Klasör, "Sorular_103-Can Demir-9-Kimya0.pdf"), AçılanPdf())
    End Sub

    ''' <summary>
    ''' A portrait photo is placed in the booklet header.
    ''' </summary>
    <Test>
    Public Sub SoruYazdırDikFotoğrafıBaşlığaKoyar()
        ÖgrenciDersi("103", "Fizik")
        Yer("103", "Can Demir", "Fizik", "B2", "3", Kitapçık, "A")
        Aç(Sub(f)
               HücreTıkla(f.TLögrenciler, 2)
               f.TabControl1.SelectedIndex = 1
               Tıkla(f, "BtnSoruYazdir")
           End Sub)
        ' 103's Fizik booklet gets its own printed file.
        Dim pdf = IO.Path.Combine(Klasör, "Sorular_103-Can Demir-9-Fizik0.pdf")
        Assert.AreEqual(pdf, AçılanPdf())
        ' the 30×40 photo is the booklet's only image, in the header of pages 1 and 3
        StringAssert.IsMatch("^ *1 +0 image +30 +40 ", Araç("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)(2))
    End Sub
End Class
