Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class Rpr107OturmaDüzenleri
    Inherits System.Windows.Forms.Form

#Region "Sabit ve Değişkenler"

#End Region

#Region "PDF Yazdırma CODE"


    Sub PdfYoklamaTabloEkle()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 5
        Tablo = New PdfPTable(Kolon)
        ' Widths are relative: 248 points split in 13 parts gives about 19 for SIRA, 95 for AD
        ' SOYAD, 38 each for NO and SINIF, and 57 for İMZA.
        Dim relativeWidths() As Integer = {1, 5, 2, 2, 3}
        Dim cell As PdfPCell
        Tablo.SpacingBefore = 5
        Tablo.SetWidths(relativeWidths)
        Tablo.TotalWidth = 248
        Tablo.HorizontalAlignment = Rectangle.ALIGN_LEFT
        ' With LockedWidth set, the fixed TotalWidth is used instead of a share of the page width.
        Tablo.LockedWidth = True

        cell = New PdfPCell(New Phrase("", Font16))
        Yazi = "SALON YOKLAMA LİSTESİ"
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Colspan = 5
        cell.HorizontalAlignment = 1
        ' 5 is iText's vertical middle alignment and 1 is horizontal centre. Elsewhere 0 means
        ' left.
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)

        Yazi = "SIRA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "AD SOYAD"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "NO"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "SINIF"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)
        Yazi = "İMZA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.HorizontalAlignment = 1
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.Yellow)
        Tablo.AddCell(cell)

        With ÖgrenciList
            Dim BEP As Boolean
            For i = 0 To (.Rows.Count - 1)
                BEP = False
                ' A row is shaded pink only when the box is ticked and its name cell starts with
                ' "(*)". The footnote line below is printed either way.
                If CBoxBEP.Checked And Mid(.Rows(i).Cells(1).Value, 1, 3) = "(*)" Then BEP = True
                For j = 0 To 4
                    ' Only the first four grid cells are copied. The fifth column stays empty as
                    ' the signature space, so the grid must have at least four columns.
                    If j < 4 Then
                        Yazi = .Rows(i).Cells(j).Value
                        cell = New PdfPCell(New Phrase(Yazi, font5))
                    Else
                        Yazi = ""
                        cell = New PdfPCell(New Phrase(Yazi, font5))
                    End If
                    If BEP Then cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightPink)
                    Tablo.AddCell(cell)
                Next
            Next
        End With

        Yazi = "(*) BEP' li öğrenci."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = 0
        Tablo.AddCell(cell)

        Yazi = "NOT: Öğrenci sınava katılmamış ise karşısına -GİRMEDİ- yazınız."
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = 0
        Tablo.AddCell(cell)

        Yazi = "Yoklama listesine göre ..... (.........) öğrenci sınava katılmamıştır."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = 0
        Tablo.AddCell(cell)

        Yazi = "Görevli gözetmen imza : .................."
        cell = New PdfPCell(New Phrase(Yazi, font5))
        cell.Colspan = 5
        cell.Border = 0
        cell.HorizontalAlignment = 1
        Tablo.AddCell(cell)

        pdfDoc.Add(Tablo)
    End Sub

    Sub PdfDersTabloEkle()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 3
        Tablo = New PdfPTable(Kolon)
        ' The course name takes 7 of 9 parts of the width. SIRA and ÖS take one part each.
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
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)

        Yazi = "SIRA"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)
        Yazi = "DERS"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)
        Yazi = "ÖS"
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.HorizontalAlignment = 1
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightGreen)
        Tablo.AddCell(cell)

        With GridÖgrenciSayısı
            For i = 0 To (.Rows.Count - 1)
                ' Every grid column is copied into a three-column table, so cells wrap after
                ' three. The grid needs exactly three columns for one grid row to stay one table
                ' row.
                For j = 0 To (.Columns.Count - 1)
                    Yazi = .Rows(i).Cells(j).Value
                    cell = New PdfPCell(New Phrase(Yazi, Font7))
                    cell.HorizontalAlignment = 0
                    Tablo.AddCell(cell)
                Next
            Next
        End With

        pdfDoc.Add(Tablo)
    End Sub

    Sub PdfBaşlık()
        Dim Tablo As PdfPTable
        Dim Kolon As Integer = 5
        Tablo = New PdfPTable(Kolon)
        Dim relativeWidths() As Integer = {9, 9, 2, 4, 3}
        Dim cell As PdfPCell
        Dim YüksekSatır As Integer = 13
        Tablo.SetWidths(relativeWidths)
        Tablo.WidthPercentage = 100
        Tablo.SpacingBefore = 0
        Tablo.SpacingAfter = 0
        ' LockedWidth makes this width apply, so the 100 percent setting above has no effect. The
        ' header spans the page between the margins.
        Tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        Tablo.HorizontalAlignment = Rectangle.ALIGN_LEFT
        Tablo.LockedWidth = True

        cell = New PdfPCell(New Phrase("", Font16))
        Yazi = Başlık & vbNewLine & vbNewLine & ÖgretimYılı & " ÖĞRETİM YILI " & Dönem & " " & OrtakSınavAdı
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.Rowspan = 4
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)

        Yazi = "SALON OTURMA DÜZENİ"
        cell = New PdfPCell(New Phrase(Yazi, Font16))
        cell.Rowspan = 4
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)

        ' Cell order sets the layout. Both title cells span four rows, so each following pair
        ' fills columns 3 and 4 of one row. "SALON" takes column 5 of the first row, and the hall
        ' name spans column 5 of the other three.
        Yazi = "GÖZETMEN: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        Tablo.AddCell(cell)
        Yazi = GrvÖgr
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        Tablo.AddCell(cell)

        Yazi = "SALON"
        cell = New PdfPCell(New Phrase(Yazi, Font8b))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightBlue)
        Tablo.AddCell(cell)

        Yazi = "SINAV TARİHİ: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)
        Yazi = SınavTarihi & " " & SınavGünü
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)

        Yazi = SalonAdı
        cell = New PdfPCell(New Phrase(Yazi, Font14b))
        cell.HorizontalAlignment = 1
        cell.VerticalAlignment = 5
        cell.Rowspan = 3
        cell.BackgroundColor = New BaseColor(System.Drawing.Color.LightBlue)
        Tablo.AddCell(cell)

        Yazi = "SINAV SAATİ: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.VerticalAlignment = 5
        cell.MinimumHeight = YüksekSatır
        Tablo.AddCell(cell)
        Yazi = SınavSaati
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)

        Yazi = "SINAV KODU: "
        cell = New PdfPCell(New Phrase(Yazi, Font7))
        cell.MinimumHeight = YüksekSatır
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)
        Yazi = SınavKodu
        cell = New PdfPCell(New Phrase(Yazi, Font7b))
        cell.VerticalAlignment = 5
        Tablo.AddCell(cell)

        pdfDoc.Add(Tablo)
    End Sub

    ''' <summary>
    ''' Call this before PDFOturmaDüzeniAl so that a hall with no stored layout does not inherit the
    ''' previous hall's counts. Seat numbering starts at 1.
    ''' </summary>
    Public Sub PDFVerileriSıfırla()
        GrupSayısı = 0 : Kürsü = "" : SıraSayısı1 = 0 : SıraSayısı2 = 0 : SıraSayısı3 = 0
        SıraSayısı4 = 0 : SıraSayısı5 = 0 : SıraSayısı6 = 0 : Y1 = 0 : SıraNo = 1
        GN = 0 : Yükseklik = 0 : Genişlik = 0 : YatayAra = 0 : X1 = 0
    End Sub

    ''' <summary>
    ''' When no row matches, nothing here changes the layout fields, so they keep their earlier
    ''' values unless PDFVerileriSıfırla ran first. When several rows match, the fields end up
    ''' holding the last row read.
    ''' </summary>
    Public Sub PDFOturmaDüzeniAl()
        rs0 = New ADODB.Recordset
        ' Doubling single quotes keeps a hall name that contains an apostrophe inside the SQL
        ' string literal.
        rs0.Open("select * from OturmaDüzenleri where salonadı='" & Replace(SalonAdı, "'", "''") & "'", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' A recordset at both BOF and EOF has no rows.
        If rs0.EOF And rs0.BOF Then
            Dim str As String = SalonAdı & " - OTURMA DÜZENİ OLUŞTURULMAMIŞ..." & vbCrLf & vbCrLf
            str = str & "Girişler / Oturma Düzenleri   bölümünden oturma düzenini oluşturun."
            MsgBox(str, 16, "UYARI")
        Else
            rs0.MoveFirst()
            While (Not (rs0.EOF))
                SıraDurumu = rs0.Fields("sıradurumu").Value
                ' Any other value leaves SıradakiÖgr as it was from the previous row or call.
                If SıraDurumu = "Üçlü" Then SıradakiÖgr = 3
                If SıraDurumu = "İkili" Then SıradakiÖgr = 2
                If SıraDurumu = "Tekli" Then SıradakiÖgr = 1

                ' Val gives 0 for text that does not start with a number.
                GrupSayısı = Val(rs0.Fields("grupsayısı").Value)
                ' Appending "" turns a null field into an empty string.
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
        rs0.Close()
        rs0 = Nothing

    End Sub
#End Region

#Region "PDF Yazdırma OFFSET İŞLEMLERİ"

    Private Sub GrdTarih_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles GrdTarih.ColumnStateChanged
        Dim Grid As DataGridView = DirectCast(sender, DataGridView)
        ' In full-row select mode, the header keeps its normal back colour when selected, so a
        ' selected column's header is not highlighted.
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
    ''' This fires once for every cell painted, so CBoxGöster runs many times per repaint.
    ''' </summary>
    Private Sub SalonList_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles SalonList.CellPainting
        CBoxGöster()
    End Sub


#End Region

    Sub CBoxGöster()
    End Sub

    Sub ÖgrenciFotoYükle()
    End Sub
End Class
