
' The seating reports screen (Rpr107OturmaDüzenleri), opened from the main window: sessions, halls,
' seats, and its four reports (seating plan, signature list, package covers, course labels).
<TestFixture>
Public Class Rpr107Testleri
    Private Görüntüleyici As String = IO.Path.Combine(IO.Path.GetTempPath(), "rpr107bin")

    Private ReadOnly Property Açılan As String
        Get
            Return IO.Path.Combine(Görüntüleyici, "acilan.txt")
        End Get
    End Property

    ''' <summary>
    ''' Runs once for the fixture, before any Hazırla. Everything it creates lives in the temp
    ''' folder, and the PATH change lasts for the rest of the process.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Kur()
        ' PdfRaporGöster runs xdg-open: this one writes down the file it is given.
        IO.Directory.CreateDirectory(Görüntüleyici)
        ' The log path is written into the script text at this point. The script therefore appends
        ' to the same file whatever working directory xdg-open is started from.
        IO.File.WriteAllText(IO.Path.Combine(Görüntüleyici, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & Görüntüleyici & "/acilan.txt""" & vbLf)
        ' File.WriteAllText gives the script no execute bit, so it must be chmod'ed before it can
        ' be run. WaitForExit makes sure the bit is set before any test clicks a report button.
        Process.Start("chmod", "+x " & Görüntüleyici & "/xdg-open").WaitForExit()
        ' The folder is prepended rather than appended, so this xdg-open is found before a system
        ' one. Only this process's environment changes; processes it starts later inherit it.
        Environment.SetEnvironmentVariable("PATH", Görüntüleyici & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Two blank 60x72 JPEGs are named after school numbers 1001 and 1002. Hazırla points those
        ' students' resimyolu at them. That is why the photo test expects exactly two images on
        ' A101's page.
        For Each ad In {"1001", "1002"}
            Using resim As New Bitmap(60, 72)
                resim.Save(IO.Path.Combine(Görüntüleyici, ad & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Runs before every test. It resets the databases and captured messages, removes output left
    ''' by the last test, then seeds halls, seating layouts, students and the exam file from
    ''' scratch.
    ''' </summary>
    <SetUp>
    Public Sub Hazırla()
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.OK)
        ' Stale PDFs would break the page counts. They would also break DemoReddeder, which
        ' expects no PDF at all after a refused click.
        For Each pdf In IO.Directory.GetFiles(Klasör, "*.pdf")
            IO.File.Delete(pdf)
        Next
        ' File.Delete does not throw when the file is missing. The folder itself exists from Kur,
        ' so this also works before any log has been written.
        IO.File.Delete(Açılan)
        Çalıştır(conn, "update KurumBilgileri set başlık='DENEME LİSESİ MÜDÜRLÜĞÜ'")
        ' Three halls are added: A101 with 12 seats, B201 with 6 and A102 with 1. Only A101 and
        ' A102 get a seating layout below.
        Ekle(conn, "Salonlar", "salonadı", "A101", "bina", "A Blok", "kat", "1", "kapasite", "12")
        Ekle(conn, "Salonlar", "salonadı", "B201", "bina", "B Blok", "kat", "2", "kapasite", "6")
        Ekle(conn, "Salonlar", "salonadı", "A102", "bina", "A Blok", "kat", "1", "kapasite", "1")
        ' A101: three groups of two desks front to back, two seats a desk (seats 1-4, 5-8, 9-12).
        Ekle(conn, "OturmaDüzenleri", "salonadı", "A101", "sıradurumu", "İkili", "grupsayısı", "3", "kürsü", "Sol", "sırasayısı1", "2", "sırasayısı2", "2", "sırasayısı3", "2", "sırasayısı4", "0", "sırasayısı5", "0", "sırasayısı6", "0")
        ' A102 is one group holding one single desk, which gives exactly one seat for its one 10-B
        ' student.
        Ekle(conn, "OturmaDüzenleri", "salonadı", "A102", "sıradurumu", "Tekli", "grupsayısı", "1", "kürsü", "", "sırasayısı1", "1", "sırasayısı2", "0", "sırasayısı3", "0", "sırasayısı4", "0", "sırasayısı5", "0", "sırasayısı6", "0")
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "1001", "resimyolu", IO.Path.Combine(Görüntüleyici, "1001.jpg"))
        ' Students 1002 and 2003 have bep set. The tests expect their names to be shown with a
        ' "(*) " prefix. 2003 has no photo path, so A102's page carries no image.
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "1002", "resimyolu", IO.Path.Combine(Görüntüleyici, "1002.jpg"), "bep", "True")
        Ekle(conn, "Ögrenciler", "sınıf", "10-B", "okulno", "2003", "bep", "True")
        ' The exam data lives in its own database file. It is opened on a separate connection and
        ' closed once seeding ends.
        Dim sınav As New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        Ekle(sınav, "PRGTarihler", "kod", "1", "tarih", "12.01.2026", "gün", "Pazartesi", "saat", "09:00")
        Ekle(sınav, "PRGTarihler", "kod", "2", "tarih", "13.01.2026", "gün", "Salı", "saat", "10:30")
        ' Each entry is session|hall|seat|class|school no|name|course. Session 1 fills A101 seats
        ' 1, 2, 3, 6 and 12 and A102 seat 1, which gives the counts 5, 1 and 0 checked later.
        ' Session 2 seats one student in B201.
        For Each ö In {"1|A101|1|9-A|1001|Ahmet Şahin|9-Matematik", "1|A101|2|10-B|2001|Gökçe Öztürk|10-Fizik", "1|A101|3|9-A|1002|Zeynep Çelik|9-Matematik",
                       "1|A101|6|10-B|2002|Ümit Işık|10-Fizik", "1|A101|12|9-A|1003|İsmail Güneş|9-Matematik", "1|A102|1|10-B|2003|Şule Ağaoğlu|10-Fizik",
                       "2|B201|1|9-A|1001|Ahmet Şahin|9-Türk Dili"}
            ' Split on the character '|'. None of the seeded fields contain one, so each entry
            ' gives exactly seven parts.
            Dim a = ö.Split("|"c)
            ' Every seat gets question group A.
            Ekle(sınav, "SınavDagıtım", "sınavkodu", a(0), "salonadı", a(1), "yerno", a(2), "ögrsınıf", a(3), "ögrno", a(4), "ögradısoyadı", a(5), "dersadı", a(6), "sorugrup", "A")
        Next
        ' Two staff rows for the same session and hall. The hall grid is expected to join them
        ' with " - ".
        Ekle(sınav, "Ögretmengörevleri", "sınavkodu", "1", "salonadı", "A101", "ögrtad", "Ayşe Yılmaz")
        Ekle(sınav, "Ögretmengörevleri", "sınavkodu", "1", "salonadı", "A101", "ögrtad", "Mehmet Demir")
        Ekle(sınav, "Ögretmengörevleri", "sınavkodu", "1", "salonadı", "A102", "ögrtad", "Fatma Kaya")
        sınav.Close()
    End Sub

    ' Opens the screen from the main window's button and runs iş on it.
    Private Sub Aç(iş As Action(Of Rpr107OturmaDüzenleri))
        ' The screen is reached through the main window's button, so the test also covers that
        ' wiring. The main window is closed only after iş has finished.
        Dim ana As New AnaFrm2
        ana.Show()
        Diyalogda(Of Rpr107OturmaDüzenleri)(Sub() Tıkla(ana, "BtnOturmaDuzenleri"), iş)
        ana.Close()
    End Sub

    ' Clicks a cell as the user does: it becomes the current cell and the grid raises CellClick.
    Private Sub HücreTıkla(grid As DataGridView, sütun As Integer, satır As Integer)
        ' The current cell is set before the event is raised, in case a handler reads CurrentCell
        ' instead of the event arguments.
        grid.CurrentCell = grid.Rows(satır).Cells(sütun)
        ' OnCellClick is protected, so reflection with NonPublic and Instance is used to call it.
        ' It raises CellClick as a real click would; setting CurrentCell alone does not raise it.
        grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(sütun, satır)})
        ' Lets queued UI work finish before the caller reads the grids.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns column i of every row as text. Appending "" turns Nothing into an empty string, so
    ''' empty cells compare equal to "".
    ''' </summary>
    Private Function Sütun(grid As DataGridView, i As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(i).Value & "")).ToArray()
    End Function

    ' Clicks a report button with the demo rule lifted, as a licensed user would.
    Private Sub Rapor(f As Form, düğme As String)
        ' DemoBoolean is set back to True in Finally even if the click throws. Later tests, and
        ' DemoReddeder, therefore start in demo mode again.
        DemoBoolean = False
        Try
            Tıkla(f, düğme)
        Finally
            DemoBoolean = True
        End Try
    End Sub

    Private Function Çıktı(program As String, args As String) As String
        ' Output can only be redirected with UseShellExecute off. ReadToEnd runs before
        ' WaitForExit so a full output pipe cannot leave both processes waiting on each other.
        Dim p = Process.Start(New ProcessStartInfo(program, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim metin = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return metin
    End Function

    Private Function PdfYolu(ad As String) As String
        ' Every report is expected in Klasör as its prefix followed by "10.pdf".
        Return IO.Path.Combine(Klasör, ad & "10.pdf")
    End Function

    Private Function Sayfa(pdf As String, no As Integer, Optional seçenek As String = "") As String
        ' Giving the same page to -f and -l extracts that page alone, and "-" sends the text to
        ' stdout. For example, Sayfa(x, 2, "-layout") runs pdftotext -layout -f 2 -l 2 "x" -.
        Return Çıktı("pdftotext", seçenek & " -f " & no & " -l " & no & " """ & pdf & """ -")
    End Function

    Private Function Düz(metin As String) As String
        ' Collapses every run of whitespace, line breaks included, into one space. Phrases that
        ' pdftotext wraps or spaces out still match with Contains.
        Return Text.RegularExpressions.Regex.Replace(metin, "\s+", " ")
    End Function

    Private Function SayfaSayısı(pdf As String) As Integer
        ' Reads the number after "Pages:" in pdfinfo's report.
        Return CInt(Text.RegularExpressions.Regex.Match(Çıktı("pdfinfo", """" & pdf & """"), "Pages:\s+(\d+)").Groups(1).Value)
    End Function

    ' The left and top of a word's last place on a page (pdftotext -bbox).
    Private Function Yer(pdf As String, no As Integer, kelime As String) As PointF
        ' -bbox writes each word as an element with xMin, yMin, xMax and yMax attributes.
        ' RightToLeft makes the search start from the end, so the word's last match is taken. Val
        ' parses with "." as the decimal point whatever the culture.
        Dim m = Text.RegularExpressions.Regex.Match(Sayfa(pdf, no, "-bbox"), "xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>" & kelime & "<", Text.RegularExpressions.RegexOptions.RightToLeft)
        ' Fails with the word itself as the message if the word is not on that page.
        Assert.IsTrue(m.Success, kelime)
        Return New PointF(Val(m.Groups(1).Value), Val(m.Groups(2).Value))
    End Function

    Private Sub DemoReddeder(f As Form, düğme As String)
        ' Messages are cleared first, so only this click's messages are compared. The check
        ' requires exactly one warning and no PDF written.
        Mesajlar.Clear()
        Tıkla(f, düğme)
        Assert.AreEqual({"UYARI: Demo kullanımda raporları kullanamazsınız."}, Mesajlar.ToArray())
        Assert.AreEqual(0, IO.Directory.GetFiles(Klasör, "*.pdf").Length)
    End Sub

    <Test>
    Public Sub SınavVeSalonSeçilinceSalonlarÖgrencilerVeDerslerGösterilir()
        Aç(Sub(f)
               Dim tarih = Denetim(Of DataGridView)(f, "GrdTarih")
               Dim salon = Denetim(Of DataGridView)(f, "SalonList")
               Dim ögrenci = Denetim(Of DataGridView)(f, "ÖgrenciList")
               ' Both sessions are listed, and session 1 is selected when the screen opens.
               Assert.AreEqual({"1", "2"}, Sütun(tarih, 1))
               Assert.AreEqual("1", SınavKodu)
               ' Clicking column 2 of row 1 picks session 2. Only B201, its one hall, is then
               ' ticked. Row 0 is clicked next to return to session 1.
               HücreTıkla(tarih, 2, 1)
               Assert.AreEqual("13.01.2026", SınavTarihi)
               Assert.AreEqual({"False", "False", "True"}, Sütun(salon, 1))
               HücreTıkla(tarih, 2, 0)
               Assert.AreEqual({"A101", "A102", "B201"}, Sütun(salon, 2))
               Assert.AreEqual({"True", "True", "False"}, Sütun(salon, 1))
               ' Column 5 holds the seated counts per hall and column 6 the joined staff names,
               ' both following the seeded exam rows.
               Assert.AreEqual({"5", "1", "0"}, Sütun(salon, 5))
               Assert.AreEqual({"Ayşe Yılmaz - Mehmet Demir", "Fatma Kaya", ""}, Sütun(salon, 6))
               Assert.AreEqual({Color.Yellow, Color.GreenYellow, Color.White}, salon.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.BackColor).ToArray())
               Dim dersler = Denetim(Of DataGridView)(f, "DerslerList")
               ' Each course is listed once with its student count: 3 for 10-Fizik across both
               ' halls and 3 for 9-Matematik.
               Assert.AreEqual({"10-Fizik", "9-Matematik"}, Sütun(dersler, 1))
               Assert.AreEqual({"3", "3"}, Sütun(dersler, 2))
               ' The first hall's seats are listed at once; clicking another hall lists its own.
               Assert.AreEqual(12, ögrenci.Rows.Count)
               Assert.AreEqual("(*) Zeynep Çelik", ögrenci.Rows(2).Cells(1).Value)
               Assert.AreEqual("İsmail Güneş", ögrenci.Rows(11).Cells(1).Value)
               Dim sayılar = Denetim(Of DataGridView)(f, "GridÖgrenciSayısı")
               ' Column 1 is the course and column 2 its count in the shown hall. For A101 that is
               ' 2 for 10-Fizik and 3 for 9-Matematik.
               Assert.AreEqual({"2", "3"}, Sütun(sayılar, 2))
               HücreTıkla(salon, 2, 1)
               Assert.AreEqual({"(*) Şule Ağaoğlu"}, Sütun(ögrenci, 1))
               Assert.AreEqual({"10-Fizik"}, Sütun(sayılar, 1))
               Assert.AreEqual({"1"}, Sütun(sayılar, 2))
           End Sub)
    End Sub

    <Test>
    Public Sub SalonİşaretlenmedenYazdırmaDüğmeleriKapalıdır()
        Aç(Sub(f)
               Dim salon = Denetim(Of DataGridView)(f, "SalonList")
               Dim düğmeler = {"BtnYazOturma", "BtnYazimza", "BtnYazPaket", "BtnYazDersAdi"}
               ' Distinct().Single() throws if the four buttons disagree. Each check therefore
               ' also proves that all four share one state.
               Dim Açık = Function() düğmeler.Select(Function(d) Denetim(Of Button)(f, d).Enabled).Distinct().Single()
               ' Each click on column 1 flips that hall's tick. Starting from A101 and A102
               ' ticked, two clicks leave none ticked and the buttons switch off. Ticking B201
               ' switches them on again.
               HücreTıkla(salon, 1, 0)
               Assert.IsTrue(Açık())
               HücreTıkla(salon, 1, 1)
               Assert.IsFalse(Açık())
               Assert.AreEqual("Seçilen Salon : 0", Denetim(Of Label)(f, "LBLsecilenSalon").Text)
               HücreTıkla(salon, 1, 2)
               Assert.IsTrue(Açık())
               Dim tümü = Denetim(Of CheckBox)(f, "CboxTümüSalon")
               ' Unticking "all" clears every hall and ticking it sets every hall, whatever was
               ' ticked by hand before.
               tümü.Checked = False
               Assert.AreEqual({"False", "False", "False"}, Sütun(salon, 1))
               Assert.IsFalse(Açık())
               tümü.Checked = True
               Assert.AreEqual({"True", "True", "True"}, Sütun(salon, 1))
               Assert.IsTrue(Açık())
           End Sub)
    End Sub

    <Test>
    Public Sub OturmaPlanıHerSalonaBirSayfaYazar()
        Aç(Sub(f)
               DemoReddeder(f, "BtnYazOturma")
               Rapor(f, "BtnYazOturma")
           End Sub)
        Dim dosya = PdfYolu("oturmaduzeni_")
        ' One page per ticked hall: A101 and A102.
        Assert.AreEqual(2, SayfaSayısı(dosya))
        Dim s1 = Düz(Sayfa(dosya, 1))
        For Each metin In {"SALON OTURMA DÜZENİ", "DENEME LİSESİ MÜDÜRLÜĞÜ", "Ayşe Yılmaz - Mehmet Demir", "12.01.2026 Pazartesi", "A101", "KÜRSÜ Sol", "(*) Zeynep Çelik", "1002", "10-B", "SINAV YAPILACAK DERSLER", "9-Matematik"}
            StringAssert.Contains(metin, s1)
        Next
        ' Without landscape and photo mode there is no attendance list on the page.
        StringAssert.DoesNotContain("YOKLAMA", s1)
        ' Seats are numbered group after group, front to back: 1 and 2 share the first desk, 6 is
        ' on the first desk of group 2, 12 on the last desk of group 3.
        Dim y1 = Yer(dosya, 1, "Ahmet"), y2 = Yer(dosya, 1, "Gökçe"), y6 = Yer(dosya, 1, "Ümit"), y12 = Yer(dosya, 1, "İsmail")
        ' A tolerance of 1 point allows for small baseline differences between words on the same
        ' desk row.
        Assert.AreEqual(y1.Y, y2.Y, 1)
        Assert.AreEqual(y1.Y, y6.Y, 1)
        Assert.That(y12.Y, [Is].GreaterThan(y1.Y + 20))
        Assert.That(y2.X, [Is].GreaterThan(y1.X))
        Assert.That(y6.X, [Is].GreaterThan(y2.X))
        Assert.That(y12.X, [Is].GreaterThan(y6.X))
        StringAssert.Contains("Fatma Kaya", Sayfa(dosya, 2))
        StringAssert.Contains("(*) Şule Ağaoğlu", Sayfa(dosya, 2))
        Assert.That(New Constraints.ActualValueDelegate(Of String)(Function() If(IO.File.Exists(Açılan), IO.File.ReadAllText(Açılan), "")), Does.Contain(dosya).After(5000, 100))
    End Sub

    <Test>
    Public Sub YatayFotoğraflıPlanYoklamaListesiVeFotoğraflarıEkler()
        Aç(Sub(f)
               ' The attendance box stays disabled until landscape and photo are both chosen.
               ' Choosing them ticks it.
               Assert.IsFalse(Denetim(Of CheckBox)(f, "CByoklama").Enabled)
               Denetim(Of RadioButton)(f, "RBtnYatay").Checked = True
               Denetim(Of RadioButton)(f, "RBtnFoto").Checked = True
               Denetim(Of CheckBox)(f, "CBögrBilgileri1").Checked = False
               Denetim(Of ComboBox)(f, "Comboüstboşluk").Text = "60"
               Assert.IsTrue(Denetim(Of CheckBox)(f, "CByoklama").Checked)
               Rapor(f, "BtnYazOturma")
           End Sub)
        Dim dosya = PdfYolu("oturmaduzeni_")
        ' Landscape pages are expected to carry a 90-degree rotation.
        StringAssert.IsMatch("Page rot:\s+90", Çıktı("pdfinfo", dosya))
        Dim s1 = Sayfa(dosya, 1)
        StringAssert.Contains("SALON YOKLAMA LİSTESİ", s1)
        StringAssert.Contains("Ahmet Şahin", s1)
        ' The two photos of A101's students, nothing for A102.
        Assert.AreEqual(2, Text.RegularExpressions.Regex.Matches(Çıktı("pdfimages", "-list -f 1 -l 1 " & dosya), " image ").Count)
        Assert.AreEqual(0, Text.RegularExpressions.Regex.Matches(Çıktı("pdfimages", "-list -f 2 -l 2 " & dosya), " image ").Count)
        ' -bbox measures y from the top of the page, so a title below 60 shows that the chosen top
        ' margin of 60 was applied.
        Assert.That(Yer(dosya, 1, "OTURMA").Y, [Is].GreaterThan(60))
        ' The plan lies right of the lists; unticked, the school number shows only in the list.
        Assert.That(Yer(dosya, 1, "Ümit").X, [Is].GreaterThan(268))
        Assert.AreEqual(1, Text.RegularExpressions.Regex.Matches(s1, "1003").Count)
    End Sub

    <Test>
    Public Sub OturmaDüzeniOlmayanSalonUyarırVeSayfasıYineYazılır()
        Çalıştır(conn, "delete from OturmaDüzenleri where salonadı='A102'")
        Aç(Sub(f) Rapor(f, "BtnYazOturma"))
        ' On failure, every captured message is joined into the assertion text.
        Assert.AreEqual(1, Mesajlar.Count, String.Join(" || ", Mesajlar))
        StringAssert.StartsWith("UYARI: A102 - OTURMA DÜZENİ OLUŞTURULMAMIŞ", Mesajlar(0))
        Dim dosya = PdfYolu("oturmaduzeni_")
        Assert.AreEqual(2, SayfaSayısı(dosya))
        ' A102's page is still written, without the desk plan, but with its course list.
        StringAssert.DoesNotContain("KÜRSÜ", Sayfa(dosya, 2))
        StringAssert.Contains("10-Fizik", Sayfa(dosya, 2))
    End Sub

    <Test>
    Public Sub İmzaSirküsüHerSalonaBirSayfaYazar()
        Aç(Sub(f)
               DemoReddeder(f, "BtnYazimza")
               Rapor(f, "BtnYazimza")
           End Sub)
        Dim dosya = PdfYolu("imzasirkusu_")
        Assert.AreEqual(2, SayfaSayısı(dosya))
        ' -layout keeps each table row on one line, which the row patterns below depend on.
        Dim s1 = Sayfa(dosya, 1, "-layout")
        For Each metin In {"SALON İMZA SİRKÜSÜ", "Deneme Lisesi", "A101", "Ayşe Yılmaz - Mehmet Demir", "9-Matematik (3)", "SINAVA GİRECEĞİ DERS"}
            StringAssert.Contains(metin, s1)
        Next
        Assert.IsTrue(Text.RegularExpressions.Regex.IsMatch(s1, "\n\s*12\s+İsmail Güneş\s+1003\s+9-A\s+9-Matematik\s*\n"))
        ' Only seats that hold a student get a row.
        Assert.AreEqual(5, Text.RegularExpressions.Regex.Matches(s1, "(?m)^ *\d+ +\S.* (9-Matematik|10-Fizik) *$").Count)
        StringAssert.Contains("Fatma Kaya", Sayfa(dosya, 2))
    End Sub

    <Test>
    Public Sub PaketVeDersAdıEtiketleriSeçilenSayıVeBoyuttaYazılır()
        Dim boyut As Single
        MesajMetni = "DAĞITILAMAYAN ÖĞRENCİLER VAR !!! " ' as a failed hall distribution leaves it
        Aç(Sub(f)
               DemoReddeder(f, "BtnYazPaket")
               DemoReddeder(f, "BtnYazDersAdi")
               Denetim(Of ComboBox)(f, "ComboPaketYazıBoyutu").Text = "20"
               Rapor(f, "BtnYazPaket")
               Dim paket = PdfYolu("sinavpaketkapagi_")
               Assert.AreEqual(2, SayfaSayısı(paket))
               StringAssert.Contains("Görevli Öğretmen : Ayşe Yılmaz - Mehmet Demir", Sayfa(paket, 1))
               Dim m = Text.RegularExpressions.Regex.Match(Sayfa(paket, 1, "-bbox"), "yMin=""([\d.]+)"" xMax=""[\d.]+"" yMax=""([\d.]+)"">A101")
               ' Height of the A101 word's box, taken as yMax minus yMin. It is checked after the
               ' screen closes to be near the chosen size of 20.
               boyut = Val(m.Groups(2).Value) - Val(m.Groups(1).Value)
               ' With this setting both halls' covers land on one page, where before there was one
               ' page per hall.
               Denetim(Of ComboBox)(f, "ComboPaketSayfa").Text = "4"
               Rapor(f, "BtnYazPaket")
               Assert.AreEqual(1, SayfaSayısı(paket))
               ' The course labels go to the same file as the covers and replace it, so s reads
               ' the labels.
               Rapor(f, "BtnYazDersAdi")
               Dim s = Sayfa(paket, 1)
               StringAssert.Contains("10-Fizik", s)
               StringAssert.Contains("9-Matematik", s)
               StringAssert.Contains("12.01.2026 / 09:00", s)
           End Sub)
        Assert.That(boyut, [Is].InRange(18, 26))
    End Sub

    <Test>
    Public Sub PaketVeDersAdıEtiketleriSeçilenYazıTipindeYazılır()
        ' iTextSharp draws a bold style as filled and stroked text (2 Tr), an italic one slanted
        Dim Biçim = Function()
                        ' Reads the raw drawing commands of page 1 of whichever label report was
                        ' written last. The reader is closed so the next report can replace the
                        ' file.
                        Dim okuyucu As New iTextSharp.text.pdf.PdfReader(PdfYolu("sinavpaketkapagi_"))
                        Dim içerik = Text.Encoding.ASCII.GetString(okuyucu.GetPageContent(1))
                        okuyucu.Close()
                        ' Returns "kalın", "italik", both joined, or "" when neither marker
                        ' appears.
                        Return If(içerik.Contains(vbLf & "2 Tr"), "kalın", "") & If(içerik.Contains("0.21256"), "italik", "")
                    End Function
        Aç(Sub(f)
               Dim tip = Denetim(Of ComboBox)(f, "ComboPaketYazıtipi")
               Assert.AreEqual("Normal", tip.Text)
               Rapor(f, "BtnYazPaket")
               Assert.AreEqual("", Biçim())
               Rapor(f, "BtnYazDersAdi")
               Assert.AreEqual("", Biçim())
               ' Each report is checked after each style change, so a style is shown to reach both
               ' buttons.
               tip.Text = "Kalın"
               Rapor(f, "BtnYazPaket")
               Assert.AreEqual("kalın", Biçim())
               Rapor(f, "BtnYazDersAdi")
               Assert.AreEqual("kalın", Biçim())
               ' a style picked after another keeps nothing of the one before
               tip.Text = "İtalik"
               Rapor(f, "BtnYazDersAdi")
               Assert.AreEqual("italik", Biçim())
               tip.Text = "Kalın-İtalik"
               Rapor(f, "BtnYazPaket")
               Assert.AreEqual("kalınitalik", Biçim())
               ' Going back to Kalın after Kalın-İtalik must drop the italic marker.
               tip.Text = "Kalın"
               Rapor(f, "BtnYazPaket")
               Assert.AreEqual("kalın", Biçim())
           End Sub)
    End Sub

    <Test>
    Public Sub KapatEkranıKapatırVeSınavDosyasınıBırakır()
        Dim açıkken As Boolean
        Aç(Sub(f)
               ' The exam connection is recorded while the screen is open, and checked again once
               ' both windows are closed.
               açıkken = ConnA IsNot Nothing
               Tıkla(f, "BtnKapat")
               Assert.IsFalse(f.Visible)
           End Sub)
        Assert.IsTrue(açıkken)
        Assert.IsNull(ConnA)
    End Sub
End Class
