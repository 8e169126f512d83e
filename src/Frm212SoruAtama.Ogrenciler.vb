' Loads the students seated for the selected course from the SınavDagıtım table over ConnA into
' the ÖgrenciList and ÖgrenciList0 grids, and checks separate-question flags for each student in
' the Ögrenciler and ÖgrenciDersleri tables over conn. The form then lets the user select rows and
' split them into up to four groups (A–D) by row position, and calls ÖgrenciSay after each change
' to refresh the count labels and button states. State is shared through form-level fields: rs for
' the outer distribution query, rs0 for the nested lookups, and DersAdı, SınıfAdı, ÖgrSay,
' sSalonAdi, GrupSayısı and Grp. The loaders do nothing while SinavDosyaYolu is empty, and
' DagıtılanÖgrenciAl depends on ÖgrSay tracking the grid's row count.
Imports ADODB
Imports System.Runtime.InteropServices.Marshal
Imports ExcelDataReader
Imports System.ComponentModel

Partial Public Class Frm212SoruAtama
    ''' <summary>
    ''' Appends one ÖgrenciList0 row for each SınavDagıtım record that matches the current DersAdı
    ''' and SınıfAdı, and adds each distinct salon name to ListBox1 once. It then sorts the grid by
    ''' seat number (column 2).
    ''' </summary>
    Public Sub SınıfÖgrenciAl()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim ii As Integer
        ' ii is both the 1-based number shown in column 0 and, minus one, the index of the row
        ' just appended, so it has to stay in step with Rows.Add.
        ii = Me.ÖgrenciList0.Rows.Count + 1
        Dim qurs91 As String = "select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'" _
        & " and ögrsınıf='" & Replace(SınıfAdı, "'", "''") & "'"

        rs = New ADODB.Recordset
        rs.Open(qurs91, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF And rs.BOF Then GoTo Kapat
        rs.MoveFirst()
        Dim i As Integer

        ' The helpers called inside this loop open rs0 on conn, so the rs recordset on ConnA stays
        ' positioned while they run.
        Do While Not rs.EOF
            ' Linear scan of ListBox1 so that a salon already listed is skipped: with records from
            ' salons X, X, Y, only X and Y are added.
            For i = 0 To ListBox1.Items.Count - 1
                If ListBox1.Items(i) = rs.Fields("salonadı").Value & "" Then GoTo Devam
            Next
            ListBox1.Items.Add(rs.Fields("salonadı").Value & "")
Devam:
            Me.ÖgrenciList0.Rows.Add(ii.ToString)
            Me.ÖgrenciList0.Rows(ii - 1).Cells(1).Value = rs.Fields("salonadı").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(2).Value = Val(rs.Fields("yerno").Value & "")
            Me.ÖgrenciList0.Rows(ii - 1).Cells(3).Value = rs.Fields("ögradısoyadı").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(4).Value = rs.Fields("ögrsınıf").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(5).Value = rs.Fields("ögrno").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(6).Value = rs.Fields("soruyolu1").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(7).Value = rs.Fields("sorugrup").Value & ""
            Me.ÖgrenciList0.Rows(ii - 1).Cells(8).Value = True
            ' AyrıSoruÖgr reports its result through the shared Ayrısoruögrenci field rather than
            ' a return value, so that field has to be read right after the call.
            AyrıSoruÖgr(rs.Fields("ögrsınıf").Value & "", rs.Fields("ögrno").Value & "")
            If Ayrısoruögrenci = True Then
                Me.ÖgrenciList0.Rows(ii - 1).Cells(9).Value = True
            End If
            If AyrıSoruDers(rs.Fields("ögrsınıf").Value & "", rs.Fields("ögrno").Value & "", DersAdı) = True Then Me.ÖgrenciList0.Rows(ii - 1).Cells(10).Value = True
            ' A question path stored as the marker "x" is shown as an empty cell, which also keeps
            ' the row out of ÖgrenciSay's assigned count.
            If Me.ÖgrenciList0.Rows(ii - 1).Cells(6).Value = "x" Then Me.ÖgrenciList0.Rows(ii - 1).Cells(6).Value = Nothing
            ii = ii + 1
            rs.MoveNext()
        Loop
Kapat:
        rs.Close()
        rs = Nothing
        Me.ÖgrenciList0.Sort(Me.ÖgrenciList0.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Returns True only when the first matching ÖgrenciDersleri row has an ayrısoru value whose
    ''' text is exactly "True". No row, an empty value or any other text gives False.
    ''' </summary>
    Public Function AyrıSoruDers(xSınıf As String, xOkulno As String, xDersAdi As String) As Boolean
        AyrıSoruDers = False
        Dim qurs As String = "select * from ÖgrenciDersleri where ögrsınıf='" & Replace(xSınıf, "'", "''") & "' and ögrno='" & Replace(xOkulno, "'", "''") & "' and dersadı='" & Replace(xDersAdi, "'", "''") & "'"
        rs0 = New ADODB.Recordset
        rs0.Open(qurs, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs0.EOF And rs0.BOF Then GoTo Kapat
        rs0.MoveFirst()
        If rs0.Fields("ayrısoru").Value & "" = "True" Then AyrıSoruDers = CBool(rs0.Fields("ayrısoru").Value & "")
Kapat:
        rs0.Close()
        rs0 = Nothing
    End Function

    ''' <summary>
    ''' Resets both flags and then sets Ayrısoruögrenci from the first Ögrenciler row that matches
    ''' class and school number. With no match both flags stay False.
    ''' </summary>
    Public Sub AyrıSoruÖgr(xSınıf As String, xOkulno As String)
        Ayrısoruögrenci = False
        AyrıSoru = False
        Dim xAktif As String = ""
        Dim qurs As String = "select * from Ögrenciler where Sınıf='" & Replace(xSınıf, "'", "''") & "' and okulno='" & Replace(xOkulno, "'", "''") & "'"
        rs0 = New ADODB.Recordset
        rs0.Open(qurs, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs0.EOF And rs0.BOF Then GoTo Kapat
        rs0.MoveFirst()
        ' Empty values keep Ayrısoruögrenci False. Any non-empty value must be text that CBool
        ' accepts.
        If rs0.Fields("ayrısoru").Value & "" <> "" Then Ayrısoruögrenci = CBool(rs0.Fields("ayrısoru").Value & "")
Kapat:
        rs0.Close()
        rs0 = Nothing
    End Sub

    ''' <summary>
    ''' Removes ÖgrenciList rows whose name (column 3) and class (column 4) are both empty. Under VB
    ''' comparison, an empty cell whose value is Nothing counts as equal to "".
    ''' </summary>
    Public Sub ÖgrenciListBosSatirSil()
        With Me.ÖgrenciList
            Dim i As Integer = 0
            Do While i <= .Rows.Count - 1
                If .Rows(i).Cells(3).Value = "" And .Rows(i).Cells(4).Value = "" Then
                    .Rows.RemoveAt(i)
                Else
                    ' The index moves forward only when no row was removed, because RemoveAt
                    ' shifts the next row into position i.
                    i = i + 1
                End If
            Loop
        End With
    End Sub

    ''' <summary>
    ''' For each existing ÖgrenciList row, looks up the SınavDagıtım record for that salon and seat
    ''' under the current course, then fills columns 3–8. Errors are skipped statement by statement.
    ''' </summary>
    Public Sub ÖgrenciAl()
        On Error Resume Next
        Dim j As Integer
        Dim SonSatir As Integer
        Dim qurs As String
        Dim ToplamAtanan As Integer
        If SinavDosyaYolu = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ToplamAtanan = Val(Me.LBLatanan.Text)
10:
        With Me.ÖgrenciList
            SonSatir = .Rows.Count - 1
            For j = 0 To SonSatir
                ' sSalonAdi is a shared field, so it still holds the last row's salon after the
                ' loop, and KapasiteAl reads it.
                sSalonAdi = .Rows(j).Cells(1).Value
                sYerNo = Val(.Rows(j).Cells(2).Value)
                qurs = "select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'" _
                & " and salonadı='" & Replace(sSalonAdi, "'", "''") & "'" _
                & " and yerno='" & sYerNo & "'"
                rs = New ADODB.Recordset
                rs.Open(qurs, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs.EOF And rs.BOF Then GoTo 100
                rs.MoveFirst()
                Do While Not rs.EOF
                    ' If several records match one salon and seat, each one overwrites these cells
                    ' and the last record wins, while ÖgrSay still increases once per record.
                    .Rows(j).Cells(3).Value = rs.Fields("ögradısoyadı").Value & ""
                    .Rows(j).Cells(4).Value = rs.Fields("ögrsınıf").Value & ""
                    .Rows(j).Cells(5).Value = rs.Fields("ögrno").Value & ""
                    .Rows(j).Cells(6).Value = rs.Fields("soruyolu1").Value & ""
                    .Rows(j).Cells(7).Value = rs.Fields("sorugrup").Value & ""
                    .Rows(j).Cells(8).Value = True
                    If Me.ÖgrenciList.Rows(j).Cells(6).Value = "x" Then
                        Me.ÖgrenciList.Rows(j).Cells(6).Value = Nothing
                    End If
                    ' The label is written back after each grid row, so each grid row with at
                    ' least one match raises it by one, however many records matched. Starting
                    ' from 5, rows with 2, 0 and 1 matches leave it at 6, 6 and 7.
                    ToplamAtanan = Val(Me.LBLatanan.Text) + 1
                    ÖgrSay += 1
50:
                    rs.MoveNext()
                Loop
100:
                rs.Close()
                rs = Nothing
                Me.LBLatanan.Text = ToplamAtanan
            Next

        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the group letter and the selection tick on every row, keeps names and paths, and then
    ''' recomputes the counts.
    ''' </summary>
    Public Sub TümünüTemizle()
        With Me.ÖgrenciList
            For i As Integer = 0 To .Rows.Count - 1
                .Rows(i).Cells(7).Value = Nothing
                .Rows(i).Cells(8).Value = False
            Next
            ÖgrenciSay()
        End With
    End Sub

    ''' <summary>
    ''' Recomputes LBLseçilen as the number of ticked rows and LBLatanan as the number of rows with
    ''' a non-empty question path. Save, delete and open stay enabled only while at least one row is
    ''' ticked.
    ''' </summary>
    Public Sub ÖgrenciSay()
        Me.BtnKaydet.Enabled = False
        Me.BtnSil.Enabled = False
        Me.BtnAc.Enabled = False
        With Me.ÖgrenciList
            Dim iSecili As Integer = 0
            Dim iTümü As Integer = 0
            For i As Integer = 0 To .Rows.Count - 1
                If .Rows(i).Cells(8).Value = True Then iSecili += 1
                ' A cell set to Nothing compares equal to "", so rows whose path was "x" are not
                ' counted.
                If .Rows(i).Cells(6).Value <> "" Then iTümü += 1
            Next
            If iSecili > 0 Then
                Me.BtnKaydet.Enabled = True
                Me.BtnSil.Enabled = True
                Me.BtnTemizle.Enabled = True
                Me.BtnAc.Enabled = True
                Me.BtnAyrıSoru.Enabled = True
            End If
            Me.LBLseçilen.Text = iSecili
            Me.LBLatanan.Text = iTümü
        End With
    End Sub

    ''' <summary>
    ''' Reads the kapasite of every Salonlar row named sSalonAdi into sKapasite, so the last row
    ''' read wins. With no match, sKapasite keeps its previous value.
    ''' </summary>
    Public Sub KapasiteAl()
        Kapasite = 0
        Dim qurs2 As String = "select * from Salonlar where salonadı='" & Replace(sSalonAdi, "'", "''") & "'"
        rs0 = New ADODB.Recordset
        rs0.Open(qurs2, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs0.EOF And rs0.BOF Then GoTo Kapat
        rs0.MoveFirst()
        Do While Not rs0.EOF
            sKapasite = Val(rs0.Fields("kapasite").Value & "")
            rs0.MoveNext()
        Loop
Kapat:
        rs0.Close()
        rs0 = Nothing

    End Sub

    ''' <summary>
    ''' Appends every SınavDagıtım record for the current course and class to ÖgrenciList, then
    ''' sorts by seat and then by salon. LBLatanan increases by one per record.
    ''' </summary>
    Public Sub DagıtılanÖgrenciAl()
        On Error Resume Next
        Dim qurs As String
        Dim ToplamAtanan As Integer
        If SinavDosyaYolu = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
10:
        With Me.ÖgrenciList
            ToplamAtanan = Val(Me.LBLatanan.Text)
            qurs = "select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'" _
            & " and ögrsınıf='" & Replace(SınıfAdı, "'", "''") & "'"
            rs = New ADODB.Recordset
            rs.Open(qurs, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF And rs.BOF Then GoTo 100
            rs.MoveFirst()
            Do While Not rs.EOF
                ' The new row is read back at index ÖgrSay - 1, so ÖgrSay has to equal the row
                ' count plus one before each add.
                .Rows.Add(ÖgrSay.ToString)
                .Rows(ÖgrSay - 1).Cells(1).Value = rs.Fields("salonadı").Value & ""
                .Rows(ÖgrSay - 1).Cells(2).Value = Val(rs.Fields("yerno").Value & "")
                .Rows(ÖgrSay - 1).Cells(3).Value = rs.Fields("ögradısoyadı").Value & ""
                .Rows(ÖgrSay - 1).Cells(4).Value = rs.Fields("ögrsınıf").Value & ""
                .Rows(ÖgrSay - 1).Cells(5).Value = rs.Fields("ögrno").Value & ""
                .Rows(ÖgrSay - 1).Cells(6).Value = rs.Fields("soruyolu1").Value & ""
                .Rows(ÖgrSay - 1).Cells(7).Value = rs.Fields("sorugrup").Value & ""
                .Rows(ÖgrSay - 1).Cells(8).Value = True
                If Me.ÖgrenciList.Rows(ÖgrSay - 1).Cells(6).Value = "x" Then
                    Me.ÖgrenciList.Rows(ÖgrSay - 1).Cells(6).Value = Nothing
                End If
                ToplamAtanan = ToplamAtanan + 1
                ÖgrSay += 1
50:
                rs.MoveNext()
            Loop
100:
            rs.Close()
            rs = Nothing
            Me.LBLatanan.Text = ToplamAtanan
            ' Two passes: first by seat (column 2), then by salon (column 1), which leaves salon
            ' as the final order. DoEvents lets the grid repaint between them.
            Me.ÖgrenciList.Sort(Me.ÖgrenciList.Columns(2), ListSortDirection.Ascending)
            Application.DoEvents()
            Me.ÖgrenciList.Sort(Me.ÖgrenciList.Columns(1), ListSortDirection.Ascending)
            Application.DoEvents()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ticks or unticks every row to match the select-all box, then refreshes counts and buttons.
    ''' </summary>
    Private Sub CBoxÖgrSeç_CheckedChanged(sender As Object, e As EventArgs) Handles CBoxÖgrSeç.CheckedChanged
        With Me.ÖgrenciList
            If Me.CBoxÖgrSeç.Checked = True Then
                For j = 0 To .Rows.Count - 1
                    .Rows(j).Cells(8).Value = True
                Next
            Else
                For j = 0 To .Rows.Count - 1
                    .Rows(j).Cells(8).Value = False
                Next
            End If
        End With
        ÖgrenciSay()
    End Sub

    ''' <summary>
    ''' Enables only the first GrupSayısı group buttons and resets the choice to A. Setting
    ''' GrpA.Checked can itself raise GrpA_CheckedChanged, so GrupSecimi may run once from that
    ''' event and again at the end of this method.
    ''' </summary>
    Private Sub ComboGrupSayısı_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboGrupSayısı.SelectedIndexChanged
        With Me.ComboGrupSayısı
            Me.GrpA.Enabled = False
            Me.GrpB.Enabled = False
            Me.GrpC.Enabled = False
            Me.GrpD.Enabled = False
            GrupSayısı = Val(.Text)
            GrpA.Checked = True
            Select Case GrupSayısı
                Case 1
                    Me.GrpA.Enabled = True
                Case 2
                    Me.GrpA.Enabled = True
                    Me.GrpB.Enabled = True
                Case 3
                    Me.GrpA.Enabled = True
                    Me.GrpB.Enabled = True
                    Me.GrpC.Enabled = True
                Case 4
                    Me.GrpA.Enabled = True
                    Me.GrpB.Enabled = True
                    Me.GrpC.Enabled = True
                    Me.GrpD.Enabled = True
            End Select

        End With

        GrupSecimi()
    End Sub

    ''' <summary>
    ''' Tags every GrupSayısı-th row with the chosen letter and ticks it, starting at offset 0 for A
    ''' up to 3 for D. With 3 groups and 8 rows, choosing B marks rows 1, 4 and 7. If no button is
    ''' checked, Grp keeps its previous letter.
    ''' </summary>
    Public Sub GrupSecimi()
        ' Clearing first means a repeat call, as happens when one radio button unchecks and
        ' another checks, gives the same result.
        TümünüTemizle()
        If GrpA.Checked Then Grp = "A"
        If GrpB.Checked Then Grp = "B"
        If GrpC.Checked Then Grp = "C"
        If GrpD.Checked Then Grp = "D"

        With Me.ÖgrenciList
            Select Case Grp
                Case "A"
                    For j As Integer = 0 To .Rows.Count - 1 Step GrupSayısı
                        .Rows(j).Cells(7).Value = Grp
                        .Rows(j).Cells(8).Value = True
                    Next
                Case "B"
                    For j As Integer = 1 To .Rows.Count - 1 Step GrupSayısı
                        .Rows(j).Cells(7).Value = Grp
                        .Rows(j).Cells(8).Value = True
                    Next
                Case "C"
                    For j As Integer = 2 To .Rows.Count - 1 Step GrupSayısı
                        .Rows(j).Cells(7).Value = Grp
                        .Rows(j).Cells(8).Value = True
                    Next
                Case "D"
                    For j As Integer = 3 To .Rows.Count - 1 Step GrupSayısı
                        .Rows(j).Cells(7).Value = Grp
                        .Rows(j).Cells(8).Value = True
                    Next
            End Select
        End With
        ÖgrenciSay()
    End Sub

    ''' <summary>
    ''' Fires for both the button being unchecked and the one being checked. The clear step in
    ''' GrupSecimi makes the double run harmless.
    ''' </summary>
    Private Sub GrpA_CheckedChanged(sender As Object, e As EventArgs) Handles GrpA.CheckedChanged
        GrupSecimi()
    End Sub

    Private Sub GrpB_CheckedChanged(sender As Object, e As EventArgs) Handles GrpB.CheckedChanged
        GrupSecimi()
    End Sub

    Private Sub GrpC_CheckedChanged(sender As Object, e As EventArgs) Handles GrpC.CheckedChanged
        GrupSecimi()
    End Sub

    Private Sub GrpD_CheckedChanged(sender As Object, e As EventArgs) Handles GrpD.CheckedChanged
        GrupSecimi()
    End Sub

    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub

    Private Sub BtnTemizle_Click(sender As Object, e As EventArgs) Handles BtnTemizle.Click
        Temizle()
    End Sub

    ''' <summary>
    ''' Empties both grids and the salon list. Unchecking the select-all box may raise its handler,
    ''' and the final ÖgrenciSay sets both labels to 0 and disables the row-dependent buttons.
    ''' </summary>
    Public Sub Temizle()
        Me.ÖgrenciList.Rows.Clear()
        Me.ÖgrenciList0.Rows.Clear()
        Me.ListBox1.Items.Clear()
        Me.CBoxÖgrSeç.Checked = False
        ÖgrenciSay()
    End Sub

    Private Sub SınıfList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles SınıfList.CellContentClick

    End Sub

    Private Sub Frm212SoruAtama_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = AnaFrm2.Icon
        Dim frmWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim frmHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        ' The form takes 7/8 of the primary screen and is offset by 1/16, which centres it. On
        ' 1920×1080 it becomes 1680×945 at (120, 68): the Double 67.5 rounds to the even integer
        ' 68.
        Me.Size = New System.Drawing.Size(frmWidth - frmWidth / 8, frmHeight - frmHeight / 8)
        Me.Location = New Point(frmWidth / 16, frmHeight / 16)
        Me.BtnGöster.Enabled = False
        Me.BtnGösterYeni.Enabled = False
        KurumBilgileriYükleme()
        BaglanSinav(SinavDosyaYolu)
        Me.BtnEkle.Enabled = False
        ComboGrupSayısı.Items.Clear()
        For i As Integer = 1 To 4
            ComboGrupSayısı.Items.Add(i)
        Next
        ComboGrupSayısı.Text = "1"
        DagıtımDersiYükle()
        ' Turning off header sorting means the row order, which GrupSecimi's stepping depends on,
        ' changes only through the code's own Sort calls.
        For i As Integer = 0 To ÖgrenciList.ColumnCount - 1
            ÖgrenciList.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        CBoxGöster()
        ' Selects the first course and loads its classes right away, so the form opens with data
        ' when any course exists.
        If DersList.Rows.Count > 0 Then
            RowindexDrs = 0
            DersList.Rows(0).Selected = True
            SınıfAl()
        End If
        RBtnCevapSemasi20.Enabled = False
        RBtnCevapSemasi25.Enabled = False
        RBtnCevapSemasi20.Checked = False
        RBtnCevapSemasi25.Checked = False
    End Sub

    ''' <summary>
    ''' Places the CBoxTümü box over the header of SınıfList column 1. It shifts the header's
    ''' grid-relative position by the grid's own location and leaves a 2-pixel margin above and
    ''' below. If the column is not displayed, the rectangle is empty and the box moves to the
    ''' grid's top-left corner.
    ''' </summary>
    Public Sub CBoxGöster()
        With Me.SınıfList
            If .ColumnCount <= 0 Then Exit Sub
            Dim ptLoc As New Point
            Dim sizIt As New Size
            ptLoc = .GetColumnDisplayRectangle(1, False).Location
            ptLoc.X += Me.SınıfList.Location.X
            ptLoc.Y += Me.SınıfList.Location.Y + 2
            sizIt.Height = Me.SınıfList.Columns(1).HeaderCell.Size.Height - 4
            sizIt.Width = Me.SınıfList.Columns(1).HeaderCell.Size.Width
            Me.CBoxTümü.Location = ptLoc
            Me.CBoxTümü.Size = sizIt
        End With
    End Sub

    Private Sub BtnSil_Click(sender As Object, e As EventArgs) Handles BtnSil.Click
        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor
        If MsgBox("Seçili öğrencilere atanan " & DersAdı & " SORULARI silinecek. Emin misiniz?", vbYesNo + vbQuestion, "Silme Onayı") = vbYes Then
            SoruSilSeçiliÖgrenci()
        End If
        ' This runs whether or not deletion was confirmed. When the total number of students does
        ' not exceed the assigned count (for example 30 and 30), the course row is marked complete
        ' and saved; otherwise it is unmarked and its assignment record removed.
        If Val(Me.LBLtopögr.Text) <= Val(Me.LBLatanan.Text) Then
            Me.DersList.Rows(RowindexDrs).Cells(3).Value = True
            SoruAtamaKaydet()
        Else
            Me.DersList.Rows(RowindexDrs).Cells(3).Value = False
            SoruAtamaSil()
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        ' Any error in the handler jumps here and is passed with its number and text to RealHata.
        RealHata(Err.Number, Err.Description)
    End Sub

End Class
