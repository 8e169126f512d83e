' This form part gives a transferred student the exam courses of a class, removes single courses
' again, and attaches a question PDF to a chosen course. Each course row in TLdersler is written
' into ögrencidersleri through conn, keyed by a level-prefixed course name. Each new row also
' raises the matching sınavprogramı student count through ConnA, and deleting reverses both and
' clears the sınavdagıtım row. Form-level fields such as ÖgrNo, ÖgrAd, SınıfAdı, SeviyeDers,
' RowindexÖGR, RowindexATN and the shared recordset rs carry values between methods, so each
' helper depends on what its caller set just before. Saving a question copies the chosen PDF into
' a new numbered file under the startup folder's sorular directory, padding one-, three- and
' five-page sources with a blank page, and stores that path in the distribution row and the grid.
Partial Public Class Frm214NakilGelen

    'SQL METNİ İÇİN TEK TIRNAKLARI ÇİFTLE
    Private Function SqlMetin(ByVal deger As String) As String
        ' Every single quote is doubled, so a value like ab'c becomes ab''c and stays inside the
        ' quoted literals of the SQL strings built below.
        Return Replace(deger, "'", "''")
    End Function

    ''' <summary>
    ''' Runs on every DersBilgiDoldur call, so the list is cleared first and the four fixed groups A
    ''' to D are never listed twice.
    ''' </summary>
    Sub ComboGrupDoldur()

        'COMBO KUTUSUNDAKİ ŞEYLERİ SİL
        ComboGrup.Items.Clear()


        ComboGrup.Items.Add("A")
        ComboGrup.Items.Add("B")
        ComboGrup.Items.Add("C")
        ComboGrup.Items.Add("D")

    End Sub

    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only a Yes answer goes on; No or closing the box leaves the student's records untouched.
    ''' </summary>
    Private Sub BtnDersAta_Click(sender As Object, e As EventArgs) Handles BtnDersAta.Click

        'SINIFA ATANAN DERSLER ÖĞRENCİ İÇİN DE KAYDEDİLECEK
        If MsgBox("Sınıfa atanan dersler öğrenciye kaydedilecek." & vbCrLf & vbCrLf & "Devam edelim mi?", vbYesNo + vbQuestion, "ONAY") <> vbYes Then Exit Sub

        ÖgrenciDersAta()

    End Sub


    'ÖĞRENCİYE DERSLERİ ATA
    Sub ÖgrenciDersAta()

        'ÖNCE KONTROLLERİ YAP
        If SinavDosyaYolu = "" Then Exit Sub

        ' The selected student's number, name and gender come from grid columns 1 to 3 of row
        ' RowindexÖGR and stay in shared fields that the queries below and the later delete and
        ' save methods use.
        With TLögrenciler
            ÖgrNo = .Rows(RowindexÖGR).Cells(1).Value
            ÖgrAd = .Rows(RowindexÖGR).Cells(2).Value
            ÖgrCins = .Rows(RowindexÖGR).Cells(3).Value
        End With

        ' The wait cursor stays on for the whole loop and is reset only after it, before the
        ' counts are refreshed.
        Me.Cursor = Cursors.WaitCursor 'BEKLE İMLECİ

        'SINIFA ATANAN DERSLER ÖĞRENCİ İÇİN DE KAYDEDİLECEK
        With TLdersler
            ' Each course row of the class gives at most one new ögrencidersleri row; a course the
            ' student already has is skipped.
            For x = 0 To TLdersler.Rows.Count - 1

                'SINAV PROGRAMI TABLASINA KAYITLI DERSLERİN BAZILARI TEMEL DERSLER ... TÜM ÖĞRENCİLERE SINAV VERİLECEK
                SnfDers = .Rows(x).Cells(2).Value
                ' Cells 3 to 6 hold exam code, date, day and time, copied unchanged into the new
                ' student course row.
                SnfSKod = .Rows(x).Cells(3).Value
                SnfSTarih = .Rows(x).Cells(4).Value
                SnfSGün = .Rows(x).Cells(5).Value
                SnfSSaat = .Rows(x).Cells(6).Value

                ' The key is the SeviyeAl result, a hyphen and the course name, so a level "9" and
                ' course "MAT" give "9-MAT"; the same string is matched against dersadı here and
                ' seviyeders in sınavprogramı.
                SeviyeDers = SeviyeAl(SınıfAdı) & "-" & SnfDers

                'DERSİ ÖĞRENCİ KAYDINA İŞLE
                Dim sql As String = "select * from ögrencidersleri where ögrno='" & SqlMetin(ÖgrNo) & "' and ögrad='" & SqlMetin(ÖgrAd) & "'"
                ' The same updatable recordset is used both to look for the course and, through
                ' AddNew, to insert it, so the insert goes into ögrencidersleri.
                rs = New ADODB.Recordset : rs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' EOF and BOF both true means the student has no course rows yet, so the scan is
                ' skipped and the course is added straight away.
                If rs.EOF = True And rs.BOF = True Then
                    ''' KAYIT YOK
                Else
                    rs.MoveFirst()
                    Do Until rs.EOF
                        ' Appending "" turns a Null field into an empty string before the compare;
                        ' a match jumps to EventExit, skipping both the insert and the count
                        ' increase, so running this twice does not double anything.
                        If SeviyeDers = rs("dersadı").Value & "" Then
                            ''' DERS var
                            GoTo EventExit 'GERİYE DÖN
                        End If
                        rs.MoveNext()
                    Loop
                End If
                ' The foreign-language field is always written as "İNG" whatever the student's
                ' data.
                rs.AddNew()
                rs("ögrno").Value = ÖgrNo
                rs("ögrsınıf").Value = SınıfAdı
                rs("ögrad").Value = ÖgrAd
                rs("ögrcins").Value = ÖgrCins
                rs("ögrybdil").Value = "İNG"
                rs("dersadı").Value = SeviyeDers
                rs("sınavkodu").Value = SnfSKod
                rs("sınavtarihi").Value = SnfSTarih
                rs("sınavgünü").Value = SnfSGün
                rs("sınavsaati").Value = SnfSSaat

                rs.Update()
                ' The recordset is closed and cleared here because rs is reused at once for the
                ' sınavprogramı query.
                rs.Close() : rs = Nothing

                'DERS EKLENİNCE SINAVPROGRAMI TABLOSUNDA BU SINIFIN ÖĞRENCİ SAYISI GÜNCELLENECEK
                sql = "select * from sınavprogramı where seviyeders='" & SqlMetin(SeviyeDers) & "' and sınıf=?"
                ' The class name goes in as a command parameter for the ? marker, while the course
                ' key is still quoted with SqlMetin; this query runs on ConnA, not conn.
                Dim SınıfKomut As New ADODB.Command With {.ActiveConnection = ConnA, .CommandText = sql}
                SınıfKomut.Parameters.Append(SınıfKomut.CreateParameter("sınıf", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SınıfAdı))
                ' No connection argument is passed because the command already carries ConnA as
                ' its ActiveConnection.
                rs = New ADODB.Recordset : rs.Open(SınıfKomut, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = True And rs.BOF = True Then
                    ''' KAYIT YOK
                Else
                    rs.MoveFirst()
                    Do Until rs.EOF
                        ' Val reads a Null or empty count as 0, so such a row becomes 1; every row
                        ' matching class and course is raised by one.
                        rs("ögrsay").Value = Val(rs("ögrsay").Value & "") + 1 'ÖĞRENCİ SAYISINI 1 ARTIR
                        rs.Update()
                        rs.MoveNext()
                    Loop
                End If

' Both paths arrive here with an open recordset, the duplicate path with the student course set
' and the normal path with the sınavprogramı set, so one Close serves both.
EventExit:
                rs.Close() : rs = Nothing

            Next
        End With

        Me.Cursor = Cursors.Default 'OK İMLECİ
        ' DoEvents lets the form repaint with the normal cursor before the slower recounts run.
        System.Windows.Forms.Application.DoEvents()

        ÖgrenciDersSay(RowindexÖGR)

        ' The counts are chained: distributions are counted only when ÖgrDrsSay is above zero and
        ' questions only when ÖgrDgtmSay is, each read as it stands after the call before it.
        If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
        If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)

        ÖgrenciDersAl()
        ÖgrenciSınavDagıtımAl()

        ' RowindexATN is set to 0 together with the selection because DersBilgiDoldur reads its
        ' values from that row.
        If TLatananDersler.Rows.Count > 0 Then
            TLatananDersler.Rows(0).Selected = True
            RowindexATN = 0
            DersBilgiDoldur()

        End If

    End Sub


    Private Sub BtnDersSil_Click(sender As Object, e As EventArgs) Handles BtnDersSil.Click

        DersSil()

    End Sub
    ''' <summary>
    ''' Student and course are taken from the text boxes, so the confirmation shows exactly the
    ''' values the three delete steps use.
    ''' </summary>
    Sub DersSil()

        SınıfAdı = TxtSınıf.Text
        ÖgrNo = TxtOkulno.Text
        ÖgrAd = TxtAdSoyad.Text
        SeviyeDers = TxtDersAdı.Text

        ' Anything but Yes cancels.
        If MsgBox("Aşağıdaki ders öğrenciden silinecek. EMİN MİSİNİZ?" & vbCrLf & vbCrLf & "Sınıf-No: " & SınıfAdı & " - " & ÖgrNo & vbCrLf & "Ad Soyad: " & ÖgrAd & vbCrLf & "Dersi: " & SeviyeDers, vbQuestion + vbYesNo, "UYARI") <> vbYes Then Exit Sub

        'ÖĞRENCİ BİLGİLERİNİ GÜNCELLE ÖGRENCİDERSLERİ TABLOSU
        ÖgrenciDersSil()

        'ÖĞRENCİ DAĞITIM BİLGİLERİ GÜNCELLE SINAVDAGITIM
        ÖgrenciDagıtımSil()

        'SINAVPROGRAMI TABLOSUNDAKİ DERSE KAYITLI ÖĞRENCİ SAYISINI AZALT
        SınavDgtmSayıSil()

        'ÖĞRENCİNİN SAYILARINI DÜZELT
        ÖgrenciDersSay(RowindexÖGR)
        ' Same chained recount as after assigning courses, so the student's counters match the
        ' tables once the course is gone.
        If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
        If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)

        'AYNI ÖĞRENCİ SEÇİMİNİ ENGELLE DERS BİLGİSİNİ GERİ YÜKLE
        TLögrenciSeçimi()

        ' The detail boxes are cleared and then refilled from row RowindexATN of the reloaded
        ' assigned-course grid.
        DersBilgiTemizle()
        DersBilgiDoldur()

    End Sub

    ''' <summary>
    ''' The row is found by student number, name and level-prefixed course name, all read from the
    ''' shared fields set by DersSil.
    ''' </summary>
    Sub ÖgrenciDersSil()
        'ÖĞRENCİ BİLGİLERİNİ GÜNCELLE ÖGRENCİDERSLERİ TABLOSU
        Dim sql2 As String = "delete from ögrencidersleri where ögrno='" & SqlMetin(ÖgrNo) & "' and ögrad='" & SqlMetin(ÖgrAd) & "' and dersadı='" & SqlMetin(SeviyeDers) & "'"
        rs = New ADODB.Recordset : rs.Open(sql2, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Sub ÖgrenciDagıtımSil()

        ' This and SınavDgtmSayıSil work through ConnA and stop when SinavDosyaYolu is empty,
        ' while ÖgrenciDersSil on conn still runs.
        If SinavDosyaYolu = "" Then Exit Sub 'BOŞSA DAHİL OLMASIN

        Dim sql2 As String = "delete from sınavdagıtım where ögrno='" & SqlMetin(ÖgrNo) & "' and ögradısoyadı='" & SqlMetin(ÖgrAd) & "' and dersadı='" & SqlMetin(SeviyeDers) & "'"
        rs = New ADODB.Recordset : rs.Open(sql2, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Sub SınavDgtmSayıSil()

        If SinavDosyaYolu = "" Then Exit Sub 'BOŞSA DAHİL OLMASIN

        'SINAVPROGRAMI DA BİR ÖĞRENCİ DÜŞMELİ BUNU YAP
        Dim sql As String = "select * from sınavprogramı where seviyeders='" & SqlMetin(SeviyeDers) & "' and sınıf='" & SqlMetin(SınıfAdı) & "'"
        rs = New ADODB.Recordset : rs.Open(sql, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = True And rs.BOF = True Then
            ''' KAYIT YOK
        Else

            rs.MoveFirst()
            Do Until rs.EOF
                ' This mirrors the increase in ÖgrenciDersAta; Val reads a Null count as 0, and
                ' every row matching class and course is lowered by one.
                rs("ögrsay").Value = Val(rs("ögrsay").Value & "") - 1 'ÖĞRENCİ SAYISINI 1 AZALT
                rs.Update()
                rs.MoveNext()
            Loop
        End If
        rs.Close() : rs = Nothing


    End Sub

    ''' <summary>
    ''' Both salon buttons follow the seat field: an empty seat number disables save and delete, any
    ''' text enables them.
    ''' </summary>
    Private Sub TxtYerNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtYerNo.SelectedIndexChanged

        If TxtYerNo.Text = "" Then
            BtnSalonKaydet.Enabled = False
            BtnSalonSil.Enabled = False
        Else
            BtnSalonKaydet.Enabled = True
            BtnSalonSil.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Salon names are read from Salonlar on conn; a Null name is added as an empty entry because
    ''' of the appended "".
    ''' </summary>
    Sub SalonAl()

        'COMBO KUTUSUNDAKİ ŞEYLERİ SİL
        TxtSalonAdı.Items.Clear()

        'SALON LİSTESİNİ COMBO NUN İÇİNE AL
        Dim sql As String = "select * from Salonlar"
        rs = New ADODB.Recordset : rs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = True And rs.BOF = True Then
            ''' KAYIT YOK
        Else
            rs.MoveFirst()
            Do Until rs.EOF
                TxtSalonAdı.Items.Add(rs("salonadı").Value & "")
                rs.MoveNext()
            Loop
        End If
        rs.Close() : rs = Nothing

    End Sub


    Private Sub BtnSoruAc_Click(sender As Object, e As EventArgs) Handles BtnSoruAc.Click

        ' Any runtime error jumps to Realhata, which closes the stream if it was opened and hands
        ' the error number and text to Realhata.
        On Error GoTo Realhata
        PdfAc.Title = "PDF DOSYASI AÇ"
        PdfAc.Filter = "PDF Dosyası(*.pdf)|*.pdf|Tüm dosyalar|*.*"
        PdfAc.FileName = ""
        PdfAc.ShowDialog()
        ' FileName is emptied before the dialog, so a cancelled dialog leaves it empty and nothing
        ' changes.
        If PdfAc.FileName = "" Then Exit Sub

        PDFyolu = PdfAc.FileName
        TxtSoruYolu.Text = PDFyolu

        'SAYFA SAYISINI BUL......
        Dim dosyaokuyucu As System.IO.FileStream
        Dim aktarici As System.IO.StreamReader
        dosyaokuyucu = New System.IO.FileStream(PDFyolu, IO.FileMode.Open, IO.FileAccess.Read)
        aktarici = New System.IO.StreamReader(dosyaokuyucu)
        ' The whole PDF is read as text only to count page objects with the pattern below.
        Dim icerik As String = aktarici.ReadToEnd
        aktarici.Close()

        ' The pattern counts page objects and, through [^s], leaves out the page tree: "/Type
        ' /Page>>" matches, "/Type /Pages" does not.
        Dim SayfaDeseni As New System.Text.RegularExpressions.Regex("/Type\s*/Page[^s]")
        Dim Sayfalar As System.Text.RegularExpressions.MatchCollection = SayfaDeseni.Matches(icerik)
        LBLsayfaSayisi.Text = Sayfalar.Count.ToString
        ' Without this exit the normal path would fall into the error handler below.
        Exit Sub
Realhata:
        If dosyaokuyucu IsNot Nothing Then dosyaokuyucu.Close()
        Realhata(Err.Number, Err.Description)

    End Sub

    Sub DersBilgiDoldur()

        ' Filling runs between EnbFalse and EnbTrue; the early exit for an empty grid returns
        ' before EnbTrue is reached.
        EnbFalse()

        ComboGrupDoldur() 'GRUP LİSTESİNİ COMBO NUN İÇİNE AL

        ' The print button starts disabled and is enabled only further down, once the stored
        ' question file is found on disk.
        BtnSoruYazdir.Enabled = False
        With TLatananDersler
            If .Rows.Count > 0 Then

            Else
                Exit Sub
            End If
        End With

        With TLatananDersler
            ' Grid columns 1 to 9 hold course, exam code, date, day, time, salon, seat, question
            ' path and group.
            TxtDersAdı.Text = .Rows(RowindexATN).Cells(1).Value
            TxtSınavKodu.Text = .Rows(RowindexATN).Cells(2).Value
            TxtSınavTarihi.Text = .Rows(RowindexATN).Cells(3).Value
            TxtSınavGünü.Text = .Rows(RowindexATN).Cells(4).Value
            TxtSınavSaati.Text = .Rows(RowindexATN).Cells(5).Value

            TxtSalonAdı.Text = .Rows(RowindexATN).Cells(6).Value

            ' The salon cell may carry a suffix after a hyphen; the text box keeps only what
            ' precedes the first hyphen, so "S1-12" shows "S1", and a value without a hyphen stays
            ' whole.
            Dim AdLen As Integer = Len(.Rows(RowindexATN).Cells(6).Value)
            For i = 1 To AdLen
                Dim adkarakter As String = Mid(.Rows(RowindexATN).Cells(6).Value, i, 1)
                If adkarakter = "-" Then
                    TxtSalonAdı.Text = Mid(.Rows(RowindexATN).Cells(6).Value, 1, i - 1)
                    Exit For
                End If
            Next

            TxtYerNo.Text = .Rows(RowindexATN).Cells(7).Value
            TxtSoruYolu.Text = .Rows(RowindexATN).Cells(8).Value

            ' An empty group cell leaves the combo without a group; otherwise its text is set to
            ' the stored group letter.
            If .Rows(RowindexATN).Cells(9).Value = "" Then
                'COMBONUN BOŞ KUTUSUNU SEÇMESİ İÇİN....
                ComboGrup.SelectedItem = 0
            Else
                ComboGrup.Text = .Rows(RowindexATN).Cells(9).Value
            End If


            'SORU YOLU VARSA VE GEÇERLİ İSE YAZDIR İÇİN UYARIYI KAPAT
            If TxtSoruYolu.Text = "" Then

            Else
                ' When the stored file exists its page count is recomputed as in BtnSoruAc and
                ' printing is allowed; a missing file only raises a message and printing stays
                ' off.
                Dim Sorudosya As Boolean = System.IO.File.Exists(TxtSoruYolu.Text)
                If Sorudosya = True Then

                    'SAYFA SAYISINI BUL......
                    Dim dosyaokuyucu As System.IO.FileStream
                    Dim aktarici As System.IO.StreamReader
                    dosyaokuyucu = New System.IO.FileStream(TxtSoruYolu.Text, IO.FileMode.Open, IO.FileAccess.Read)
                    aktarici = New System.IO.StreamReader(dosyaokuyucu)
                    Dim icerik As String = aktarici.ReadToEnd
                    aktarici.Close()

                    Dim SayfaDeseni As New System.Text.RegularExpressions.Regex("/Type\s*/Page[^s]")
                    Dim Sayfalar As System.Text.RegularExpressions.MatchCollection = SayfaDeseni.Matches(icerik)
                    LBLsayfaSayisi.Text = Sayfalar.Count.ToString

                    BtnSoruYazdir.Enabled = True
                Else
                    MsgBox("Dosya bulunamadı..." & vbCrLf & "Dosya Yolu:  " & TxtSoruYolu.Text, vbCritical, "UYARI")
                End If
            End If

        End With

        EnbTrue()

    End Sub
    ''' <summary>
    ''' The refill afterwards shows the new path and group, which SoruyoluKaydet has written into
    ''' grid cells 8 and 9.
    ''' </summary>
    Private Sub BtnSoruKaydet_Click(sender As Object, e As EventArgs) Handles BtnSoruKaydet.Click

        SoruyoluKaydet()
        DersBilgiDoldur()

    End Sub
    Sub SoruyoluKaydet()

        'ÖNCE KONTROLLERİ YAP
        If SinavDosyaYolu = "" Then Exit Sub

        SalonAdı = TxtSalonAdı.Text
        YerNo = TxtYerNo.Text

        DersAdı = TxtDersAdı.Text

        ' The save is blocked only when both salon and seat are empty; filling either one is
        ' enough to go on.
        If SalonAdı = "" And YerNo = "" Then
            MsgBox("Salonadı ve yer no girilmemiş. Önce o girişleri tamamlayın...", vbCritical, "UYARI")
            Exit Sub
        End If
        ' The question file is merged below, so it must be chosen and still on disk.
        If System.IO.File.Exists(TxtSoruYolu.Text) = False Then
            MsgBox("Soru dosyası seçilmemiş ya da bulunamadı. Önce soru dosyasını açın...", vbCritical, "UYARI")
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor 'BEKLE İMLECİ

        Dim sql As String
        Dim dosyamevcut As String = ""
        Dim DgrDersAdı As String = ""
        Dim DsyAdı As String
        Dim aLen, sayac As Integer

        aLen = DersAdı.Length

        ' Slashes are dropped from the course name so it can be part of a file name, turning "A/B"
        ' into "AB".
        For x = 1 To aLen
            Dim u As String = Mid(DersAdı, x, 1)
            If u = "\" Or u = "/" Then
                GoTo GeçLoop
            Else
                DgrDersAdı = DgrDersAdı & u
            End If
GeçLoop:
        Next
        DersAdı = DgrDersAdı


        ' The file name is number, name and cleaned course joined by hyphens, so number 12 and
        ' course "9-MAT" give "12-<name>-9-MAT".
        DsyAdı = ÖgrNo & "-" & ÖgrAd & "-" & DersAdı

        ' The sorular folder under the startup path is created on first use.
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\sorular") Then
        Else
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\sorular")
        End If

        sayac = 0

' The counter is appended and raised until a free name is found: "...0.pdf", then "...1.pdf", so
' an earlier question file is never overwritten.
DosyaYokDene:
        dosyamevcut = Application.StartupPath & "\sorular\" & DsyAdı & sayac & ".pdf"
        If My.Computer.FileSystem.FileExists(dosyamevcut) Then
            sayac = sayac + 1
            GoTo DosyaYokDene
        End If


        With TLatananDersler

            ' The course and exam values for the query come from the selected grid row, not from
            ' the text boxes.
            SeviyeDers = .Rows(RowindexATN).Cells(1).Value
            SınavKodu = .Rows(RowindexATN).Cells(2).Value
            SınavTarihi = .Rows(RowindexATN).Cells(3).Value
            SınavGünü = .Rows(RowindexATN).Cells(4).Value
            SınavSaati = .Rows(RowindexATN).Cells(5).Value

            SeviyeAl(SınıfAdı)

            SoruYolu = TxtSoruYolu.Text
            SoruGrup = ComboGrup.Text

            'PDFleri BİRLEŞTİRECEK MODÜLE GÖNDER
            MergePdfFiles(dosyamevcut, SoruYolu)

            'SINAV DAĞITIM BİLGİSİNİ ÖĞRENCİNİN DOSYASINA YAZ
            sql = "select * from SınavDagıtım where sınavkodu='" & SqlMetin(SınavKodu) & "' and ögrno='" & SqlMetin(ÖgrNo) & "' and ögradısoyadı='" & SqlMetin(ÖgrAd) & "' and dersadı='" & SqlMetin(SeviyeDers) & "'"
            ' The distribution row is matched by exam code, student number, name and course, and
            ' only the row the recordset is on is updated; with no match the grid cells keep their
            ' old values.
            rs1 = New ADODB.Recordset : rs1.Open(sql, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs1.EOF = True And rs1.BOF = True Then
                ''' KAYIT YOK
            Else

                rs1("soruyolu1").Value = dosyamevcut
                rs1("sorugrup").Value = SoruGrup
                ' The page count saved here is the label value, which BtnSoruAc or DersBilgiDoldur
                ' took from the source PDF.
                rs1("sayfasay").Value = LBLsayfaSayisi.Text
                rs1.Update()

                ' Writing cells 8 and 9 lets the following DersBilgiDoldur show the new path and
                ' group without reloading the grid.
                .Rows(RowindexATN).Cells(8).Value = dosyamevcut
                .Rows(RowindexATN).Cells(9).Value = SoruGrup

            End If
            rs1.Close() : rs1 = Nothing

            MsgBox("Kaydedildi.", vbInformation, "BİLGİ")


            Me.Cursor = System.Windows.Forms.Cursors.Default 'BOŞ İMLECİ


            'ÖĞRENCİNİN DAĞITIM VE SORU BİLGİLERİNİ SAY
            ÖgrenciDersSay(RowindexÖGR)
            If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
            If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)


        End With


    End Sub

    ''' <summary>
    ''' The source pages are drawn one per A4 page of a new document written to HedefDosyaAdi.
    ''' </summary>
    Sub MergePdfFiles(ByVal HedefDosyaAdi As String, ByVal OrjinalDosyaAdi As String)

        Dim Basarili As Boolean = False
        Dim AktifSayfaNo As Integer = 0
        Dim SayfaSayisi As Integer = 0
        Dim BelgeXml As String = String.Empty
        Dim PDFOku As iTextSharp.text.pdf.PdfReader = Nothing
        Dim SayfaSayisi2 As Integer = 0
        Dim ABayt As iTextSharp.text.pdf.PdfContentByte = Nothing
        Dim Sayfa As iTextSharp.text.pdf.PdfImportedPage = Nothing
        Dim SayfaDonusagi As Integer = 0

        Dim DualFont As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLUE)
        Dim Belge As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 10, 10, 7, 7)
        ' OpenOrCreate is used, and the caller has already picked a name that does not exist yet.
        Dim HedefStream As New System.IO.FileStream(HedefDosyaAdi, IO.FileMode.OpenOrCreate)
        Dim Yazici As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(Belge, HedefStream)
        Dim DualBase As iTextSharp.text.pdf.BaseFont
        ' Tahoma is loaded from the system font folder with Identity-H encoding and embedded in
        ' the output.
        DualBase = iTextSharp.text.pdf.BaseFont.CreateFont(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "tahoma.ttf"), iTextSharp.text.pdf.BaseFont.IDENTITY_H, iTextSharp.text.pdf.BaseFont.EMBEDDED)
        '' Font tanımlamalarını yapalım.
        Dim BaslikYazi As New iTextSharp.text.Font(DualBase, 18, iTextSharp.text.Font.BOLD)
        Dim YaziTipi As New iTextSharp.text.Font(DualBase, 8, iTextSharp.text.Font.BOLD)
        Dim YaziTipi2 As New iTextSharp.text.Font(DualBase, 7, iTextSharp.text.Font.BOLD)
        Dim YaziTipi3 As New iTextSharp.text.Font(DualBase, 7, iTextSharp.text.Font.NORMAL)
        Dim UfakYazi As New iTextSharp.text.Font(DualBase, 6, iTextSharp.text.Font.NORMAL)
        Dim FilİTemsembolu As New iTextSharp.text.Font(DualBase, 80, iTextSharp.text.Font.BOLD)

        Dim KacSayfa As Integer
        Dim YerBoşluğu As Integer

        ''Belge özelliklerini girmeye başlayalım.
        With Belge
            .AddCreationDate()
            .AddProducer()



            ''Belgeyi ilk defa açıyoruz.
            .Open()

        End With

        ABayt = Yazici.DirectContent

        KacSayfa = 0
        YerBoşluğu = 0

        PDFOku = New iTextSharp.text.pdf.PdfReader(OrjinalDosyaAdi)
        SayfaSayisi = PDFOku.NumberOfPages
        KacSayfa = SayfaSayisi
        ' Short sources are padded: 0 or 1 page gives 2, 3 gives 4 and 5 gives 6, while other
        ' counts stay as they are; a 3-page source yields 4 pages, the last without source
        ' content.
        If KacSayfa = 0 Then KacSayfa = 2
        If KacSayfa = 1 Then KacSayfa = 2
        If KacSayfa = 3 Then KacSayfa = 4
        If KacSayfa = 5 Then KacSayfa = 6

        For x = 1 To KacSayfa

            ' Every even page first gets a borderless one-cell table holding a 6-point dot, so a
            ' padding page with no imported content still has content and NewPage does not skip it
            ' as empty.
            If x Mod 2 = 0 Then

                Dim table As New iTextSharp.text.pdf.PdfPTable(1)
                table.TotalWidth = Belge.PageSize.Width - Belge.LeftMargin - Belge.RightMargin
                table.LockedWidth = True
                Dim cell As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("", UfakYazi))
                Yazi = "."
                cell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(Yazi, UfakYazi))
                cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
                cell.MinimumHeight = 2
                cell.Border = iTextSharp.text.Rectangle.NO_BORDER
                table.AddCell(cell)
                Belge.Add(table)
            End If

            ' Pages beyond the source's own count get no template, leaving only the dot from
            ' above.
            If SayfaSayisi >= x Then
                Sayfa = Yazici.GetImportedPage(PDFOku, x)
                SayfaDonusagi = PDFOku.GetPageRotation(x)
                ' The imported page is placed at the origin at full size on the writer's direct
                ' content.
                ABayt.AddTemplate(Sayfa, 0, 0)
            End If
            Belge.NewPage()

        Next

        ' Closing the document writes out the finished file; the reader is closed afterwards.
        Belge.Close()
        PDFOku.Close()
        Basarili = True

    End Sub


    Private Sub BtnSalonKaydet_Click(sender As Object, e As EventArgs) Handles BtnSalonKaydet.Click
        SalonKaydet()
    End Sub

End Class
