' Distributes the exam students of each session into halls, lists the students left without a seat
' in a PDF, and keeps the subject, hall and student counters on the form's grids up to date. The
' auto-distribution button walks every session row in TarihList that has no distribution yet. For
' each one it loads the halls and students and, if chosen, first seats "same room" students in
' their own classroom through DagıtAynıSalon. It then runs the horizontal or vertical distribution
' once, or twice (girls, then boys), and saves. The methods share form-level state such as
' DrsSıra, Cinsiyet, Durdur, Dagıtımİptal and the Ders* counters. Toplamlar1 needs DrsSıra to
' point at the subject row whose counters were just loaded.
Imports ADODB
Imports System.Data.OleDb
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class Frm211SalonDagitim

    ''' <summary>
    ''' The criteria are read before the confirmation so that the message can show them; answering
    ''' No, or having no hall selected, ends the handler before anything changes.
    ''' </summary>
    Private Sub BtnOtoDagıt_Click(sender As Object, e As EventArgs) Handles BtnOtoDagıt.Click

        DagitimKriteriAl()

        If MsgBox("Tüm salon dağıtımları seçilen kriterlere göre otomatik olarak yapılacak. Devam edelim mi?" & vbNewLine &
        DagitimKriterleri, vbQuestion + vbYesNo, "ONAY") <> vbYes Then Exit Sub

        ' Val returns 0 for an empty or non-numeric label, so that case also cancels.
        If Val(LBLSeçilenSalonSayısı.Text) <= 0 Then
            MsgBox("DAĞITIM İPTAL EDİLDİ. " & vbNewLine & vbNewLine & "(Salon seçmediniz. Lütfen Salon seçiniz.)", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If

        Dim sKarma As New Integer
        sKarma = 0

        ' Durdur is cleared and the cancel button enabled so that Btniptal_Click can stop the run;
        ' the loop below reads the flag only at the start of each session row.
        Durdur = False
        Btniptal.Enabled = True
        ' Each session's reload clears the hall ticks; "Tümü" as ticked now ticks them again.
        Dim TümSalonlar As Boolean = CBoxTümü.Checked

        For Rowindex = 0 To TarihList.Rows.Count - 1
            ' Only session rows whose column 6 is empty are distributed; rows that already have a
            ' value are skipped.
            If TarihList.Rows(Rowindex).Cells(6).Value = "" Then

                If Durdur = True Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If

                ' RowindexTrh and the current cell are set before TarihSeçimi2 so that the loading
                ' calls after it work on this session.
                RowindexTrh = Rowindex
                TarihList.Rows(Rowindex).Selected = True
                TarihList.CurrentCell = TarihList.Rows(Rowindex).Cells(1)

                TarihSeçimi2()
                EnbFalse()
                SalonÖgrenciYükle()                          ' <- DERS AD,SAY,KİŞİ VB. AYARLANIYOR.
                CBoxTümü.Checked = TümSalonlar

                DagıtımKontrol()

                ' The progress bar's maximum comes from the undistributed-student label, read
                ' after DagıtımKontrol.
                CircleBar0.Maximum = Val(LBLDagıtılmayanÖgrenciSayısı.Text)
                CircleBar0.Value = 0

                DagıtılacakÖS = Val(TxtCinsiyet0.Text)             ' <- DAĞITILACAK ÖĞRENCİNİN SAYISI

                ' sKarma records the pass plan: 0 means one mixed pass and 1 means girls first
                ' with a boys pass to follow. OptCinsiyet2 behaves the same as mixed.
                If OptCinsiyet0.Checked Then                     ' <- ÖĞRENCİ KARMA DAĞITILIYOR.
                    sKarma = 0
                    Cinsiyet = TurkceYap("Karma")
                ElseIf OptCinsiyet1.Checked Then                 ' <- ÖĞRENCİ KIZ DAĞITILIYOR.
                    sKarma = 1
                    Cinsiyet = TurkceYap("Kız")
                ElseIf OptCinsiyet2.Checked Then
                    sKarma = 0
                    Cinsiyet = TurkceYap("Karma")
                End If

                ' Same-room students are seated before the normal pass, so their seats are already
                ' taken when the normal distribution fills the halls.
                If CBoxAynıSalon.Checked = True Then
                    SayımlarDers()
                    DagıtAynıSalon()      '<- AYNI SALONDA YAZMAK İSTER 1 DİYORSA ÖNCE O ÖĞRENCİLERİ DAĞITIYOR.
                End If

                ' In girl-boy mode the first pass runs with sKarma 1 and Kız, then sets sKarma 2
                ' and Erkek and loops once more; the second pass exits because 2 > 1. In mixed
                ' mode the loop exits after one pass, because OptCinsiyet1 is unticked.
                Do
                    SayımlarDers()

                    If OptYatayDikey0.Checked = True Then
                        DagıtNormalYatay()    '<- YATAY YAPILDI
                    ElseIf OptYatayDikey1.Checked = True Then
                        DagıtNormalDikey()   '<- DİKEY YAPILDI
                    End If

                    If sKarma <= 1 Then
                        If OptCinsiyet1.Checked = True Then     'KIZ - ERKEK SEÇİLİ İSE BİR DEFA DAHA YAPACAK.
                            sKarma = 2
                            Cinsiyet = TurkceYap("Erkek")            ' <- ÖĞRENCİ DAĞITILIYOR.

                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                ' Dagıtımİptal is set by DagıtAynıSalon when a student's gender is empty; the form
                ' closes before KAYDET, so this session is not saved.
                If Dagıtımİptal Then Me.Close() : Exit Sub

                DagıtımKontrol()
                BtnDgtDersSil.Enabled = False
                ' Each session is saved as soon as it is distributed, so sessions finished before
                ' a cancel keep their seats.
                KAYDET()

            End If
        Next

        ' The completion message appears only when the loop runs to the end without a cancel or an
        ' abort.
        Dim mf As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        mf.ShowDialog()
    End Sub
    Public Sub DersAdıAl()          '<- DİKEY İŞLEM
        ' Column 3 holds each subject's student count, so sorting it in descending order starts
        ' the rotation with the largest subjects.
        DersList.Sort(DersList.Columns(3), System.ComponentModel.ListSortDirection.Descending)

' Column 1 marks the subjects still in rotation; when none is ticked, DgtBitti is set and the
' search ends.
bas:

        For Rowindex = 0 To DersList.Rows.Count - 1
            If DersList.Rows(Rowindex).Cells(1).Value = True Then GoTo Atlandı
        Next
        DgtBitti = True
        Exit Sub
Atlandı:
dön:
        ' DrsSıra wraps to the first row when it runs past the last one, so the subjects are
        ' visited round-robin.
        If DrsSıra > DersList.Rows.Count - 1 Then DrsSıra = 0

        DersList.Rows(DrsSıra).Selected = True
        RowindexDrs = DrsSıra

        ' An unticked row loads nothing; control falls to the increment below and starts again at
        ' bas.
        If DersList.Rows(DrsSıra).Cells(1).Value = True Then
            DgtBitti = False
            DgtDersAdı = DersList.Rows(DrsSıra).Cells(2).Value            ' <- E-TABLODA SIRADA Kİ HERKESİN DERS KODU ALINIYOR.

            DersÖgrSayısı = Val(DersList.Rows(DrsSıra).Cells(3).Value)    ' <- DERSİ OLAN ÖĞRENCİ SAYISI OKUNUYOR.
            DersKızÖgrSayısı = Val(DersList.Rows(DrsSıra).Cells(4).Value) ' <- SEÇİLEN DERSİ OLAN KIZ ÖĞRENCİ SAYISI !
            DersErkekÖgrSayısı = Val(DersList.Rows(DrsSıra).Cells(5).Value) ' <- SEÇİLEN DERSİ OLAN ERKEK ÖĞRENCİ SAYISI !
            DersDgtKızSayısı = Val(DersList.Rows(DrsSıra).Cells(6).Value) ' <- SEÇİLEN DERSİ OLAN DAĞITILMIŞ KIZ ÖĞRENCİ SAYISI !
            DersDgtErkekSayısı = Val(DersList.Rows(DrsSıra).Cells(7).Value)  ' <- SEÇİLEN DERSİ OLAN DAĞITILMIŞ ERKEK ÖĞRENCİ SAYISI !
            DersKlnSayısı = Val(DersList.Rows(DrsSıra).Cells(8).Value) ' <- DERSİ OLUP DAĞITILMAYAN KALAN ÖĞRENCİ SAYISI.
            DersDgtSayısı = DersDgtKızSayısı + DersDgtErkekSayısı

            KlnÖgrSayısı = TopÖgrSayısı - DgtÖgrSayısı

            ' Cinsiyet chooses which total and which distributed count are compared. Example: in
            ' Kız mode with 12 girls and 12 already seated, the row is unticked and the search
            ' moves on; with 7 seated, the method returns with this subject loaded.
            If Cinsiyet = TurkceYap("Karma") Then    ' <- KARMA ÖĞRENCİ toplamı
                DersMaxÖgrSayısı = DersÖgrSayısı

                Dagıtılan = DersDgtSayısı                             ' <- DAĞITILAN ÖĞRENCİ SAYISI
            ElseIf Cinsiyet = TurkceYap("Kız") Then
                DersMaxÖgrSayısı = DersKızÖgrSayısı          ' <- SEÇİLEN DERSİ OLAN ÖĞRENCİ SAYISI !

                Dagıtılan = DersDgtKızSayısı                              ' <- DAĞITILAN ÖĞRENCİ SAYISI
            ElseIf Cinsiyet = TurkceYap("Erkek") Then
                DersMaxÖgrSayısı = DersErkekÖgrSayısı          ' <- SEÇİLEN DERSİ OLAN ÖĞRENCİ SAYISI !

                Dagıtılan = DersDgtErkekSayısı                               ' <- DAĞITILAN ÖĞRENCİ SAYISI
            End If

            If Dagıtılan >= DersMaxÖgrSayısı Then
                DersList.Rows(DrsSıra).Cells(1).Value = False

' The scan moves forward, skipping ticked rows that still have students left (column 8). The first
' unticked row with a remainder is ticked again and processed from dön. When DrsSıra reaches the
' last index, the search restarts at bas.
bul:
                DrsSıra += 1
                If DersList.Rows.Count - 1 <= DrsSıra Then GoTo bas
                If Val(DersList.Rows(DrsSıra).Cells(8).Value) > 0 And DersList.Rows(DrsSıra).Cells(1).Value = True Then
                    GoTo bul
                End If
                If DersList.Rows(DrsSıra).Cells(8).Value > 0 Then
                    DersList.Rows(DrsSıra).Cells(1).Value = True
                    GoTo dön
                End If

                GoTo bul
            Else
                ' Returning here leaves DrsSıra, RowindexDrs, DgtDersAdı and the Ders* counters
                ' describing the chosen subject for the caller.
                Exit Sub
            End If
        End If
        DrsSıra += 1
        GoTo bas

    End Sub
    ''' <summary>
    ''' The flag is read by the auto-distribution loop when it reaches the next session row.
    ''' </summary>
    Private Sub Btniptal_Click(sender As Object, e As EventArgs) Handles Btniptal.Click
        Durdur = True
        Btniptal.Enabled = False
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New Frm211Aciklamalar
        f.ShowDialog()
    End Sub

    Private Sub BtnDagitilmayanlar_Click(sender As Object, e As EventArgs) Handles BtnDagitilmayanlar.Click
        PDFdagitilmayanlar()
    End Sub
    ''' <summary>
    ''' Builds an A4 table of the students with neither a hall nor a seat, optionally stamps a demo
    ''' image onto it, and opens the result.
    ''' </summary>
    Public Sub PDFdagitilmayanlar()
        ' Any runtime error jumps to hata100 and is reported through Realhata.
        On Error GoTo hata100

        KurumBilgileriYükleme()


        Dim rr As String
        rr = ""

        ' The report path is fixed inside the application folder; deleting the old copy first
        ' means OpenOrCreate writes into an empty file.
        rr = Application.StartupPath() & "\" & "dagitilmayanlar.pdf"

        If System.IO.File.Exists(rr) Then
            System.IO.File.Delete(rr)
        End If

        Dim doc As Document
        doc = New Document(PageSize.A4, 20, 20, 20, 20)

        Dim pdm As Integer
        ' pdm is the number of table columns and pds the font size of the header and body rows.
        pdm = 6

        Dim pds As Integer
        pds = 8

        Dim A4 As PdfWriter
        A4 = PdfWriter.GetInstance(doc, New FileStream(rr.ToString, FileMode.OpenOrCreate))

        Dim htmlTable As PdfPTable
        htmlTable = New PdfPTable(pdm)

        htmlTable.WidthPercentage = 100.0F
        htmlTable.SpacingBefore = 20.0F
        htmlTable.SpacingAfter = 30.0F
        ' The width is locked to the page width minus the margins: 595 − 20 − 20 = 555 points on
        ' A4.
        htmlTable.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
        htmlTable.LockedWidth = True

        Dim widths(pdm - 1) As Single

        ' The relative widths 1, 2, 2, 4, 4 and 3 add up to 16, so the first column gets 555/16 ≈
        ' 34.7 points and the name and subject columns 138.75 each.
        widths(0) = 1
        widths(1) = 2
        widths(2) = 2
        widths(3) = 4
        widths(4) = 4
        widths(5) = 3
        htmlTable.SetWidths(widths)

        Dim bf As BaseFont
        ' Arial is loaded from the system fonts folder with Identity-H encoding and embedded so
        ' Turkish letters render; a missing font file raises an error that goes to the handler.
        bf = BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)

        Dim font2 As Font
        font2 = New Font(bf, 12, iTextSharp.text.Font.BOLD)

        Dim font3 As Font
        font3 = New Font(bf, pds, iTextSharp.text.Font.BOLD)

        Dim font4 As Font
        font4 = New Font(bf, pds, iTextSharp.text.Font.NORMAL)

        Dim cell As PdfPCell
        Dim página1 As String
        página1 = ""

        página1 = "DAĞITILMAYAN ÖĞRENCİLER LİSTESİ  (" & SınavTarihi & " " & SınavGünü & " - " & SınavSaati & ")"
        ' The title row spans all six columns, has no border and is centred.
        cell = New PdfPCell(New Paragraph(página1, font2))
        cell.Colspan = pdm
        cell.PaddingBottom = 10.0F
        cell.Padding = 10.0F
        cell.Border = Rectangle.NO_BORDER
        cell.HorizontalAlignment = Element.ALIGN_CENTER
        htmlTable.AddCell(cell)

        If Not doc.IsOpen Then doc.Open()

        Dim htmlText As String
        htmlText = ""

        htmlText = "SIRA" ' <- ÖĞRENC SIRA NO
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        htmlText = "ÖĞRENCİNİN SINIFI" ' <- ÖĞRENCİNİN SINIFI
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_LEFT
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        htmlText = "ÖĞR. NO" ' <- ÖĞRENC NO 
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_MIDDLE
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        htmlText = "ÖĞRENCİNİN ADI SOYADI"
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_LEFT
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        htmlText = "ÖĞRENCİNİN SINAVA GİRECEĞİ DERS"
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_LEFT
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        htmlText = "AÇIKLAMA"
        cell = New PdfPCell(New Paragraph(htmlText.ToString, font3))
        cell.VerticalAlignment = Element.ALIGN_LEFT
        cell.BackgroundColor = New iTextSharp.text.BaseColor(System.Drawing.Color.LightGreen)
        htmlTable.AddCell(cell)

        ' sıra1 numbers the listed students consecutively from 1, independent of their grid row
        ' index.
        Dim sıra1 As Integer
        sıra1 = 1

        With ÖgrenciList
            For Rowindex = 0 To .Rows.Count - 1
                ' A student counts as undistributed only when both hall (column 6) and seat
                ' (column 7) are empty; & "" turns a null cell into an empty string for the PDF
                ' text.
                If .Rows(Rowindex).Cells(6).Value = "" And .Rows(Rowindex).Cells(7).Value = "" Then
                    htmlText = sıra1 ' <- SIRA NO
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_MIDDLE
                    htmlTable.AddCell(cell)

                    htmlText = .Rows(Rowindex).Cells(2).Value & ""  ' <-  SINIF
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_LEFT
                    htmlTable.AddCell(cell)

                    htmlText = .Rows(Rowindex).Cells(3).Value & ""  ' <- ÖĞR NO
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_MIDDLE
                    htmlTable.AddCell(cell)

                    htmlText = .Rows(Rowindex).Cells(4).Value & ""  ' <- ÖĞR ADSOYAD
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_LEFT
                    htmlTable.AddCell(cell)

                    htmlText = .Rows(Rowindex).Cells(5).Value & ""  ' <- DERS
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_LEFT
                    htmlTable.AddCell(cell)

                    htmlText = "Ders Dağıtılmadı."  ' <- ÖĞR AÇIKLAMA
                    cell = New PdfPCell(New Paragraph(htmlText.ToString, font4))
                    cell.VerticalAlignment = Element.ALIGN_LEFT
                    htmlTable.AddCell(cell)

                    sıra1 += 1
                End If
            Next
        End With

        ' The table is added once, at the end; the document must be closed before PdfReader can
        ' read the finished file below.
        doc.Add(htmlTable)
        doc.Close()

        '==================================================================================================
        ' WATERMARK _ FİLİGRAN EKLEME BÖLÜMÜ
        '==================================================================================================
        If DemoBoolean = True Then

            ' In demo mode the finished report is read back and the image is stamped onto every
            ' page into a second file, which is shown instead.
            Dim reader As PdfReader = Nothing
            Dim stamper As PdfStamper = Nothing
            Dim watermarkImage As Image = Nothing
            Dim over As PdfContentByte = Nothing
            Dim rect As Rectangle = Nothing

            Dim watermark_x, watermark_y As Single
            Dim i As Integer = 0

            Dim wtermark As String
            wtermark = Application.StartupPath() & "\" & "m-img.jpg"

            Dim watermarkpdf As String ' watermark eklenmiş dosya
            watermarkpdf = Application.StartupPath() & "\" & "menZ0Ndemorapor.pdf"

            reader = New PdfReader(rr)

            ' The size of page 1 is used to place the image on every page; all pages here are A4.
            rect = reader.GetPageSizeWithRotation(1)

            stamper = New PdfStamper(reader, New FileStream(watermarkpdf, FileMode.Create))

            ' Without the image file the report is deleted and nothing is shown.
            If System.IO.File.Exists(wtermark) = False Then
                MsgBox("Programı DEMO olarak çalıştırdığınız için raporlar bölümünü kullanamazsınız.", MsgBoxStyle.Critical, "UYARI")

                System.IO.File.Delete(rr)
                Exit Sub
            End If

            watermarkImage = Image.GetInstance(wtermark)

            ' An image larger than the page is scaled to fit, and in both branches it is centred.
            ' Example: an unscaled image 400 points wide on a 595-point page gets x = (595 − 400)
            ' / 2 = 97.5.
            If watermarkImage.Width > rect.Width OrElse watermarkImage.Height > rect.Height Then
                watermarkImage.ScaleToFit(rect.Width, rect.Height)
                watermark_x = (rect.Width - watermarkImage.ScaledWidth) / 2
                watermark_y = (rect.Height - watermarkImage.ScaledHeight) / 2
            Else
                watermark_x = (rect.Width - watermarkImage.Width) / 2
                watermark_y = (rect.Height - watermarkImage.Height) / 2
            End If

            watermarkImage.SetAbsolutePosition(watermark_x, watermark_y)

            Dim pageNo As Integer = 0

            pageNo = reader.NumberOfPages

            For i = 1 To pageNo

                ' Under-content places the image beneath the table text, so the text stays
                ' readable.
                over = stamper.GetUnderContent(i)
                over.AddImage(watermarkImage)

            Next

            ' The stamper is closed before the reader, and both before the unstamped source is
            ' deleted.
            stamper.Close()
            reader.Close()

            If System.IO.File.Exists(rr) Then
                System.IO.File.Delete(rr)
            End If

            PdfRaporGöster(watermarkpdf)
        Else
            PdfRaporGöster(rr)
        End If

100:
        ' A normal run exits here so it does not fall into the error handler.
        Exit Sub
hata100:
        Call Realhata(Err.Number, Err.Description)
    End Sub

    Private Sub BtnSabitDagitim_Click(sender As Object, e As EventArgs) Handles BtnSabitDagitim.Click
        ' Opens the fixed-distribution dialog for the current session; on OK the session list and
        ' checks are reloaded and row RowindexTrh is selected again so the buttons apply to the
        ' same session.
        Dim frm As New Frm211SabitDagitim(SınavKodu, SınavTarihi, SınavGünü, SınavSaati)
        Dim result As DialogResult = frm.ShowDialog
        If result = vbOK Then
            TarihYükle()
            DataDagıtımKontrol()

            TarihSeçimi2()
            TarihList.Rows(RowindexTrh).Selected = True
            TarihList.CurrentCell = TarihList.Rows(RowindexTrh).Cells(2)
            BtnEnbTrue()
            EnbTrue()
        End If
    End Sub
    ''' <summary>
    ''' Seats each student flagged for the same room in the hall named like the student's class, at
    ''' the first empty seat. It then updates the hall, subject and total counters.
    ''' </summary>
    Public Sub DagıtAynıSalon()
        AynıSalonsınıf = ""
        AynıSalonno = ""
        AynıSalonadsoyad = ""
        AynıSalonsalon = ""
        AynıSalonyer = ""
        ' Seat columns in SalonList start at column 7 and repeat every 4 columns, and the seat
        ' number is the column minus 6. Column 7 is seat 1, column 11 is seat 5, column 15 is seat
        ' 9. Each student's search starts again from column 7 of the student's own room.
        YerSıra = 7

        Dim BULUNDUMu As Boolean

        BULUNDUMu = False

        Dim sSQL As String

        sSQL = "select * from Ögrenciler where AynıSalon='True'"
        rs = New ADODB.Recordset

        rs.Open(sSQL, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' EOF and BOF together mean no flagged students; only the closing steps at Sıra4 run.
        If rs.EOF And rs.BOF Then
        Else
            rs.MoveFirst()

            Do Until rs.EOF = True
                BULUNDUMu = False
                YerSıra = 7
                AynıSalonsınıf = rs.Fields("Sınıf").Value & ""

                AynıSalonno = rs.Fields("okulno").Value & ""
                AynıSalonadsoyad = rs.Fields("adısoyadı").Value & ""
                ' The class name serves as the hall name; SalonAdı is set before BinaKatAl, and
                ' BinaKat is later stored in the student's column 10.
                AynıSalonsalon = AynıSalonsınıf
                AynıSalonyer = YerSıra - 6
                SalonAdı = AynıSalonsalon

                BinaKatAl()

                For Rowindex = 0 To SalonList.Rows.Count - 1
                    ' The hall is matched by the name in column 2, and the first matching row is
                    ' used.
                    If SalonList.Rows(Rowindex).Cells(2).Value = SalonAdı Then
                        BULUNDUMu = True

                        SalonList.Rows(Rowindex).Selected = True
                        RowindexSln = Rowindex

                        ' DGT starts from the hall's column 6 value, which goes up by one and is
                        ' written back for each student seated here.
                        DGT = Val(SalonList.Rows(Rowindex).Cells(6).Value) ' <= sınıfın max kap
                        ' Example: seats 1 and 5 are taken (columns 7 and 11) and column 15 is
                        ' empty, so the student gets seat 9. If the step passes the last column,
                        ' the jump to Sıra4 stops the processing of all remaining flagged
                        ' students, not only this one.
                        Do While SalonList.Rows(RowindexSln).Cells(YerSıra).Value <> ""
                            YerSıra = YerSıra + 4
                            If YerSıra > SalonList.ColumnCount - 1 Then
                                GoTo Sıra4
                            Else
                                AynıSalonyer = YerSıra - 6
                            End If
                        Loop
                        Exit For
                    End If
                Next

                ' When no hall has the class's name, the student is reported and the next record
                ' is processed.
                If BULUNDUMu = False Then
                    MesajMetni = ("Kaynaştırma öğrencisi " & AynıSalonsınıf & " - " & AynıSalonadsoyad & "'in sınıfı salon olarak kayıt edilmemiş. Kendi sınıfına yerleştirilmeyecek.")
                    MsgBox(MesajMetni, MsgBoxStyle.Critical, "UYARI")
                Else
                    With ÖgrenciList
                        For N = 0 To .Rows.Count - 1
                            ' The student is matched by class (column 2) and school number (column
                            ' 3), and only the first match is seated.
                            If .Rows(N).Cells(2).Value = AynıSalonsınıf And .Rows(N).Cells(3).Value = AynıSalonno Then

                                DgtDersAdı = .Rows(N).Cells(5).Value
                                ' A student who already has both a hall and a seat is skipped and
                                ' the next record is read.
                                If .Rows(N).Cells(6).Value <> "" And .Rows(N).Cells(7).Value <> "" Then
                                    GoTo Sıradaki
                                End If

                                .Rows(N).Cells(6).Value = AynıSalonsalon
                                .Rows(N).Cells(7).Value = AynıSalonyer
                                .Rows(N).Cells(10).Value = BinaKat

                                ' The subject row is located so that DrsSıra and RowindexDrs point
                                ' at it and its counters are loaded fresh from the grid before
                                ' Toplamlar1 updates them.
                                For Rowindex = 0 To DersList.Rows.Count - 1
                                    If DersList.Rows(Rowindex).Cells(2).Value = DgtDersAdı Then
                                        DrsSıra = Rowindex

                                        DersList.Rows(Rowindex).Selected = True
                                        RowindexDrs = Rowindex

                                        DgtDersAdı = DersList.Rows(Rowindex).Cells(2).Value

                                        DersÖgrSayısı = Val(DersList.Rows(Rowindex).Cells(3).Value)
                                        DersKızÖgrSayısı = Val(DersList.Rows(Rowindex).Cells(4).Value)
                                        DersErkekÖgrSayısı = Val(DersList.Rows(Rowindex).Cells(5).Value)

                                        DersDgtKızSayısı = Val(DersList.Rows(Rowindex).Cells(6).Value)
                                        DersDgtErkekSayısı = Val(DersList.Rows(Rowindex).Cells(7).Value)
                                        DersKlnSayısı = Val(DersList.Rows(Rowindex).Cells(8).Value)
                                        Exit For
                                    End If
                                Next

                                ' Gender in column 8 is compared after TurkceYap, and both "Kız"
                                ' and "KIZ" count as a girl.
                                If TurkceYap(.Rows(N).Cells(8).Value) = TurkceYap("Kız") Or TurkceYap(.Rows(N).Cells(8).Value) = TurkceYap("KIZ") Then
                                    DersDgtKızSayısı = DersDgtKızSayısı + 1

                                ElseIf TurkceYap(.Rows(N).Cells(8).Value) = TurkceYap("Erkek") Then
                                    DersDgtErkekSayısı = DersDgtErkekSayısı + 1

                                ElseIf .Rows(N).Cells(8).Value = "" Then
                                    Dim ögrenciBilgi As String = .Rows(N).Cells(2).Value & " - " & .Rows(N).Cells(3).Value & " - " & .Rows(N).Cells(4).Value
                                    ' An empty gender stops the whole distribution and closes the
                                    ' form (in the button's handler), because the per-gender
                                    ' subject counts cannot be kept right.
                                    MsgBox(ögrenciBilgi & vbNewLine & "Öğrenci cinsiyeti belli değil. Dağıtım iptal edilecek.", MsgBoxStyle.Critical, "UYARI")
                                    Dagıtımİptal = True
                                    GoTo Sıra4
                                End If

                                ' Writing the subject name into the seat cell marks the seat as
                                ' taken; the seat search above treats any non-empty cell as
                                ' occupied.
                                DGT = DGT + 1
                                SalonList.Rows(RowindexSln).Cells(6).Value = DGT
                                SalonList.Rows(RowindexSln).Cells(YerSıra).Value = DgtDersAdı
                                Toplamlar1()

                                Exit For
                            End If
                        Next
                    End With
                End If
Sıradaki:
                rs.MoveNext()
            Loop

        End If
' Reached at the end of the records, when a hall has no free seat, or when a gender is empty; the
' recordset is closed in every case.
Sıra4:
        rs.Close()
        rs = Nothing

        SayımlarDers()
    End Sub
    ''' <summary>
    ''' Updates the counters after one student is seated, writing them to the DersList row at
    ''' DrsSıra and to the labels. It requires DrsSıra and the Ders* fields to describe that
    ''' student's subject.
    ''' </summary>
    Public Sub Toplamlar1()
        '================================================ <= Toplamlar

        DersDgtSayısı = DersDgtKızSayısı + DersDgtErkekSayısı
        ' Example: a subject with 30 students and 8 girls plus 5 boys seated gives 13 distributed
        ' and 17 remaining.
        DersKlnSayısı = DersÖgrSayısı - DersDgtSayısı

        KlnÖgrSayısı = KlnÖgrSayısı - 1

        DersList.Rows(DrsSıra).Cells(6).Value = DersDgtKızSayısı    ' <- DAĞITILAN KIZ ÖĞRENCİ SAYISI EKLENİYOR.
        DersList.Rows(DrsSıra).Cells(7).Value = DersDgtErkekSayısı     ' <- DAĞITILAN ERKEK ÖĞRENCİ SAYISI EKLENİYOR.
        DersList.Rows(DrsSıra).Cells(8).Value = DersKlnSayısı

        ' Example: with TopÖgrSayısı 120 and DgtÖgrSayısı going from 45 to 46, the label shows 74
        ' students remaining.
        DgtÖgrSayısı = DgtÖgrSayısı + 1
        KlnÖgrSayısı = TopÖgrSayısı - DgtÖgrSayısı
        LBLDagıtılanÖgrenciSayısı.Text = DgtÖgrSayısı
        LBLDagıtılmayanÖgrenciSayısı.Text = KlnÖgrSayısı

    End Sub
End Class
