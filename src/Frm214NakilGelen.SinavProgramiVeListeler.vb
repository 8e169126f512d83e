' Builds a student exam-schedule PDF with iTextSharp from the attended-courses grid and the school
' fields, and shows it. In demo mode it first stamps a watermark image under every page into a
' second file. The other methods fill TLdersler with the class's courses and their exam code,
' date, day and time, read through two ADODB connections. They also fill TLögrenciler with the
' class's students, count each student's courses and colour the row, and copy one course row into
' shared fields before merging question files. The methods share the rs and rs1 recordsets and the
' SınıfAdı, ÖgrNo, RowindexÖGR and RowindexATN fields, so callers must set these before calling.
Imports System.ComponentModel
Imports ExcelDataReader
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class Frm214NakilGelen

    ''' <summary>
    ''' Writes a fixed file in the startup folder through a three-part layout: a title table, a
    ''' student info table and a course table, followed by the footer and signatures. Any runtime
    ''' error jumps to the hata label.
    ''' </summary>
    Public Sub Yazdir()
        On Error GoTo hata
        KurumBilgileriYükleme()
        Dim Dosyaadi As String = Application.StartupPath & "\ögrsinavprg.pdf"
        ' The old file is deleted first because FileMode.OpenOrCreate would reopen an existing
        ' file and write over it from the start. A shorter new report could then leave stale bytes
        ' at the end.
        If IO.File.Exists(Dosyaadi) Then
            IO.File.Delete(Dosyaadi)
        End If
        Dim drs_say As Integer = TLatananDersler.Rows.Count
        Dim col_say As Integer = TLatananDersler.Columns.Count
        Dim pdfdoc As New Document(iTextSharp.text.PageSize.A4, 20, 20, 20, 20)
        ' The stream is declared at method level so the error handler can close it and a later
        ' print can delete the file.
        Dim pdfakış As New FileStream(Dosyaadi, FileMode.OpenOrCreate)
        PdfWriter.GetInstance(pdfdoc, pdfakış)
        Dim Pdftable As New PdfPTable(4)
        Pdftable.WidthPercentage = 100
        Pdftable.SpacingBefore = 5
        Pdftable.SpacingAfter = 5
        Pdftable.TotalWidth = pdfdoc.PageSize.Width - pdfdoc.LeftMargin - pdfdoc.RightMargin
        Pdftable.LockedWidth = True
        ' Arial is loaded from the Windows fonts folder with Identity-H encoding and embedded, so
        ' Turkish letters such as Ğ, İ and Ş print correctly.
        Dim yaziFont As iTextSharp.text.pdf.BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), iTextSharp.text.pdf.BaseFont.IDENTITY_H, iTextSharp.text.pdf.BaseFont.EMBEDDED)
        Dim font1 As iTextSharp.text.Font = New iTextSharp.text.Font(yaziFont, 14, iTextSharp.text.Font.BOLD)
        Dim font2 As iTextSharp.text.Font = New iTextSharp.text.Font(yaziFont, 9, iTextSharp.text.Font.BOLD)
        Dim font3 As iTextSharp.text.Font = New iTextSharp.text.Font(yaziFont, 8, iTextSharp.text.Font.NORMAL)

        Dim BaslikMetin As String
        BaslikMetin = "ÖĞRENCİ SINAV PROGRAMI"
        Dim BaslikCell As New PdfPCell(New Phrase(BaslikMetin, font1))
        ' The title cell's span comes from the grid's column count, not from Pdftable's own four
        ' columns.
        BaslikCell.Colspan = col_say
        BaslikCell.PaddingBottom = 10
        BaslikCell.Padding = 10
        BaslikCell.Border = iTextSharp.text.Rectangle.NO_BORDER
        BaslikCell.HorizontalAlignment = Element.ALIGN_CENTER
        Pdftable.AddCell(BaslikCell)

        ' The document must be open before any Add call. The tables themselves can be built
        ' earlier because they are only added after this point.
        If pdfdoc.IsOpen() = False Then
            pdfdoc.Open()
        End If

        '----------------------------
        'ŞİMDİ ÖĞRENCİ ÖZELLİKLERİ
        'DEĞERLERİ İLE TABLO YAPILIR
        '----------------------------
        Dim tablo As New PdfPTable(5)
        tablo.HorizontalAlignment = Element.ALIGN_LEFT
        tablo.WidthPercentage = 100
        tablo.SpacingBefore = 5
        tablo.SpacingAfter = 5
        tablo.TotalWidth = pdfdoc.PageSize.Width - pdfdoc.LeftMargin - pdfdoc.RightMargin
        tablo.LockedWidth = True
        ' Relative widths 2:6:2:5:3 sum to 18. On A4 with 20-point margins the width is 555
        ' points, so column 2 gets 555×6/18 ≈ 185 points and column 1 about 61.7.
        Dim fWidths(4) As Integer
        fWidths(0) = 2
        fWidths(1) = 6
        fWidths(2) = 2
        fWidths(3) = 5
        fWidths(4) = 3
        tablo.SetWidths(fWidths)
        Dim RowHeight As Single = 25
        '-------------------------
        Dim cell As New PdfPCell(New Phrase("Okul Adı:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(OkulAdı, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Öğrencinin:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("", font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        'ÖĞRENCİ resim ise eşleştirilip yerleştirilir.
        If IO.File.Exists(Me.ÖgrFoto) Then
            Dim resim As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Me.ÖgrFoto)
            ' ScaleToFit keeps the aspect ratio inside a 100×100-point box.
            resim.ScaleToFit(100, 100)
            resim.Border = iTextSharp.text.Rectangle.BOX
            resim.BorderColor = iTextSharp.text.BaseColor.BLACK
            resim.BorderWidth = 1
            Dim resimhucre = New PdfPCell(resim)
            resimhucre.Rowspan = 4
            resimhucre.HorizontalAlignment = Element.ALIGN_CENTER
            tablo.AddCell(resimhucre)
        Else
            ' An empty cell with the same four-row span keeps the grid aligned when no photo file
            ' exists.
            cell = New PdfPCell(New Phrase("", font1))
            cell.HorizontalAlignment = Element.ALIGN_LEFT
            cell.Rowspan = 4
            tablo.AddCell(cell)
        End If
        cell = New PdfPCell(New Phrase("Öğretim Yılı:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(ÖgretimYılı, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Adı Soyadı:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(TxtAdSoyad.Text, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Dönem:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(Dönem, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Sınıfı:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(TxtSınıf.Text, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Sınav Adı:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(OrtakSınavAdı, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase("Numarası:", font3))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        cell = New PdfPCell(New Phrase(TxtOkulno.Text, font2))
        cell.MinimumHeight = RowHeight
        tablo.AddCell(cell)
        pdfdoc.Add(Pdftable)
        pdfdoc.Add(tablo)
        '-------------------------
        'ÖĞRENCİNİN Ders Sınavları
        '-------------------------
        Dim tablo2 As New PdfPTable(7)
        tablo2.HorizontalAlignment = Element.ALIGN_LEFT
        tablo2.WidthPercentage = 100
        tablo2.SpacingBefore = 10
        tablo2.SpacingAfter = 10
        tablo2.TotalWidth = pdfdoc.PageSize.Width - pdfdoc.LeftMargin - pdfdoc.RightMargin
        tablo2.LockedWidth = True
        Dim fWidths2(6) As Integer
        fWidths2(0) = 2
        fWidths2(1) = 3
        fWidths2(2) = 3
        fWidths2(3) = 3
        fWidths2(4) = 9
        fWidths2(5) = 5
        fWidths2(6) = 3
        tablo2.SetWidths(fWidths2)
        Dim RowHeight2 As Single = 20
        '---------------------------
        cell = New PdfPCell(New Phrase("SIRA NO", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("SINAV KODU", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("SINAV TARİHİ", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("SINAV SAATİ", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("DERS ADI", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("SINAVA GİRECEĞİ SALON", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)
        cell = New PdfPCell(New Phrase("SALON YER NO", font2))
        cell.MinimumHeight = RowHeight2
        tablo2.AddCell(cell)

        With Me.TLatananDersler
            ' Sorting by column 2 (exam code) and renumbering column 0 makes the printed sequence
            ' numbers follow exam-code order.
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            For i As Integer = 0 To .Rows.Count - 1 'Derslerin sıraları yenilendi.
                .Rows(i).Cells(0).Value = i + 1
            Next

            Dim Satir As String
            For i As Integer = 0 To .Rows.Count - 1
                ' Appending "" turns an empty cell value into empty text, so AddCell never
                ' receives Nothing.
                Satir = .Rows(i).Cells(0).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                Satir = .Rows(i).Cells(2).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                ' Date and day share one cell on two lines. Note that grid columns are printed in
                ' a different order from their index order: 1 is the course name, and 5, 6 and 7
                ' are time, hall and seat.
                Satir = .Rows(i).Cells(3).Value & vbCrLf & .Rows(i).Cells(4).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                Satir = .Rows(i).Cells(5).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                Satir = .Rows(i).Cells(1).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                Satir = .Rows(i).Cells(6).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
                Satir = .Rows(i).Cells(7).Value & ""
                tablo2.AddCell(New Phrase(Satir, font3))
            Next
            ' After printing, the grid is re-sorted by column 1 (course name) and renumbered
            ' again, so the on-screen order does not stay in exam-code order.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            For i As Integer = 0 To .Rows.Count - 1 'Derslerin sıraları yenilendi.
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With
        pdfdoc.Add(tablo2)
        '-----------------------------------
        'şimdide Antet in o dersdeki Yeri
        '-----------------------------------

        Dim AntetYolu As String = RTB01.Text
        ' The rich text box content is printed as a plain paragraph. The two blank paragraphs
        ' after it only add vertical space before the signature table.
        pdfdoc.Add(New Paragraph(AntetYolu, font3))
        pdfdoc.Add(New Paragraph(vbCrLf, font3))
        pdfdoc.Add(New Paragraph(vbCrLf, font3))
        'Düzenleyen- Okul Müdürü
        Dim tablo3 As New PdfPTable(2)
        tablo3.HorizontalAlignment = Element.ALIGN_LEFT
        tablo3.WidthPercentage = 100
        tablo3.SpacingBefore = 10
        tablo3.SpacingAfter = 10
        tablo3.TotalWidth = pdfdoc.PageSize.Width - pdfdoc.LeftMargin - pdfdoc.RightMargin
        tablo3.LockedWidth = True
        Dim RowHeight3 As Single = 45
        'Yeni satıra geçiliyor. toplamda 1 Satır var.
        cell = New PdfPCell(New Phrase(vbCrLf & "DÜZENLEYEN" & vbCrLf &
                                      DüzenAdSoyad & vbCrLf & DüzenÜnvan, font3))
        cell.MinimumHeight = RowHeight3
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = iTextSharp.text.Rectangle.NO_BORDER
        tablo3.AddCell(cell)
        '-------------------------
        cell = New PdfPCell(New Phrase("....../....../20......" & vbCrLf & "UYGUNDUR" & vbCrLf & Müdür & vbCrLf & "Okul Müdürü", font3))
        cell.MinimumHeight = RowHeight3
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.Border = iTextSharp.text.Rectangle.NO_BORDER
        tablo3.AddCell(cell)
        pdfdoc.Add(tablo3)
        ' Closing finishes the PDF. This must happen before the demo branch reopens the same file
        ' with PdfReader.
        pdfdoc.Close()
        '----------------------
        'Demo ise sayfaların altına filigran resmi ekleniyor.
        '----------------------

        If DemoBoolean Then
            'PDF dosyasını yüklüyoruz
            Dim reader As PdfReader = Nothing
            Dim stamper As PdfStamper = Nothing
            Dim resim As iTextSharp.text.Image = Nothing
            Dim content As PdfContentByte = Nothing
            Dim pageRect As iTextSharp.text.Rectangle = Nothing

            Dim x As Single
            Dim y As Single

            Dim pageOutput As Integer = 0
            Dim AddSūyski_img As String
            Dim AddSūyski_rpr As String
            AddSūyski_img = Application.StartupPath & "\m-img.jpg"
            AddSūyski_rpr = Application.StartupPath & "\menZ0Ndemorapor.pdf"
            reader = New PdfReader(Dosyaadi)
            ' The page size of page 1 is used to position the watermark on every page. This holds
            ' because the document is created only in A4.
            pageRect = reader.GetPageSizeWithRotation(1)
            stamper = New PdfStamper(reader, New FileStream(AddSūyski_rpr, FileMode.Create))
            ' Without the watermark image, the user is warned and the generated file is deleted,
            ' so no report is shown in demo mode.
            If IO.File.Exists(AddSūyski_img) = False Then
                MsgBox("Programı DEMO olarak çalıştırdığınız için raporlar bölümünü kullanamazsınız.", 16, "UYARI")
                IO.File.Delete(Dosyaadi)
            Else
                'Resmi yüklüyoruz
                resim = iTextSharp.text.Image.GetInstance(AddSūyski_img)
                ' Resmin sayfaya sığması için boyutlandırıyoruz
                If resim.Width > pageRect.Width OrElse resim.Height > pageRect.Height Then
                    resim.ScaleToFit(pageRect.Width, pageRect.Height)
                    ' Konumlandırmak için koordinatları hesaplıyoruz
                    x = (pageRect.Width - resim.ScaledWidth) / 2
                    y = (pageRect.Height - resim.ScaledHeight) / 2
                Else
                    ' Boyutlandırmaya gerek yoksa orijinal koordinatları kullanıyoruz
                    x = (pageRect.Width - resim.Width) / 2
                    y = (pageRect.Height - resim.Height) / 2
                End If
                ' Resmin konumunu ayarlıyoruz
                resim.SetAbsolutePosition(x, y)
                pageOutput = reader.NumberOfPages
                For i As Integer = 1 To pageOutput
                    ' Her sayfaya resmi ekliyoruz
                    content = stamper.GetUnderContent(i)
                    content.AddImage(resim)
                Next

                ' The stamper must be closed before the source file is deleted and the stamped
                ' copy is shown.
                stamper.Close()
                reader.Close()

                'Ana dosya siliniyor.İşimiz bitti.
                If IO.File.Exists(Dosyaadi) Then
                    IO.File.Delete(Dosyaadi)
                End If
                PdfRaporGöster(AddSūyski_rpr)
            End If

        Else
            PdfRaporGöster(Dosyaadi)

        End If

        Exit Sub
' Error 57 is reported to the user as the PDF being held open by another program. Every other
' error goes to Realhata with its number and description.
hata:
        ' The file is released, so that a later print can delete and write it again.
        If pdfakış IsNot Nothing Then pdfakış.Close()
        If Err.Number = 57 Then
            MsgBox("pdf dosyası bir başka program tarafından kullanılıyor." & vbNewLine & vbNewLine &
           " DOSYA AÇIKSA KAPATIP TEKRAR DENEYİN.", vbCritical)
        Else
            Realhata(Err.Number, Err.Description)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds TLdersler from the sınıfdersleri table for the current class, then fills in exam
    ''' details. DoEvents lets the form repaint before the query runs.
    ''' </summary>
    Public Sub SınıfDersYükle()
        Dim i As Integer = 1
        Application.DoEvents()
        Dim sorgu As String

        With TLdersler
            .Rows.Clear()
            ' Single quotes in the class name are doubled so the SQL literal stays intact; for
            ' example, a name A'B becomes 'A''B'.
            sorgu = "select * from sınıfdersleri" +
          " where sınıfadı='" & Replace(SınıfAdı & "", "'", "''") & "'"

            rs = New ADODB.Recordset
            rs.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' EOF and BOF both true means no matching rows, and the grid is left empty.
            If rs.EOF And rs.BOF Then
            Else
                rs.MoveFirst()
                Do While Not rs.EOF()

                    ' Rows are indexed as i-1 because the grid was just cleared, so the nth record
                    ' appended always lands at index n-1. Column 1 is set to True and column 2
                    ' holds the course name.
                    .Rows.Add(New String() {i.ToString})
                    .Rows(i - 1).Cells(1).Value = True
                    .Rows(i - 1).Cells(2).Value = rs.Fields("dersadı").Value & ""
                    i += 1
                    rs.MoveNext()
                Loop
            End If

            rs.Close()
            rs = Nothing

        End With
        'Dersleri ayırdıktan sonra
        'Sınıfın sinav dosyasından o sınıfın o derslerinin
        'Sınav tarihi ve saatleri İşleniyor.
        SınıfSınavTarihiAl()

    End Sub

    ''' <summary>
    ''' For each course row, looks up the class and course in sınavprogramı through ConnA and writes
    ''' the code, date, day and time into columns 3 to 6. It does nothing when SinavDosyaYolu is
    ''' empty.
    ''' </summary>
    Public Sub SınıfSınavTarihiAl()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim SınavDersAdı As String
        Dim sorgu As String

        With TLdersler
            For j As Integer = 0 To .Rows.Count - 1
                SınavDersAdı = .Rows(j).Cells(2).Value
                sorgu = "select * from sınavprogramı" +
                " where sınıf='" & Replace(SınıfAdı & "", "'", "''") & "'" & " and ders='" & Replace(SınavDersAdı & "", "'", "''") & "'"

                rs = New ADODB.Recordset
                rs.Open(sorgu, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                If rs.EOF And rs.BOF Then
                Else
                    rs.MoveFirst()

                    ' When several records match, each overwrites the same cells, so the last
                    ' record read wins. When none match, the cells stay as they were.
                    Do While Not rs.EOF()
                        'Diger Cellere Sınav Kodu ,Tarihi Saati alınıyor.
                        .Rows(j).Cells(3).Value = rs.Fields("kod").Value & ""
                        .Rows(j).Cells(4).Value = rs.Fields("tarih").Value & ""
                        .Rows(j).Cells(5).Value = rs.Fields("gün").Value & ""
                        .Rows(j).Cells(6).Value = rs.Fields("saat").Value & ""
                        rs.MoveNext()
                    Loop
                End If

                rs.Close()
                rs = Nothing

            Next
        End With
    End Sub

    ''' <summary>
    ''' Reloads TLögrenciler with the class's students and, for each one, chains the course,
    ''' distribution and question counts.
    ''' </summary>
    Public Sub SınıfÖgrenciYükle()
        Dim sorgu As String
        Dim i As Integer = 1
        Application.DoEvents()
        Dim Say As Integer = 0 'Bir sınavdaki öğrencinin tamamladığı soru sayısı

        With Me.TLögrenciler

            .Rows.Clear()
            sorgu = "select * from Ögrenciler" +
             " where sınıf='" & Replace(SınıfAdı & "", "'", "''") & "'"

            rs = New ADODB.Recordset
            rs.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs.EOF And rs.BOF Then
            Else
                rs.MoveFirst()

                Do While Not rs.EOF()
                    ÖgrDrsSay = 0
                    ÖgrDgtmSay = 0
                    ÖgrsoruSay = 0
                    Me.TLögrenciler.Rows.Add(New String() {i.ToString})
                    ' Val makes the school number numeric, so the later sort is numeric rather
                    ' than alphabetic; text with no leading digits becomes 0.
                    .Rows(i - 1).Cells(1).Value = Val(rs.Fields("okulno").Value & "")
                    .Rows(i - 1).Cells(2).Value = rs.Fields("adısoyadı").Value & ""
                    .Rows(i - 1).Cells(3).Value = rs.Fields("cinsiyeti").Value & ""
                    .Rows(i - 1).Cells(4).Value = rs.Fields("yabancıdili").Value & ""
                    .Rows(i - 1).Cells(5).Value = rs.Fields("resimyolu").Value & ""

                    .CurrentCell = .Rows(i - 1).Cells(1)

                    ' RowindexÖGR and ÖgrNo must be set before ÖgrenciDersSay runs, because its
                    ' query reads ÖgrNo and it writes into that row.
                    Me.RowindexÖGR = i - 1
                    ÖgrNo = .Rows(RowindexÖGR).Cells(1).Value

                    ÖgrenciDersSay(RowindexÖGR)
                    If ÖgrDrsSay > 0 Then
                        ÖgrenciDagitimSay(RowindexÖGR)
                    End If
                    If ÖgrDgtmSay > 0 Then
                        ÖgrenciSoruSay(RowindexÖGR)
                    End If
                    i += 1
                    rs.MoveNext()
                Loop
            End If

            rs.Close()
            rs = Nothing

            ' Sorting only after the loop is required, because the loop addresses rows by append
            ' position. The sequence numbers in column 0 are then rewritten in the sorted order.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

            For i2 As Integer = 0 To .Rows.Count - 1
                .Rows(i2).Cells(0).Value = i2 + 1
            Next

        End With

    End Sub

    ''' <summary>
    ''' Counts the student's records in Ögrencidersleri for the current class and ÖgrNo, writes the
    ''' count into column 6 and colours the row from it.
    ''' </summary>
    Public Sub ÖgrenciDersSay(Rowind As Integer)
        ÖgrDrsSay = 0

        Dim sorgu3 As String
        '-------------------------------------
        'Öğrencinin Ders sayısı alınıyor
        'ondan sonra alt satıra geçiliyor.
        'Dersler Tabında Öğrencinin Dersleri Var
        '--------------------------------------
        sorgu3 = "select count(*) from Ögrencidersleri" +
             " where ögrsınıf='" & Replace(SınıfAdı & "", "'", "''") & "'" & " and ögrno='" & Replace(ÖgrNo & "", "'", "''") & "'"
        'Sorgu oluşturuldu
        rs1 = New ADODB.Recordset
        'rs nesnesini kullanarak veritabanına bağlantı sağlıyoruz
        rs1.Open(sorgu3, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockUnspecified)


        ' Count(*) always returns one row, so this branch normally reads the count.
        If rs1.EOF And rs1.BOF Then
            'Aranan kayıt Bulunamadı.
        Else
            ÖgrDrsSay = rs1.Fields(0).Value

        End If
        'Sorgu kapatılıyor o sebeple sorgudan sonra kayıttan hemen sonra
        'okuyacağımız tüm değerleri okumamız gerekir.
        rs1.Close()
        rs1 = Nothing
        ' The cell holds an Integer, so the comparisons with "0" and with the label text below use
        ' VB's loose conversion. For example, a count of 5 against a label reading "5" matches.
        TLögrenciler.Rows(Rowind).Cells(6).Value = ÖgrDrsSay

        TLögrenciler.Rows(Rowind).DefaultCellStyle.BackColor = System.Drawing.Color.White
        ' Rows start white, turn red for zero courses, and turn yellow-green when the count equals
        ' the class course total. Because the second check runs last, it wins if the label itself
        ' reads "0".
        If TLögrenciler.Rows(Rowind).Cells(6).Value = "0" Then TLögrenciler.Rows(Rowind).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(240, 111, 111)
        If TLögrenciler.Rows(Rowind).Cells(6).Value = LBLderssayisi.Text Then TLögrenciler.Rows(Rowind).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(200, 240, 30)
    End Sub


    ''' <summary>
    ''' Delegates to SoruYazdir, which reads whichever course row RowindexATN currently points to.
    ''' </summary>
    Private Sub BtnSoruYazdir_Click(sender As System.Object, e As System.EventArgs) Handles BtnSoruYazdir.Click
        SoruYazdir()
    End Sub

    Public Sub SoruYazdir()
        With TLatananDersler
            ' All values are read from the course row shown on screen, RowindexATN.
            DersAdı = .Rows(RowindexATN).Cells(1).Value ' ders
            SınavKodu = .Rows(RowindexATN).Cells(2).Value
            SınavTarihi = .Rows(RowindexATN).Cells(3).Value ' SınavTarihi
            SınavGünü = .Rows(RowindexATN).Cells(4).Value ' SınavGünü
            SınavSaati = .Rows(RowindexATN).Cells(5).Value ' SınavSaati
            SalonAdı = .Rows(RowindexATN).Cells(6).Value
            YerNo = .Rows(RowindexATN).Cells(7).Value
            SoruYolu = .Rows(RowindexATN).Cells(8).Value
            SoruGrup = .Rows(RowindexATN).Cells(9).Value
        End With

        ' The merge name is built as "Sorular_", then the school number, a dash, the student name,
        ' a dash and the course name, using the fields just read.
        MergePdfFiles("Sorular_" & ÖgrNo & "-" & ÖgrAd & "-" & DersAdı)

    End Sub


End Class
