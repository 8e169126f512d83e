' Fills and refreshes three grids on the room-distribution form: exam dates in TarihList, the
' courses of the selected exam in DersList and the rooms in SalonList. The exam data is read
' through ADODB recordsets on ConnA and the rooms through conn. Each loader clears its grid,
' appends one numbered row per record and fills cells by column index, so these indexes must match
' the grid layout. Most routines reuse the form-level recordset rs, and each opens and closes it
' in turn. The counting routines check the saved SınavDagıtım records, and the click handlers
' toggle check cells and refresh counts or button states.
Imports System.ComponentModel

Partial Public Class Frm211SalonDagitim

    ''' <summary>
    ''' The label text serves as the running total of column 3 over all course rows. Val turns blank
    ''' or non-numeric cells into 0, so rows of 12 and 30 give 0, then 12, then 42.
    ''' </summary>
    Sub DagıtımToplamÖgrenciSayısı()
        On Error Resume Next
        LBLToplamÖgrenciSayısı.Text = 0
        With DersList
            For i = 0 To .Rows.Count - 1
                LBLToplamÖgrenciSayısı.Text = Val(LBLToplamÖgrenciSayısı.Text) + Val(.Rows(i).Cells(3).Value)
            Next
        End With
    End Sub
    ''' <summary>
    ''' For each course row, reads the SınavDagıtım records of the current exam code, counts the
    ''' matching ones by gender into cells 6 and 7, and puts the course total minus those seated
    ''' into cell 8. The query is run again for every row, so the work grows with rows times
    ''' records.
    ''' </summary>
    Sub DataDagıtılanSay()
        On Error Resume Next
        If SinavDosyaYolu = "" Then Exit Sub

        With DersList
            For I = 0 To .Rows.Count - 1
                DgtDersAdı = .Rows(I).Cells(2).Value
                DersÖgrSayısı = Val(.Rows(I).Cells(3).Value)
                DersKızÖgrSayısı = Val(.Rows(I).Cells(4).Value)
                DersErkekÖgrSayısı = Val(.Rows(I).Cells(5).Value)


                DersDgtSayısı = 0
                DgtKızÖgrSayısı = 0
                DgtErkekÖgrSayısı = 0
                ' These defaults stay in place when no record matches the course: 0 seated and
                ' every student remaining.
                .Rows(I).Cells(6).Value = 0 : .Rows(I).Cells(7).Value = 0 : .Rows(I).Cells(8).Value = DersÖgrSayısı

                ' Doubling the quotes keeps the exam code inside the SQL string literal.
                Dim SqlCümlesi As String = "select * from SınavDagıtım where sınavkodu='" & Replace(SınavKodu, "'", "''") & "'"
                rs = New ADODB.Recordset
                rs.Open(SqlCümlesi, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If (rs.EOF = True) And (rs.BOF = True) Then
                    ' An empty result goes straight to closing the recordset and leaves the
                    ' defaults in the row.
                    GoTo 50
                Else
                    rs.MoveFirst()
                    Do While (rs.EOF <> True)
                        ' Cells 6 to 8 start at none seated and the full course total above; each
                        ' record that matches this course rewrites them.
                        If DgtDersAdı = rs!dersadı.Value Then
                            ' Both sides go through TurkceYap, so stored and literal values are
                            ' compared in the same form. A record that matches neither gender adds
                            ' to neither count and so is still counted as remaining. For example,
                            ' a course of 25 with 10 Kız, 8 Erkek and 2 other records shows 10, 8
                            ' and 25 - 18 = 7.
                            If TurkceYap(rs!ögrcinsiyet.Value & "") = TurkceYap("Kız") Then
                                DgtKızÖgrSayısı = DgtKızÖgrSayısı + 1
                            Else
                                If TurkceYap(rs!ögrcinsiyet.Value & "") = TurkceYap("Erkek") Then
                                    DgtErkekÖgrSayısı = DgtErkekÖgrSayısı + 1
                                End If
                            End If
                            DersDgtSayısı = DgtKızÖgrSayısı + DgtErkekÖgrSayısı
                            DersKlnSayısı = DersÖgrSayısı - DersDgtSayısı

                            .Rows(I).Cells(6).Value = DgtKızÖgrSayısı
                            .Rows(I).Cells(7).Value = DgtErkekÖgrSayısı
                            .Rows(I).Cells(8).Value = DersKlnSayısı
                            ' DoEvents lets the form repaint while the nested loops run.
                            Application.DoEvents()
                        End If
                        rs.MoveNext()
                    Loop
                End If
50:
100:
                rs.Close()
                rs = Nothing
            Next
        End With
    End Sub
    ''' <summary>
    ''' Re-enables the distribution controls. The button for undistributed students is enabled only
    ''' while DagıtımDurumu is empty, whereas EnbFalse always disables it.
    ''' </summary>
    Sub EnbTrue()
        BtnDagıtımaBasla.Enabled = True
        BtnKaydet.Enabled = True
        BtnOtoDagıt.Enabled = True
        BtnSabitDagitim.Enabled = True

        SalonList.Enabled = True
        ÖgrenciList.Enabled = True
        If DagıtımDurumu = "" Then
            BtnDagitilmayanlar.Enabled = True
        End If
    End Sub
    Sub EnbFalse()
        BtnDagıtımaBasla.Enabled = False
        BtnKaydet.Enabled = False
        BtnOtoDagıt.Enabled = False
        BtnSabitDagitim.Enabled = False

        SalonList.Enabled = False
        ÖgrenciList.Enabled = False
        BtnDagitilmayanlar.Enabled = False
    End Sub
    ''' <summary>
    ''' Builds the course list of the current exam from SınavProgramı. Each record's class is turned
    ''' by SeviyeAl into a prefix that is joined to the course name as "level-course", and only the
    ''' first record with a given key gets a row. Several classes that share that key therefore
    ''' collapse into one row, whose counts start at zero.
    ''' </summary>
    Sub SınavProgramıDersAl()
        On Error Resume Next
        If SinavDosyaYolu = "" Then Exit Sub
        Dim SayacDers As Integer = 1

        With DersList
            .Rows.Clear()
            rs0 = New ADODB.Recordset
            rs0.Open("Select * from SınavProgramı where kod='" & Replace(SınavKodu, "'", "''") & "'", ConnA, ADODB.CursorTypeEnum.adOpenDynamic,
                    ADODB.LockTypeEnum.adLockOptimistic)
            If (rs0.EOF = True) And (rs0.BOF = True) Then
                GoTo 20
            Else
                rs0.MoveFirst()
                Do While (rs0.EOF <> True)
                    SınıfAdı = rs0!sınıf.Value & ""
                    DersAdı = rs0!ders.Value & ""
                    SeviyeDers = SeviyeAl(SınıfAdı) & "-" & DersAdı

                    ' A linear search for an existing key. A duplicate jumps to label 10 and moves
                    ' to the next record without adding a row.
                    For I = 0 To .Rows.Count - 1
                        If .Rows(I).Cells(2).Value = SeviyeDers Then
                            GoTo 10
                        End If
                    Next
                    Dim newRow(0) As String
                    newRow(0) = SayacDers.ToString
                    .Rows.Add(newRow)
                    ' Rows are appended in order after Clear, so SayacDers - 1 points at the row
                    ' just added. The course starts out checked.
                    .Rows(SayacDers - 1).Cells(1).Value = True
                    .Rows(SayacDers - 1).Cells(2).Value = SeviyeDers
                    .Rows(SayacDers - 1).Cells(3).Value = 0
                    .Rows(SayacDers - 1).Cells(4).Value = 0
                    .Rows(SayacDers - 1).Cells(5).Value = 0
                    .Rows(SayacDers - 1).Cells(6).Value = 0
                    .Rows(SayacDers - 1).Cells(7).Value = 0
                    .Rows(SayacDers - 1).Cells(8).Value = 0
                    SayacDers = SayacDers + 1
                    Application.DoEvents()
10:                 rs0.MoveNext()
                Loop

            End If
20:         rs0.Close()
            rs = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Loads every room from Salonlar. It builds a location text, colours the row by room type and
    ''' makes sure the grid has enough hidden seat columns, which start at index 7 with headers
    ''' numbered from 1. It also accumulates the total capacity, then resets the seat cells of
    ''' SalonList. It returns an empty string.
    ''' </summary>
    Function SalonYükle(GridAdı As DataGridView)
        SalonYükle = ""
        Dim SAY As Integer = 1
        TopKapasite = 0
        DGT = 0
        With GridAdı
            .Rows.Clear()
            rs = New ADODB.Recordset
            rs.Open("select * from Salonlar", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If (rs.EOF = True) And (rs.BOF = True) Then
                GoTo 50
            Else
                rs.MoveFirst()
                Do While (rs.EOF <> True)
                    Dim newRow(0) As String
                    newRow(0) = SAY.ToString
                    .Rows.Add(newRow)
                    .Rows(SAY - 1).Cells(1).Value = False
                    .Rows(SAY - 1).Cells(2).Value = rs!salonadı.Value & ""
                    ' Location: blank when building and floor are both empty, the one present when
                    ' only one is, and "building-floor" when both are.
                    If rs!bina.Value & "" = "" And rs!kat.Value & "" = "" Then
                        .Rows(SAY - 1).Cells(3).Value = ""
                    ElseIf rs!bina.Value & "" = "" And rs!kat.Value & "" <> "" Then
                        .Rows(SAY - 1).Cells(3).Value = rs!kat.Value & ""
                    ElseIf rs!bina.Value & "" <> "" And rs!kat.Value & "" = "" Then
                        .Rows(SAY - 1).Cells(3).Value = rs!bina.Value & ""
                    ElseIf rs!bina.Value & "" <> "" And rs!kat.Value & "" <> "" Then
                        .Rows(SAY - 1).Cells(3).Value = rs!bina.Value & "-" & rs!kat.Value & ""
                    End If
                    .Rows(SAY - 1).Cells(4).Value = rs!tür.Value & ""
                    .Rows(SAY - 1).Cells(5).Value = rs!kapasite.Value & ""
                    .Rows(SAY - 1).Cells(6).Value = DGT
                    ' A blank type is shown as "Karma". The ERKEK and KIZ checks are
                    ' case-sensitive, so other spellings leave the row uncoloured.
                    If .Rows(SAY - 1).Cells(4).Value = "" Then .Rows(SAY - 1).Cells(4).Value = "Karma"
                    If .Rows(SAY - 1).Cells(4).Value = "ERKEK" Then
                        .Rows(SAY - 1).DefaultCellStyle.BackColor = Color.Aquamarine
                    ElseIf .Rows(SAY - 1).Cells(4).Value = "KIZ" Then
                        .Rows(SAY - 1).DefaultCellStyle.BackColor = Color.Bisque
                    End If
                    MAX = Val(.Rows(SAY - 1).Cells(5).Value)
                    ' Columns are only added, never removed. For a capacity of 30 the loop adds
                    ' columns up to index 37, seats 1 to 30 occupy indexes 7 to 36, and index 37
                    ' is header 31.
                    If .ColumnCount < (MAX + 7) Then
                        For I = .ColumnCount To (MAX + 7)
                            Dim col As New DataGridViewTextBoxColumn()
                            col.HeaderText = CStr(I - 6)
                            col.Width = 15
                            col.Visible = False
                            .Columns.Add(col)
                        Next
                    End If
                    ' The label is updated on every record, so it ends up showing the sum of all
                    ' capacities, with blank values counted as 0.
                    TopKapasite = TopKapasite + Val(rs!kapasite.Value & "")
                    LBLSalonToplamKapasite.Text = TopKapasite
                    SAY = SAY + 1
                    rs.MoveNext()
                Loop
            End If
50:         rs.Close()
            rs = Nothing
        End With
        SalonTemizle(SalonList)
    End Function

    ''' <summary>
    ''' For each room, seat columns 7 through capacity + 6 are blanked and every later column gets
    ''' "x". In a 38-column grid, a room of 20 has 7 to 26 empty and 27 to 37 marked. It returns an
    ''' empty string.
    ''' </summary>
    Function SalonTemizle(GridAdı As DataGridView)
        SalonTemizle = ""
        With GridAdı
            For i = 0 To .Rows.Count - 1
                MAX = Val(.Rows(i).Cells(5).Value)
                For j = 7 To .ColumnCount - 1
                    If j > (MAX + 6) Then
                        .Rows(i).Cells(j).Value = "x"
                    Else
                        .Rows(i).Cells(j).Value = ""
                    End If
                Next
            Next
        End With
    End Function
    ''' <summary>
    ''' Marks column 7 of each date row with "K" when some SınavDagıtım record carries that row's
    ''' exam code. The table is read once and scanned from its first record for every row. SınavKodu
    ''' is overwritten along the way and ends with the last row's code. If the table is empty, the
    ''' earlier marks stay untouched.
    ''' </summary>
    Sub DataDagıtımKontrol()
        If SinavDosyaYolu = "" Then Exit Sub
        rs = New ADODB.Recordset
        rs.Open("select * from SınavDagıtım",
                ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If (rs.EOF = True) And (rs.BOF = True) Then
            GoTo 30
        End If

        With TarihList
            For I = 0 To .Rows.Count - 1
                SınavKodu = .Rows(I).Cells(2).Value
                rs.MoveFirst()
                Do While (rs.EOF <> True)
                    ' The cell is cleared before each comparison, so a row ends blank unless a
                    ' match sets "K" and leaves the loop.
                    .Rows(I).Cells(7).Value = ""
                    If SınavKodu = rs!sınavkodu.Value & "" Then
                        .Rows(I).Cells(7).Value = "K"
                        Application.DoEvents()
                        Exit Do
                    End If
                    rs.MoveNext()
                Loop
            Next
        End With
30:     rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Loads PRGTarihler into TarihList and colours the rows whose status is exactly "Tamam" light
    ''' green. The code is stored through Val as a number, so the final sort on column 2 is numeric
    ''' and puts 10 after 9. The numbers in column 0 are assigned before sorting and so keep the
    ''' load order.
    ''' </summary>
    Sub TarihYükle()
        If SinavDosyaYolu = "" Then Exit Sub
        Dim SYC As Integer = 1
        With TarihList
            .Rows.Clear()
            Application.DoEvents()

            rs = New ADODB.Recordset
            rs.Open("select * from PRGTarihler", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If (rs.EOF = True) And (rs.BOF = True) Then
                GoTo 30
            End If
            rs.MoveFirst()
            Do While (rs.EOF <> True)
                Dim newRow(0) As String
                newRow(0) = SYC.ToString
                .Rows.Add(newRow)
                .Rows(SYC - 1).Cells(1).Value = False
                .Rows(SYC - 1).Cells(2).Value = Val(rs!kod.Value & "")
                .Rows(SYC - 1).Cells(3).Value = rs!tarih.Value & ""
                .Rows(SYC - 1).Cells(4).Value = rs!gün.Value & ""
                .Rows(SYC - 1).Cells(5).Value = rs!saat.Value & ""
                .Rows(SYC - 1).Cells(6).Value = rs!tamam.Value & ""
                If .Rows(SYC - 1).Cells(6).Value = "Tamam" Then .Rows(SYC - 1).DefaultCellStyle.BackColor = Color.LightGreen Else .Rows(SYC - 1).DefaultCellStyle.BackColor = Color.White
                SYC = SYC + 1
                rs.MoveNext()
            Loop
30:         rs.Close()
            rs = Nothing
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    ''' <summary>
    ''' The exam database connection is closed together with the form.
    ''' </summary>
    Private Sub Frm211SalonDagitim_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BaglanKapatSinav()
    End Sub

    Private Sub TarihList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles TarihList.CellClick
        On Error GoTo hata
        With TarihList
            If e.RowIndex < 0 Then Exit Sub
            ' Column 1 is toggled by hand and leaves the selected exam as it is. Clicking any other
            ' cell selects that exam instead.
            If e.ColumnIndex = 1 Then
                ' The check value is flipped from the stored cell value, not from the edited one.
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then
                End If
                BtnEnbTrue()
            Else
                ' Any other click selects the exam of that row through TarihSeçimi2. Controls are
                ' disabled and turned back on only when the resulting SınavKodu equals
                ' GösSınavKodu.
                RowindexTrh = .CurrentCell.RowIndex
                TarihSeçimi2()
                EnbFalse()
                If SınavKodu = GösSınavKodu Then
                    EnbTrue()
                End If
            End If
        End With
        Exit Sub
' Any error in the handler is passed to Realhata with its number and description.
hata:   Realhata(Err.Number, Err.Description)
    End Sub

    ''' <summary>
    ''' Records the clicked course row and toggles its check in column 1. SayımlarDers runs after
    ''' every click on a data row, whichever column was clicked.
    ''' </summary>
    Private Sub DersList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DersList.CellClick
        With DersList
            If e.RowIndex < 0 Then Exit Sub
            RowindexDrs = .CurrentCell.RowIndex
            If e.ColumnIndex = 1 Then
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then
                End If
            End If
        End With
        SayımlarDers()
    End Sub

    ''' <summary>
    ''' Unlike DersList, SayımlarSalon runs only when the check column is toggled.
    ''' </summary>
    Private Sub SalonList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SalonList.CellClick
        With SalonList
            If e.RowIndex < 0 Then Exit Sub
            RowindexSln = .CurrentCell.RowIndex
            If e.ColumnIndex = 1 Then
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If System.Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then
                End If
                SayımlarSalon()
            End If
        End With
    End Sub


    ''' <summary>
    ''' The group box takes one third of the form width, at least 440 pixels. The Double result is
    ''' rounded when assigned to the Integer width.
    ''' </summary>
    Private Sub Frm211SalonDagitim_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        GroupBox1.Width = Me.Width * 2 / 6
        If GroupBox1.Width < 440 Then GroupBox1.Width = 440
    End Sub

    Private Sub TarihList_ColumnStateChanged(ByVal sender As Object, e As DataGridViewColumnStateChangedEventArgs) _
        Handles TarihList.ColumnStateChanged
        ' In full-row selection the header's selection colour is set to the normal header
        ' background, so a selected column header is not highlighted. The two handlers below do
        ' the same for DersList and SalonList.
        Dim grid As DataGridView = CType(sender, DataGridView)
        If grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then _
            e.Column.HeaderCell.Style.SelectionBackColor = grid.ColumnHeadersDefaultCellStyle.BackColor
    End Sub

    Private Sub DersList_ColumnStateChanged(ByVal sender As Object, e As DataGridViewColumnStateChangedEventArgs) _
        Handles DersList.ColumnStateChanged
        Dim grid As DataGridView = CType(sender, DataGridView)
        If grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then _
            e.Column.HeaderCell.Style.SelectionBackColor = grid.ColumnHeadersDefaultCellStyle.BackColor
    End Sub

    Private Sub SalonList_ColumnStateChanged(ByVal sender As Object, e As DataGridViewColumnStateChangedEventArgs) _
        Handles SalonList.ColumnStateChanged
        Dim grid As DataGridView = CType(sender, DataGridView)
        If grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then _
            e.Column.HeaderCell.Style.SelectionBackColor = grid.ColumnHeadersDefaultCellStyle.BackColor
    End Sub

    Private Sub TarihList_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) _
        Handles TarihList.CellPainting
        ' CellPainting fires for every painted cell, so CBoxGösterTarih runs many times per
        ' repaint.
        CBoxGösterTarih()
    End Sub
End Class
