' Places a transferred student in an exam seat and removes such placements, working on the
' SınavDagıtım table through ConnA and the shared recordset rs1. Exam details come from the
' selected TLatananDersler row (RowindexATN), and student details come from the form fields ÖgrNo,
' ÖgrAd, SınıfAdı and ÖgrCins. Each write is mirrored into grid cells 6–9, so the grid matches the
' table without a reload. After a change, ÖgrenciDersSay runs first, then ÖgrenciDagitimSay if
' ÖgrDrsSay > 0, then ÖgrenciSoruSay if ÖgrDgtmSay > 0. Each step is gated on a counter that the
' step before it set.
Partial Public Class Frm214NakilGelen

    ''' <summary>
    ''' Looks up the chosen seat by date, time, salon and yer. If another row already holds it, that
    ''' row is overwritten after the user confirms. Otherwise the student's earlier seat for this
    ''' exam code is deleted and a new row is appended.
    ''' </summary>
    Public Sub SalonKaydet()
        ' This returns before the wait cursor is set, so nothing needs restoring.
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        With TLatananDersler
            SeviyeDers = .Rows(RowindexATN).Cells(1).Value
            SınavKodu = .Rows(RowindexATN).Cells(2).Value
            SınavTarihi = .Rows(RowindexATN).Cells(3).Value
            SınavGünü = .Rows(RowindexATN).Cells(4).Value
            SınavSaati = .Rows(RowindexATN).Cells(5).Value
            SalonAdı = TxtSalonAdı.Text
            YerNo = TxtYerNo.Text
            BinaKat = LBLbina.Text
        End With

        '-------------------------------
        Dim SQL0 As String = "select * from SınavDagıtım where sınavtarihi='" & Replace(SınavTarihi, "'", "''") & "' and sınavsaati='" & Replace(SınavSaati, "'", "''") & "' and salonadı='" & Replace(SalonAdı, "'", "''") & "' and yerno='" & Replace(YerNo, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(SQL0, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        '-------------------------------
        If rs1.EOF And rs1.BOF Then
        Else
            Dim Mesaj As String
            Mesaj = vbCrLf & vbCrLf & "Salon: " & rs1.Fields("salonadı").Value & vbCrLf
            Mesaj = Mesaj & "Yer no: " & rs1.Fields("yerno").Value & vbCrLf & vbCrLf
            Mesaj = Mesaj & "Salondaki Öğrenci: " & vbTab & rs1.Fields("ögrsınıf").Value & " - " & rs1.Fields("ögrno").Value & " - " & rs1.Fields("ögradısoyadı").Value & vbCrLf
            Mesaj = Mesaj & "Kaydedilecek Öğrenci: " & vbTab & SınıfAdı & " - " & ÖgrNo & " - " & ÖgrAd & vbCrLf

            If MsgBox("Bu tarih ve saatte, seçilen salonda ve yerde başka öğrenci var." & vbCrLf & "Değiştirilsin mi?" & Mesaj, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "UYARI") = MsgBoxResult.Yes Then

                ' The occupant's row is reused in place, so the displaced student simply loses the
                ' seat and no second row exists for it.
                rs1.Fields("sıra").Value = "1"
                rs1.Fields("ögrno").Value = ÖgrNo
                rs1.Fields("ögrsınıf").Value = SınıfAdı
                rs1.Fields("ögradısoyadı").Value = ÖgrAd
                rs1.Fields("ögrcinsiyet").Value = ÖgrCins
                rs1.Fields("ögryabancıdil").Value = SeviyeAl(SınıfAdı) & "-İNGİLİZCE"
                rs1.Fields("dersadı").Value = SeviyeDers
                rs1.Fields("sınavkodu").Value = SınavKodu
                rs1.Fields("sınavtarihi").Value = SınavTarihi
                rs1.Fields("sınavgünü").Value = SınavGünü
                rs1.Fields("sınavsaati").Value = SınavSaati
                rs1.Fields("salonadı").Value = SalonAdı
                rs1.Fields("yerno").Value = YerNo
                rs1.Fields("binakat").Value = BinaKat
                ' Question paths, group and the remaining fields are blanked so the new occupant
                ' inherits none of the previous student's assignments.
                rs1.Fields("soruyolu1").Value = ""
                rs1.Fields("soruyolu2").Value = ""
                rs1.Fields("soruyolu3").Value = ""
                rs1.Fields("soruyolu4").Value = ""
                rs1.Fields("sorugrup").Value = ""
                rs1.Fields("görevliögretmen").Value = ""
                rs1.Fields("dgtmkodu").Value = ""
                rs1.Fields("atamakayıt").Value = ""
                rs1.Fields("girmedi").Value = ""
                rs1.Update()

                ' As on the insert path below, the student keeps one seat per exam: any other
                ' placement of this student for this exam code is removed.
                Dim EskiYer As New ADODB.Command
                EskiYer.ActiveConnection = ConnA
                EskiYer.CommandText = "delete from SınavDagıtım where ögrno=? and ögradısoyadı=? and sınavkodu=? and not (salonadı=? and yerno=?)"
                ' Parameters are appended in the order of the ? markers. The last two name the
                ' seat just written, so the not (...) clause spares that row and deletes only the
                ' student's other seats for this exam.
                For Each EskiDeğer As String In {ÖgrNo, ÖgrAd, SınavKodu, SalonAdı, YerNo}
                    EskiYer.Parameters.Append(EskiYer.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, EskiDeğer))
                Next
                EskiYer.Execute()

                With TLatananDersler
                    ' Cell 6 holds salon and building joined by a dash, for example A1 and Zemin
                    ' become A1-Zemin.
                    .Rows(RowindexATN).Cells(6).Value = SalonAdı & "-" & BinaKat
                    .Rows(RowindexATN).Cells(7).Value = YerNo
                End With
                MsgBox("Değiştirildi.", MsgBoxStyle.Information, "BİLGİ")
            Else
                MsgBox("İŞLEM İPTAL EDİLDİ...", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "UYARI")
            End If
            ' Both answers jump to Son, skipping the delete and insert while still closing rs1 and
            ' resetting the cursor.
            GoTo Son
        End If
        '-------------------------------
        Dim SQL As String = "delete from SınavDagıtım where ögrno='" & Replace(ÖgrNo, "'", "''") & "' and ögradısoyadı='" & Replace(ÖgrAd, "'", "''") & "' and sınavkodu='" & Replace(SınavKodu, "'", "''") & "'"
        rs0 = New ADODB.Recordset
        rs0.Open(SQL, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        '-------------------------------
        rs1.AddNew()

        rs1.Fields("sıra").Value = "1"
        rs1.Fields("ögrno").Value = ÖgrNo
        rs1.Fields("ögrsınıf").Value = SınıfAdı
        rs1.Fields("ögradısoyadı").Value = ÖgrAd
        rs1.Fields("ögrcinsiyet").Value = ÖgrCins
        rs1.Fields("ögryabancıdil").Value = SeviyeAl(SınıfAdı) & "-İNGİLİZCE"

        rs1.Fields("dersadı").Value = SeviyeDers
        rs1.Fields("sınavkodu").Value = SınavKodu
        rs1.Fields("sınavtarihi").Value = SınavTarihi
        rs1.Fields("sınavgünü").Value = SınavGünü
        rs1.Fields("sınavsaati").Value = SınavSaati
        rs1.Fields("salonadı").Value = SalonAdı
        rs1.Fields("yerno").Value = YerNo
        rs1.Fields("binakat").Value = BinaKat
        rs1.Fields("soruyolu1").Value = ""
        rs1.Fields("soruyolu2").Value = ""
        rs1.Fields("soruyolu3").Value = ""
        rs1.Fields("soruyolu4").Value = ""
        rs1.Fields("sorugrup").Value = ""
        rs1.Fields("görevliögretmen").Value = ""
        rs1.Fields("dgtmkodu").Value = ""
        rs1.Fields("atamakayıt").Value = ""
        rs1.Fields("girmedi").Value = ""
        rs1.Update()

        With TLatananDersler
            .Rows(RowindexATN).Cells(6).Value = SalonAdı & "-" & BinaKat
            .Rows(RowindexATN).Cells(7).Value = YerNo
        End With
        Dim AutoF As New AutoMessage("BİLGİ", "Kayıt tamamlandı..", 0, 1)
        AutoF.ShowDialog()
        Me.Cursor = Cursors.Default
' This is the shared exit for the overwrite path and the insert path.
Son:
        rs1.Close()
        rs1 = Nothing
        Me.Cursor = Cursors.Default

        ÖgrenciDersSay(RowindexÖGR)
        ' ÖgrDgtmSay is read only after the optional ÖgrenciDagitimSay call, so the question count
        ' runs only when placements were counted.
        If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
        If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)
    End Sub

    Private Sub BtnSoruSil_Click(sender As Object, e As EventArgs) Handles BtnSoruSil.Click
        If MsgBox("Soru yolu silinecek. Emin misiniz?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "UYARI") = MsgBoxResult.Yes Then SoruyoluSil()
    End Sub

    ''' <summary>
    ''' Clears only soruyolu1 and sorugrup on the first row matching the exam code, student and
    ''' ders. soruyolu2–4 and the seat are left untouched. Grid cells 8 and 9 and the question
    ''' inputs are reset to match.
    ''' </summary>
    Public Sub SoruyoluSil()

        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        With TLatananDersler
            SeviyeDers = .Rows(RowindexATN).Cells(1).Value
            SınavKodu = .Rows(RowindexATN).Cells(2).Value
            SınavTarihi = .Rows(RowindexATN).Cells(3).Value
            SınavGünü = .Rows(RowindexATN).Cells(4).Value
            SınavSaati = .Rows(RowindexATN).Cells(5).Value
        End With

        SeviyeAl(SınıfAdı)
        Dim SQL0 As String = "select * from SınavDagıtım where sınavkodu='" & Replace(SınavKodu, "'", "''") & "' and ögrno='" & Replace(ÖgrNo, "'", "''") & "' and ögradısoyadı='" & Replace(ÖgrAd, "'", "''") & "' and dersadı='" & Replace(SeviyeDers, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(SQL0, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' With no matching row nothing is written, but the counts are still refreshed and the
        ' completion message still appears.
        If rs1.EOF And rs1.BOF Then
        Else
            rs1.Fields("soruyolu1").Value = ""
            rs1.Fields("sorugrup").Value = ""
            rs1.Update()
            With TLatananDersler
                .Rows(RowindexATN).Cells(8).Value = Nothing
                .Rows(RowindexATN).Cells(9).Value = Nothing
            End With
            TxtSoruYolu.Text = ""
            ComboGrupDoldur()
            ComboGrup.SelectedItem = 0
        End If

        rs1.Close()
        rs1 = Nothing
        ÖgrenciDersSay(RowindexÖGR)
        If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
        If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)
        Dim AutoF As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        AutoF.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TxtSoruYolu_TextChanged(sender As Object, e As EventArgs) Handles TxtSoruYolu.TextChanged
        ' Emptying the path also blanks the page count label, so no stale count stays on screen.
        If TxtSoruYolu.Text = "" Then LBLsayfaSayisi.Text = ""
    End Sub

    Private Sub TxtSınıf_TextChanged(sender As Object, e As EventArgs) Handles TxtSınıf.TextChanged
        ' BtnDersAta is enabled only while a class name is entered.
        BtnDersAta.Enabled = True
        If TxtSınıf.Text = "" Then BtnDersAta.Enabled = False
    End Sub
    Private Sub BtnOtoSalonBelirle_Click(sender As Object, e As EventArgs) Handles BtnOtoSalonBelirle.Click
        ' The student's class, number, name and gender are copied into the TRM fields and handed
        ' to Frm214BosSalonlar. Counts and the student selection are refreshed only when that
        ' dialog returns OK.
        TRMsinif = TxtSınıf.Text
        TRMokulno = TxtOkulno.Text
        TRMadsoyad = TxtAdSoyad.Text
        TRMcins = TxtCinsiyet.Text

        Dim SalonUygun As New Frm214BosSalonlar(TRMsinif, TRMadsoyad, TRMokulno, TRMcins)

        Dim Sonuc As DialogResult
        Sonuc = SalonUygun.ShowDialog
        If Sonuc = DialogResult.OK Then
            ÖgrenciDersSay(RowindexÖGR)
            If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
            If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)
            TLögrenciSeçimi()
        End If
    End Sub

    Private Sub BtnSalonSil_Click(sender As Object, e As EventArgs) Handles BtnSalonSil.Click
        SalonSil()
    End Sub

    ''' <summary>
    ''' Reads ders, salon and yer from the text boxes rather than the grid. It deletes every row
    ''' matching the student, ders, salon and yer once the user confirms.
    ''' </summary>
    Public Sub SalonSil()

        If SinavDosyaYolu = "" Then Exit Sub
        SeviyeDers = TxtDersAdı.Text
        SalonAdı = TxtSalonAdı.Text
        YerNo = TxtYerNo.Text

        If MsgBox(SeviyeDers & " dersinin salon ve yer dağıtımı silinecek." & vbCrLf & "(Soruyolları da silinir.)" & vbCrLf & vbCrLf & "Emin misiniz?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "UYARI") = MsgBoxResult.Yes Then

            Dim SQL0 As String = "delete from SınavDagıtım where ögrno='" & Replace(ÖgrNo, "'", "''") & "' and ögradısoyadı='" & Replace(ÖgrAd, "'", "''") & "' and dersadı='" & Replace(SeviyeDers, "'", "''") & "' and salonadı='" & Replace(SalonAdı, "'", "''") & "' and yerno='" & Replace(YerNo, "'", "''") & "'"
            rs1 = New ADODB.Recordset
            rs1.Open(SQL0, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With TLatananDersler
                ' Every cell from column 6 to the last is cleared on CurrentRow. With ten columns
                ' that is cells 6–9: seat, yer and the question cells, as the prompt above warns.
                For j As Integer = 6 To .Columns.Count - 1
                    .CurrentRow.Cells(j).Value = ""
                Next
            End With

            ' The seat inputs are emptied so a following SalonKaydet cannot reuse the deleted seat
            ' by accident.
            TxtSalonAdı.Text = ""
            TxtYerNo.Text = ""
            TxtSoruYolu.Text = ""

            EnbTrue()

            ÖgrenciDersSay(RowindexÖGR)
            If ÖgrDrsSay > 0 Then ÖgrenciDagitimSay(RowindexÖGR)
            If ÖgrDgtmSay > 0 Then ÖgrenciSoruSay(RowindexÖGR)
        End If
    End Sub

    Private Sub BtnYazdir_Click(sender As Object, e As EventArgs) Handles BtnYazdir.Click
        Yazdir()
    End Sub

End Class
