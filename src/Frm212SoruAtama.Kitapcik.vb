' Assigns question booklet PDFs to the ticked students of an exam distribution and clears those
' assignments again. A chosen PDF's page count is estimated with a regex over its raw text. Saving
' rebuilds the PDF through MergePdfFiles into a numbered copy under the "sorular" folder beside
' the executable. That path, the group and a page count are then written into SınavDagıtım rows
' for each ticked student through SoruYoluKaydet1 and SoruKaydet. Form-level fields (DersAdı,
' ÖgrAd, ÖgrSınıf, ÖgrNo, SoruYolu1, Grp, SayfaSay, rs) carry values between these methods, so
' each must be set before the method that reads it runs.
Imports System.IO
Imports System.Text.RegularExpressions
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class Frm212SoruAtama
    ''' <summary>
    ''' For each ticked row in ÖgrenciList (checkbox column 8), clears question columns 6 and 7 in
    ''' the grids. It then blanks soruyolu1 and sorugrup in every SınavDagıtım row for that class,
    ''' number and the current DersAdı. Unlike SoruSilTümü, atamakayıt is left as it is.
    ''' </summary>
    Public Sub SoruSilSeçiliÖgrenci()
        ' Without an exam database path nothing runs, not even the wait cursor or progress bar.
        If SinavDosyaYolu = "" Then Exit Sub
        Dim SorguYaz1 As String
        Me.Cursor = Cursors.WaitCursor
        With ÖgrenciList
            Bar1.Visible = True
            Bar1.Minimum = 0
            ' Maximum is the row count while Value only reaches Count-1, so the bar never shows
            ' full before it is hidden.
            Bar1.Maximum = .Rows.Count
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                ' The cell value is used directly as the condition, relying on implicit Boolean
                ' conversion of the checkbox value.
                If .Rows(i).Cells(8).Value Then
                    ÖgrSınıf = CStr(.Rows(i).Cells(4).Value)
                    ÖgrNo = CStr(.Rows(i).Cells(5).Value)
                    ' DoEvents keeps the form repainting during the loop; the form is not disabled
                    ' here, so user input is processed meanwhile too.
                    Application.DoEvents()
                    .Rows(i).Cells(6).Value = Nothing
                    Dim j As Integer
                    For j = 0 To ÖgrenciList0.Rows.Count - 1
                        ' Rows match on class and number together; every matching row in
                        ' ÖgrenciList0 is cleared, not just the first.
                        If ÖgrenciList0.Rows(j).Cells(4).Value = ÖgrSınıf And ÖgrenciList0.Rows(j).Cells(5).Value = ÖgrNo Then ÖgrenciList0.Rows(j).Cells(6).Value = Nothing : ÖgrenciList0.Rows(j).Cells(7).Value = Nothing
                    Next
                    Bar1.Value = i
                    ' Single quotes are doubled so values containing apostrophes stay inside the
                    ' SQL literals, e.g. a class 5'A is sent as 5''A.
                    SorguYaz1 = "select * from SınavDagıtım where ögrsınıf='" & Replace(ÖgrSınıf, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "' and dersadı='" & Replace(DersAdı, "'", "''") & "'"
                    rs = New ADODB.Recordset
                    rs.Open(SorguYaz1, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' EOF and BOF both true means the query returned no rows; the recordset is
                    ' released before moving to the next student.
                    If rs.EOF And rs.BOF Then
                        rs.Close()
                        rs = Nothing
                        Continue For
                    End If
                    rs.MoveFirst()
                    Do While Not rs.EOF
                        ' Rows are edited in place through the dynamic cursor with optimistic
                        ' locking opened above, one Update per row.
                        rs.Fields.Item("soruyolu1").Value = ""
                        rs.Fields.Item("sorugrup").Value = ""
                        rs.Update()
                        rs.MoveNext()
                    Loop
                    rs.Close()
                    rs = Nothing
                End If
            Next
        End With
        ÖgrenciSay()
        Me.Cursor = Cursors.Default
        Bar1.Visible = False
        Dim asd As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        asd.ShowDialog()
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the whole folder of generated booklets and then clears the
    ''' assignments of every course.
    ''' </summary>
    Private Sub BtnTümünüSil_Click(sender As Object, e As EventArgs) Handles BtnTümünüSil.Click
        Dim yaz1 As String
        If MsgBox("Tüm soru atamaları silinecek. Emin misiniz?", vbYesNo + vbQuestion, "Silme Onayı") <> vbYes Then Exit Sub
        yaz1 = Application.StartupPath + "\sorular"
        If Directory.Exists(yaz1) Then
            Try
                ' Forcing collection and finalizers first lets unreleased readers or streams drop
                ' their file handles before the recursive delete. Any failure is swallowed, and
                ' the database clearing still runs.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Directory.Delete(yaz1, True)
            Catch ex As Exception
            End Try
        End If
        SoruSilTümü()
    End Sub

    ''' <summary>
    ''' Loops over every course in DersList and blanks soruyolu1, sorugrup and atamakayıt in all its
    ''' SınavDagıtım rows. It then unticks column 3 and resets the row colour that DagıtımDersiYükle
    ''' sets for atamakayıt "ok".
    ''' </summary>
    Public Sub SoruSilTümü()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim SorguYaz1 As String
        With DersList
            ' Returning here happens before the form is disabled, so no re-enabling is needed on
            ' this path.
            If .Rows.Count <= 0 Then Exit Sub
            Dim I As Integer
            ' The form is disabled so DoEvents inside the loop cannot start another action.
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            For I = 0 To .Rows.Count - 1
                ' DersAdı is overwritten for each course, which is why it is restored after the
                ' loop.
                DersAdı = CStr(.Rows(I).Cells(1).Value)
                Application.DoEvents()
                SorguYaz1 = "select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'"
                rs = New ADODB.Recordset
                rs.Open(SorguYaz1, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF And rs.BOF Then
                    rs.Close()
                    rs = Nothing
                Else
                    rs.MoveFirst()
                    Do While Not rs.EOF
                        rs.Fields.Item("soruyolu1").Value = ""
                        rs.Fields.Item("sorugrup").Value = ""
                        rs.Fields.Item("atamakayıt").Value = ""
                        rs.Update()
                        rs.MoveNext()
                    Loop
                    rs.Close()
                    rs = Nothing
                End If
                .Rows(I).Cells(3).Value = False
                .Rows(I).DefaultCellStyle.BackColor = Color.White
            Next
        End With
        ' The loop leaves DersAdı at the last course, so it is reset from the row at RowindexDrs
        ' before SınıfAl runs; RowindexDrs must be a valid row index here.
        DersAdı = CStr(DersList.Rows(RowindexDrs).Cells(1).Value)
        SınıfAl()
        CBoxTümü.Checked = True
        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Dim asd As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        asd.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lets the user pick a PDF, shows its path and an estimated page count.
    ''' </summary>
    Private Sub BtnAc_Click(sender As Object, e As EventArgs) Handles BtnAc.Click

        ' On any error the handler closes the stream if it was opened and reports through
        ' Realhata.
        On Error GoTo h1

        PdfAc.Title = "PDF DOSYASI AÇ"
        PdfAc.Filter = "PDF Dosyası(*.pdf)|*.pdf|Tüm dosyalar|*.*"
        PdfAc.FileName = ""
        ' FileName was reset just above, so a cancelled dialog leaves it empty and nothing
        ' changes.
        PdfAc.ShowDialog()
        If PdfAc.FileName = "" Then Exit Sub

        PdfYolu = PdfAc.FileName
        ' Setting this text raises LBLsoruYolu_TextChanged, which enables the show and save
        ' buttons.
        LBLsoruYolu.Text = PdfYolu

        'pdf dosyasın kaç sayfa olduğunu öğren

        Dim dosya As New FileStream(PdfYolu, FileMode.Open, FileAccess.Read)
        ' The whole file is read as text; only the ASCII object markers matter for the count.
        Dim sr As New StreamReader(dosya)
        Dim pdf As String = sr.ReadToEnd

        ' Matches "/Type /Page" followed by any character except "s", so "/Type /Pages" tree nodes
        ' are not counted. For example, one /Pages node plus three /Page objects gives 3.
        Const Pattern As String = "/Type\s*/Page[^s]"
        Dim R As New Regex(Pattern)
        Dim M As MatchCollection = R.Matches(pdf)

        LBLsayfaSayisi.Text = M.Count.ToString

        ' Closing the StreamReader also closes the FileStream underneath it.
        sr.Close()
        dosya = Nothing
        sr = Nothing
        pdf = Nothing
        R = Nothing
        M = Nothing
        Exit Sub
h1:
        ' dosya is still Nothing if the error happened before the stream was opened.
        If dosya IsNot Nothing Then dosya.Close()
        Realhata(Err.Number, Err.Description)

    End Sub

    ''' <summary>
    ''' Displays the path currently in the label through PdfRaporGöster; an empty path does nothing.
    ''' </summary>
    Private Sub BtnGöster_Click(sender As Object, e As EventArgs) Handles BtnGöster.Click
        On Error GoTo h1
        PdfYolu = LBLsoruYolu.Text
        If PdfYolu <> "" Then PdfRaporGöster(PdfYolu)
        Exit Sub
h1:
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Both buttons are enabled for any non-empty path. Clearing the path disables them and resets
    ''' the page count label to 0.
    ''' </summary>
    Private Sub LBLsoruYolu_TextChanged(sender As Object, e As EventArgs) Handles LBLsoruYolu.TextChanged
        BtnGöster.Enabled = True
        BtnKaydet.Enabled = True
        If LBLsoruYolu.Text = "" Then
            BtnGöster.Enabled = False
            BtnKaydet.Enabled = False
            LBLsayfaSayisi.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Builds a new booklet from the chosen PDF, counts its pages and assigns it to the ticked
    ''' students.
    ''' </summary>
    Private Sub BtnKaydet_Click(sender As Object, e As EventArgs) Handles BtnKaydet.Click

        Dim yaz1 As String = "", yaz2 As String = ""
        SoruYolu1 = LBLsoruYolu.Text
        ' Val yields 0 for non-numeric text. SayfaSay keeps the chosen file's count; the merged
        ' file's count is only shown in LBLsayfaSayisiYeni.
        SayfaSay = Val(LBLsayfaSayisi.Text)
        If SoruYolu1 = "" Then
            MsgBox("Soru yolu boş olamaz. Lütfen soru yolunu belirtiniz.", vbCritical, "UYARI")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Slashes are removed so the course name cannot introduce subfolders into the file name.
        ' DersAdı itself is kept, so the later database lookups in SoruKaydet find the course's
        ' rows.
        Dim ddd As String = ""
        ' Mid is 1-based, so the index runs from 1 to the length.
        For i As Integer = 1 To DersAdı.ToString.Length
            Dim uuu = Mid(DersAdı, i, 1)
            If uuu = "\" Or uuu = "/" Then Continue For
            ddd = ddd & uuu
        Next

        ' The base name is course plus group, e.g. course "Mat/1" with Grp "A" gives "Mat1-A"
        ' before GecersizKarakterleriDuzelt is applied.
        yaz2 = GecersizKarakterleriDuzelt(ddd & "-" & Grp)
        If Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\sorular") Then My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\sorular")
        Dim j As Integer = 0
        ' Takes the first unused numeric suffix so earlier booklets are kept. If Mat1-A0.pdf and
        ' Mat1-A1.pdf exist, the new file is Mat1-A2.pdf.
        Do
            yaz1 = Application.StartupPath & "\sorular\" & yaz2 & j & ".pdf"
            If Not My.Computer.FileSystem.FileExists(yaz1) Then Exit Do
            j += 1
        Loop

        MergePdfFiles(yaz1, SoruYolu1)
        ' From here SoruYolu1 points at the generated copy, so that copy's path is what gets saved
        ' for the students.
        SoruYolu1 = yaz1

        ' The generated file is re-read and counted with the same pattern used in BtnAc_Click.
        Dim dosya As New FileStream(yaz1, FileMode.Open, FileAccess.Read)
        Dim sr As New StreamReader(dosya)
        Dim pdf As String = sr.ReadToEnd
        sr.Close()

        Const Pattern As String = "/Type\s*/Page[^s]"
        Dim R As New Regex(Pattern)
        Dim M As MatchCollection = R.Matches(pdf)

        LBLsoruYoluYeni.Text = yaz1
        LBLsayfaSayisiYeni.Text = M.Count.ToString

        ' Relies on SoruYolu1, SayfaSay and Grp as set above.
        SoruYoluKaydet1()


        dosya = Nothing
        sr = Nothing
        pdf = Nothing
        R = Nothing
        M = Nothing
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Writes HedefDosyaAdi as an A4 document that copies each page of OrjinalDosyaAdi shifted down
    ''' by a top gap. It optionally adds a page-number line and fills even pages with an
    ''' optical-form image, an answer grid or a dot placeholder.
    ''' </summary>
    Public Sub MergePdfFiles(ByVal HedefDosyaAdi As String, OrjinalDosyaAdi As String)

        Dim doc1 As PdfReader = Nothing
        Dim NumOfPages As Integer = 0
        Dim content As PdfContentByte = Nothing
        Dim page1 As PdfImportedPage = Nothing
        Dim page As Integer = 0
        Dim fh As Font = FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.BOLD, BaseColor.BLUE)

        ÜstBosluk = Convert.ToDouble(NUDüstbosluk.Value)

        Dim doc11 As Document = New Document(PageSize.A4, 10, 10, 7, 7)
        ' The caller always passes a file name that does not exist yet, so OpenOrCreate creates a
        ' new file here.
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc11, New FileStream(HedefDosyaAdi, FileMode.OpenOrCreate))

        ' Tahoma is loaded from the system fonts folder with Identity-H encoding and embedding, so
        ' the Turkish characters in the texts below can be drawn; this throws if the font file is
        ' absent.
        Dim baseFontNormal As BaseFont = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "tahoma.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
        Dim font18Normal As Font = New Font(baseFontNormal, 18, iTextSharp.text.Font.BOLD)
        Dim font8Bold As Font = New Font(baseFontNormal, 8, iTextSharp.text.Font.BOLD)
        Dim font7Bold As Font = New Font(baseFontNormal, 7, iTextSharp.text.Font.BOLD)
        Dim font7normal As Font = New Font(baseFontNormal, 7, iTextSharp.text.Font.NORMAL)
        Dim font6normal As Font = New Font(baseFontNormal, 6, iTextSharp.text.Font.NORMAL)
        Dim font80Bold As Font = New Font(baseFontNormal, 80, iTextSharp.text.Font.BOLD)


        With doc11

            .AddCreationDate()
            .AddProducer()
            .Open()
        End With
        content = writer.DirectContent
        Dim page2 As Integer = 0
        Dim i As Integer = 0

        doc1 = New PdfReader(OrjinalDosyaAdi)
        NumOfPages = doc1.NumberOfPages

        ' Pads short files to an even page count: 0 or 1 page gives 2 iterations, 3 gives 4, 5
        ' gives 6. Any other count is kept, e.g. 7 pages gives 7 iterations with no extra page.
        i = NumOfPages
        Select Case i
            Case 0
                i = 2
            Case 1
                i = 2
            Case 3
                i = 4
            Case 5
                i = 6
        End Select

        Dim idx As Integer
        For idx = 1 To i
            page = idx
            If CBoxSayfaNo.Checked Then
                ' With the optical form on, even pages skip the page-number line.
                If idx Mod 2 = 0 And CBoxOptikForm.Checked Then GoTo DEVAM1

                Dim table As PdfPTable = New PdfPTable(1)
                table.TotalWidth = doc11.PageSize.Width - doc11.LeftMargin - doc11.RightMargin
                table.LockedWidth = True

                Dim c1 As PdfPCell = New PdfPCell(New Phrase("", font6normal))
                Yazi = "Sayfa No: " & page
                c1 = New PdfPCell(New Phrase(Yazi, font6normal))
                c1.HorizontalAlignment = Element.ALIGN_CENTER
                c1.Border = Rectangle.NO_BORDER
                table.AddCell(c1)
                doc11.Add(table)
            End If
DEVAM1:
            ' On even pages, the optical-form image is added when that option is on and the file
            ' exists. Otherwise a 20- or 25-column answer grid is drawn, or a one-cell dot table
            ' is added. iText skips NewPage on a page with nothing on it, so pages with no content
            ' are not kept.
            If idx Mod 2 = 0 Then
                If CBoxOptikForm.Checked Then
                    If File.Exists(Application.StartupPath & "\optik.jpg") Then
                        Dim jpg As Image = Image.GetInstance(Application.StartupPath & "\optik.jpg")
                        jpg.ScaleAbsolute(doc11.PageSize.Width - doc11.LeftMargin - doc11.RightMargin, 80)
                        doc11.Add(jpg)
                    End If
                ElseIf RBtnCevapSemasi20.Checked Or RBtnCevapSemasi25.Checked Then
                    Dim say20 As Integer = 0
                    If RBtnCevapSemasi20.Checked Then say20 = 20
                    If RBtnCevapSemasi25.Checked Then say20 = 25
                    Dim table As PdfPTable = New PdfPTable(say20)
                    table.TotalWidth = doc11.PageSize.Width - doc11.LeftMargin - doc11.RightMargin
                    table.LockedWidth = True

                    Dim c1 As PdfPCell = New PdfPCell(New Phrase("", font6normal))

                    Yazi = "CEVAPLARINIZI AŞAĞIDAKİ CEVAP ŞEMASINA BÜYÜK HARFLERLE YAZINIZ."
                    c1 = New PdfPCell(New Phrase(Yazi, font7Bold))
                    c1.HorizontalAlignment = Element.ALIGN_CENTER
                    c1.Colspan = say20
                    table.AddCell(c1)

                    Yazi = "CEVAP ŞEMASI"
                    c1 = New PdfPCell(New Phrase(Yazi, font7normal))
                    c1.HorizontalAlignment = Element.ALIGN_CENTER
                    c1.Colspan = say20
                    table.AddCell(c1)

                    Dim idx2 As Integer
                    ' After the two full-width title rows, one row numbers the answers 1..say20
                    ' and the next holds say20 empty boxes, each at least 16 points tall.
                    For idx2 = 1 To say20
                        Yazi = CStr(idx2)
                        c1 = New PdfPCell(New Phrase(Yazi, font6normal))
                        c1.HorizontalAlignment = Element.ALIGN_CENTER
                        table.AddCell(c1)
                    Next

                    For idx1 = 1 To say20
                        Yazi = ""
                        c1 = New PdfPCell(New Phrase(Yazi, font7normal))
                        c1.HorizontalAlignment = Element.ALIGN_CENTER
                        c1.MinimumHeight = 16
                        table.AddCell(c1)

                    Next

                    ' Drawn at an absolute position with its top 60 points above the page bottom,
                    ' independent of the flowing document content.
                    table.WriteSelectedRows(0, -1, doc11.LeftMargin, 60, content)

                Else
                    Dim table As PdfPTable = New PdfPTable(1)
                    table.TotalWidth = doc11.PageSize.Width - doc11.LeftMargin - doc11.RightMargin
                    table.LockedWidth = True

                    Dim c1 As PdfPCell = New PdfPCell(New Phrase("", font6normal))

                    Yazi = "."
                    c1 = New PdfPCell(New Phrase(Yazi, font6normal))
                    c1.HorizontalAlignment = Element.ALIGN_LEFT
                    c1.MinimumHeight = 2
                    c1.Border = Rectangle.NO_BORDER
                    table.AddCell(c1)

                    doc11.Add(table)
                End If
            End If

            ' Only real source pages are imported; padding iterations past NumOfPages get only the
            ' additions above.
            If Not NumOfPages < idx Then
                page2 = idx

                page1 = writer.GetImportedPage(doc1, page2)
                Dim rotation As Integer = doc1.GetPageRotation(page2)

                Dim tam1 As Double

                Dim genislik As Double
                genislik = doc1.GetPageSize(page2).Width
                Dim yukseklik As Double = doc1.GetPageSize(page2).Height


                ' When width exceeds height, the page is placed with matrix (0,-1,1,0), which
                ' turns it a quarter turn, and is raised by the rotated height minus the gap.
                ' Other pages are only moved down by the gap.
                If genislik > yukseklik Then
                    'Y  ekseni negatif olmuş
                    tam1 = doc1.GetPageSizeWithRotation(page2).Width
                    Dim bosluk As Double = ÜstBosluk * 10 * genislik / 297
                    content.AddTemplate(page1, 0, -1, 1, 0, 0, tam1 - bosluk)
                Else
                    'Y ekseni negatif değil
                    tam1 = doc1.GetPageSizeWithRotation(page2).Height
                    ' Example: a 595x842 page with ÜstBosluk 2 gives 2*10*842/297 ≈ 56.7 points of
                    ' downward shift.
                    Dim bosluk As Double = ÜstBosluk * 10 * yukseklik / 297
                    content.AddTemplate(page1, 0, -bosluk)
                End If
            End If

            ' Each iteration ends one output page, so the output has as many pages as iterations.
            doc11.NewPage()
        Next
        ' Closing the document finishes and closes the output file; the source reader is closed
        ' after it.
        doc11.Close()
        doc1.Close()
    End Sub

    ''' <summary>
    ''' Same checks as BtnKaydet_Click, but assigns the chosen path as it is, without building a
    ''' merged copy.
    ''' </summary>
    Public Sub Kaydet1()
        SoruYolu1 = LBLsoruYolu.Text
        SayfaSay = Val(LBLsayfaSayisi.Text)
        If SoruYolu1 = "" Then
            MsgBox("Soru yolu boş olamaz. Lütfen soru yolunu belirtiniz.", vbCritical, "UYARI")
            Exit Sub
        End If
        SoruYoluKaydet1()

    End Sub

    ''' <summary>
    ''' Writes SoruYolu1 and Grp into columns 6 and 7 of the ticked rows and of matching
    ''' ÖgrenciList0 rows, and stores each student through SoruKaydet. LBLatanan counts students
    ''' processed during the loop before ÖgrenciSay runs.
    ''' </summary>
    Public Sub SoruYoluKaydet1()
        Dim sayı As Integer = 0
        LBLatanan.Text = CStr(sayı)
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Bar1.Visible = True
        With ÖgrenciList
            Bar1.Minimum = 0
            Bar1.Maximum = .Rows.Count
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                Application.DoEvents()
                ' ÖgrAd, ÖgrSınıf and ÖgrNo must be set here because SoruKaydet reads them from
                ' the shared fields.
                If .Rows(i).Cells(8).Value = True Then
                    ÖgrAd = CStr(.Rows(i).Cells(3).Value)
                    ÖgrSınıf = CStr(.Rows(i).Cells(4).Value)
                    ÖgrNo = CStr(.Rows(i).Cells(5).Value)
                    .Rows(i).Cells(6).Value = SoruYolu1
                    .Rows(i).Cells(7).Value = Grp
                    Dim j As Integer
                    For j = 0 To ÖgrenciList0.Rows.Count - 1
                        If ÖgrenciList0.Rows(j).Cells(4).Value = ÖgrSınıf And ÖgrenciList0.Rows(j).Cells(5).Value = ÖgrNo Then
                            ÖgrenciList0.Rows(j).Cells(6).Value = SoruYolu1
                            ÖgrenciList0.Rows(j).Cells(7).Value = Grp
                        End If
                    Next
                    SoruKaydet()
                    ' The bar receives the count before it is incremented, so it trails by one
                    ' student.
                    Bar1.Value = sayı
                    ' The running total is kept in the label text and read back on every pass.
                    sayı = CInt(Val(LBLatanan.Text))
                    sayı = sayı + 1
                    LBLatanan.Text = CStr(sayı)
                End If
            Next
        End With
        ' Atanan counts every listed student that holds a question, not only this save.
        ÖgrenciSay()
        Bar1.Visible = False
        Me.Cursor = Cursors.Default
        Me.Enabled = True
        Dim asd As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        asd.ShowDialog()
    End Sub
    ''' <summary>
    ''' Updates every SınavDagıtım row matching course, name, class and number. No match returns
    ''' silently; unlike the delete methods, the student name is part of the filter.
    ''' </summary>
    Public Sub SoruKaydet()

        If SinavDosyaYolu = "" Then Exit Sub

        Dim SorguYaz1 As String = "select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "' and ögradısoyadı='" & Replace(ÖgrAd, "'", "''") & "' and ögrsınıf='" & Replace(ÖgrSınıf, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "'"
        rs = New ADODB.Recordset
        rs.Open(SorguYaz1, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF And rs.BOF Then
            rs.Close()
            rs = Nothing
            Exit Sub
        End If
        rs.MoveFirst()
        Do While Not rs.EOF
            rs.Fields.Item("soruyolu1").Value = SoruYolu1
            rs.Fields.Item("sorugrup").Value = Grp
            rs.Fields.Item("sayfasay").Value = SayfaSay
            rs.Update()
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Fills DersList with one row per distinct dersadı, taking sınavkodu and atamakayıt from the
    ''' first recordset row seen for that course. The row is ticked and coloured GreenYellow when
    ''' atamakayıt is "ok", then the list is sorted and renumbered.
    ''' </summary>
    Public Sub DagıtımDersiYükle()
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim vData() As String

        With DersList
            .Rows.Clear()
            say = 1
            rs = New ADODB.Recordset
            rs.Open("select * from SınavDagıtım", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not (rs.EOF And rs.BOF) Then

                rs.MoveFirst()
                Do While Not rs.EOF

                    For i = 0 To .Rows.Count - 1
                        ' Linear search for an existing row of the same course; the jump skips
                        ' adding but still advances the recordset. Appending "" turns a Null field
                        ' into an empty string for the comparison.
                        If .Rows(i).Cells(1).Value = rs.Fields.Item("dersadı").Value & "" Then GoTo şim1
                    Next


                    ReDim vData(0)
                    vData(0) = say.ToString

                    .Rows.Add(vData)
                    ' Rows are appended in order before sorting, so say-1 is the index of the row
                    ' just added.
                    .Rows(say - 1).Cells(1).Value = rs.Fields.Item("dersadı").Value & ""
                    .Rows(say - 1).Cells(2).Value = rs.Fields.Item("sınavkodu").Value & ""

                    .Rows(say - 1).Cells(3).Value = False
                    If rs.Fields.Item("atamakayıt").Value & "" = "ok" Then

                        .Rows(say - 1).Cells(3).Value = True
                        .Rows(say - 1).DefaultCellStyle.BackColor = Color.GreenYellow


                    End If

                    say = say + 1
şim1:
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
            rs = Nothing

            ' After sorting by course name, column 0 is renumbered 1..n in display order.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next

        End With
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BtnAciklamalar_Click(sender As Object, e As EventArgs) Handles BtnAciklamalar.Click
        Dim Frm212Aciklamalar As Form
        Frm212Aciklamalar = New Frm212Aciklamalar
        Frm212Aciklamalar.ShowDialog()
    End Sub

    Private Sub ÖgrenciList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ÖgrenciList.CellContentClick

    End Sub

    ''' <summary>
    ''' Closing the form closes the exam database connection through BaglanKapatSinav.
    ''' </summary>
    Private Sub Frm212SoruAtama_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BaglanKapatSinav()
    End Sub
End Class
