' Frm112AtananDersler opened from the main window for the student chosen in its list: the class's
' courses against the student's, assigning and deleting them, and the select-all boxes.
<TestFixture>
Public Class Frm112Testleri
    <SetUp>
    Public Sub Hazırla()
        ' Each test starts from freshly built databases and an empty message log. MesajlaraYanıt
        ' sets the reply given to the screen's message boxes, here OK, until a test sets another.
        VeritabanlarınıKur()
        Mesajlar.Clear()
        MesajlaraYanıt(DialogResult.OK)
        ' Mehmet is inserted before Ali. The tests choose him as row 0 of the main window's list
        ' and Ali as row 1, which is why Aç defaults to row 1.
        Ekle(conn, "Ögrenciler", "sınıf", "10-B", "okulno", "201", "adısoyadı", "Mehmet Öz", "cinsiyeti", "Erkek")
        Ekle(conn, "Ögrenciler", "sınıf", "9-A", "okulno", "101", "adısoyadı", "Ali Yılmaz", "cinsiyeti", "Erkek")
        ' Class courses carry no level, while the student's own courses below carry the "9-"
        ' prefix. That is how the student's 9-Fizik makes the class's Fizik show Tamam.
        For Each ders In {"Matematik", "Fizik", "Kimya"}
            Ekle(conn, "sınıfdersleri", "sınıfadı", "9-A", "dersadı", ders)
        Next
        ' 10-B's only course is Tarih, and no exam in the schedule is for it.
        Ekle(conn, "sınıfdersleri", "sınıfadı", "10-B", "dersadı", "Tarih")
        ÖgrenciDersi("9-Fizik")
        ÖgrenciDersi("9-Edebiyat")
        ' The exam schedule lives in the file named by SınavDosyası, so it gets its own
        ' connection, closed before any screen opens.
        Dim sınav As New ADODB.Connection
        sınav.Open("Data Source=" & SınavDosyası)
        ' S1 and S2 are 9-A's Fizik and Matematik exams, and Kimya has none. S9 is for a 10-B
        ' course that 10-B does not have, so it must never show.
        Ekle(sınav, "SınavProgramı", "kod", "S1", "tarih", "12.01.2027", "gün", "Salı", "saat", "09:00", "sınıf", "9-A", "ders", "Fizik")
        Ekle(sınav, "SınavProgramı", "kod", "S2", "tarih", "13.01.2027", "gün", "Çarşamba", "saat", "10:00", "sınıf", "9-A", "ders", "Matematik")
        Ekle(sınav, "SınavProgramı", "kod", "S9", "tarih", "20.01.2027", "gün", "Çarşamba", "saat", "10:00", "sınıf", "10-B", "ders", "Kimya")
        sınav.Close()
    End Sub

    Private Sub ÖgrenciDersi(ders As String)
        ' Adds one course to Ali's record, repeating his class, number, name and gender as the
        ' screen saves them.
        Ekle(conn, "Ögrencidersleri", "ögrsınıf", "9-A", "ögrno", "101", "ögrad", "Ali Yılmaz", "ögrcins", "Erkek", "dersadı", ders)
    End Sub

    ' Starts the main window, chooses the student on row satır of its list and opens the screen.
    Private Sub Aç(iş As Action(Of Frm112AtananDersler), Optional satır As Integer = 1)
        Dim ana As New AnaFrm2
        ana.Show()
        Try
            Dim liste = Denetim(Of DataGridView)(ana, "GridÖgrenciler")
            ' Making a cell of the row current is what chooses the student, so the row index must
            ' exist in the list.
            liste.CurrentCell = liste.Rows(satır).Cells(2)
            ' Diyalogda runs the click and hands the dialog it opens to iş, so the test body runs
            ' while the screen is shown.
            Diyalogda(Of Frm112AtananDersler)(Sub() Tıkla(ana, "BtnAtananDersler"), iş)
        Finally
            ' The main window is closed even when an assertion inside iş fails.
            ana.Close()
        End Try
    End Sub

    ' A click on a SEÇ cell, as the grid raises it.
    Private Sub SeçTıkla(grid As DataGridView, satır As Integer)
        ' OnCellClick is protected, so reflection raises CellClick. Column 1 is the SEÇ column,
        ' and CurrentCell is left unchanged. Each call toggles that row's tick, as the select-all
        ' test shows.
        GetType(DataGridView).GetMethod("OnCellClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(1, satır)})
    End Sub

    Private Function Sınıf(f As Form) As DataGridView
        Return Denetim(Of DataGridView)(f, "GridSınıfaAtananDersler")
    End Function

    Private Function Ögrenci(f As Form) As DataGridView
        Return Denetim(Of DataGridView)(f, "GridÖgrenciyeAtananDersler")
    End Function

    ' Each row's cells from DERS on, joined with "|".
    Private Function Hücreler(grid As DataGridView, Optional son As Integer = 7) As List(Of String)
        ' Enumerable.Range(2, son - 1) gives son - 1 columns from column 2. The default son = 7
        ' gives columns 2 to 7: course, mark, exam code, date, day and time. son = 2 gives the
        ' course alone, and son = 3 gives the course and mark. Empty cells read "" through & "".
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", Enumerable.Range(2, son - 1).Select(Function(i) r.Cells(i).Value & ""))).ToList()
    End Function

    Private Function ÖgrenciDersleri() As List(Of String)
        ' Reads Ali's saved courses from the database in name order, so tests check what was
        ' stored and not what the grid shows.
        Return Satırlar(conn, "select dersadı, sınavkodu, sınavtarihi, sınavgünü, sınavsaati, ögrad, ögrcins from Ögrencidersleri where ögrno='101' order by dersadı").Select(Function(r) String.Join("|", r)).ToList()
    End Function

    <Test>
    Public Sub AçılıncaSınıfDersleriSınavlarıylaVeÖgrencininDersleriGörünür()
        Dim sınıfDersleri As List(Of String) = Nothing, ögrDersleri As List(Of String) = Nothing
        Dim renkler As List(Of Color) = Nothing
        Dim başlık As String = ""
        Aç(Sub(f)
               başlık = Denetim(Of Label)(f, "LBLögrenci").Text
               sınıfDersleri = Hücreler(Sınıf(f))
               ögrDersleri = Hücreler(Ögrenci(f), 2)
               ' The course the student already has is painted GreenYellow, and the others are
               ' White.
               renkler = Sınıf(f).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.BackColor).ToList()
           End Sub)
        Assert.AreEqual("9-A - 101 - Ali Yılmaz", başlık)
        ' Rows come in name order. Fizik is marked Tamam because Ali has 9-Fizik, and Kimya has no
        ' exam, so its cells are blank.
        CollectionAssert.AreEqual({"Fizik|Tamam|S1|12.01.2027|Salı|09:00", "Kimya|||||", "Matematik||S2|13.01.2027|Çarşamba|10:00"}, sınıfDersleri)
        ' 9-Edebiyat is not a 9-A class course, yet it stays in the student's list.
        CollectionAssert.AreEqual({"9-Edebiyat", "9-Fizik"}, ögrDersleri)
        CollectionAssert.AreEqual({Color.GreenYellow, Color.White, Color.White}, renkler)
    End Sub

    <Test>
    Public Sub DersAtaSeçiliDersleriSınavlarıylaKaydederVarOlanıAtlar()
        Dim ögrDersleri As List(Of String) = Nothing, işaretler As List(Of String) = Nothing
        Aç(Sub(f)
               SeçTıkla(Sınıf(f), 1) ' Kimya left out
               ' All rows start ticked, so with Kimya unticked the click assigns Fizik and
               ' Matematik. Fizik is already Ali's and is skipped.
               Tıkla(f, "BtndersAta")
               ögrDersleri = Hücreler(Ögrenci(f), 2)
               işaretler = Hücreler(Sınıf(f), 3)
           End Sub)
        ' Only 9-Matematik is added, with the level prefix, the S2 exam, and Ali's name and
        ' gender. 9-Fizik keeps its empty exam cells, so it was not rewritten.
        CollectionAssert.AreEqual({"9-Edebiyat|||||Ali Yılmaz|Erkek", "9-Fizik|||||Ali Yılmaz|Erkek", "9-Matematik|S2|13.01.2027|Çarşamba|10:00|Ali Yılmaz|Erkek"}, ÖgrenciDersleri())
        CollectionAssert.AreEqual({"9-Edebiyat", "9-Fizik", "9-Matematik"}, ögrDersleri)
        CollectionAssert.AreEqual({"Fizik|Tamam", "Kimya|", "Matematik|Tamam"}, işaretler)
    End Sub

    <Test>
    Public Sub DersSilSorarHayırdaDokunmazEvetteSeçilileriSiler()
        Dim sorudanSonra As List(Of String) = Nothing, ögrDersleri As List(Of String) = Nothing, işaretler As List(Of String) = Nothing
        Dim fizikRengi As Color
        Aç(Sub(f)
               SeçTıkla(Ögrenci(f), 0) ' 9-Edebiyat kept
               ' The first delete is answered No and must leave both courses.
               MesajlaraYanıt(DialogResult.No)
               Tıkla(f, "BtnDersSil")
               sorudanSonra = ÖgrenciDersleri()
               ' The Yes reply lets the delete remove 9-Fizik, the only one still ticked.
               MesajlaraYanıt(DialogResult.Yes)
               Tıkla(f, "BtnDersSil")
               ögrDersleri = Hücreler(Ögrenci(f), 2)
               işaretler = Hücreler(Sınıf(f), 3)
               fizikRengi = Sınıf(f).Rows(0).DefaultCellStyle.BackColor
           End Sub)
        ' Both delete clicks asked for confirmation, and nothing else showed a message.
        Assert.AreEqual(2, Mesajlar.Count)
        StringAssert.StartsWith("SİLME ONAYI: Seçili dersler öğrenciden silinecek", Mesajlar(0))
        Assert.AreEqual(2, sorudanSonra.Count)
        CollectionAssert.AreEqual({"9-Edebiyat|||||Ali Yılmaz|Erkek"}, ÖgrenciDersleri())
        CollectionAssert.AreEqual({"9-Edebiyat"}, ögrDersleri)
        ' With 9-Fizik gone, no class course is marked any more, and Fizik's row turns back to
        ' White.
        CollectionAssert.AreEqual({"Fizik|", "Kimya|", "Matematik|"}, işaretler)
        Assert.AreEqual(Color.White, fizikRengi)
    End Sub

    <Test>
    Public Sub TümünüSeçKutularıListeyiİşaretlerVeTemizlerDüğmeBoştaKapanır()
        Dim durumlar As New List(Of String)
        Aç(Sub(f)
               For Each ad In {"Sınıf", "Ögrenci"}
                   Dim kutu = Denetim(Of CheckBox)(f, If(ad = "Sınıf", "CBtümüSinif", "CBtümüÖgrenci"))
                   Dim grid = If(ad = "Sınıf", Sınıf(f), Ögrenci(f))
                   Dim düğme = Denetim(Of Button)(f, If(ad = "Sınıf", "BtndersAta", "BtnDersSil"))
                   ' A state is the rows' SEÇ values and then the button's Enabled, for example
                   ' "True,False,False True".
                   Dim durum = Function() String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value))) & " " & düğme.Enabled
                   durumlar.Add(durum())
                   ' Unticking select-all clears every row and disables the button.
                   kutu.Checked = False
                   durumlar.Add(durum())
                   ' Ticking one row enables the button again.
                   SeçTıkla(grid, 0)
                   durumlar.Add(durum())
                   ' Unticking that row leaves none ticked and disables the button.
                   SeçTıkla(grid, 0)
                   durumlar.Add(durum())
                   ' Ticking select-all again ticks every row.
                   kutu.Checked = True
                   durumlar.Add(durum())
               Next
           End Sub)
        ' The class grid has three rows and the student grid two, so the second five states are
        ' one value shorter.
        CollectionAssert.AreEqual({"True,True,True True", "False,False,False False", "True,False,False True", "False,False,False False", "True,True,True True",
                                   "True,True True", "False,False False", "True,False True", "False,False False", "True,True True"}, durumlar)
    End Sub

    <Test>
    Public Sub BaşkaSeviyedekiÖgrenciDersiniKendiSeviyesiyleVeSınıfınınSınavıylaAlır()
        Dim sınıfDersleri As List(Of String) = Nothing
        ' Row 0 chooses Mehmet of 10-B.
        Aç(Sub(f)
               sınıfDersleri = Hücreler(Sınıf(f))
               Tıkla(f, "BtndersAta")
           End Sub, 0)
        ' Kimya's exam is 10-B's, and 10-B has no Kimya course: only Tarih, with no exam
        CollectionAssert.AreEqual({"Tarih|||||"}, sınıfDersleri)
        ' The saved course takes the level "10-" and an empty exam code, since 10-B's Tarih has no
        ' exam.
        CollectionAssert.AreEqual({"10-Tarih||Mehmet Öz|Erkek"}, Satırlar(conn, "select dersadı, sınavkodu, ögrad, ögrcins from Ögrencidersleri where ögrno='201'").Select(Function(r) String.Join("|", r)).ToList())
    End Sub

    <Test>
    Public Sub SınavDosyasıYokkenDerslerSınavsızGörünürVeSınavsızKaydedilir()
        Çalıştır(conn, "update KurumBilgileri set sinavdosyayolu=''")
        ' Clearing the exam file path and reloading the institution settings leaves the screen
        ' with no exam file to read.
        KurumBilgileriYükleme()
        Dim sınıfDersleri As List(Of String) = Nothing
        Aç(Sub(f)
               sınıfDersleri = Hücreler(Sınıf(f))
               Tıkla(f, "BtndersAta")
           End Sub)
        ' Without exam data the exam cells are empty, but the Tamam mark still comes from the
        ' student's courses.
        CollectionAssert.AreEqual({"Fizik|Tamam||||", "Kimya|||||", "Matematik|||||"}, sınıfDersleri)
        ' Index 3 of the name-ordered list is 9-Matematik, after 9-Edebiyat, 9-Fizik and 9-Kimya.
        ' Every row was ticked, so Kimya was assigned too.
        StringAssert.StartsWith("9-Matematik|||||", ÖgrenciDersleri()(3))
    End Sub

    <Test>
    Public Sub ÖgrenciListesiBoşkenDüğmeEkranAçmaz()
        Çalıştır(conn, "delete from Ögrenciler")
        Dim ana As New AnaFrm2
        ana.Show()
        Try
            ' With no student rows there is no one to open the screen for, and the click must not
            ' throw.
            Assert.DoesNotThrow(Sub() Tıkla(ana, "BtnAtananDersler"))
        Finally
            ana.Close()
        End Try
    End Sub
End Class
