' Builds a printable PDF of labels, one per course sitting the chosen exam, and drives the
' exam-date, hall and student grids whose data that PDF and the other print buttons use. Picking a
' date loads its courses and halls, ticks the halls that hold students and selects the first hall.
' Selecting a hall lists its seats, places the assigned students and counts them per course. All
' these steps share form-level state: the exam code, date and time, hall name and capacity, the
' row indexes and the recordsets rs, rs1 and rs2. Each query runs against ConnA, except the
' student lookup in BEPkontrol, which uses conn.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.IO
Partial Public Class Rpr107OturmaDüzenleri

    ''' <summary>
    ''' Writes a grid of course labels into a PDF, with SütunSayısı columns and SatırSayısı row
    ''' heights per page. It then shows the PDF, or a watermarked copy of it when DemoBoolean is
    ''' set. Each label holds the course name from DerslerList column 1, then the exam date and
    ''' time.
    ''' </summary>
    Public Sub PdfDersAdi()
        KurumBilgileriYükleme()


        PdfDosya = ("sinavpaketkapagi_" & SınavKodu)
        Dim Dsylkyeri As Integer = 0

' If the old file can't be deleted, for example because it is still open in a viewer, the suffix
' goes up and the next name is tried. So "sinavpaketkapagi_<code>0.pdf" falls back to "...1.pdf",
' then "...2.pdf", and so on.
LblYeniDenme:
        dosyakayityolu = Application.StartupPath & "\" & PdfDosya & Dsylkyeri & ".pdf"

        Try
            If System.IO.File.Exists(dosyakayityolu) Then
                System.IO.File.Delete(dosyakayityolu)
            End If
        Catch ex As Exception
            Dsylkyeri = Dsylkyeri + 1
            GoTo LblYeniDenme
        End Try

        ' All four fonts share this size. Val turns non-numeric text into 0.
        Fsize = Val(ComboPaketYazıBoyutu.Text)

        pdfDoc = New Document(PageSize.A4, 10, 10, 10, 10)
        pdfyazar = PdfWriter.GetInstance(pdfDoc, New FileStream(dosyakayityolu, FileMode.OpenOrCreate))

        arial = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
        Font16 = New iTextSharp.text.Font(arial, Fsize, iTextSharp.text.Font.NORMAL)
        Font8b = New iTextSharp.text.Font(arial, Fsize, iTextSharp.text.Font.BOLD)
        Font7b = New iTextSharp.text.Font(arial, Fsize, iTextSharp.text.Font.ITALIC)
        Font8 = New iTextSharp.text.Font(arial, Fsize, iTextSharp.text.Font.BOLDITALIC)


        If Not pdfDoc.IsOpen() Then pdfDoc.Open()
        PaketVerileri()
        Dim pdfTable As New PdfPTable(SütunSayısı)

        pdfTable.WidthPercentage = 100
        pdfTable.SpacingBefore = 0
        pdfTable.SpacingAfter = 0
        pdfTable.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        pdfTable.HorizontalAlignment = Element.ALIGN_LEFT
        pdfTable.LockedWidth = True

        Dim pdfcell As New PdfPCell(New Phrase("", Font16))

        ' Bold and italic together take the bold-italic font. Either flag alone picks its own
        ' font, and neither keeps the normal Font16.
        If Fbold = True And Fitalik = True Then
            pdfcell = New PdfPCell(New Phrase("", Font8))
        ElseIf Fbold = True Then
            pdfcell = New PdfPCell(New Phrase("", Font8b))
        ElseIf Fitalik = True Then
            pdfcell = New PdfPCell(New Phrase("", Font7b))
        End If
        Dim EtiketFont = pdfcell.Phrase.Font

        ' Usable A4 area with 10-point margins, less 10 more. A4 is 595 by 842 points, so this
        ' gives 565 by 812. With 3 columns and 8 rows, each cell is about 188 wide and 101.5 tall.
        Genişlik = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin - 10
        Yükseklik = pdfDoc.PageSize.Height - pdfDoc.TopMargin - pdfDoc.BottomMargin - 10
        SütGen = (Genişlik / SütunSayısı)
        SatYük = (Yükseklik / SatırSayısı)

        Dim j As Integer = 0


        With DerslerList
            ' Rounds the cell count up to a whole number of table rows, because iTextSharp doesn't
            ' draw a row that is only partly filled. For example, 7 courses in 3 columns give 9
            ' cells, and the last 2 are blank. With no courses the count stays 0 and no cells are
            ' added.
            DrsSayi = .Rows.Count
            Do
                If DrsSayi Mod SütunSayısı = 0 Then Exit Do
                DrsSayi += 1
            Loop
            For j = 0 To DrsSayi - 1


                ' Padding cell: it is empty but keeps the row height, so the grid stays regular.
                If j > (.Rows.Count - 1) Then
                    Yazi = ""
                    pdfcell = New PdfPCell(New Phrase(Yazi, EtiketFont))
                    pdfcell.HorizontalAlignment = Element.ALIGN_CENTER
                    pdfcell.MinimumHeight = SatYük
                    pdfTable.AddCell(pdfcell)
                    Continue For
                End If
                Yazi = ""
                ' The leading line break pushes the course name down one line inside the label.
                Yazi = Yazi & vbCrLf & .Rows(j).Cells(1).Value & vbCrLf & SınavTarihi & " / " & SınavSaati

                pdfcell = New PdfPCell(New Phrase(Yazi, EtiketFont))
                pdfcell.HorizontalAlignment = Element.ALIGN_CENTER
                pdfcell.VerticalAlignment = Element.ALIGN_MIDDLE
                pdfcell.MinimumHeight = SatYük
                pdfTable.AddCell(pdfcell)
            Next
        End With

        pdfDoc.Add(pdfTable)
        pdfDoc.Close()


        ' Demo mode: the finished PDF is read back and stamped into a second file, and only that
        ' copy is shown. Without the watermark image, a message appears, the PDF is deleted and
        ' nothing is shown.
        If DemoBoolean Then
            Dim pdfReader As PdfReader = Nothing
            Dim pdfStamper As PdfStamper = Nothing
            Dim img As Image = Nothing
            Dim cb As PdfContentByte = Nothing
            Dim rect As Rectangle = Nothing
            Dim watermarkOriginator As Single
            Dim watermarkYOriginator As Single
            Dim pageCount As Integer = 0
            Dim FiligranResmi As String = Application.StartupPath & "\m-img.jpg"
            Dim watermarkedPdf As String = Application.StartupPath & "\" & "menZ0Ndemorapor.pdf"
            pdfReader = New iTextSharp.text.pdf.PdfReader(dosyakayityolu)
            rect = pdfReader.GetPageSizeWithRotation(1)
            pdfStamper = New PdfStamper(pdfReader, New FileStream(watermarkedPdf, FileMode.Create))
            Cvp = System.IO.File.Exists(FiligranResmi)
            If Cvp = False Then
                MsgBox("Programı DEMO olarak çalıştırdığınız için raporlar bölümünü kullanamazsınız.", vbCritical, "UYARI")
                System.IO.File.Delete(dosyakayityolu)
            Else

                img = iTextSharp.text.Image.GetInstance(FiligranResmi)
                ' An image larger than the page is first scaled to fit, and the scaled size is
                ' used to centre it. For example, a 300-point-wide image on a 595-point page
                ' starts at x = 147.5.
                If img.Width > rect.Width OrElse img.Height > rect.Height Then
                    img.ScaleToFit(rect.Width, rect.Height)
                    watermarkOriginator = ((rect.Width - img.ScaledWidth) / 2)
                    watermarkYOriginator = ((rect.Height - img.ScaledHeight) / 2)
                Else
                    watermarkOriginator = ((rect.Width - img.Width) / 2)
                    watermarkYOriginator = ((rect.Height - img.Height) / 2)
                End If

                img.SetAbsolutePosition(watermarkOriginator, watermarkYOriginator)
                pageCount = pdfReader.NumberOfPages
                For i As Integer = 1 To pageCount
                    ' Under-content puts the image behind the page's existing text, so the labels
                    ' stay readable.
                    cb = pdfStamper.GetUnderContent(i)
                    cb.AddImage(img)
                Next i
                pdfStamper.Close()
                pdfReader.Close()
                ' Only the watermarked copy is kept. The unstamped original is removed before the
                ' copy is shown.
                Cvp = System.IO.File.Exists(dosyakayityolu)
                If Cvp = True Then
                    System.IO.File.Delete(dosyakayityolu)
                End If

                PdfRaporGöster(watermarkedPdf)
            End If
        Else
            PdfRaporGöster(dosyakayityolu)
        End If

    End Sub


    Private Sub GrdTarih_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdTarih.CellClick
        RowindexTrh = GrdTarih.CurrentCell.RowIndex
        TarihSeç()
    End Sub
    Private Sub RBtnDikey_CheckedChanged(sender As Object, e As EventArgs) Handles RBtnDikey.CheckedChanged
        SayfayönüSecimi()
    End Sub
    Private Sub RBtnYatay_CheckedChanged(sender As Object, e As EventArgs) Handles RBtnYatay.CheckedChanged
        SayfayönüSecimi()
    End Sub

    ''' <summary>
    ''' CByoklama can only be ticked when RBtnDikey isn't checked. Choosing the other option ticks
    ''' it again.
    ''' </summary>
    Public Sub SayfayönüSecimi()
        If RBtnDikey.Checked Then
            CByoklama.Checked = False
            CByoklama.Enabled = False
        Else
            CByoklama.Checked = True
            CByoklama.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads everything for the exam row at RowindexTrh in GrdTarih. Any error on the way
    ''' re-enables the form and passes the error to Realhata.
    ''' </summary>
    Public Sub TarihSeç()
        Dim DRW As DataGridView


        On Error GoTo Hatava
        DRW = GrdTarih


        Cursor = Cursors.WaitCursor
        ' Setting this may tick every hall through its CheckedChanged handler. The loop below then
        ' clears every tick anyway, and SalonGöster re-ticks only the halls that have students.
        ' The final ticks therefore mark halls with assignments, not all halls.
        CboxTümüSalon.Checked = True
        SınavKodu = DRW.Rows(RowindexTrh).Cells(1).Value
        SınavTarihi = DRW.Rows(RowindexTrh).Cells(2).Value
        SınavGünü = DRW.Rows(RowindexTrh).Cells(3).Value
        SınavSaati = DRW.Rows(RowindexTrh).Cells(4).Value
        TopÖgr = 0

        ÖgrenciList.Rows.Clear()
        GridÖgrenciSayısı.Rows.Clear()

        With SalonList
            Dim j As Integer
            For j = 0 To .Rows.Count - 1
                .Rows(j).Cells(1).Value = False
                ' Columns 5 and 6 must be blank before SalonGöster runs, because it appends
                ' teacher names to column 6.
                .Rows(j).Cells(5).Value = ""
                .Rows(j).Cells(6).Value = ""
            Next
        End With

        DersYükle2()
        SalonGöster()

        ' Lets the grids repaint before the print buttons are re-evaluated.
        Application.DoEvents()
        SeçimKontrol()

        Cursor = Cursors.Default
        DRW = Nothing

        ' Auto-selects the first hall, so the student grids show data without a click.
        If SalonList.Rows.Count > 0 Then
            RowindexSLN = 0
            SalonList.Rows(RowindexSLN).Selected = True
            SalonSeç()
        End If
        Exit Sub
Hatava:
        Me.Enabled = True
        Realhata(Err.Number, Err.Description)
    End Sub


    ''' <summary>
    ''' Counts ticked halls from column 1 of SalonList. The four print buttons are on only when at
    ''' least one hall is ticked.
    ''' </summary>
    Public Sub SeçimKontrol()
        Dim DRW As DataGridView
        DRW = SalonList
        SlnSayi = 0
        For i = 0 To DRW.Rows.Count - 1
            If DRW.Rows(i).Cells(1).Value = True Then SlnSayi += 1
        Next
        BtnYazimza.Enabled = False
        BtnYazOturma.Enabled = False
        BtnYazPaket.Enabled = False
        BtnYazDersAdi.Enabled = False
        Select Case SlnSayi
            Case Is > 0
                BtnYazOturma.Enabled = True
                BtnYazPaket.Enabled = True
                BtnYazDersAdi.Enabled = True
                BtnYazimza.Enabled = True
        End Select
        LBLsecilenSalon.Text = "Seçilen Salon : " & SlnSayi
        DRW = Nothing
    End Sub
    Private Sub DerslerList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DerslerList.CellContentClick

    End Sub
    ''' <summary>
    ''' Fills DerslerList with one row per distinct course name in this exam's distribution. Column
    ''' 2 holds the number of distribution rows for that course. For example, rows for courses A, B,
    ''' A give A = 2 and B = 1.
    ''' </summary>
    Public Sub DersYükle2()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim row As String()
        Dim DRW As DataGridView, DeğerS, knt As Integer
        Dim vars As Boolean
        DRW = DerslerList
        DRW.Rows.Clear()
        knt = 0

        DeğerS = 1
        rs = New ADODB.Recordset
        rs.Open("select * from " & "SınavDagıtım where sınavkodu='" & SqlDeğeri(SınavKodu) & "'", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF And rs.BOF Then GoTo L1
        rs.MoveFirst()
        Do While Not rs.EOF
            DersAdı = rs.Fields("dersadı").Value & ""
            knt = 0
            vars = False
            With DRW
                ' Linear search for an existing row with the same course name. When one is found,
                ' only its count is raised.
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(1).Value = DersAdı Then
                        knt = Val(DRW.Rows(i).Cells(2).Value)
                        knt = knt + 1
                        .Rows(i).Cells(2).Value = knt
                        vars = True
                        Exit For
                    End If
                Next
            End With
            If vars = False Then
                ' Rows are appended in order after the grid was cleared, so the new row's index is
                ' always DeğerS - 1.
                row = New String() {DeğerS.ToString}
                DRW.Rows.Add(row)
                DRW.Rows(DeğerS - 1).Cells(1).Value = rs.Fields("dersadı").Value & ""
                knt = knt + 1
                DRW.Rows(DeğerS - 1).Cells(2).Value = knt
                DeğerS = DeğerS + 1
            End If
            rs.MoveNext()
        Loop
L1:
        rs.Close()
        rs = Nothing

        With DRW
            ' Sorting by name breaks the insertion order, so column 0 is renumbered from 1
            ' afterwards.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To DRW.Rows.Count - 1
                DRW.Rows(i).Cells(0).Value = i + 1
            Next
        End With

        DRW = Nothing
    End Sub


    Private Sub CboxTümüSalon_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub CboxTümüSalon_CheckedChanged_1(sender As Object, e As EventArgs) Handles CboxTümüSalon.CheckedChanged
        Dim DRW As DataGridView
        DRW = SalonList
        If CboxTümüSalon.Checked = True Then
            For i = 0 To DRW.Rows.Count - 1
                DRW.Rows(i).Cells(1).Value = True
            Next
        Else
            For i = 0 To DRW.Rows.Count - 1
                DRW.Rows(i).Cells(1).Value = False
            Next
        End If
        DRW = Nothing
        SeçimKontrol()
    End Sub
    Private Sub CBoxTümü_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub SalonList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles SalonList.CellContentClick
    End Sub
    ''' <summary>
    ''' For each hall row, this stores the number of assigned students in column 5 and sets a fill
    ''' colour from it. Halls with students are ticked, and column 6 gets their teacher names joined
    ''' with " - ".
    ''' </summary>
    Public Sub SalonGöster()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim j As Integer
        Dim SinavDB As String
        Dim xKntSalonDrs As Integer, sorgu As String, DRW As DataGridView
        xKntSalonDrs = 0
        MükDagıtım = False

        DRW = SalonList
        For j = 0 To DRW.Rows.Count - 1

            SinavDB = "SELECT COUNT(*) FROM SınavDagıtım where sınavkodu='" & SqlDeğeri(SınavKodu) &
              "' and salonadı='" & SqlDeğeri(DRW.Rows(j).Cells(2).Value) & "'"
            xKntSalonDrs = 0
            rs2 = New ADODB.Recordset
            rs2.Open(SinavDB, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            xKntSalonDrs += rs2.Fields(0).Value
            rs2.Close()
            rs2 = Nothing

            DRW.Rows(j).Cells(5).Value = xKntSalonDrs

            If xKntSalonDrs > 0 Then DRW.Rows(j).Cells(1).Value = True
            ' Colours compare the count with the capacity in column 4. For a capacity of 30: a
            ' count of 30 is GreenYellow, 0 is White, 32 is OrangeRed and 12 is Yellow. A hall
            ' with capacity 0 and no students matches the first test and shows GreenYellow.
            If Val(DRW.Rows(j).Cells(5).Value) = Val(DRW.Rows(j).Cells(4).Value) Then
                DRW.Rows(j).DefaultCellStyle.BackColor = Color.GreenYellow
            ElseIf Val(DRW.Rows(j).Cells(5).Value) = 0 Then
                DRW.Rows(j).DefaultCellStyle.BackColor = Color.White
            ElseIf Val(DRW.Rows(j).Cells(5).Value) > Val(DRW.Rows(j).Cells(4).Value) Then
                DRW.Rows(j).DefaultCellStyle.BackColor = Color.OrangeRed
            Else
                DRW.Rows(j).DefaultCellStyle.BackColor = Color.Yellow
            End If


            sorgu = "select * from " & "Ögretmengörevleri where sınavkodu='" & SqlDeğeri(SınavKodu) & "' and salonadı='" & SqlDeğeri(DRW.Rows(j).Cells(2).Value) & "'"
            rs = New ADODB.Recordset
            rs.Open(sorgu, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' With no teacher rows, the loop is skipped but the recordset is still closed.
            If rs.EOF And rs.BOF Then GoTo L1

            Do While Not rs.EOF
                If DRW.Rows(j).Cells(6).Value = "" Then
                    DRW.Rows(j).Cells(6).Value = rs.Fields("ögrtad").Value & ""
                Else
                    DRW.Rows(j).Cells(6).Value = DRW.Rows(j).Cells(6).Value & " - " & rs.Fields("ögrtad").Value & ""
                End If
                rs.MoveNext()
            Loop
L1:
            rs.Close()
            rs = Nothing

        Next

        With DRW
            ' Sorts halls by name (column 2) and renumbers column 0, so RowindexSLN refers to the
            ' sorted order.
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With


        DRW = Nothing
    End Sub
    Private Sub SalonList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SalonList.CellClick
        Dim DRW As DataGridView
        ' A click on a column header comes with row -1: no hall is clicked.
        If e.RowIndex < 0 Then Exit Sub
        DRW = SalonList
        RowindexSLN = DRW.CurrentCell.RowIndex
        ' A click on the tick column flips the tick by hand and recounts the selection. A click on
        ' any other column loads that hall's students.
        If e.ColumnIndex = 1 Then
            DRW.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not (Convert.ToBoolean(DRW.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
            If Convert.ToBoolean(DRW.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) Then
            End If
            SeçimKontrol()
        Else
            SalonSeç()
        End If
        DRW = Nothing

    End Sub
    ''' <summary>
    ''' Reads the hall at RowindexSLN into SalonAdı, BinaKat and Kapasite. It then rebuilds the seat
    ''' grid and refills it, along with the per-course counts.
    ''' </summary>
    Public Sub SalonSeç()
        Dim DRW As DataGridView

        On Error GoTo Hatava
        DRW = SalonList

        Cursor = Cursors.WaitCursor
        SalonAdı = SalonList.Rows(RowindexSLN).Cells(2).Value
        BinaKat = SalonList.Rows(RowindexSLN).Cells(3).Value
        Kapasite = SalonList.Rows(RowindexSLN).Cells(4).Value

        GridÖgrenciSayısı.Rows.Clear()
        Salonlistesi()
        ÖgrenciYükle()


        Cursor = Cursors.Default
        DRW = Nothing
        Exit Sub
Hatava:
        Me.Enabled = True
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Creates one empty row per seat, numbered 1 to Kapasite in column 0. A capacity of 0 leaves
    ''' the grid empty.
    ''' </summary>
    Public Sub Salonlistesi()
        Dim row As String()
        Dim DRW As DataGridView
        DRW = ÖgrenciList
        DRW.Rows.Clear()
        For i = 1 To Kapasite
            row = New String() {i.ToString}
            DRW.Rows.Add(row)
        Next
        DRW = Nothing
    End Sub

    ''' <summary>
    ''' Places each student in this exam and hall on the row whose seat number matches yerno. A
    ''' student whose seat has no row, such as a seat above the capacity, isn't shown.
    ''' </summary>
    Public Sub ÖgrenciYükle()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim DRW As DataGridView, sorgu As String

        DRW = ÖgrenciList

        ' Uses rs1, so the shared rs that BEPkontrol opens and releases on each call doesn't break
        ' this loop.
        rs1 = New ADODB.Recordset
        sorgu = "select * from " & "SınavDagıtım where sınavkodu='" & SqlDeğeri(SınavKodu) & "' and salonadı='" & SqlDeğeri(SalonAdı) & "'"
        rs1.Open(sorgu, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs1.EOF And rs1.BOF Then GoTo L1

        rs1.MoveFirst()
        Do While Not rs1.EOF
            With DRW
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(0).Value = rs1.Fields("yerno").Value & "" Then
                        ' A "(*) " prefix marks students for whom BEPkontrol finds the flag.
                        If BEPkontrol(rs1.Fields("ögrsınıf").Value & "", rs1.Fields("ögrno").Value & "") = True Then
                            .Rows(i).Cells(1).Value = "(*) " & rs1.Fields("ögradısoyadı").Value & ""
                        Else
                            .Rows(i).Cells(1).Value = rs1.Fields("ögradısoyadı").Value & ""
                        End If
                        .Rows(i).Cells(2).Value = rs1.Fields("ögrno").Value & ""
                        .Rows(i).Cells(3).Value = rs1.Fields("ögrsınıf").Value & ""
                        .Rows(i).Cells(4).Value = rs1.Fields("dersadı").Value & ""
                        .Rows(i).Cells(5).Value = rs1.Fields("sorugrup").Value & ""
                        DersAdı = .Rows(i).Cells(4).Value & ""
                        ' DersAdı must be set just before this call, because SalonDersSay counts
                        ' by it.
                        SalonDersSay()
                        Exit For
                    End If
                Next
            End With
            rs1.MoveNext()
        Loop
L1:
        rs1.Close()
        rs1 = Nothing
        DRW = Nothing
        ÖgrenciFotoYükle()

    End Sub
    ''' <summary>
    ''' Returns True if any record in Ögrenciler with this class and school number has a bep field
    ''' whose text is "True". It returns False when there is no match.
    ''' </summary>
    Public Function BEPkontrol(xSınıf As String, xÖgrNo As String) As Boolean
        Dim sorgu As String
        BEPkontrol = False
        sorgu = "select * from " & "Ögrenciler where sınıf='" & SqlDeğeri(xSınıf) & "' and okulno='" & SqlDeğeri(xÖgrNo) & "'"
        rs = New ADODB.Recordset
        rs.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF And rs.BOF Then GoTo L1

        rs.MoveFirst()
        Do While Not rs.EOF
            If rs.Fields("bep").Value & "" = "True" Then
                BEPkontrol = True
            End If
            rs.MoveNext()
        Loop
L1:
        rs.Close()
        rs = Nothing
    End Function
    ''' <summary>
    ''' Adds one to the count for DersAdı in GridÖgrenciSayısı, or adds a row for it with a count of
    ''' 1. The grid is then re-sorted by name and renumbered after every call.
    ''' </summary>
    Public Sub SalonDersSay()
        Dim KNT As Integer = 1, vars As Boolean
        Dim DRW As DataGridView
        Dim row As String()
        DRW = GridÖgrenciSayısı
        vars = False
        ' The next row number, taken before any row is added. Right after the Add, J - 1 is the
        ' index of the new row.
        Dim J = DRW.Rows.Count + 1
        With DRW
            For i = 0 To DRW.Rows.Count - 1

                If DRW.Rows(i).Cells(1).Value = DersAdı Then
                    KNT = Val(DRW.Rows(i).Cells(2).Value)
                    KNT = KNT + 1
                    DRW.Rows(i).Cells(2).Value = KNT
                    vars = True
                    GoTo L1
                End If
            Next
            If vars = False Then
                row = New String() {J.ToString}
                DRW.Rows.Add(row)
                DRW.Rows(J - 1).Cells(1).Value = DersAdı
                DRW.Rows(J - 1).Cells(2).Value = KNT
                J = J + 1
            End If
L1:

            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To DRW.Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With

        DRW = Nothing
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, so O'Neil becomes
    ''' O''Neil. The &amp; "" turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function SqlDeğeri(ByVal Değer As Object) As String
        Return Replace(CStr(Değer & ""), "'", "''")
    End Function
End Class
