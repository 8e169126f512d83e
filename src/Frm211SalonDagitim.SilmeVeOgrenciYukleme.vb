' Deletes exam seat distributions and reloads the student grid for the session selected in
' TarihList, keeping each session's completion mark in step between the grid and the PRGTarihler
' table. Deletion runs either per ticked course of the shown session, removing SınavDagıtım rows
' matched on session code and course, or per ticked session, removing all of its rows. Both paths
' then rebuild the salon and student views and recheck completion. Loading walks DersList, pulls
' each course's students from Ögrencidersleri and appends them to ÖgrenciList with a blank salon
' and seat. The methods pass their inputs through shared form fields such as SınavKodu,
' SeviyeDers, RowindexTrh, rs and rs1 rather than parameters, so each caller sets these before the
' call.
Partial Public Class Frm211SalonDagitim

    ''' <summary>
    ''' Builds BinaKat for the salon named in SalonAdı from its bina and kat columns. It joins them
    ''' with a dash when both are set and uses whichever one is non-empty otherwise, so bina "A"
    ''' with kat "2" gives "A-2"; a null field counts as empty through the &amp; "" concatenation.
    ''' </summary>
    Public Sub BinaKatAl()
        Dim SQ As String
        ' Single quotes are doubled so that a name containing one stays inside the SQL literal;
        ' every query built below does the same.
        SQ = "select * from Salonlar where salonadı='" & Replace(SalonAdı, "'", "''") & "'"
        rs1 = New ADODB.Recordset
        rs1.Open(SQ, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' An empty recordset falls through every branch, so BinaKat keeps whatever value it had
        ' before.
        If rs1.EOF And rs1.BOF Then
        ElseIf rs1.Fields("bina").Value & "" = "" And rs1.Fields("kat").Value & "" = "" Then
            BinaKat = ""
        ElseIf rs1.Fields("bina").Value & "" <> "" And rs1.Fields("kat").Value & "" = "" Then
            BinaKat = rs1.Fields("bina").Value & ""
        ElseIf rs1.Fields("bina").Value & "" = "" And rs1.Fields("kat").Value & "" <> "" Then
            BinaKat = rs1.Fields("kat").Value & ""
        Else
            BinaKat = rs1.Fields("bina").Value & "-" & rs1.Fields("kat").Value & ""
        End If
        rs1.Close()
        rs1 = Nothing
    End Sub

    Private Sub ÖgrenciList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ÖgrenciList.CellContentClick

    End Sub

    ''' <summary>
    ''' Removes the distribution of every ticked course (DersList column 1) for the session at
    ''' RowindexTrh. It then redraws salons and students and writes each session's Tamam state from
    ''' TarihList column 6 back to PRGTarihler.
    ''' </summary>
    Private Sub BtnDgtDersSil_Click(sender As Object, e As EventArgs) Handles BtnDgtDersSil.Click
        On Error GoTo HATA
        If SinavDosyaYolu = "" Then Exit Sub
        If MsgBox("Seçilen derslerin öğrenci dağıtımları silinecek." & vbCrLf & "EMİN MİSİNİZ?", vbYesNo + vbQuestion, "UYARI") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            ' SınavKodu is read once here, so every DagıtımSilDers call in the loop deletes within
            ' this one session.
            SınavKodu = TarihList.Rows(RowindexTrh).Cells(2).Value
            With DersList
                For SayacTrh = 0 To .Rows.Count - 1
                    If .Rows(SayacTrh).Cells(1).Value Then
                        SeviyeDers = .Rows(SayacTrh).Cells(2).Value
                        DagıtımSilDers()
                    End If
                Next
            End With
            ' Göster must run before DagıtımKontrol, because it rebuilds ÖgrenciList and sets
            ' GösSınavKodu, which DagıtımKontrol compares with SınavKodu before judging
            ' completion.
            SalonTemizle(SalonList)
            TarihSeçimi2()
            SalonSatırRenklendir()
            Me.Cursor = Cursors.WaitCursor
            Göster()
            Me.Cursor = Cursors.WaitCursor
            DagıtımKontrol()
            DataDagıtımKontrol()
            ' DataDagıtımKontrol left SınavKodu at the last date row; it goes back to the shown one.
            SınavKodu = TarihList.Rows(RowindexTrh).Cells(2).Value
            Me.Cursor = Cursors.WaitCursor
            With TarihList
                rs = New ADODB.Recordset
                ' Every PRGTarihler row whose kod matches a grid row gets tamam set to "Tamam" or
                ' cleared, to agree with TarihList column 6, and that grid row is coloured green
                ' or white; rows with no matching code are left alone.
                rs.Open("select * from PRGTarihler", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' With no PRGTarihler rows the loop is skipped and the recordset is only closed.
                If rs.EOF And rs.BOF Then GoTo 200
                rs.MoveFirst()
                Do Until rs.EOF()
                    For SayacTrh = 0 To .Rows.Count - 1
                        If rs.Fields("kod").Value & "" = .Rows(SayacTrh).Cells(2).Value Then
                            If .Rows(SayacTrh).Cells(6).Value = "Tamam" Then
                                rs.Fields("tamam").Value = "Tamam"
                                .Rows(SayacTrh).DefaultCellStyle.BackColor = Color.LightGreen
                            Else
                                rs.Fields("tamam").Value = ""
                                .Rows(SayacTrh).DefaultCellStyle.BackColor = Color.White
                            End If
                            rs.Update()
                        End If
                    Next
                    rs.MoveNext()
                Loop
200:            rs.Close()
                rs = Nothing
            End With
            Me.Cursor = Cursors.Default
            Dim mesaj As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
            mesaj.ShowDialog()
        End If
        Exit Sub
HATA:
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Runs a DELETE through Recordset.Open on ConnA for the SınavDagıtım rows of session SınavKodu
    ''' and course SeviyeDers; the caller must set both fields first.
    ''' </summary>
    Public Sub DagıtımSilDers()
        If SinavDosyaYolu = "" Then Exit Sub
        With ÖgrenciList
            Dim SQ As String = "delete from sınavdagıtım where sınavkodu='" & Replace(SınavKodu, "'", "''") & "' and dersadı='" & Replace(SeviyeDers, "'", "''") & "'"
            rs = New ADODB.Recordset
            rs.Open(SQ, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        End With
    End Sub

    Private Sub CBtümüTarih_CheckedChanged(sender As Object, e As EventArgs) Handles CBtümüTarih.CheckedChanged
        TarihSeç()
    End Sub
    ''' <summary>
    ''' Sets the tick column of every TarihList row to the state of CBtümüTarih, then lets
    ''' BtnEnbTrue update the delete button.
    ''' </summary>
    Public Sub TarihSeç()
        With CBtümüTarih
            If .Checked = True Then
                For SayacTrh = 0 To TarihList.Rows.Count - 1
                    TarihList.Rows(SayacTrh).Cells(1).Value = True
                Next
            Else
                For SayacTrh = 0 To TarihList.Rows.Count - 1
                    TarihList.Rows(SayacTrh).Cells(1).Value = False
                Next
            End If
        End With
        BtnEnbTrue()
    End Sub
    ''' <summary>
    ''' BtnDagıtımSil ends up enabled when at least one TarihList row is ticked, and disabled when
    ''' none are ticked or the grid is empty.
    ''' </summary>
    Public Sub BtnEnbTrue()
        With TarihList
            BtnDagıtımSil.Enabled = False
            For SayacTrh = 0 To .Rows.Count - 1
                If .Rows(SayacTrh).Cells(1).Value = True Then
                    BtnDagıtımSil.Enabled = True
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Wipes the whole distribution of each ticked session and unticks its row, then rebuilds the
    ''' views for the session that was selected before.
    ''' </summary>
    Private Sub BtnDagıtımSil_Click(sender As Object, e As EventArgs) Handles BtnDagıtımSil.Click
        On Error GoTo HATA
        If MsgBox("Seçilen Dağıtımlar Silinecek." & vbCrLf & "EMİN MİSİNİZ?", vbYesNo + vbQuestion, "UYARI") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            With TarihList
                ' RowindexTrh is borrowed as the loop row so DagıtımSil acts on
                ' each ticked session; the original index is restored after the loop.
                Dim EskiRowindexTrh As Integer = RowindexTrh
                For SayacTrh = 0 To .Rows.Count - 1
                    If .Rows(SayacTrh).Cells(1).Value = True Then
                        RowindexTrh = SayacTrh
                        SınavKodu = .Rows(RowindexTrh).Cells(2).Value
                        SınavTarihi = .Rows(RowindexTrh).Cells(3).Value
                        SınavGünü = .Rows(RowindexTrh).Cells(4).Value
                        SınavSaati = .Rows(RowindexTrh).Cells(5).Value
                        DagıtımDurumu = .Rows(SayacTrh).Cells(6).Value
                        KayıtDurumu = .Rows(SayacTrh).Cells(7).Value
                        DagıtımSil()
                        .Rows(SayacTrh).Cells(1).Value = False
                        .Rows(SayacTrh).DefaultCellStyle.BackColor = Color.White
                        Application.DoEvents()
                    End If
                Next
                RowindexTrh = EskiRowindexTrh
            End With
            SalonTemizle(SalonList)
            TarihSeçimi2()
            SalonSatırRenklendir()
            Me.Cursor = Cursors.WaitCursor
            Göster()
            Me.Cursor = Cursors.WaitCursor
            DagıtımKontrol()
            ' The loop overwrote SınavKodu with each ticked session's code, so it is reloaded here
            ' from the row at the restored RowindexTrh.
            SınavKodu = TarihList.Rows(RowindexTrh).Cells(2).Value
            ' If the box was checked, clearing it raises CheckedChanged, which unticks every date
            ' row through TarihSeç. BtnEnbTrue then finds nothing ticked and disables the delete
            ' button.
            CBtümüTarih.Checked = False
            BtnEnbTrue()
            Me.Cursor = Cursors.Default
            Dim mesaj As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
            mesaj.ShowDialog()
        End If
        Exit Sub
HATA:
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Deletes all SınavDagıtım rows of session SınavKodu, clears tamam on its PRGTarihler rows and
    ''' blanks columns 6 and 7 of the TarihList row at RowindexTrh. The caller must therefore point
    ''' SınavKodu and RowindexTrh at the same session.
    ''' </summary>
    Sub DagıtımSil()
        On Error Resume Next
        If SinavDosyaYolu = "" Then Exit Sub
        With ÖgrenciList
            rs = New ADODB.Recordset
            ' A failed delete is reported and leaves the flag and grid cells below as they are.
            rs.Open("delete from SınavDagıtım where sınavkodu='" & Replace(SınavKodu, "'", "''") & "'", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Err.Number <> 0 Then Realhata(Err.Number, Err.Description) : Exit Sub
            rs = New ADODB.Recordset
            rs.Open("select * from PRGTarihler where kod='" & Replace(SınavKodu, "'", "''") & "'", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' When no PRGTarihler row matches, execution jumps straight to closing the recordset.
            If rs.EOF And rs.BOF Then GoTo 200
            rs.MoveFirst()
            Do Until rs.EOF()
                rs.Fields("tamam").Value = ""
                rs.Update()
                rs.MoveNext()
            Loop
200:        rs.Close()
            rs = Nothing
        End With
        TarihList.Rows(RowindexTrh).Cells(6).Value = ""
        TarihList.Rows(RowindexTrh).Cells(7).Value = ""

    End Sub

    Private Sub TarihList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles TarihList.CellContentClick

    End Sub

    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub

    Private Sub DersList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DersList.CellContentClick

    End Sub

    Private Sub CBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CBox1.CheckedChanged
        DersinOkutulduguSalonSeç()
    End Sub

    ''' <summary>
    ''' Resets the ErkSay, KızSay and TopEKSay counters before loading, reports whether any student
    ''' rows came back, then rechecks the session's completion.
    ''' </summary>
    Private Sub BtnSalonÖgrenciYükle_Click(sender As Object, e As EventArgs) Handles BtnSalonÖgrenciYükle.Click
        On Error GoTo HATA
        ErkSay = 0 : KızSay = 0 : TopEKSay = 0
        SalonÖgrenciYükle()
        With ÖgrenciList
            If .Rows.Count > 0 Then
                Dim mesaj As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
                mesaj.ShowDialog()
            Else
                Dim mesaj As New AutoMessage("BİLGİ", ".. Gösterilecek öğrenci yok... Sınav programı hazırlanmamış ..", 0, 3)
                mesaj.ShowDialog()
            End If
        End With
        DagıtımKontrol()
        Exit Sub
HATA:
        Realhata(Err.Number, Err.Description)
    End Sub
    ''' <summary>
    ''' Marks the TarihList row at RowindexTrh "Tamam" and green only when ÖgrenciList has at least
    ''' one row and every row has a salon in column 6; with three students and one unplaced, the row
    ''' stays white and blank. The method does nothing unless SınavKodu is the code last shown by
    ''' GösterNormal, since otherwise the grid holds another session's students.
    ''' </summary>
    Public Sub DagıtımKontrol()
        If SinavDosyaYolu = "" Then Exit Sub
        If SınavKodu <> GösSınavKodu Then Exit Sub
        TarihList.Rows(RowindexTrh).Cells(6).Value = ""
        With ÖgrenciList
            DgtKontrol = True
            If .Rows.Count <= 0 Then DgtKontrol = False
            For SayacTrh = 0 To .Rows.Count - 1
                If .Rows(SayacTrh).Cells(6).Value = "" Then
                    DgtKontrol = False
                    Exit For
                End If
            Next
        End With
        With TarihList
            .Rows(RowindexTrh).DefaultCellStyle.BackColor = Color.White
            If DgtKontrol = True Then
                .Rows(RowindexTrh).Cells(6).Value = "Tamam"
                .Rows(RowindexTrh).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        End With
        ' Only a complete session is written to PRGTarihler, on the first row whose kod matches.
        ' An incomplete result changes the grid alone and leaves any stored tamam value in place.
        With TarihList
            If .Rows(RowindexTrh).Cells(6).Value = "Tamam" Then
                rs = New ADODB.Recordset
                rs.Open("select * from PRGTarihler", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF And rs.BOF Then GoTo 200
                rs.MoveFirst()
                Do Until rs.EOF()
                    If rs.Fields("kod").Value & "" = SınavKodu Then
                        rs.Fields("tamam").Value = "Tamam"
                        rs.Update()
                        Exit Do
                    End If
                    rs.MoveNext()
                Loop
200:            rs.Close()
                rs = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears the salons, runs SayımlarDers, then reloads the student grid through Göster, showing
    ''' a wait cursor throughout.
    ''' </summary>
    Public Sub SalonÖgrenciYükle()
        Me.Cursor = Cursors.WaitCursor
        SalonTemizle(SalonList)
        SayımlarDers()
        Göster()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' GösterNormal runs first, so ÖgrenciList is rebuilt and GösSınavKodu is set before the
    ''' remaining steps run.
    ''' </summary>
    Public Sub Göster()
        GösterNormal()
        GösterDagıtım()
        DersinOkutulduguSalonSeç()
        EnbTrue()
    End Sub

    ''' <summary>
    ''' Records SınavKodu as the shown session, empties ÖgrenciList and refills it course by course
    ''' from DersList, then sorts it by class name (column 2) in ascending order.
    ''' </summary>
    Public Sub GösterNormal()
        On Error Resume Next
        SalonYükle(SalonList)
        GösSınavKodu = SınavKodu
        LBLGösterilenSınavKodu.Text = GösSınavKodu
        ÖgrenciList.Rows.Clear()
        With DersList
            For X = 0 To .Rows.Count - 1
                SeviyeDers = .Rows(X).Cells(2).Value
                ' Columns 6 and 7 are zeroed, so column 8 takes the full count from column 3: a
                ' course with 25 in column 3 gets 25 here. Val turns a blank or non-numeric cell
                ' into 0.
                .Rows(X).Cells(6).Value = 0
                .Rows(X).Cells(7).Value = 0
                .Rows(X).Cells(8).Value = Val(.Rows(X).Cells(3).Value) - Val(.Rows(X).Cells(6).Value) - Val(.Rows(X).Cells(7).Value)
                ÖgrenciAl()
            Next
            ÖgrenciList.Sort(ÖgrenciList.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub
    ''' <summary>
    ''' Reads the students of course SeviyeDers in session SınavKodu from Ögrencidersleri over conn
    ''' and appends one grid row per student, passing the data through the shared fields that
    ''' ÖğrenciYerleştir reads. rs1 is the same field that BinaKatAl opens and closes, so neither
    ''' may run inside the other's use of it.
    ''' </summary>
    Public Sub ÖgrenciAl()
        On Error Resume Next
        rs1 = New ADODB.Recordset
        Dim SQ As String = "select * from Ögrencidersleri where dersadı='" & Replace(SeviyeDers, "'", "''") & "' and sınavkodu='" & Replace(SınavKodu, "'", "''") & "'"
        rs1.Open(SQ, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs1.EOF And rs1.BOF Then GoTo 20

        rs1.MoveFirst()
        Do Until rs1.EOF()
            SınıfAdı = rs1.Fields("ögrsınıf").Value & ""
            ÖgrenciNo = rs1.Fields("ögrno").Value & ""
            ÖgrenciAdSoyad = rs1.Fields("ögrad").Value & ""
            ÖgrenciSalonu = ""
            ÖgrenciYerNo = ""
            ÖgrenciBinaKat = ""
            ÖgrenciCinsiyet = rs1.Fields("ögrcins").Value & ""
            ÖgrenciYabancıDil = SeviyeAl(SınıfAdı) & "-" & rs1.Fields("ögrybdil").Value & ""
            ÖğrenciYerleştir()
            rs1.MoveNext()
        Loop
20:     rs1.Close()
        rs1 = Nothing
    End Sub
    ''' <summary>
    ''' Appends a row whose first cell is its 1-based position, and Sıra - 1 then addresses that new
    ''' last row. This works because GösterNormal sorts the grid only after every row has been
    ''' added.
    ''' </summary>
    Public Sub ÖğrenciYerleştir()
        On Error Resume Next
        With ÖgrenciList
            Dim Sıra = .Rows.Count + 1
            .Rows.Add(Sıra.ToString)
            .Rows(Sıra - 1).Cells(1).Value = True
            .Rows(Sıra - 1).Cells(2).Value = SınıfAdı
            .Rows(Sıra - 1).Cells(3).Value = ÖgrenciNo           'öğr. no
            .Rows(Sıra - 1).Cells(4).Value = ÖgrenciAdSoyad      'ögr. adı
            .Rows(Sıra - 1).Cells(5).Value = SeviyeDers          'ders adı
            .Rows(Sıra - 1).Cells(6).Value = ÖgrenciSalonu       'salon adı
            .Rows(Sıra - 1).Cells(7).Value = ÖgrenciYerNo        'yer no
            .Rows(Sıra - 1).Cells(8).Value = ÖgrenciCinsiyet     'Cinsiyeti
            .Rows(Sıra - 1).Cells(9).Value = ÖgrenciYabancıDil   'Yabancı dil
100:
        End With
    End Sub
End Class
