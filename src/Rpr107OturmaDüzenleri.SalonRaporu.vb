' Builds the per-hall PDF reports of an exam with iTextSharp and runs the form that drives them. A
' print button calls PdfSalonRaporu, which opens one document and creates the shared fonts. For
' each hall ticked in SalonList it runs SalonSeç and then builds either the seating-plan page or
' the signature-list page. The seating-plan page holds a header, a plan drawn from the hall's
' OturmaDüzenleri record, the course counts and an optional attendance list. The builders share
' class-level state instead of parameters: pdfDoc, pdfyazar, the fonts, the scratch string Yazi,
' the layout values and the seat counter SıraNo. So the document and fonts must exist before any
' builder runs, and PDFVerileriSıfırla must come before PDFOturmaDüzeniAl for each hall.
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class Rpr107OturmaDüzenleri

#Region "Sabit ve Değişkenler"

#End Region

#Region "PDF Yazdırma CODE"


    ''' <summary>
    ''' Attendance table for the current hall, fixed at 248 points wide so it fits the left-hand
    ''' column in landscape, where PdfOturmaSayfası draws the plan starting 258 points from the
    ''' margin.
    ''' </summary>
    Sub PdfYoklamaTabloEkle()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 5
        Tablo = New PdfPTable(Kolon)
        ' Thirteen width units over 248 points give about 19 points each: the number column is
        ' about 19, the name column about 95, and the signature column about 57.
        Dim relativeWidths() As Integer = {1, 5, 2, 2, 3}
        Dim cell As PdfPCell
        Tablo.SpacingBefore = 5
        Tablo.SetWidths(relativeWidths)
        Tablo.TotalWidth = 248
        Tablo.HorizontalAlignment = Rectangle.ALIGN_LEFT
        Tablo.LockedWidth = True

        cell = New PdfPCell(New Phrase("", Font16))
        Yazi = "SALON YOKLAMA LİSTESİ"
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Colspan = 5
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)

        ' Five header cells, one per column, all placed on a single row under the title cell that
        ' spans the five columns.
        Yazi = "SIRA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "AD SOYAD"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "NO"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "SINIF"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "İMZA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)

        ' Each ÖgrenciList row becomes one table row, including rows with an empty name. Cells 0
        ' to 3 are copied and a fifth, blank cell is left for the signature.
        With ÖgrenciList
            Dim BEP As Boolean
            For i = 0 To (.Rows.Count - 1)
                BEP = False
                ' A student is highlighted only when CBoxBEP is ticked and the name in cell 1
                ' starts with the three characters "(*)". The legend row below explains that
                ' marker.
                If CBoxBEP.Checked And Mid(.Rows(i).Cells(1).Value, 1, 3) = "(*)" Then BEP = True
                For j = 0 To 4
                    If j < 4 Then
                        Yazi = .Rows(i).Cells(j).Value
                        cell = New PdfPCell(New Phrase(Yazi, font5))
                    Else
                        Yazi = ""
                        cell = New PdfPCell(New Phrase(Yazi, font5))
                    End If
                    ' The flag is set once per row, so all five cells of a BEP student's row turn
                    ' pink together.
                    If BEP Then cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightPink)
                    Tablo.AddCell(cell)
                Next
            Next
        End With

        ' The footer rows span all five columns with no border, so they stay inside the same
        ' 248-point block under the list.
        Yazi = "(*) BEP' li öğrenci."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = Rectangle.NO_BORDER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        Tablo.AddCell(cell)

        Yazi = "NOT: Öğrenci sınava katılmamış ise karşısına -GİRMEDİ- yazınız."
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Colspan = 5
        cell.Border = Rectangle.NO_BORDER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        Tablo.AddCell(cell)

        Yazi = "Yoklama listesine göre ..... (.........) öğrenci sınava katılmamıştır."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = Rectangle.NO_BORDER
        cell.HorizontalAlignment = Element.ALIGN_LEFT
        Tablo.AddCell(cell)

        Yazi = "Görevli gözetmen imza : .................."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = Rectangle.NO_BORDER
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        Tablo.AddCell(cell)

        ' Added to the document flow, so the table follows whatever was added last: the course
        ' table in PdfOturmaSayfası.
        pdfDoc.Add(Tablo)
    End Sub

    ''' <summary>
    ''' Table of courses and student counts for the current hall, 248 points wide like the
    ''' attendance list. Its nine width units give about 28, 193 and 28 points.
    ''' </summary>
    Sub PdfDersTabloEkle()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 3
        Tablo = New PdfPTable(Kolon)
        Dim relativeWidths() As Integer = {1, 7, 1}
        Dim cell As PdfPCell
        Tablo.SpacingBefore = 5
        Tablo.SetWidths(relativeWidths)
        Tablo.TotalWidth = 248
        Tablo.HorizontalAlignment = Rectangle.ALIGN_LEFT
        Tablo.LockedWidth = True

        cell = New PdfPCell(New Phrase("", Font16))
        Yazi = "SINAV YAPILACAK DERSLER VE ÖĞRENCİ SAYILARI"
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Colspan = 3
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)

        Yazi = "SIRA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)
        Yazi = "DERS"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)
        Yazi = "ÖS"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)

        ' Every grid cell is added in order, and the table closes a row after each three cells.
        ' The grid's columns therefore need to line up with the three headers SIRA, DERS and ÖS.
        With GridÖgrenciSayısı
            For i = 0 To (.Rows.Count - 1)
                For j = 0 To (.Columns.Count - 1)
                    Yazi = .Rows(i).Cells(j).Value
                    cell = New PdfPCell(New Phrase(Yazi, Font7))
                    cell.HorizontalAlignment = Element.ALIGN_LEFT
                    Tablo.AddCell(cell)
                Next
            Next
        End With

        pdfDoc.Add(Tablo)
    End Sub

    ''' <summary>
    ''' Page header spanning the whole text width. Columns 0 and 1 (title and "SALON OTURMA DÜZENİ")
    ''' each span four rows. Columns 2 and 3 hold the label and value pairs for supervisor, date,
    ''' time and code. Column 4 holds "SALON" on the first row and the hall name over the other
    ''' three rows.
    ''' </summary>
    Sub PdfBaşlık()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 5
        Tablo = New PdfPTable(Kolon)
        Dim relativeWidths() As Integer = {9, 9, 2, 4, 3}
        Dim cell As PdfPCell
        ' Each of the four label rows is at least 13 points high, so the header is at least 52
        ' points tall.
        Dim YüksekSatır As Integer = 13
        Tablo.SetWidths(relativeWidths)
        Tablo.WidthPercentage = 100
        Tablo.SpacingBefore = 0
        Tablo.SpacingAfter = 0
        ' With LockedWidth set, this total width sizes the table. For portrait A4, 595 minus 10
        ' and 10 gives 575 points, split 9:9:2:4:3, so the title column is about 192 points.
        Tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        Tablo.HorizontalAlignment = Rectangle.ALIGN_LEFT
        Tablo.LockedWidth = True

        cell = New PdfPCell(New Phrase("", Font16))
        ' The title stacks Başlık, a blank line, and then the year, term and exam name on one
        ' line.
        Yazi = Başlık & vbNewLine & vbNewLine & ÖgretimYılı & " ÖĞRETİM YILI " & Dönem & " " & OrtakSınavAdı
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Rowspan = 4
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)

        Yazi = "SALON OTURMA DÜZENİ"
        cell = New PdfPCell(New Phrase(Yazi, Font16))
        cell.Rowspan = 4
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)

        Yazi = "GÖZETMEN: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        Tablo.AddCell(cell)
        Yazi = GrvÖgr
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        Tablo.AddCell(cell)

        Yazi = "SALON"
        cell = New PdfPCell(New Phrase(Yazi, Font8b))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightBlue)
        Tablo.AddCell(cell)

        Yazi = "SINAV TARİHİ: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)
        Yazi = SınavTarihi & " " & SınavGünü
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)

        ' Placed after the date pair, this cell starts on the second row of column 4 and fills
        ' rows two to four under the "SALON" cell.
        Yazi = SalonAdı
        cell = New PdfPCell(New Phrase(Yazi, Font14b))
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Rowspan = 3
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightBlue)
        Tablo.AddCell(cell)

        Yazi = "SINAV SAATİ: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.MinimumHeight = YüksekSatır
        Tablo.AddCell(cell)
        Yazi = SınavSaati
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)

        Yazi = "SINAV KODU: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)
        Yazi = SınavKodu
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        Tablo.AddCell(cell)

        pdfDoc.Add(Tablo)
    End Sub

    ''' <summary>
    ''' Clears the layout values and restarts seat numbering at 1 before each hall. Without this, a
    ''' hall with no OturmaDüzenleri record would reuse the previous hall's groups and desk counts,
    ''' and seat numbers would carry on from the previous page.
    ''' </summary>
    Public Sub PDFVerileriSıfırla()
        GrupSayısı = 0 : Kürsü = "" : SıraSayısı1 = 0 : SıraSayısı2 = 0 : SıraSayısı3 = 0
        SıraSayısı4 = 0 : SıraSayısı5 = 0 : SıraSayısı6 = 0 : Y1 = 0 : SıraNo = 1
        GN = 0 : Yükseklik = 0 : Genişlik = 0 : YatayAra = 0 : X1 = 0
    End Sub

    ''' <summary>
    ''' Loads the hall's seating layout into the shared fields. If several rows match, each one
    ''' overwrites the last, so the last row read wins.
    ''' </summary>
    Public Sub PDFOturmaDüzeniAl()
        rs0 = New ADODB.Recordset
        ' Single quotes in the hall name are doubled so the name stays inside the SQL string
        ' literal.
        rs0.Open("select * from OturmaDüzenleri where salonadı='" & Replace(SalonAdı, "'", "''") & "'", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs0.EOF And rs0.BOF Then
            Dim str As String = SalonAdı & " - OTURMA DÜZENİ OLUŞTURULMAMIŞ..." & vbCrLf & vbCrLf
            str = str & "Girişler / Oturma Düzenleri   bölümünden oturma düzenini oluşturun."
            MsgBox(str, MsgBoxStyle.Critical, "UYARI")
        Else
            rs0.MoveFirst()
            While (Not (rs0.EOF))
                SıraDurumu = rs0.Fields("sıradurumu").Value
                ' Desk types map to students per desk: Üçlü 3, İkili 2, Tekli 1. Any other text
                ' leaves SıradakiÖgr as it was.
                If SıraDurumu = "Üçlü" Then SıradakiÖgr = 3
                If SıraDurumu = "İkili" Then SıradakiÖgr = 2
                If SıraDurumu = "Tekli" Then SıradakiÖgr = 1

                ' Val reads the leading number of the field text, so a count written as text that
                ' does not start with digits becomes 0, and that group then gets no seats.
                GrupSayısı = Val(rs0.Fields("grupsayısı").Value)
                Kürsü = rs0.Fields("kürsü").Value & ""
                SıraSayısı1 = Val(rs0.Fields("sırasayısı1").Value)
                SıraSayısı2 = Val(rs0.Fields("sırasayısı2").Value)
                SıraSayısı3 = Val(rs0.Fields("sırasayısı3").Value)
                SıraSayısı4 = Val(rs0.Fields("sırasayısı4").Value)
                SıraSayısı5 = Val(rs0.Fields("sırasayısı5").Value)
                SıraSayısı6 = Val(rs0.Fields("sırasayısı6").Value)
                rs0.MoveNext()
            End While
        End If
        ' Reached on both branches, so the recordset is closed whether or not the hall had a
        ' layout.
        rs0.Close()
        rs0 = Nothing

    End Sub
#End Region

#Region "PDF Yazdırma OFFSET İŞLEMLERİ"

    ''' <summary>
    ''' In full-row selection, a selected column header would take the selection colour. Giving it
    ''' the normal header back colour keeps the header looking unselected. The handlers for the hall
    ''' and course grids below do the same.
    ''' </summary>
    Private Sub GrdTarih_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles GrdTarih.ColumnStateChanged
        Dim Grid As DataGridView = DirectCast(sender, DataGridView)
        If Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = Grid.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub

    Private Sub SalonList_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles SalonList.ColumnStateChanged
        Dim Grid As DataGridView = DirectCast(sender, DataGridView)
        If Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = Grid.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub

    Private Sub DerslerList_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles DerslerList.ColumnStateChanged
        Dim Grid As DataGridView = DirectCast(sender, DataGridView)
        If Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = Grid.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Runs on every cell paint, so the select-all checkbox follows column 1 whenever the grid
    ''' redraws after scrolling, resizing or column width changes.
    ''' </summary>
    Private Sub SalonList_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles SalonList.CellPainting
        CBoxGöster()
    End Sub


#End Region

    ''' <summary>
    ''' Sizes the checkbox to column 1's header. It starts 2 pixels below the header's top and is 4
    ''' pixels shorter, leaving 2 pixels at top and bottom: a 24-pixel header gives a 20-pixel
    ''' checkbox.
    ''' </summary>
    Sub CBoxGöster()
        With Me.SalonList
            If .ColumnCount <= 0 Then Exit Sub
            Dim ptLoc As New Point
            Dim sizIt As New Size
            ' Lays the select-all checkbox over the header of column 1, inside the header cell.
            ptLoc = .GetColumnDisplayRectangle(1, False).Location
            ' The display rectangle is relative to the grid. Adding the grid's own Location places
            ' the checkbox in the coordinates of the grid's container.
            ptLoc.X += .Location.X
            ptLoc.Y += .Location.Y + 2
            sizIt.Height = .Columns(1).HeaderCell.Size.Height - 4
            sizIt.Width = .Columns(1).Width
            Me.CboxTümüSalon.Location = ptLoc
            Me.CboxTümüSalon.Size = sizIt
        End With
    End Sub

    ''' <summary>
    ''' Puts each seated student's photo file (Ögrenciler.resimyolu, found by class and number) into
    ''' the hidden cell 6 of ÖgrenciList, for the plan with photos.
    ''' </summary>
    Sub ÖgrenciFotoYükle()
        Dim cmd As ADODB.Command
        With ÖgrenciList
            For Sıra As Integer = 0 To .Rows.Count - 1
                ' Rows without a school number in cell 2 are skipped, since the lookup needs both
                ' class and number.
                If .Rows(Sıra).Cells(2).Value & "" = "" Then Continue For
                cmd = New ADODB.Command
                cmd.ActiveConnection = conn
                ' The ? placeholders are filled by position, so the parameters must be appended in
                ' the same order: class from cell 3, then number from cell 2.
                cmd.CommandText = "select * from Ögrenciler where sınıf=? and okulno=?"
                cmd.Parameters.Append(cmd.CreateParameter("sınıf", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, .Rows(Sıra).Cells(3).Value & ""))
                cmd.Parameters.Append(cmd.CreateParameter("okulno", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, .Rows(Sıra).Cells(2).Value & ""))
                rs = cmd.Execute()
                ' Only the first matching student is used. When nothing matches, cell 6 keeps
                ' whatever it already held.
                If Not rs.EOF Then .Rows(Sıra).Cells(6).Value = rs.Fields("resimyolu").Value & ""
                rs.Close()
                rs = Nothing
            Next
        End With
    End Sub

    Private Sub Rpr107OturmaDüzenleri_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = AnaFrm2.Icon
        Dim frmWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim frmHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        ' The form takes seven-eighths of the primary screen and sits one-sixteenth in from its
        ' edges, which centres it. On a 1920×1080 screen that gives a 1680×945 form at (120, 68),
        ' because 67.5 rounds to the even 68.
        Me.Size = New System.Drawing.Size(frmWidth - frmWidth / 8, frmHeight - frmHeight / 8)
        Me.Location = New Point(frmWidth / 16, frmHeight / 16)
        KurumBilgileriYükleme()
        BaglanSinav(SinavDosyaYolu)
        ' the package labels start each line with MesajMetni, which Frm211 leaves holding its last warning
        MesajMetni = ""

        ' Exam dates come through ConnA and halls through conn, so two connections must be open at
        ' this point. Each grid row begins with a running number, Rows.Count + 1.
        rs = New ADODB.Recordset
        rs.Open("select * from PRGTarihler", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            GrdTarih.Rows.Add(GrdTarih.Rows.Count + 1, rs.Fields("kod").Value & "", rs.Fields("tarih").Value & "", rs.Fields("gün").Value & "", rs.Fields("saat").Value & "")
            rs.MoveNext()
        Loop
        rs.Close()
        rs = New ADODB.Recordset
        rs.Open("select * from Salonlar", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs.EOF
            ' A hall row holds its number, an unticked box, the name, building-floor, the capacity
            ' as a number, and two empty cells. PdfSalonRaporu later reads cell 6 as the
            ' supervisor's name.
            SalonList.Rows.Add(SalonList.Rows.Count + 1, False, rs.Fields("salonadı").Value & "", rs.Fields("bina").Value & "-" & rs.Fields("kat").Value, Val(rs.Fields("kapasite").Value & ""), "", "")
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing

        ComboPaketSayfa.SelectedIndex = 0
        ComboPaketYazıtipi.SelectedIndex = 0
        ComboPaketYazıBoyutu.SelectedIndex = 0
        Comboüstboşluk.SelectedIndex = 0
        RBtnDikey.Checked = True
        RBtnNormal.Checked = True
        SeçimKontrol()
        ' When dates exist, the first one is selected and TarihSeç runs for it, so the form opens
        ' on a chosen date.
        If GrdTarih.Rows.Count > 0 Then
            RowindexTrh = 0
            GrdTarih.Rows(RowindexTrh).Selected = True
            TarihSeç()
        End If
    End Sub

    Private Sub Rpr107OturmaDüzenleri_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Each group box keeps two-sevenths of the form width: 480 pixels on a 1680-pixel form.
        GroupBox1.Width = Me.Width * 2 / 7
        GroupBox7.Width = Me.Width * 2 / 7
    End Sub

    Private Sub Rpr107OturmaDüzenleri_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the exam connection that Load opened with BaglanSinav.
        BaglanKapatSinav()
    End Sub

    Private Sub GrdTarih_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdTarih.CellContentClick
    End Sub

    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub

    Private Sub BtnYazOturma_Click(sender As Object, e As EventArgs) Handles BtnYazOturma.Click
        ' In demo use neither report is produced. The two buttons differ only in the file prefix
        ' and in the mode passed to PdfSalonRaporu.
        If DemoBoolean Then
            MsgBox("Demo kullanımda raporları kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If
        PdfSalonRaporu("oturmaduzeni_", True)
    End Sub

    Private Sub BtnYazimza_Click(sender As Object, e As EventArgs) Handles BtnYazimza.Click
        If DemoBoolean Then
            MsgBox("Demo kullanımda raporları kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If
        PdfSalonRaporu("imzasirkusu_", False)
    End Sub

    ''' <summary>
    ''' One PDF with a page for each ticked hall: the seating plan (Oturma) or the signature list.
    ''' </summary>
    Sub PdfSalonRaporu(Dosya As String, Oturma As Boolean)
        KurumBilgileriYükleme()
        ' The file name is the prefix, the exam code, a counter and ".pdf" in the program folder.
        ' For code K5, the first try is oturmaduzeni_K50.pdf and then oturmaduzeni_K51.pdf.
        PdfDosya = Dosya & SınavKodu
        Dim TekrarArtır As Integer = 0

' As in PdfPaket: a file that cannot be deleted (open in a viewer) moves on to the next name.
TekrarYaz:
        dosyakayityolu = Application.StartupPath & "\" & PdfDosya & TekrarArtır & ".pdf"
        Try
            If IO.File.Exists(dosyakayityolu) Then IO.File.Delete(dosyakayityolu)
        Catch ex As Exception
            TekrarArtır = TekrarArtır + 1
            GoTo TekrarYaz
        End Try

        ' Only the seating plan follows the landscape choice and the top margin picked in
        ' Comboüstboşluk (Val turns "30" into 30 points). The signature list is always portrait
        ' with 10-point margins.
        If Oturma And RBtnYatay.Checked Then
            pdfDoc = New Document(PageSize.A4.Rotate(), 10, 10, Val(Comboüstboşluk.Text), 10)
        ElseIf Oturma Then
            pdfDoc = New Document(PageSize.A4, 10, 10, Val(Comboüstboşluk.Text), 10)
        Else
            pdfDoc = New Document(PageSize.A4, 10, 10, 10, 10)
        End If
        pdfyazar = PdfWriter.GetInstance(pdfDoc, New IO.FileStream(dosyakayityolu, IO.FileMode.OpenOrCreate))

        ' Arial is taken from the Windows font folder and embedded with Identity-H encoding, so
        ' Turkish letters such as ğ, ş and İ appear in the PDF. All the fonts below share this
        ' base font.
        arial = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
        Font16 = New iTextSharp.text.Font(arial, 16, iTextSharp.text.Font.NORMAL)
        Font14b = New iTextSharp.text.Font(arial, 14, iTextSharp.text.Font.BOLD)
        Font8b = New iTextSharp.text.Font(arial, 8, iTextSharp.text.Font.BOLD)
        Font7b = New iTextSharp.text.Font(arial, 7, iTextSharp.text.Font.BOLD)
        Font8 = New iTextSharp.text.Font(arial, 8, iTextSharp.text.Font.NORMAL)
        Font7 = New iTextSharp.text.Font(arial, 7, iTextSharp.text.Font.NORMAL)
        font5 = New iTextSharp.text.Font(arial, 5, iTextSharp.text.Font.NORMAL)
        ' The document has to be open before tables can be added, so fonts and document are ready
        ' before the hall loop.
        pdfDoc.Open()

        CircleBar0.Maximum = SalonList.Rows.Count - 1
        For SayaçSalon As Integer = 0 To SalonList.Rows.Count - 1
            ' Only ticked halls get a page. The row is also selected and stored in RowindexSLN
            ' before SalonSeç runs for it.
            If SalonList.Rows(SayaçSalon).Cells(1).Value = True Then
                RowindexSLN = SayaçSalon
                SalonList.Rows(SayaçSalon).Selected = True
                ' The supervisor name from cell 6 goes into GrvÖgr, which PdfBaşlık prints in the
                ' header.
                GrvÖgr = SalonList.Rows(SayaçSalon).Cells(6).Value & ""
                CircleBar0.Value = SayaçSalon
                LBLbar0.Text = SalonList.Rows(SayaçSalon).Cells(2).Value & ""
                ' Lets the progress ring and label repaint between halls, since the loop otherwise
                ' holds the UI thread.
                Application.DoEvents()
                ' The page builders then read SalonAdı, ÖgrenciList and GridÖgrenciSayısı as they
                ' stand after SalonSeç.
                SalonSeç()
                ' iTextSharp ignores NewPage on a page that is still empty, so the first hall does
                ' not leave a blank page in front.
                pdfDoc.NewPage()
                If Oturma Then PdfOturmaSayfası() Else PdfİmzaSayfası()
            End If
        Next

        pdfDoc.Close()
        PdfRaporGöster(dosyakayityolu)
    End Sub

    ''' <summary>
    ''' The hall's header, its plan (kürsü in front, GrupSayısı groups side by side, seats numbered
    ''' group after group from front to back), its courses and, when ticked, the attendance list.
    ''' Landscape puts the plan on the right of the two lists.
    ''' </summary>
    Sub PdfOturmaSayfası()
        ' Resetting first means a hall without a layout record keeps GrupSayısı at 0, and the plan
        ' below is skipped for it.
        PDFVerileriSıfırla()
        PDFOturmaDüzeniAl()
        PdfBaşlık()
        ' The plan needs at least one group and a known desk type. Otherwise only the header and
        ' the lists are printed.
        If GrupSayısı > 0 And SıradakiÖgr > 0 Then
            Dim Plan As New PdfPTable(GrupSayısı)
            Plan.WidthPercentage = 100
            Plan.SpacingBefore = 5
            ' The lectern row spans every group across the top, so the front of the room is at the
            ' top of the plan. Trim drops the trailing space when Kürsü is empty.
            Dim cell As New PdfPCell(New Phrase(Trim("KÜRSÜ " & Kürsü), Font8b))
            cell.Colspan = GrupSayısı
            cell.HorizontalAlignment = Element.ALIGN_CENTER
            cell.MinimumHeight = 20
            cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGray)
            Plan.AddCell(cell)
            ' Desk counts are taken for the first GrupSayısı groups in order. Each group becomes a
            ' nested table SıradakiÖgr seats wide, so desks read left to right and then row after
            ' row.
            For Each SıraSayısı As Integer In New Integer() {SıraSayısı1, SıraSayısı2, SıraSayısı3, SıraSayısı4, SıraSayısı5, SıraSayısı6}.Take(GrupSayısı)
                Dim Grup As New PdfPTable(SıradakiÖgr)
                ' Example: three İkili groups with 5, 5 and 4 desks give seats 1–10, 11–20 and
                ' 21–28.
                For Yer As Integer = 1 To SıraSayısı * SıradakiÖgr
                    Grup.AddCell(PdfYerHücresi())
                    ' SıraNo is read inside PdfYerHücresi, so it must be raised after each cell.
                    ' It is not reset between groups, which keeps numbering continuous across the
                    ' room.
                    SıraNo += 1
                Next
                cell = New PdfPCell(Grup)
                cell.Border = Rectangle.NO_BORDER
                cell.Padding = 5
                Plan.AddCell(cell)
            Next
            If RBtnYatay.Checked Then
                ' In landscape the plan is drawn at a fixed position to the right of the 248-point
                ' lists plus a 10-point gap. On A4 landscape that leaves 842 − 20 − 258 = 564
                ' points. TotalWidth must be set before WriteSelectedRows.
                Plan.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin - 258
                ' Drawing on DirectContent does not move the document's flow position. The course
                ' and attendance tables added next therefore start under the header on the left,
                ' beside the plan.
                Plan.WriteSelectedRows(0, -1, pdfDoc.LeftMargin + 258, pdfyazar.GetVerticalPosition(False) - 5, pdfyazar.DirectContent)
            Else
                ' In portrait the plan flows at full width, and the lists follow below it.
                pdfDoc.Add(Plan)
            End If
        End If
        ' The course table comes first, so the attendance list, when ticked, appears under it.
        PdfDersTabloEkle()
        If CByoklama.Checked Then PdfYoklamaTabloEkle()
    End Sub

    ''' <summary>
    ''' The seat SıraNo: its number and, for the student seated there in ÖgrenciList, what
    ''' CBögrBilgileri0-2 tick and with RBtnFoto the photo.
    ''' </summary>
    Function PdfYerHücresi() As PdfPCell
        Dim cell As New PdfPCell()
        ' A minimum of 36 points keeps empty seats the same size as filled ones. The seat number
        ' always heads the cell.
        cell.MinimumHeight = 36
        cell.AddElement(New Paragraph(SıraNo.ToString, Font8b))
        For Each Satır As DataGridViewRow In ÖgrenciList.Rows
            ' Seats are matched by comparing cell 0's text with the seat number, so "07" would not
            ' match seat 7. Rows with an empty name are skipped. Every matching row adds its
            ' details, not only the first.
            If Satır.Cells(0).Value & "" <> SıraNo.ToString Or Satır.Cells(1).Value & "" = "" Then Continue For
            If CBögrBilgileri0.Checked Then cell.AddElement(New Paragraph(Satır.Cells(1).Value & "", Font7))
            If CBögrBilgileri1.Checked Then cell.AddElement(New Paragraph(Satır.Cells(2).Value & "", Font7))
            If CBögrBilgileri2.Checked Then cell.AddElement(New Paragraph(Satır.Cells(3).Value & "", Font7))
            If CBoxBEP.Checked And Mid(Satır.Cells(1).Value, 1, 3) = "(*)" Then cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightPink)
            ÖgrenciFotoYolu = Satır.Cells(6).Value & ""
            ' The photo path in cell 6 is filled by ÖgrenciFotoYükle. A missing or unreadable path
            ' only leaves the photo out.
            If RBtnFoto.Checked And IO.File.Exists(ÖgrenciFotoYolu) Then
                Dim Resim As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(ÖgrenciFotoYolu)
                ' Scales the photo to fit inside 40×48 points while keeping its proportions.
                Resim.ScaleToFit(40, 48)
                cell.AddElement(Resim)
            End If
        Next
        Return cell
    End Function

    ''' <summary>
    ''' The hall's signature list: its header, the list header and a row for each seat that holds a
    ''' student, with empty signature and note cells.
    ''' </summary>
    Sub PdfİmzaSayfası()
        ' Both header builders come first and are added to the flow before the list itself.
        PdfSirküBaşlık()
        PdfSirküListeBaşlık()
        Dim tablo As New PdfPTable(7)
        ' Sixteen width units over the text width. In portrait that is 575 points, about 36 points
        ' per unit, so each 4-unit column is about 144 points.
        tablo.SetWidths(New Integer() {1, 4, 1, 2, 4, 2, 2})
        tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        tablo.LockedWidth = True
        With ÖgrenciList
            For Sıra As Integer = 0 To .Rows.Count - 1
                ' Seats without a student name are left out, so the list only shows students who
                ' are seated.
                If .Rows(Sıra).Cells(1).Value & "" = "" Then Continue For
                For Sütun As Integer = 0 To 6
                    ' Columns 0 to 4 come from the grid. Columns 5 and 6 stay blank for
                    ' handwriting, and each row is at least 20 points high to leave room for a
                    ' signature.
                    Dim cell As New PdfPCell(New Phrase(If(Sütun < 5, .Rows(Sıra).Cells(Sütun).Value & "", ""), Font8))
                    cell.MinimumHeight = 20
                    cell.VerticalAlignment = Element.ALIGN_MIDDLE
                    tablo.AddCell(cell)
                Next
            Next
        End With
        pdfDoc.Add(tablo)
    End Sub
End Class
