' Builds PDF pages for exam sittings with iTextSharp: two heading tables for a hall signature
' sheet, and a sheet of package cover labels with one label per ticked hall row. PdfPaket drives
' the label output. It loads institution data, picks a file name it can write, and sets up the
' document and four shared fonts. It then asks PaketVerileri for the grid shape from the combo
' boxes and walks SalonList, copying each ticked row into shared fields and calling SalonSeç
' before writing that row's label. The heading methods write into the shared pdfDoc with the
' shared fonts and fields, so the document must be open and those fields set before they run. When
' DemoBoolean is set, the finished file is copied with an image under every page and only that
' copy is shown.
Imports Microsoft.VisualBasic
Imports System
Imports ExcelDataReader
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class Rpr107OturmaDüzenleri

    ''' <summary>
    ''' Writes the two-row column header of the signature list. The seven relative widths
    ''' 1,4,1,2,4,2,2 (16 units) are laid out so that "Salon Yer No", "İMZASI" and "AÇIKLAMA (*)"
    ''' span both rows. "ÖĞRENCİNİN" spans the four middle columns, and the four cells added after
    ''' it fill those same columns on the second row.
    ''' </summary>
    Sub PdfSirküListeBaşlık()
        Dim sutunsayisi As Integer = 7
        Dim tablo As New PdfPTable(sutunsayisi)
        Dim Column() As Integer = New Integer(6) {1, 4, 1, 2, 4, 2, 2}
        tablo.SetWidths(Column)
        tablo.WidthPercentage = 100
        tablo.SpacingBefore = 4
        tablo.SpacingAfter = 4
        ' With LockedWidth set to True, this absolute width (page width minus both margins) is
        ' used and WidthPercentage is not applied.
        tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        tablo.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.LockedWidth = True
        ' This first cell is replaced before it is added; each header cell below gets its own
        ' PdfPCell.
        Dim CELL As New PdfPCell(New Phrase("", Font16))

        Yazi = "Salon Yer No"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.Rowspan = 2
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "ÖĞRENCİNİN"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 20
        CELL.Colspan = 4
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "İMZASI"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.Rowspan = 2
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "AÇIKLAMA (*)"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.Rowspan = 2
        ' No MinimumHeight is set here; the cell's height follows the two rows it spans.
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        ' These four cells fill the second header row under "ÖĞRENCİNİN", in the widths 4,1,2,4.
        ' Adding or removing one shifts every later cell into the wrong column.
        Yazi = "ADI SOYADI"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "OKUL NO"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "SINIFI"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)

        Yazi = "SINAVA GİRECEĞİ DERS"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 20
        CELL.BackgroundColor = New BaseColor(Color.LightCyan)
        tablo.AddCell(CELL)


        pdfDoc.Add(tablo)
    End Sub

    ''' <summary>
    ''' Writes the sheet's top block as a three-column table of label, value and a wide right column
    ''' (widths 2, 5, 7). The right column holds the title, then a heading, then the course list,
    ''' which spans four rows.
    ''' </summary>
    Sub PdfSirküBaşlık()
        Dim sutunsayisi As Integer = 3
        Dim tablo As New PdfPTable(sutunsayisi)
        Dim Column() As Integer = New Integer(2) {2, 5, 7}
        tablo.SetWidths(Column)
        tablo.WidthPercentage = 100
        tablo.SpacingBefore = 0
        tablo.SpacingAfter = 0
        tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        tablo.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.LockedWidth = True
        Dim CELL As New PdfPCell(New Phrase("", Font16))

        ''''BAŞLIK BİRİNCİ SATIR ''''
        Yazi = "Okul Adı :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        CELL.MinimumHeight = 25
        tablo.AddCell(CELL)

        ' OkulAdı, SalonAdı, OrtakSınavAdı, SınavKodu and GrvÖgr are shared fields read as they
        ' stand, so they must be filled before this method runs.
        Yazi = OkulAdı
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.MinimumHeight = 25
        tablo.AddCell(CELL)

        Yazi = "SALON İMZA SİRKÜSÜ"
        CELL = New PdfPCell(New Phrase(Yazi, Font16))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER
        CELL.MinimumHeight = 25
        tablo.AddCell(CELL)

        ''''SALON ADI SATIRI      ''''
        Yazi = "Sınav Salonu :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.AddCell(CELL)

        Yazi = SalonAdı
        CELL = New PdfPCell(New Phrase(Yazi, Font16))
        CELL.BackgroundColor = New BaseColor(Color.Yellow)
        CELL.MinimumHeight = 22
        tablo.AddCell(CELL)

        Yazi = "SINAV YAPILACAK DERSLER VE ÖĞRENCİ SAYILARI"
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        CELL.HorizontalAlignment = Element.ALIGN_CENTER

        tablo.AddCell(CELL)

        ''''ÖĞRETİM YILI   DÖNEM   SInav Adı      ''''''
        Yazi = "Sınav Adı :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.AddCell(CELL)

        Yazi = ÖgretimYılı & " / " & Dönem & " / " & OrtakSınavAdı
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        tablo.AddCell(CELL)

        ''''SINAV DERSİ VE öğrenr sayıılrı ''''''

        Dim ByrGrd As String = ""

        ' Joins one line per row of GridÖgrenciSayısı, as column 1 followed by column 2 in
        ' parentheses; a row holding "A" and 12 gives "A  (12)". An empty grid leaves the cell
        ' empty.
        With GridÖgrenciSayısı
            For i As Integer = 0 To .Rows.Count - 1
                If ByrGrd = "" Then
                    ByrGrd = .Rows(i).Cells(1).Value & "  (" & .Rows(i).Cells(2).Value & ")"
                Else
                    ByrGrd = ByrGrd & vbNewLine & .Rows(i).Cells(1).Value & "  (" & .Rows(i).Cells(2).Value & ")"
                End If
            Next
        End With

        Yazi = ByrGrd
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        ' Rowspan 4 covers exactly the Sınav Adı, Sınav Kodu, Sınav Tarihi and Gözetmenler rows.
        ' Adding or removing a left-hand row without changing this leaves the table with a shifted
        ' or incomplete row.
        CELL.Rowspan = 4
        tablo.AddCell(CELL)


        '''SINAV KODU     
        Yazi = "Sınav Kodu :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.AddCell(CELL)

        Yazi = SınavKodu
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        tablo.AddCell(CELL)

        '''SINAV TARiHİ
        Yazi = "Sınav Tarihi / Saati :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.AddCell(CELL)

        Yazi = SınavTarihi & " " & SınavGünü & " / " & SınavSaati
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        tablo.AddCell(CELL)

        ''''GÖZETMENLER    
        Yazi = "Gözetmenler :"
        CELL = New PdfPCell(New Phrase(Yazi, Font8))
        CELL.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.AddCell(CELL)

        Yazi = GrvÖgr
        CELL = New PdfPCell(New Phrase(Yazi, Font8b))
        tablo.AddCell(CELL)

        pdfDoc.Add(tablo)
    End Sub

    ''' <summary>
    ''' Demo mode stops here, before any file is made.
    ''' </summary>
    Private Sub BtnYazPaket_Click(sender As Object, e As EventArgs) Handles BtnYazPaket.Click
        If DemoBoolean Then
            MsgBox("Demo kullanımda raporları kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If
        PdfPaket()
    End Sub

    Sub PdfPaket()
        KurumBilgileriYükleme()

        ' The file name ends with SınavKodu and then the retry counter, so the first try is
        ' "sinavpaketkapagi_" & SınavKodu & "0.pdf".
        PdfDosya = "sinavpaketkapagi_" & SınavKodu

        Dim TekrarArtır As Integer = 0

' If an older file of that name can't be deleted, for example because it is still open in a
' viewer, the counter goes up and the next name is tried. This repeats until a name is free or can
' be deleted.
TekrarYaz:
        dosyakayityolu = Application.StartupPath & "\" & PdfDosya & TekrarArtır & ".pdf"
        Try
            If IO.File.Exists(dosyakayityolu) Then
                IO.File.Delete(dosyakayityolu)
            End If
        Catch ex As Exception
            TekrarArtır = TekrarArtır + 1
            GoTo TekrarYaz
        End Try

        ' Val reads the leading number of the combo text; text that doesn't start with a number
        ' gives 0.
        Fsize = Val(ComboPaketYazıBoyutu.Text)

        pdfDoc = New Document(PageSize.A4, 10, 10, 10, 10)

        ' Any older file of this name was deleted above, so OpenOrCreate makes a new file here.
        pdfyazar = PdfWriter.GetInstance(pdfDoc, New FileStream(dosyakayityolu, FileMode.OpenOrCreate))

        ' Identity-H encoding with the font embedded lets Turkish letters such as İ, Ş and Ğ
        ' print. The font is read from the system fonts folder.
        arial = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)

        ' The field names don't match the styles: Font16 is normal, Font8b bold, Font7b italic and
        ' Font8 bold italic. All four take the size Fsize, and the heading methods above use these
        ' same fields.
        Font16 = New Font(arial, Fsize, iTextSharp.text.Font.NORMAL)
        Font8b = New Font(arial, Fsize, iTextSharp.text.Font.BOLD)
        Font7b = New Font(arial, Fsize, iTextSharp.text.Font.ITALIC)
        Font8 = New Font(arial, Fsize, iTextSharp.text.Font.BOLDITALIC)

        If pdfDoc.IsOpen() = False Then
            pdfDoc.Open()
        End If

        ' PaketVerileri must run before the table is built, as it sets SütunSayısı, SatırSayısı
        ' and the style flags read just below.
        Call PaketVerileri()

        Dim tablo As New PdfPTable(SütunSayısı)
        tablo.WidthPercentage = 100
        tablo.SpacingBefore = 0
        tablo.SpacingAfter = 0
        tablo.TotalWidth = pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin
        tablo.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.LockedWidth = True

        Dim CELL As New PdfPCell(New Phrase("", Font16))

        ' Picks the label font from the flags. Both set gives Font8 (bold italic), Fbold alone
        ' gives Font8b, Fitalik alone gives Font7b, and neither keeps Font16. EtiketFont then
        ' carries that choice to every label cell.
        If Fbold And Fitalik Then
            CELL = New PdfPCell(New Phrase("", Font8))
        ElseIf Fbold = True Then
            CELL = New PdfPCell(New Phrase("", Font8b))
        ElseIf Fitalik = True Then
            CELL = New PdfPCell(New Phrase("", Font7b))
        End If
        Dim EtiketFont = CELL.Phrase.Font

        ' Usable area minus a further 10 points. On A4 (595 by 842 points) with 10-point margins,
        ' height is 842 - 20 - 10 = 812, so with 4 rows each label is at least 203 points high.
        Genişlik = (pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin) - 10
        Yükseklik = (pdfDoc.PageSize.Height - pdfDoc.TopMargin - pdfDoc.BottomMargin) - 10
        SütGen = (Genişlik) / (SütunSayısı)
        SatYük = Yükseklik / SatırSayısı

        ' The screen takes no clicks while the labels are made, as DoEvents below lets them in.
        Me.Enabled = False
        With SalonList
            CircleBar0.Maximum = .Rows.Count - 1
            Me.LBLbar0.Text = ""
            Dim SalonSayısı As Integer = 0
            ' Counts the rows ticked in column 1; only these become labels.
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value = True Then SalonSayısı = SalonSayısı + 1
            Next

            ' Blank cells are added after the last row so the final table row is full, since
            ' iTextSharp leaves out a row that is not complete. With 5 ticked halls and 3 columns,
            ' 5 Mod 3 = 2 and (3 - 2) Mod 3 = 1, so one blank cell is added. With 6 halls, (3 - 0)
            ' Mod 3 = 0 and none is added.
            Dim Boşluksayısı As Integer = 0
            Boşluksayısı = SalonSayısı Mod SütunSayısı
            For SayaçSalon As Long = 0 To .Rows.Count - 1 + ((SütunSayısı - Boşluksayısı) Mod SütunSayısı)

                ' Indices past the last grid row are the padding cells.
                If SayaçSalon > .Rows.Count - 1 Then
                    Yazi = ""
                    CELL = New PdfPCell(New Phrase(Yazi, EtiketFont))
                    CELL.HorizontalAlignment = Element.ALIGN_CENTER
                    CELL.MinimumHeight = SatYük
                    tablo.AddCell(CELL)
                Else


                    ' Unticked rows add no cell, so they leave no gaps in the label grid.
                    If .Rows(SayaçSalon).Cells(1).Value = True Then
                        ' The row's values are copied into shared fields before SalonSeç is
                        ' called. The label text below, including ili, ilçe and GridÖgrenciSayısı,
                        ' is read after that call.
                        RowindexSLN = SayaçSalon
                        .Rows(SayaçSalon).Selected = True
                        SalonAdı = .Rows(RowindexSLN).Cells(2).Value
                        BinaKat = .Rows(RowindexSLN).Cells(3).Value
                        Ögrsayısı = .Rows(RowindexSLN).Cells(5).Value
                        GrvÖgr = .Rows(RowindexSLN).Cells(6).Value

                        Yazi = ""
                        ' The progress bar and label show the current hall, and DoEvents lets them
                        ' repaint during the loop.
                        CircleBar0.Value = SayaçSalon
                        Me.LBLbar0.Text = SalonAdı
                        Application.DoEvents()

                        Call SalonSeç()

                        ' Each line starts with MesajMetni; the lines are joined with vbNewLine
                        ' and centred in the cell.
                        Yazi &= MesajMetni & "İli / İlçesi : " & ili & " / " & ilçe & vbNewLine
                        Yazi &= MesajMetni & "Okul Adı : " & OkulAdı & vbNewLine
                        Yazi &= MesajMetni & "Öğretim Yılı - Dönem : " & ÖgretimYılı & " - " & Dönem & vbNewLine
                        Yazi &= MesajMetni & "Sınav Adı : " & OrtakSınavAdı & vbNewLine & vbNewLine

                        Yazi &= MesajMetni & "Sınav Kodu : " & SınavKodu & vbNewLine
                        Yazi &= MesajMetni & "Sınav Tarihi - Saati : " & SınavTarihi & " - " & SınavSaati & vbNewLine
                        Yazi &= MesajMetni & "--------------------------------------------" & vbNewLine
                        Yazi &= MesajMetni & "Salon Adı: " & SalonAdı & "-" & BinaKat & vbNewLine
                        Yazi &= MesajMetni & "Toplam Öğrenci Sayısı : " & Ögrsayısı & vbNewLine
                        Yazi &= MesajMetni & "Görevli Öğretmen : " & GrvÖgr & vbNewLine
                        Yazi &= MesajMetni & "--------------------------------------------" & vbNewLine
                        Yazi &= MesajMetni & "Sınavlar ve Öğrenci Sayıları : " & vbNewLine

                        Dim ByrGrd As String = ""

                        ' Builds the same course list as in PdfSirküBaşlık, read again for each
                        ' hall after SalonSeç.
                        With GridÖgrenciSayısı
                            For i As Integer = 0 To .Rows.Count - 1
                                If ByrGrd = "" Then
                                    ByrGrd = .Rows(i).Cells(1).Value & "  (" & .Rows(i).Cells(2).Value & ")"
                                Else
                                    ByrGrd = ByrGrd & vbNewLine & .Rows(i).Cells(1).Value & "  (" & .Rows(i).Cells(2).Value & ")"
                                End If
                            Next
                        End With

                        Yazi &= ByrGrd & vbNewLine
                        CELL = New PdfPCell(New Phrase(Yazi, EtiketFont))
                        CELL.HorizontalAlignment = Element.ALIGN_CENTER
                        CELL.VerticalAlignment = Element.ALIGN_MIDDLE
                        CELL.MinimumHeight = SatYük
                        tablo.AddCell(CELL)
                    End If
                End If

            Next

        End With
        Me.Enabled = True

        ' All labels go into this one table, added once after the loop; iTextSharp splits it
        ' across pages as needed.
        pdfDoc.Add(tablo)

        ' Closing the document finishes the file, so it can be read back or shown below.
        pdfDoc.Close()

        ' In demo mode the finished file is copied into a separate file with an image under each
        ' page. The first file is then deleted and only the copy is shown.
        If DemoBoolean Then

            Dim reader As PdfReader = Nothing
            Dim stamper As PdfStamper = Nothing
            Dim img As iTextSharp.text.Image = Nothing
            Dim cb As PdfContentByte = Nothing
            Dim pageRec As Rectangle = Nothing
            Dim x As Single
            Dim y As Single
            Dim numberOfPages As Integer = 0

            Dim path As String = Application.StartupPath & "\m-img.jpg"
            Dim dosyademo As String = Application.StartupPath & "\menZ0Ndemorapor.pdf"

            reader = New PdfReader(dosyakayityolu)
            pageRec = reader.GetPageSizeWithRotation(1)
            stamper = New PdfStamper(reader, New FileStream(dosyademo, FileMode.Create))

            Cvp = System.IO.File.Exists(path)

            ' If the image file is missing, the unstamped PDF is deleted and nothing is shown.
            If Cvp = False Then
                MsgBox("Programı DEMO olarak çalıştırdığınız için raporlar bölümünü kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")
                System.IO.File.Delete(dosyakayityolu)
                Exit Sub
            End If

            img = iTextSharp.text.Image.GetInstance(path)
            ' An image larger than the page in either direction is scaled to fit, keeping its
            ' aspect ratio, then centred. For an 800 by 600 image on A4 the scale is 595/800,
            ' giving about 595 by 446; x is 0 and y is (842 - 446.25) / 2, about 198.
            If img.Width > pageRec.Width OrElse img.Height > pageRec.Height Then
                img.ScaleToFit(pageRec.Width, pageRec.Height)

                x = (pageRec.Width - img.ScaledWidth) / 2
                y = (pageRec.Height - img.ScaledHeight) / 2
            Else
                x = (pageRec.Width - img.Width) / 2
                y = (pageRec.Height - img.Height) / 2
            End If

            img.SetAbsolutePosition(x, y)

            numberOfPages = reader.NumberOfPages
            For i As Integer = 1 To numberOfPages
                ' GetUnderContent puts the image beneath the page's own content, so the text stays
                ' on top.
                cb = stamper.GetUnderContent(i)
                cb.AddImage(img)
            Next

            ' The stamper is closed before the reader, which writes the copy out; the source file
            ' is deleted only after both are closed.
            stamper.Close()
            reader.Close()

            Cvp = System.IO.File.Exists(dosyakayityolu)

            If Cvp Then
                System.IO.File.Delete(dosyakayityolu)
            End If

            PdfRaporGöster(dosyademo)

        Else
            PdfRaporGöster(dosyakayityolu)
        End If

        Exit Sub
    End Sub


    ''' <summary>
    ''' Reads the label count and font style from the combo boxes, and sets the grid shape and the
    ''' Fbold and Fitalik flags used by PdfPaket.
    ''' </summary>
    Sub PaketVerileri()

        EtiketSayısı = Val(ComboPaketSayfa.Text)
        ' Each choice sets both flags, so nothing of an earlier run's style is kept.
        Select Case ComboPaketYazıtipi.Text
            Case "Kalın"
                Fbold = True
                Fitalik = False
            Case "İtalik"
                Fbold = False
                Fitalik = True
            Case "Kalın-İtalik"
                Fbold = True
                Fitalik = True
            Case "Normal"
                Fbold = False
                Fitalik = False
        End Select

        ' Each allowed count maps to columns by rows; for example, 12 gives 3 by 4 and 16 gives 2
        ' by 8. Any other count, including 0 from Val, leaves SütunSayısı and SatırSayısı from the
        ' previous call.
        Select Case EtiketSayısı

            Case 1
                SütunSayısı = 1
                SatırSayısı = 1
            Case 2
                SütunSayısı = 1
                SatırSayısı = 2
            Case 4
                SütunSayısı = 2
                SatırSayısı = 2
            Case 6
                SütunSayısı = 2
                SatırSayısı = 3
            Case 8
                SütunSayısı = 2
                SatırSayısı = 4
            Case 12
                SütunSayısı = 3
                SatırSayısı = 4
            Case 16
                SütunSayısı = 2
                SatırSayısı = 8
            Case 18
                SütunSayısı = 3
                SatırSayısı = 6
            Case 24
                SütunSayısı = 4
                SatırSayısı = 6
        End Select

    End Sub

    ''' <summary>
    ''' Demo mode stops here; otherwise PdfDersAdi does the work.
    ''' </summary>
    Private Sub BtnYazDersAdi_Click(sender As Object, e As EventArgs) Handles BtnYazDersAdi.Click
        If DemoBoolean Then
            MsgBox("Demo kullanımda raporları kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If
        PdfDersAdi()
    End Sub


End Class
