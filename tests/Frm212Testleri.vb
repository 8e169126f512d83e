' Drives the question-booklet screen end to end through the real main window and checks its grids,
' labels, the exam database and the files it writes. Each test starts from a fresh database that
' holds six seats: five 9-Matematik seats across two classes and two halls, and one 10-Fizik seat.
' It also starts from an empty output folder. A one-time setup writes a 3-page source PDF. It also
' puts a fake `xdg-open` first on PATH, and that script appends every path it is given to a record
' file. This lets the tests read which PDFs the screen asked to show. Private helpers simulate
' grid clicks and answer the file dialog. Other helpers query the exam file and run `pdftotext` or
' `pdfimages` to inspect the booklets that are produced.
Imports System.Reflection

' The question-booklet screen (Frm212SoruAtama), opened from the main window on a small exam file:
' 9-Matematik for 9-A (3 students) and 9-B (2) in two halls, 10-Fizik for 10-A.
<TestFixture>
Public Class Frm212Testleri
    ''' <summary>
    ''' Folder that the screen writes its booklets into; Hazırla deletes it so each test can tell
    ''' whether a save created it.
    ''' </summary>
    Private ReadOnly Sorular As String = IO.Path.Combine(Klasör, "sorular")
    Private ReadOnly Kaynak As String = IO.Path.Combine(Klasör, "frm212-kaynak.pdf")
    ''' <summary>
    ''' Record file that the fake viewer appends to, one line per opened file; Açılanlar polls it.
    ''' </summary>
    Private ReadOnly AçılanDosya As String = IO.Path.Combine(IO.Path.GetTempPath(), "frm212-acilan.txt")
    ''' <summary>
    ''' PATH as it was before Kur prepended the fake viewer's folder, so that Bitir can restore it.
    ''' </summary>
    Private EskiPath As String

    ''' <summary>
    ''' Runs once: the source PDF and the fake viewer are read-only inputs shared by every test.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub Kur()
        ' a 3-page question booklet
        Dim belge As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        ' Heading and page text are searched for later: "MATEMATIK" gives the vertical offset and
        ' "Soru sayfasi 3" shows the last source page survived.
        Using akış As New IO.FileStream(Kaynak, IO.FileMode.Create)
            iTextSharp.text.pdf.PdfWriter.GetInstance(belge, akış)
            belge.Open()
            For i = 1 To 3
                ' A new page is opened only before pages 2 and 3, so the document has exactly 3
                ' pages, matching the page count of "3" that the screen shows.
                If i > 1 Then belge.NewPage()
                belge.Add(New iTextSharp.text.Paragraph("MATEMATIK SORULARI"))
                belge.Add(New iTextSharp.text.Paragraph("Soru sayfasi " & i))
            Next
            belge.Close()
        End Using
        ' the PDF viewer: a script that writes down what it was given
        Dim klasör = IO.Path.Combine(IO.Path.GetTempPath(), "frm212-gorucu")
        IO.Directory.CreateDirectory(klasör)
        Dim betik = IO.Path.Combine(klasör, "xdg-open")
        ' The script appends its first argument and exits, so the viewer call returns at once and
        ' leaves one line per call in the record.
        IO.File.WriteAllText(betik, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & AçılanDosya & "'" & vbLf)
        Çıktı("chmod", "+x """ & betik & """")
        ' The fake folder goes first so that it wins over any real `xdg-open` later on PATH.
        EskiPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", klasör & ":" & EskiPath)
    End Sub

    <OneTimeTearDown>
    Public Sub Bitir()
        ' Restores PATH so that fixtures run after this one use the real viewer lookup again.
        Environment.SetEnvironmentVariable("PATH", EskiPath)
    End Sub

    <SetUp>
    Public Sub Hazırla()
        ' Every test starts from a freshly built database, with no messages recorded and with
        ' every message box answered OK unless a test says otherwise.
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.OK)
        If IO.Directory.Exists(Sorular) Then IO.Directory.Delete(Sorular, True)
        ' Leftovers from earlier tests would change what Kaydet prints and which files get opened.
        IO.File.Delete(IO.Path.Combine(Klasör, "optik.jpg"))
        IO.File.Delete(AçılanDosya)
        Dim sınav As New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        ' Each entry is class|number|name|hall|seat; 10-A gets exam S2 and 10-Fizik, every other
        ' class gets S1 and 9-Matematik.
        For Each s In {"9-A|101|Ali Veli|Salon1|3", "9-A|102|Burak Can|Salon1|1", "9-A|103|Cem Ak|Salon2|2", "9-B|204|Deniz Su|Salon1|2", "9-B|205|Zeynep Kaya|Salon2|1", "10-A|301|Emre Taş|Salon1|1"}
            Dim a = s.Split("|"c)
            Ekle(sınav, "SınavDagıtım", "sınavkodu", If(a(0) = "10-A", "S2", "S1"), "dersadı", If(a(0) = "10-A", "10-Fizik", "9-Matematik"),
                 "ögrsınıf", a(0), "ögrno", a(1), "ögradısoyadı", a(2), "salonadı", a(3), "yerno", a(4))
        Next
        sınav.Close()
        ' Teachers are keyed by class and the bare course name, while exam rows carry the level
        ' name such as "9-Matematik".
        Ekle(conn, "DersÖgretmenleri", "sınıfadı", "9-A", "dersadı", "Matematik", "ögretmenadı", "Ayşe Yılmaz")
        Ekle(conn, "DersÖgretmenleri", "sınıfadı", "9-B", "dersadı", "Matematik", "ögretmenadı", "Mehmet Öz")
        Ekle(conn, "DersÖgretmenleri", "sınıfadı", "10-A", "dersadı", "Fizik", "ögretmenadı", "Can Demir")
        ' Only student 205 is flagged for a separate question set in 9-Matematik; the AyrıSoru
        ' tests rely on this.
        Ekle(conn, "Ögrencidersleri", "ögrsınıf", "9-B", "ögrno", "205", "dersadı", "9-Matematik", "ayrısoru", "True")
    End Sub

    ' --- helpers ---

    ' Opens the screen with the main window's button and runs iş on it.
    Private Sub Ekranda(iş As Action(Of Frm212SoruAtama))
        ' The screen is reached only through the main window's button, as a user would reach it.
        Dim ana As New AnaFrm2
        ana.Show()
        Try
            ' Diyalogda receives the click that opens the screen and the work to run on it.
            Diyalogda(Of Frm212SoruAtama)(Sub() Tıkla(ana, "BtnSoruAtama"), iş)
        Finally
            ' The main window is closed even when an assertion inside iş throws, so later tests do
            ' not inherit it.
            ana.Close()
        End Try
    End Sub

    ' A mouse click on a grid cell: the cell becomes current and the grid raises CellClick.
    Private Sub HücreyeTıkla(ızgara As DataGridView, satır As Integer, sütun As Integer)
        ' Setting CurrentCell alone does not raise CellClick, and the screen's handlers read the
        ' current cell.
        ızgara.CurrentCell = ızgara.Rows(satır).Cells(sütun)
        ' OnCellClick is protected, so reflection is the only way to raise the event as a mouse
        ' click would.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ızgara, {New DataGridViewCellEventArgs(sütun, satır)})
        ' Lets any work posted by the click handlers run before the caller checks the result.
        Application.DoEvents()
    End Sub

    Private Function Sütun(ızgara As DataGridView, i As Integer) As String()
        ' Appending "" turns empty cells into "" and booleans into "True"/"False", so a column
        ' compares as plain strings.
        Return ızgara.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(i).Value & "")).ToArray()
    End Function

    ' Chooses 9-Matematik and adds the students of its ticked classes.
    Private Sub MatematikEkle(f As Frm212SoruAtama)
        ' Row 1 is 9-Matematik because the course list opens with 10-Fizik first.
        HücreyeTıkla(f.DersList, 1, 1)
        Tıkla(f, "BtnEkle")
    End Sub

    ' "Aç": types the file's name into the open dialog and presses its Open button.
    Private Sub PdfSeç(f As Frm212SoruAtama, yol As String)
        ' Reads the dialog's private fields on the PdfAc dialog; the screen's own dialog instance
        ' is used, not a copy.
        Dim alan = Function(ad As String) GetType(FileDialog).GetField(ad, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.PdfAc)
        ' BtnAc shows the dialog modally, so the timer runs inside the dialog's message loop and
        ' does the typing while Tıkla is blocked.
        Dim zamanlayıcı As New Timer With {.Interval = 200}
        AddHandler zamanlayıcı.Tick, Sub()
                                         Dim ad = CType(alan("fileNameComboBox"), ComboBox)
                                         ' Until the name box sits on a visible form the dialog is
                                         ' not up yet, and the tick waits for the next one.
                                         If ad.FindForm() Is Nothing OrElse Not ad.FindForm().Visible Then Return
                                         ' Stopping first makes the path get typed once, even if
                                         ' the click below lets another tick come due.
                                         zamanlayıcı.Stop()
                                         ad.Text = yol
                                         CType(alan("openSaveButton"), Button).PerformClick()
                                     End Sub
        zamanlayıcı.Start()
        Tıkla(f, "BtnAc")
        ' Tıkla returns only after the dialog has closed, so the timer can be disposed here.
        zamanlayıcı.Dispose()
    End Sub

    ''' <summary>
    ''' Each call opens and closes its own connection to the exam file, so nothing stays open across
    ''' the screen's work.
    ''' </summary>
    Private Sub Sınavda(komut As String)
        Dim sınav As New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        Çalıştır(sınav, komut)
        sınav.Close()
    End Sub

    ' The first field of each row of a select on the exam file.
    Private Function Sınavdan(sorgu As String) As String()
        Dim sınav As New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        ' Keeps only column 0 of each row, so a query that returns one concatenated column gives
        ' one string per row.
        Dim sonuç = Satırlar(sınav, sorgu).Select(Function(s) s(0)).ToArray()
        sınav.Close()
        Return sonuç
    End Function

    Private Function Çıktı(program As String, argümanlar As String) As String
        Dim p = Process.Start(New ProcessStartInfo(program, argümanlar) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Standard output is read to the end before waiting, so the child process cannot stall on
        ' a full pipe.
        Dim metin = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return metin
    End Function

    ' The top (in points from the page's top) of the word on page 1.
    Private Function KelimeÜstü(yol As String, kelime As String) As Double
        ' `-bbox` writes each word with its coordinates, `-f 1 -l 1` limits this to page 1, and
        ' the first matching word's yMin is taken.
        Dim m = Text.RegularExpressions.Regex.Match(Çıktı("pdftotext", "-f 1 -l 1 -bbox """ & yol & """ -"), "yMin=""([\d.]+)""[^>]*>" & kelime & "<")
        ' The tool writes decimals with a dot, hence the invariant culture; with no match the
        ' group is empty and Parse throws.
        Return Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ' What the PDF viewer was given, once it has been given adet files (it runs as its own process).
    Private Function Açılanlar(adet As Integer) As String()
        ' The viewer runs as its own process, so the record may lag behind the click; the wait
        ' gives up after 10 seconds.
        Dim son = DateTime.Now.AddSeconds(10)
        ' The loop stops once at least adet lines exist, so extra lines are returned too.
        Do Until DateTime.Now > son OrElse (IO.File.Exists(AçılanDosya) AndAlso IO.File.ReadAllLines(AçılanDosya).Length >= adet)
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        ' Returns an empty array when the viewer never wrote anything, which lets an equality
        ' check report it.
        Return If(IO.File.Exists(AçılanDosya), IO.File.ReadAllLines(AçılanDosya), New String() {})
    End Function

    ' --- the jobs, from the program's start ---

    <Test>
    Public Sub AçılıncaDersleriVeİlkDersinSınıflarınıGösterirBaşkaDersinSınıflarınıDaGösterir()
        ' On opening, the first course row is selected and its classes are shown; clicking row 1
        ' switches to 9-Matematik, whose two classes hold 3 + 2 = 5 students.
        Ekranda(Sub(f)
                    Assert.AreEqual({"10-Fizik", "9-Matematik"}, Sütun(f.DersList, 1))
                    Assert.AreEqual({"S2", "S1"}, Sütun(f.DersList, 2))
                    Assert.IsTrue(f.DersList.Rows(0).Selected)
                    Assert.AreEqual({"10-A"}, Sütun(f.SınıfList, 2))
                    Assert.AreEqual({"Can Demir"}, Sütun(f.SınıfList, 3))
                    HücreyeTıkla(f.DersList, 1, 1)
                    Assert.AreEqual({"9-A", "9-B"}, Sütun(f.SınıfList, 2))
                    Assert.AreEqual({"Ayşe Yılmaz", "Mehmet Öz"}, Sütun(f.SınıfList, 3))
                    Assert.AreEqual("5", f.LBLtopögr.Text)
                End Sub)
    End Sub

    ''' <summary>
    ''' Column 3 is the "assigned" tick: a click writes "ok" to every row of that course in the exam
    ''' file, and a second click clears them again.
    ''' </summary>
    <Test>
    Public Sub AtandıKutusuDersinKayıtlarınıİşaretlerVeİşaretiKaldırır()
        Ekranda(Sub(f)
                    HücreyeTıkla(f.DersList, 1, 3)
                    Assert.AreEqual(True, f.DersList.Rows(1).Cells(3).Value)
                    Assert.AreEqual({"ok", "ok", "ok", "ok", "ok"}, Sınavdan("select atamakayıt from SınavDagıtım where dersadı='9-Matematik'"))
                    ' The other course's row is left alone, so the flag is written per course and
                    ' not across the table.
                    Assert.AreEqual({""}, Sınavdan("select atamakayıt from SınavDagıtım where dersadı='10-Fizik'"))
                    HücreyeTıkla(f.DersList, 1, 3)
                    Assert.AreEqual({"", "", "", "", ""}, Sınavdan("select atamakayıt from SınavDagıtım where dersadı='9-Matematik'"))
                End Sub)
    End Sub

    <Test>
    Public Sub EkleÖğrencileriYerSırasıylaGetirirGruplarSırayaGöreDağıtılır()
        ' Students come ordered by hall and then seat: Salon1 seats 1, 2, 3 are 102, 204, 101,
        ' then Salon2 seats 1, 2 are 205, 103.
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    Assert.AreEqual({"Burak Can", "Deniz Su", "Ali Veli", "Zeynep Kaya", "Cem Ak"}, Sütun(f.ÖgrenciList, 3))
                    Assert.AreEqual({"1", "2", "3", "4", "5"}, Sütun(f.ÖgrenciList, 0))
                    Assert.AreEqual({"A", "A", "A", "A", "A"}, Sütun(f.ÖgrenciList, 7))
                    ' Classes whose students were added leave the class list, so none remain.
                    Assert.AreEqual(0, f.SınıfList.Rows.Count)
                    ' With the second group-count choice, the rows alternate: the 1st, 3rd and 5th
                    ' keep A and the others are left open.
                    f.ComboGrupSayısı.SelectedIndex = 1
                    Assert.AreEqual({"A", "", "A", "", "A"}, Sütun(f.ÖgrenciList, 7))
                    ' GrpB takes the open rows, shows B there, and ticks them in column 8; two are
                    ' ticked, and GrpC stays disabled at this group count.
                    f.GrpB.PerformClick()
                    Assert.AreEqual({"", "B", "", "B", ""}, Sütun(f.ÖgrenciList, 7))
                    Assert.AreEqual({"False", "True", "False", "True", "False"}, Sütun(f.ÖgrenciList, 8))
                    Assert.AreEqual("2", f.LBLseçilen.Text)
                    Assert.IsFalse(f.GrpC.Enabled)
                End Sub)
    End Sub

    ''' <summary>
    ''' Aç reads the page count from the chosen file; Göster hands that file to the viewer, and
    ''' GösterYeni hands over the booklet that Kaydet built.
    ''' </summary>
    <Test>
    Public Sub AçSayfaSayısınıGösterirGösterSeçilenVeYenidenKurulanPdfiAçar()
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    PdfSeç(f, Kaynak)
                    Assert.AreEqual(Kaynak, f.LBLsoruYolu.Text)
                    Assert.AreEqual("3", f.LBLsayfaSayisi.Text)
                    Tıkla(f, "BtnGöster")
                    Assert.AreEqual({Kaynak}, Açılanlar(1))
                    Tıkla(f, "BtnKaydet")
                    Tıkla(f, "BtnGösterYeni")
                    ' The record keeps both lines in call order, so the first entry is still the
                    ' source PDF.
                    Assert.AreEqual({Kaynak, IO.Path.Combine(Sorular, "9-Matematik-A0.pdf")}, Açılanlar(2))
                End Sub)
    End Sub

    ''' <summary>
    ''' Saves only the two B students, with page numbers, a 25-question answer sheet and a 1 cm top
    ''' gap, and then checks the PDF text and the database.
    ''' </summary>
    <Test>
    Public Sub KaydetKitapçığıSeçeneklerleKurarVeSeçiliÖğrencilereKaydeder()
        Dim yeni = IO.Path.Combine(Sorular, "9-Matematik-B0.pdf")
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    f.ComboGrupSayısı.SelectedIndex = 1
                    f.GrpB.PerformClick()
                    PdfSeç(f, Kaynak)
                    f.CBoxSayfaNo.Checked = True
                    f.CBoxCevapSemasi.Checked = True
                    f.RBtnCevapSemasi25.PerformClick()
                    f.NUDüstbosluk.Value = 1D
                    Tıkla(f, "BtnKaydet")
                    Assert.IsTrue(IO.File.Exists(yeni))
                    ' Three source pages plus the answer sheet give 4 pages.
                    Assert.AreEqual("4", f.LBLsayfaSayisiYeni.Text)
                    ' Column 6 gets the new booklet's path only on the ticked B rows.
                    Assert.AreEqual({"", f.LBLsoruYoluYeni.Text, "", f.LBLsoruYoluYeni.Text, ""}, Sütun(f.ÖgrenciList, 6))
                End Sub)
        Dim metin = Çıktı("pdftotext", """" & yeni & """ -")
        For i = 1 To 4
            ' Page numbers run 1 to 4, across the answer-sheet page too.
            StringAssert.Contains("Sayfa No: " & i, metin)
        Next
        StringAssert.Contains("Soru sayfasi 3", metin)
        ' Counting the heading followed by a line break gives 2 matches.
        Assert.AreEqual(2, Text.RegularExpressions.Regex.Matches(metin, "CEVAP ŞEMASI" & vbLf).Count)
        StringAssert.Contains("CEVAPLARINIZI AŞAĞIDAKİ", metin)
        StringAssert.Contains("24" & vbLf & vbLf & "25", metin)
        ' 1 cm top gap: the source page sits 10 * 842 / 297 points lower
        Assert.AreEqual(28.35, KelimeÜstü(yeni, "MATEMATIK") - KelimeÜstü(Kaynak, "MATEMATIK"), 0.5)
        ' Both B students get group B and a page count of 3, while the new booklet has 4 pages.
        Assert.AreEqual({"Deniz Su|B|3", "Zeynep Kaya|B|3"}, Sınavdan("select ögradısoyadı || '|' || sorugrup || '|' || sayfasay from SınavDagıtım where soruyolu1 like '%9-Matematik-B0.pdf' order by 1"))
        ' The A students were not ticked, so their path and group stay empty.
        Assert.AreEqual({"", "", ""}, Sınavdan("select soruyolu1 || sorugrup from SınavDagıtım where dersadı='9-Matematik' and ögrno in ('101','102','103')"))
    End Sub

    <Test>
    Public Sub KaydetEğikÇizgiliDersinÖğrencilerineKaydeder()
        ' A course name with a slash must still produce a file name; the slash is dropped, giving
        ' "9-MatematikGeometri-A0.pdf".
        Sınavda("update SınavDagıtım set dersadı='9-Matematik/Geometri' where dersadı='9-Matematik'")
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    PdfSeç(f, Kaynak)
                    Tıkla(f, "BtnKaydet")
                End Sub)
        ' All five rows of the renamed course point at that file with group A.
        Assert.AreEqual({"5"}, Sınavdan("select count(*) from SınavDagıtım where soruyolu1 like '%9-MatematikGeometri-A0.pdf' and sorugrup='A'"))
    End Sub

    <Test>
    Public Sub KaydetPdfSeçilmedenUyarırVeHiçbirŞeyKaydetmez()
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    ' Kaydet is enabled once students are listed, so the missing-PDF check happens
                    ' on the click and not through a disabled button.
                    Assert.IsTrue(f.BtnKaydet.Enabled)
                    Tıkla(f, "BtnKaydet")
                End Sub)
        Assert.That(Mesajlar, Has.Some.StartsWith("UYARI: Soru yolu boş olamaz"))
        Assert.IsFalse(IO.Directory.Exists(Sorular))
        ' group_concat over the whole table returns one row; it is empty when no row got a path,
        ' group or page count.
        Assert.AreEqual({""}, Sınavdan("select group_concat(soruyolu1 || sorugrup || sayfasay, '') from SınavDagıtım"))
    End Sub

    <Test>
    Public Sub SilSeçiliÖğrencininTümünüSilBütünAtamalarınSorularınıSiler()
        ' Every row starts with a path, group and assigned flag, so the test can see exactly which
        ' rows each button clears.
        Sınavda("update SınavDagıtım set soruyolu1='x.pdf', sorugrup='A', atamakayıt='ok'")
        IO.Directory.CreateDirectory(Sorular)
        IO.File.WriteAllText(IO.Path.Combine(Sorular, "9-Matematik-A0.pdf"), "")
        ' Yes answers both delete confirmations.
        MesajlaraYanıt(DialogResult.Yes)
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    ' Unticking "select all" clears the ticks, so that only the clicked row
                    ' (student 102, first by hall and seat) is selected.
                    f.CBoxÖgrSeç.Checked = False
                    HücreyeTıkla(f.ÖgrenciList, 0, 8)
                    Assert.AreEqual({"True", "False", "False", "False", "False"}, Sütun(f.ÖgrenciList, 8))
                    Tıkla(f, "BtnSil")
                    ' Ordered by number, only 102's path and group are cleared.
                    Assert.AreEqual({"x.pdf|A", "|", "x.pdf|A", "x.pdf|A", "x.pdf|A"}, Sınavdan("select soruyolu1 || '|' || sorugrup from SınavDagıtım where dersadı='9-Matematik' order by ögrno"))
                    ' 101 loses its flag too: the course is no longer fully assigned, so the flag
                    ' is cleared for the whole course, while the other course (301) keeps it.
                    Assert.AreEqual({"", "ok"}, Sınavdan("select atamakayıt from SınavDagıtım where ögrno in ('101','301') order by ögrno"))
                    Tıkla(f, "BtnTümünüSil")
                End Sub)
        Assert.That(Mesajlar, Has.Some.Contains("Silme Onayı: Seçili öğrencilere atanan 9-Matematik"))
        ' After TümünüSil, every row in the table has an empty path, group and flag.
        Assert.AreEqual({"||"}, Sınavdan("select distinct soruyolu1 || '|' || sorugrup || '|' || atamakayıt from SınavDagıtım"))
        ' The booklet folder goes as well.
        Assert.IsFalse(IO.Directory.Exists(Sorular))
    End Sub

    <Test>
    Public Sub AyrıSoruDüğmesiAyrıSoruAlanlarıGösterirVeTümListeyeDöner()
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    ' The button toggles between only the flagged students and the full list, and
                    ' its caption changes with it.
                    Tıkla(f, "BtnAyrıSoru")
                    Assert.AreEqual({"Zeynep Kaya"}, Sütun(f.ÖgrenciList, 3))
                    Assert.AreEqual("Tümünü Göster", f.BtnAyrıSoru.Text)
                    Tıkla(f, "BtnAyrıSoru")
                    Assert.AreEqual(5, f.ÖgrenciList.Rows.Count)
                    Assert.AreEqual("Ayrı Soru Basılacakları Göster", f.BtnAyrıSoru.Text)
                End Sub)
    End Sub

    <Test>
    Public Sub TemizleListeleriBoşaltırAçıklamalarYardımıGösterirKapatKapatır()
        Dim yardım As String = ""
        Dim açıkKaldı As Boolean = True
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    ' The help dialog's text box is read while the dialog is open; it is checked
                    ' after the screen closes.
                    Diyalogda(Of Frm212Aciklamalar)(Sub() Tıkla(f, "BtnAciklamalar"), Sub(y) yardım = Denetim(Of TextBox)(y, "TxtAciklama").Text)
                    Tıkla(f, "BtnTemizle")
                    Assert.AreEqual(0, f.ÖgrenciList.Rows.Count)
                    Assert.AreEqual(0, f.ListBox1.Items.Count)
                    Assert.AreEqual("0", f.LBLseçilen.Text)
                    ' With the list emptied there is nothing to save, so Kaydet is disabled.
                    Assert.IsFalse(f.BtnKaydet.Enabled)
                    Tıkla(f, "BtnKapat")
                    ' Read right after Kapat: a closed screen is no longer visible.
                    açıkKaldı = f.Visible
                End Sub)
        StringAssert.Contains("AYRI SORU", yardım)
        StringAssert.Contains("Üst Boşluk", yardım)
        Assert.IsFalse(açıkKaldı)
        ' Closing the screen leaves ConnA as Nothing.
        Assert.IsNull(ConnA)
    End Sub

    ' --- rules the jobs rest on ---

    <Test>
    Public Sub EkleYalnızİşaretliSınıflarınÖğrencileriniAlırSonrakiEkleHerÖğrenciyiBirKezListeler()
        ' Only ticked classes are taken: unticking 9-B (class row 1) leaves 1 ticked class, so the
        ' first Ekle brings 9-A's three students ordered by hall and seat.
        Ekranda(Sub(f)
                    HücreyeTıkla(f.DersList, 1, 1)
                    HücreyeTıkla(f.SınıfList, 1, 1)
                    Assert.AreEqual("1", f.LBLseçilensınıf.Text)
                    Tıkla(f, "BtnEkle")
                    Assert.AreEqual({"Burak Can", "Ali Veli", "Cem Ak"}, Sütun(f.ÖgrenciList, 3))
                    ' Only the class that was not added stays in the class list.
                    Assert.AreEqual({"9-B"}, Sütun(f.SınıfList, 2))
                    HücreyeTıkla(f.SınıfList, 0, 1)
                    Tıkla(f, "BtnEkle")
                    ' The second Ekle merges 9-B into the list and re-sorts by hall and seat, and
                    ' no 9-A student appears twice.
                    Assert.AreEqual({"Burak Can", "Deniz Su", "Ali Veli", "Zeynep Kaya", "Cem Ak"}, Sütun(f.ÖgrenciList, 3))
                End Sub)
    End Sub

    <Test>
    Public Sub ÖğretmeniOlmayanSınıfBaşkaSınıfınÖğretmeniniGöstermez()
        ' A 10-B seat is added with no teacher row for 10-B, so its teacher cell must stay empty
        ' and not copy 10-A's.
        Sınavda("insert into SınavDagıtım (sınavkodu, dersadı, ögrsınıf, ögrno, ögradısoyadı, salonadı, yerno) values ('S2', '10-Fizik', '10-B', '401', 'Ece Ay', 'Salon2', '3')")
        Ekranda(Sub(f) Assert.AreEqual({"Can Demir", ""}, Sütun(f.SınıfList, 3)))
    End Sub

    ''' <summary>
    ''' LBLatanan counts every student who has a booklet, across separate saves: 3 after group A,
    ''' then 5 after group B is saved too.
    ''' </summary>
    <Test>
    Public Sub AtananKayıtlardanSonraSorusuOlanBütünÖğrencileriSayar()
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    f.ComboGrupSayısı.SelectedIndex = 1
                    PdfSeç(f, Kaynak)
                    Tıkla(f, "BtnKaydet")
                    Assert.AreEqual("3", f.LBLatanan.Text)
                    f.GrpB.PerformClick()
                    Tıkla(f, "BtnKaydet")
                    Assert.AreEqual("5", f.LBLatanan.Text)
                End Sub)
    End Sub

    <Test>
    Public Sub ÖğrencininAyrıSoruİşaretiGösterilirSatırıBoyanır()
        ' Separate-question flags on the student records, not on the course, for 103 and 205.
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "103", "ayrısoru", "True")
        Ekle(conn, "Ögrenciler", "sınıf", "9-B", "okulno", "205", "ayrısoru", "True")
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    ' Rows 3 and 4 are 205 and 103 in hall-and-seat order.
                    Assert.AreEqual({"", "", "", "True", "True"}, Sütun(f.ÖgrenciList, 9))
                    ' the course's flag too (Zeynep Kaya): Bisque
                    Assert.AreEqual({Color.Yellow, Color.Bisque}, {4, 3}.Select(Function(i) f.ÖgrenciList.Rows(i).DefaultCellStyle.BackColor).ToArray())
                End Sub)
    End Sub

    <Test>
    Public Sub SilHayırDenirseSorularKalırDersTamAtanmışsaAtandıOlur()
        ' Every row already has a path and a group, but the assigned flag is left unset.
        Sınavda("update SınavDagıtım set soruyolu1='x.pdf', sorugrup='A'")
        MesajlaraYanıt(DialogResult.No)
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    Tıkla(f, "BtnSil")
                    ' Answering No deletes nothing, and the course is still ticked as assigned
                    ' because all of its rows have booklets.
                    Assert.AreEqual(True, f.DersList.Rows(1).Cells(3).Value)
                End Sub)
        ' The flag is written to every row of the course.
        Assert.AreEqual({"x.pdf|A|ok"}, Sınavdan("select distinct soruyolu1 || '|' || sorugrup || '|' || atamakayıt from SınavDagıtım where dersadı='9-Matematik'"))
    End Sub

    <Test>
    Public Sub KaydetVarOlanKitapçığınÜzerineYazmazOptikFormCevapŞemasınınYerineBasılır()
        ' An optik.jpg in the program folder is what the optical-form option prints; Hazırla
        ' deletes it before each test.
        Using resim As New Bitmap(600, 80)
            resim.Save(IO.Path.Combine(Klasör, "optik.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Ekranda(Sub(f)
                    MatematikEkle(f)
                    PdfSeç(f, Kaynak)
                    Tıkla(f, "BtnKaydet")
                    f.CBoxCevapSemasi.Checked = True
                    f.CBoxOptikForm.Checked = True
                    ' Ticking the optical form unticks the answer sheet, since only one of them is
                    ' printed.
                    Assert.IsFalse(f.CBoxCevapSemasi.Checked)
                    Tıkla(f, "BtnKaydet")
                End Sub)
        ' A second save does not overwrite the existing A0 booklet; the index moves up, so the
        ' file ends in A1.
        Dim ikinci = IO.Path.Combine(Sorular, "9-Matematik-A1.pdf")
        Assert.IsTrue(IO.File.Exists(IO.Path.Combine(Sorular, "9-Matematik-A0.pdf")))
        ' substr with -6, 2 takes the two characters before ".pdf": for "…-A1.pdf" this gives
        ' "A1".
        Assert.AreEqual({"A1"}, Sınavdan("select distinct substr(soruyolu1, -6, 2) from SınavDagıtım where dersadı='9-Matematik'"))
        StringAssert.DoesNotContain("CEVAP", Çıktı("pdftotext", """" & ikinci & """ -"))
        ' `pdfimages -list` starts with two header lines; the first field of each row after them
        ' is the page number.
        Dim resimliSayfalar = Çıktı("pdfimages", "-list """ & ikinci & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2).Select(Function(s) s.Trim().Split(" "c)(0))
        ' The form image appears on pages 2 and 4, and the PDF text holds no answer-sheet heading.
        Assert.AreEqual({"2", "4"}, resimliSayfalar.ToArray())
    End Sub
End Class
