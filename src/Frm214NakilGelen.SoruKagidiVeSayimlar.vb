' Part of the form class that turns one student's exam data into a printable PDF question sheet,
' fills per-student count columns in the student grid, and handles the form's loading, layout and
' grid events. MergePdfFiles picks an output file name, opens a document, and on each odd page
' draws the header table built by PdfBaslikFoto. It then stamps the matching page of the question
' PDF at SoruYolu and opens the result. PdfBaslikFoto relies on pdfDoc and the fonts that
' MergePdfFiles sets first. ÖgrenciSoruSay subtracts from ÖgrDgtmSay, so ÖgrenciDagitimSay must
' run first for the same SınıfAdı and ÖgrNo. Both write into row Rowind of TLögrenciler.
Imports System.Drawing.Printing
Imports ADODB
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

Partial Public Class Frm214NakilGelen

    ''' <summary>
    ''' Builds the file name from the startup folder, KayıtDosyaAdi and an index starting at 0, and
    ''' writes the sheet only when LBLsayfaSayisi holds a count above zero. Val gives 0 for
    ''' non-numeric text, so then nothing is written or shown.
    ''' </summary>
    Sub MergePdfFiles(ByVal KayıtDosyaAdi As String)
        Dim pdftamam As Boolean = False
        Dim SayfaSayısı, sayac As Integer
        sayac = 0
        SayfaSayısı = 0
        Dim part1 As String = String.Empty

        Dim reader1 As PdfReader = Nothing
        Dim sayfasay As Integer = 0
        Dim cb As PdfContentByte = Nothing
        Dim page As PdfImportedPage = Nothing
        Dim ak, ab As Integer
        ak = 0
        Dim Font12B As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.BOLD, BaseColor.BLUE)
        Dim indPDF As Integer
        indPDF = 0
        Dim dosyaAd As String
        dosyaAd = KayıtDosyaAdi

        Dim PDFyol As String
10:     PDFyol = Application.StartupPath & "\" & dosyaAd & indPDF & ".pdf"
        ' If a file with this name exists, it is opened in its default program, that process is
        ' killed and the file is deleted. Any exception along the way raises the index and jumps
        ' back to rebuild the name, so a locked "Ad0.pdf" leads to trying "Ad1.pdf", and so on.
        Try
            If System.IO.File.Exists(PDFyol) Then
                Dim procc As Process
                procc = Process.Start(PDFyol)
                procc.Kill()
                File.Delete(PDFyol)
            End If
        Catch ex As Exception
            indPDF += 1
            GoTo 10
        End Try

        ' Reloads the institution fields that PdfBaslikFoto prints in the header, such as Başlık,
        ' ÖgretimYılı and Dönem.
        KurumBilgileriYükleme()

        SayfaSayısı = Val(LBLsayfaSayisi.Text)

        If SayfaSayısı > 0 Then
            ' A4 page with 10-point left and right margins and 7-point top and bottom margins.
            ' PdfBaslikFoto takes the header table's width from these values.
            pdfDoc = New Document(PageSize.A4, 10, 10, 7, 7)
            pdfyazar = PdfWriter.GetInstance(pdfDoc, New FileStream(PDFyol, FileMode.OpenOrCreate))
            ' Identity-H with embedding lets the Turkish letters in the labels, such as Ğ and İ,
            ' render.
            arial = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            ' PdfBaslikFoto prints labels in font4 (6-point) and values in font2 (7-point bold).
            ' The fonts are form fields, so they must be set here before the first header is
            ' drawn.
            font0 = New Font(arial, 18, iTextSharp.text.Font.BOLD)
            font1 = New Font(arial, 8, iTextSharp.text.Font.BOLD)
            font2 = New Font(arial, 7, iTextSharp.text.Font.BOLD)
            font3 = New Font(arial, 7, iTextSharp.text.Font.NORMAL)
            font4 = New Font(arial, 6, iTextSharp.text.Font.NORMAL)

            With pdfDoc
                .AddCreationDate()
                .AddProducer()
                .Open()
            End With

            cb = pdfyazar.DirectContent

            Dim PageCount As Integer
            ' The page count is raised to an even number only for 0, 1, 3 and 5 (0 or 1 give 2, 3
            ' gives 4, 5 gives 6). Any other value, such as 2, 4 or 7, passes through unchanged.
            PageCount = Val(LBLsayfaSayisi.Text)

30:         Select Case PageCount
                Case 0
                    PageCount = 2
                Case 1
                    PageCount = 2
                Case 3
                    PageCount = 4
                Case 5
                    PageCount = 6
            End Select

            ' Lets the form handle pending messages before the page loop runs.
            Application.DoEvents()

            sayfasay = 0

            If sayac < SayfaSayısı Then
                ' "x" or an empty SoruYolu means there is no question file. reader1 then stays
                ' Nothing and sayfasay stays 0, so the loop writes headers and blank pages only.
                If SoruYolu = "x" Or SoruYolu = "" Then
                Else
                    reader1 = New PdfReader(SoruYolu)
                    sayfasay = reader1.NumberOfPages
                End If
            End If

50:         For ab = 1 To PageCount
                ' Headers go on pages 1, 3, 5 and so on. With PageCount 4, pages 1 and 3 get a
                ' header, and pages 2 and 4 carry only question content.
                If ab Mod 2 = 1 Then
                    PdfBaslikFoto()
                End If
                If SoruYolu = "x" Or SoruYolu = "" Then
                Else
                    ' Output page ab takes source page ab, placed unscaled at the lower-left
                    ' origin. With a 3-page question file and PageCount 4, pages 1–3 are imported
                    ' and page 4 gets nothing.
                    If sayfasay >= ab Then
                        page = pdfyazar.GetImportedPage(reader1, ab)
                        cb.AddTemplate(page, 0, 0)
                    End If
                End If
                ' A page left without content (a back page past the question file's pages) is
                ' kept all the same, so that each header stays on an odd page.
                pdfyazar.PageEmpty = False
70:             pdfDoc.NewPage()
            Next ab
100:
150:        pdfDoc.Close()
            ' The reader is closed only after pdfDoc.Close, because the writer may still read
            ' imported page data from it while finishing the file.
            If reader1 IsNot Nothing Then reader1.Close()
            pdftamam = True
            ' Opens the finished file at PDFyol, which may carry a raised index from the retry
            ' loop above.
            PdfRaporGöster(PDFyol)
        End If
200:
    End Sub
    ''' <summary>
    ''' Builds the header as a six-column table. Column 1 holds the exam title and column 6 holds
    ''' the photo, each spanning six rows, and label/value pairs fill columns 2–5 at four cells per
    ''' row. A4's 595 points minus 20 of margins leaves 575. Split 6:2:5:2:4:2 across 21 parts, that
    ''' gives about 164, 55, 137, 55, 110 and 55 points.
    ''' </summary>
    Sub PdfBaslikFoto()
        Dim expertTable As PdfPTable = New PdfPTable(6)
        Dim colWidthPercentages() As Integer = {6, 2, 5, 2, 4, 2}
        expertTable.SetWidths(colWidthPercentages)

        expertTable.TotalWidth = pdfDoc.PageSize.Width - (pdfDoc.LeftMargin + pdfDoc.RightMargin)
        expertTable.HorizontalAlignment = Element.ALIGN_LEFT
        expertTable.SpacingBefore = 10.0F
        ' With LockedWidth set, TotalWidth is used as an absolute width rather than a percentage
        ' of the page.
        expertTable.LockedWidth = True

        Dim cell As PdfPCell = New PdfPCell(New Phrase("", font0))

        ' Yazi is a shared form field reused for each cell's text. This first cell stacks the
        ' title, a blank line, then the school year, term and exam name.
        Yazi = Başlık & vbCrLf & vbCrLf & ÖgretimYılı & " ÖĞRETİM YILI " & Dönem & " " & OrtakSınavAdı
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Rowspan = 6
        expertTable.AddCell(cell)

        Yazi = "SINAV SALONU:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        expertTable.AddCell(cell)

        Yazi = SalonAdı
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        expertTable.AddCell(cell)

        Yazi = "Öğrenci;"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        expertTable.AddCell(cell)

        Yazi = ""
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        expertTable.AddCell(cell)

        Dim resimimage As iTextSharp.text.Image
        ' With no photo file, an empty cell still spans six rows. This keeps the rows after it in
        ' columns 2–5 in the same place.
        If System.IO.File.Exists(ÖgrFoto) Then
            resimimage = iTextSharp.text.Image.GetInstance(ÖgrFoto)
            ' The photo is fitted inside 57×68 points with its aspect ratio kept; its cell then fits it to
            ' the cell's width and the six rows it spans.
            resimimage.ScaleToFit(57.0F, 68.0F)
            resimimage.Border = iTextSharp.text.Rectangle.BOX
            resimimage.BorderColor = iTextSharp.text.BaseColor.BLACK
            resimimage.BorderWidth = 1
            Dim resimcell As PdfPCell = New PdfPCell(resimimage, True)
            resimcell.Rowspan = 6
            resimcell.HorizontalAlignment = Element.ALIGN_CENTER
            expertTable.AddCell(resimcell)
        Else
            Yazi = ""
            cell = New PdfPCell(New Phrase(Yazi, font4))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.Rowspan = 6
            expertTable.AddCell(cell)
        End If

        ' The cells from here fill rows 2–6 in order: place number and name, then lesson and
        ' class-number, teacher and signature, date/time and score, and code/group and absence.
        ' That is exactly twenty cells, closing both six-row spans.
        Yazi = "YER NO:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = YerNo
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "ADI SOYADI:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = ÖgrAd
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "DERS ADI:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = DersAdı
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "SINIF-NO:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = SınıfAdı & " - " & ÖgrNo
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "ÖĞRETMENİ:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = ""
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "İMZASI:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = ""
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "TARİH/SAAT:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = SınavTarihi & " / " & SınavSaati
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "PUANI:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = ""
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "KODU/GRUP:"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = SınavKodu & " / " & SoruGrup
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = "GİRMEDİ (   )"
        cell = New PdfPCell(New Phrase(Yazi, font4))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        Yazi = ""
        cell = New PdfPCell(New Phrase(Yazi, font2))
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        expertTable.AddCell(cell)

        pdfDoc.Add(expertTable)
    End Sub
    ''' <summary>
    ''' Counts the SınavDagıtım rows for the current class and student number, doubling single
    ''' quotes so the values fit inside the SQL literals. The count is stored in ÖgrDgtmSay and grid
    ''' column 7. The row turns green when it equals the lesson count in LBLderssayisi.
    ''' </summary>
    Sub ÖgrenciDagitimSay(ByVal Rowind As Integer)
        ÖgrDgtmSay = 0
        Dim DgtmSay As String
        DgtmSay = "select count(*) from SınavDagıtım where ögrsınıf='" & Replace(SınıfAdı, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(DgtmSay, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' If no row comes back, ÖgrDgtmSay keeps the 0 set above.
        If rs1.EOF And rs1.BOF Then
        Else
            ÖgrDgtmSay = rs1.Fields(0).Value
        End If
        rs1.Close()
        rs1 = Nothing

        TLögrenciler.Rows(Rowind).Cells(7).Value = ÖgrDgtmSay
        ' The cell value is compared with the label text under late binding, so a count of 5
        ' matches the text "5".
        If TLögrenciler.Rows(Rowind).Cells(7).Value = LBLderssayisi.Text Then
            TLögrenciler.Rows(Rowind).DefaultCellStyle.BackColor = Color.FromArgb(100, 230, 30)
        End If
    End Sub
    ''' <summary>
    ''' The question count is the distribution count minus rows with no question path (null) and
    ''' rows marked 'x'. For example, 8 distributed, 2 null and 1 'x' gives 5. Its colour is applied
    ''' after the one from ÖgrenciDagitimSay, so a row where both match ends up in this colour.
    ''' </summary>
    Sub ÖgrenciSoruSay(ByVal Rowind As Integer)
        ÖgrsoruSay = 0
        Dim SoruOkutulmayan, SoruYok As Integer
        SoruOkutulmayan = 0
        SoruYok = 0

        Dim DgtmSoruSay As String
        DgtmSoruSay = "select count(*) from SınavDagıtım where ögrsınıf='" & Replace(SınıfAdı, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "' and soruyolu1 is null"
        rs1 = New ADODB.Recordset
        rs1.Open(DgtmSoruSay, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF And rs1.BOF Then
        Else
            SoruOkutulmayan = rs1.Fields(0).Value
        End If
        rs1.Close()
        rs1 = Nothing

        DgtmSoruSay = "select count(*) from SınavDagıtım where ögrsınıf='" & Replace(SınıfAdı, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "' and soruyolu1='x'"
        rs1 = New ADODB.Recordset
        rs1.Open(DgtmSoruSay, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.EOF And rs1.BOF Then
        Else
            SoruYok = rs1.Fields(0).Value
        End If
        rs1.Close()
        rs1 = Nothing
        ÖgrsoruSay = ÖgrDgtmSay - SoruOkutulmayan - SoruYok
        TLögrenciler.Rows(Rowind).Cells(8).Value = ÖgrsoruSay
        If TLögrenciler.Rows(Rowind).Cells(8).Value = LBLderssayisi.Text Then
            TLögrenciler.Rows(Rowind).DefaultCellStyle.BackColor = Color.FromArgb(30, 200, 210)
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to 7/8 of the primary screen and offsets it by 1/16, so a 1920-wide screen
    ''' gives a width of 1680 at x = 120. It then connects to the exam file, loads the class list
    ''' and selects the first class if there is one.
    ''' </summary>
    Private Sub Frm214NakilGelen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AnaFrm2.Icon
        Dim Genişlik, Yükseklik As Integer
        Genişlik = Screen.PrimaryScreen.Bounds.Width
        Yükseklik = Screen.PrimaryScreen.Bounds.Height
        Me.Size = New Size(CInt(Genişlik - Genişlik / 8), CInt(Yükseklik - Yükseklik / 8))
        Me.Location = New Point(CInt(Genişlik / 16), CInt(Yükseklik / 16))

        ' Setting Me.Size raises Resize, which sets the group box to 2/7 of the width. This line
        ' then applies 3/9 until the next resize.
        GroupBox1.Width = Me.Width * 3 / 9
        BtnDersAta.Enabled = False
        Dim RtbDatay As String = Application.StartupPath & "\SınıfSınavAçıklama.rtf"
        If System.IO.File.Exists(RtbDatay) Then
            RTB01.LoadFile(RtbDatay)
        End If

        KurumBilgileriYükleme()
        BaglanSinav(SinavDosyaYolu)
        EnbFalse()
        SınıfYüklemesi()
        SalonAl()

        If ComboSınıf.Items.Count > 0 Then
            ComboSınıf.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Fills ComboSınıf with each distinct sınıf value from Ögrenciler, in recordset order. Each
    ''' row's value is checked against every item already added, and only unseen values are
    ''' appended. Appending "" turns a null into an empty string, so it can be compared and added.
    ''' </summary>
    Sub SınıfYüklemesi()
        On Error GoTo hata
        TopÖgrSayısı = 0
        Me.Cursor = Cursors.WaitCursor
        With ComboSınıf
            .Items.Clear()
            rs = New ADODB.Recordset
            rs.Open("select * from Ögrenciler", conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF And rs.BOF Then GoTo 100
            rs.MoveFirst()

50:         If rs.EOF Then GoTo 100

            For i = 0 To .Items.Count - 1
                If .Items(i) = rs.Fields("sınıf").Value & "" Then
                    GoTo 240
                End If
            Next i
            .Items.Add(rs.Fields("sınıf").Value & "")

240:        rs.MoveNext()
            GoTo 50
100:        rs.Close()
        End With
        Me.Cursor = Cursors.Default
        Exit Sub
' Any runtime error lands here, restores the cursor and passes the error number and text to
' Realhata.
hata:
        Me.Cursor = Cursors.Default
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Stores the clicked row in RowindexÖGR before TLögrenciSeçimi runs.
    ''' </summary>
    Private Sub TLögrenciler_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles TLögrenciler.CellClick
        RowindexÖGR = TLögrenciler.CurrentCell.RowIndex
        TLögrenciSeçimi()
    End Sub
    ''' <summary>
    ''' Stores the clicked row in RowindexATN before DersBilgiDoldur runs.
    ''' </summary>
    Private Sub TLatananDersler_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles TLatananDersler.CellClick
        RowindexATN = TLatananDersler.CurrentCell.RowIndex
        DersBilgiDoldur()
    End Sub

    Private Sub Frm214NakilGelen_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        GroupBox1.Width = Me.Width * 2 / 7
    End Sub
    ''' <summary>
    ''' Closes the exam connection opened by BaglanSinav during load.
    ''' </summary>
    Private Sub Frm214NakilGelen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        BaglanKapatSinav()
    End Sub
    ''' <summary>
    ''' In full-row select mode, a column header's selection colour is set to the normal header
    ''' colour whenever a column's state changes. This keeps headers from looking highlighted.
    ''' </summary>
    Private Sub TLögrenciler_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles TLögrenciler.ColumnStateChanged
        Dim dgv As DataGridView = CType(sender, DataGridView)
        If dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = dgv.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub
    Private Sub TLatananDersler_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles TLatananDersler.ColumnStateChanged
        Dim dgv As DataGridView = CType(sender, DataGridView)
        If dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = dgv.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub
End Class
