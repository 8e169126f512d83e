''' <summary>
''' Shows which courses are assigned to a student's class and which are assigned to the student, and
''' lets the user copy class courses to the student or remove courses from the student. On load, the
''' class grid is filled from sınıfdersleri and optionally given exam details from the exam schedule
''' source. The student grid is filled from Ögrencidersleri, and DersKontrol then marks class rows
''' whose level-prefixed name already exists for the student. Column 1 of each grid is a checkbox,
''' and the SeçimI helpers enable each action button only while at least one box is ticked. After
''' every insert or delete, both grids are reloaded and rechecked in the same order.
''' </summary>
Public Class Frm112AtananDersler
    ''' <summary>
    ''' The student's identity values from the constructor, used as filters in every query and
    ''' copied into each new Ögrencidersleri record.
    ''' </summary>
    Dim VrÖgrSınıf As String, VrÖgrNo As String, VrÖgrAd As String, VrÖgrCins As String
    Dim PrSeviye As Integer
    ''' <summary>
    ''' Scratch values shared by DersKontrol, BtndersAta_Click and BtnDersSil_Click, each of which
    ''' overwrites them per row before use.
    ''' </summary>
    Dim PrDers As String, PrSevDers As String
    Public Sub New(YeniSinif As String, YeniNo As String, YeniAd As String, YeniCins As String)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()

        ' InitializeComponent() çağrısından sonra gerekli olan sınıf. 
        VrÖgrSınıf = YeniSinif
        VrÖgrNo = YeniNo
        VrÖgrAd = YeniAd
        VrÖgrCins = YeniCins
    End Sub
    ''' <summary>
    ''' Order matters: DersKontrol compares the two grids, so both must be filled first, and exam
    ''' details are attached only after the class grid exists.
    ''' </summary>
    Private Sub Frm112AtananDersler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AnaFrm2.Icon
        LBLögrenci.Text = VrÖgrSınıf & " - " & VrÖgrNo & " - " & VrÖgrAd
        LBLsinif.Text = VrÖgrSınıf
        VeriAlSınıf()
        VeriAlÖgrenci()
        DersKontrol()
        SınıfDersSeçimi()
        ÖgrenciDersSeçimi()
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; a'b becomes a''b, and
    ''' Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlMetin(deger As Object) As String
        Return Replace(Convert.ToString(deger), "'", "''")
    End Function
    ''' <summary>
    ''' Rebuilds the class grid from scratch, with every course ticked, column 2 holding the course
    ''' name and column 0 a running number.
    ''' </summary>
    Sub VeriAlSınıf()
        With GridSınıfaAtananDersler
            .Rows.Clear()

            Dim sayak As Integer = 1
            Dim sorgu As String
            sorgu = "select * from sınıfdersleri where sınıfadı='" & SqlMetin(VrÖgrSınıf) & "'"
            rs1 = New ADODB.Recordset
            rs1.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' EOF and BOF both true means the query returned no rows, so the grid stays empty.
            If rs1.EOF And rs1.BOF Then
                'kayıt yok
            Else
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    .Rows.Add(sayak.ToString)
                    .Rows(sayak - 1).Cells(1).Value = True
                    ' Appending "" turns a null field into empty text.
                    .Rows(sayak - 1).Cells(2).Value = rs1.Fields("dersadı").Value & ""
                    sayak = sayak + 1
                    rs1.MoveNext()
                Loop
            End If
            rs1.Close() : rs1 = Nothing

            ' Rows are numbered in query order while added, so after sorting by name column 0 is
            ' rewritten as 1..n to match the visible order.
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With

        ' Runs after sorting and numbering, since it matches on the course names in column 2 row
        ' by row.
        DersSınavTarihiAl()
        'Sınavdosyası seçildiyse sınav tarihlerini de al
        CBtümüSinif.Checked = True
    End Sub
    ''' <summary>
    ''' Fills columns 4 to 7 (code, date, day, time) of each class row from the exam schedule for
    ''' this class and course.
    ''' </summary>
    Sub DersSınavTarihiAl()
        ' With no exam file chosen, columns 4 to 7 stay empty, and BtndersAta_Click later stores
        ' those empty values.
        If SinavDosyaYolu = "" Then Exit Sub
        BaglanSinav(SinavDosyaYolu)
        Dim sorgu As String
        ''(EXCEL) Sınav takvimini oku ve dersleri sınavları çek
        With GridSınıfaAtananDersler
            For i = 0 To .Rows.Count - 1
                sorgu = "select * from sınavprogramı where sınıf='" & SqlMetin(VrÖgrSınıf) & "' and ders='" & SqlMetin(.Rows(i).Cells(2).Value) & "'"
                rs0 = New ADODB.Recordset
                rs0.Open(sorgu, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' If several schedule rows match, the loop overwrites the cells each time, so the
                ' last record's values remain.
                If rs0.EOF And rs0.BOF Then : Else : rs0.MoveFirst()
                    Do While Not rs0.EOF
                        .Rows(i).Cells(4).Value = rs0.Fields("kod").Value & ""
                        .Rows(i).Cells(5).Value = rs0.Fields("tarih").Value & ""
                        .Rows(i).Cells(6).Value = rs0.Fields("gün").Value & ""
                        .Rows(i).Cells(7).Value = rs0.Fields("saat").Value & ""
                        rs0.MoveNext()
                    Loop
                End If
                rs0.Close() : rs0 = Nothing
            Next
        End With
        BaglanKapatSinav()
    End Sub

    ''' <summary>
    ''' Same pattern as VeriAlSınıf, but for the student's own courses, filtered by both class and
    ''' number.
    ''' </summary>
    Sub VeriAlÖgrenci()
        With GridÖgrenciyeAtananDersler
            .Rows.Clear()

            Dim sayak As Integer = 1
            Dim sorgu As String
            sorgu = "select * from Ögrencidersleri where ögrsınıf='" & SqlMetin(VrÖgrSınıf) & "' and ögrno='" & SqlMetin(VrÖgrNo) & "'"
            rs1 = New ADODB.Recordset
            rs1.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs1.EOF And rs1.BOF Then
                'kayıt yok
            Else
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    .Rows.Add(sayak.ToString)
                    .Rows(sayak - 1).Cells(1).Value = True
                    .Rows(sayak - 1).Cells(2).Value = rs1.Fields("dersadı").Value & ""
                    sayak = sayak + 1
                    rs1.MoveNext()
                Loop
            End If
            rs1.Close() : rs1 = Nothing

            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With

        CBtümüÖgrenci.Checked = True
    End Sub

    ''' <summary>
    ''' Marks column 3 of a class row "Tamam" when the student grid holds the same course under its
    ''' level-prefixed name, then colours those rows.
    ''' </summary>
    Sub DersKontrol()
        Dim Topcel, RowBul As Integer
        With GridSınıfaAtananDersler
            'sınıfta atanan dersler grid'i deki tüm dersler öğrencide atılı ise tamam
            For i = 0 To .Rows.Count - 1
                PrDers = .Rows(i).Cells(2).Value
                ' Student records store the course as level, dash, name; for example, if SeviyeAl
                ' gives 9 for the class and the course is Fizik, the key is 9-Fizik.
                PrSevDers = SeviyeAl(LBLsinif.Text) & "-" & PrDers
                ' Cleared first so a course removed from the student loses its earlier mark.
                .Rows(i).Cells(3).Value = ""
                Topcel = GridÖgrenciyeAtananDersler.Rows.Count - 1
                For RowBul = 0 To Topcel
                    ' The inner loop has no early exit, but once set, the mark is never cleared
                    ' within it.
                    If GridÖgrenciyeAtananDersler.Rows(RowBul).Cells(2).Value = PrSevDers Then .Rows(i).Cells(3).Value = "Tamam"
                Next
            Next

            'sınıf dersleri grid'inde öğrencide olan satırları farklı renklendir
            For Each row As DataGridViewRow In .Rows
                If row.Cells(3).Value = "Tamam" Then
                    row.DefaultCellStyle.BackColor = Color.GreenYellow
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If
            Next
        End With
        ' Recounts ticked class rows, since this can run after the grid was rebuilt.
        SınıfDersSeçimi()
    End Sub

    Private Sub GridSınıfaAtananDersler_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
                         Handles GridSınıfaAtananDersler.CellContentClick
    End Sub
    ''' <summary>
    ''' Enables the assign button only when at least one class row is ticked; an empty grid leaves
    ''' it disabled.
    ''' </summary>
    Sub SınıfDersSeçimi()
        BtndersAta.Enabled = False
        Dim secilen As Integer = 0
        With GridSınıfaAtananDersler
            secilen = 0
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value = True Then secilen = secilen + 1

            Next
        End With
        If secilen > 0 Then BtndersAta.Enabled = True
    End Sub

    Private Sub GridÖgrenciyeAtananDersler_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
                         Handles GridÖgrenciyeAtananDersler.CellContentClick
    End Sub

    Private Sub GridSınıfaAtananDersler_CellClick(sender As Object, e As DataGridViewCellEventArgs) _
                          Handles GridSınıfaAtananDersler.CellClick
        With GridSınıfaAtananDersler
            ' Header'a tıklamayı kontrol edin
            If e.RowIndex < 0 Then Exit Sub
            ' The value is flipped directly instead of waiting for the edit to commit, so the
            ' count below sees the new state at once.
            If e.ColumnIndex = 1 Then
                ' Bool kolonu, check flag'i değiştirin
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                ' Bool kolon, check değeri)
                If Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) Then
                End If
                SınıfDersSeçimi()
            End If
        End With
    End Sub

    Private Sub GridÖgrenciyeAtananDersler_CellClick(sender As Object, e As DataGridViewCellEventArgs) _
                          Handles GridÖgrenciyeAtananDersler.CellClick
        With GridÖgrenciyeAtananDersler
            ' Header'a tıklamayı kontrol edin
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex = 1 Then
                ' Bool kolonu, check flag'i değiştirin
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                ' Bool kolon, check değeri)
                If Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) Then
                End If
                ÖgrenciDersSeçimi()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Inserts one Ögrencidersleri record per ticked class course that the student does not already
    ''' have, including any exam details from columns 4 to 7.
    ''' </summary>
    Private Sub BtndersAta_Click(sender As Object, e As EventArgs) Handles BtndersAta.Click
        Cursor = Cursors.WaitCursor
        Dim sorgu As String
        With GridSınıfaAtananDersler
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value = True Then
                    PrDers = .Rows(i).Cells(2).Value
                    ' Built the same way as in DersKontrol, so a newly inserted course is marked
                    ' "Tamam" after the reload.
                    PrSevDers = SeviyeAl(LBLsinif.Text) & "-" & PrDers
                    sorgu = ""
                    sorgu = "select * from ÖgrenciDersleri where ögrno='" & SqlMetin(VrÖgrNo) & "' and ögrsınıf='" & SqlMetin(VrÖgrSınıf) & "' and dersadı='" & SqlMetin(PrSevDers) & "'"
                    rs = New ADODB.Recordset
                    rs.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' A record is added only when none exists for this student, class and course,
                    ' so pressing the button again creates no duplicates.
                    If rs.EOF And rs.BOF Then
                        'kayıt yok
                        rs.AddNew()
                        rs.Fields("dersadı").Value = PrSevDers
                        rs.Fields("ögrsınıf").Value = VrÖgrSınıf
                        rs.Fields("ögrno").Value = VrÖgrNo
                        rs.Fields("ögrad").Value = VrÖgrAd
                        rs.Fields("ögrcins").Value = VrÖgrCins
                        rs.Fields("sınavkodu").Value = .Rows(i).Cells(4).Value
                        rs.Fields("sınavtarihi").Value = .Rows(i).Cells(5).Value
                        rs.Fields("sınavgünü").Value = .Rows(i).Cells(6).Value
                        rs.Fields("sınavsaati").Value = .Rows(i).Cells(7).Value
                        rs.Update()
                    Else
                        'kayıt var varsa yapılacak tıklatılan zaten seçilmiş durumda
                    End If
                    rs.Close()
                End If
            Next
        End With
        ' Reloads the student grid before DersKontrol, because the marks are computed from its
        ' contents.
        VeriAlÖgrenci()
        DersKontrol()
        ÖgrenciDersSeçimi()
        Dim frm As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        frm.ShowDialog()
        ' The cursor is restored only after the message dialog is closed.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes each ticked student course from Ögrencidersleri and
    ''' refreshes both grids.
    ''' </summary>
    Private Sub BtnDersSil_Click(sender As Object, e As EventArgs) Handles BtnDersSil.Click
        ' Any runtime error jumps to L0, which restores the form and cursor before reporting the
        ' error.
        On Error GoTo L0
        Dim soru As MsgBoxResult
        soru = MsgBox("Seçili dersler öğrenciden silinecek. Emin misiniz?" & vbNewLine & LBLögrenci.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SİLME ONAYI")
        If soru = MsgBoxResult.Yes Then
            Dim sorgu As String
            With GridÖgrenciyeAtananDersler
                Cursor = Cursors.WaitCursor
                Dim ii As Integer = 0
                For ii = 0 To .Rows.Count - 1
                    If .Rows(ii).Cells(1).Value = True Then
                        ' Student rows already hold the level-prefixed name, so no prefix is added
                        ' here, unlike in the assign path.
                        PrSevDers = .Rows(ii).Cells(2).Value
                        sorgu = "delete from ÖgrenciDersleri where dersadı='" & SqlMetin(PrSevDers) & "' and ögrsınıf='" & SqlMetin(VrÖgrSınıf) & "' and ögrno='" & SqlMetin(VrÖgrNo) & "'"
                        rs = New ADODB.Recordset
                        ' Opening the recordset with a delete statement runs it against the
                        ' connection.
                        rs.Open(sorgu, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                Next
            End With
            VeriAlÖgrenci()
            DersKontrol()
            ÖgrenciDersSeçimi()
            Dim frm As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
            frm.ShowDialog()
            Cursor = Cursors.Default
        End If
        Exit Sub
' Re-enables the form and resets the cursor so the UI is not left in a busy state, then passes the
' error number and text to Realhata.
L0:
        Me.Enabled = True
        Cursor = Cursors.Default
        Realhata(Err.Number, Err.Description)
    End Sub

    ''' <summary>
    ''' Mirror of SınıfDersSeçimi for the delete button and the student grid.
    ''' </summary>
    Sub ÖgrenciDersSeçimi()
        BtnDersSil.Enabled = False
        Dim secilen As Integer = 0
        With GridÖgrenciyeAtananDersler
            secilen = 0
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value = True Then secilen = secilen + 1

            Next
        End With
        If secilen > 0 Then BtnDersSil.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks or clears every class row to match the checkbox, then recomputes whether assigning is
    ''' allowed.
    ''' </summary>
    Private Sub CBtümüSinif_CheckedChanged(sender As Object, e As EventArgs) Handles CBtümüSinif.CheckedChanged
        With GridSınıfaAtananDersler
            If CBtümüSinif.Checked Then
                For i = 0 To .Rows.Count - 1
                    .Rows(i).Cells(1).Value = True
                Next
            Else
                For i = 0 To .Rows.Count - 1
                    .Rows(i).Cells(1).Value = False
                Next
            End If
        End With
        SınıfDersSeçimi()
    End Sub
    Private Sub CBtümüÖgrenci_CheckedChanged(sender As Object, e As EventArgs) Handles CBtümüÖgrenci.CheckedChanged
        With GridÖgrenciyeAtananDersler
            If CBtümüÖgrenci.Checked Then
                For i = 0 To .Rows.Count - 1
                    .Rows(i).Cells(1).Value = True
                Next
            Else
                For i = 0 To .Rows.Count - 1
                    .Rows(i).Cells(1).Value = False
                Next
            End If
        End With
        ÖgrenciDersSeçimi()
    End Sub


    ''' <summary>
    ''' In full-row selection mode, keeps a selected column's header in the normal header colour so
    ''' it does not appear highlighted.
    ''' </summary>
    Private Sub GridSınıfaAtananDersler_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles GridSınıfaAtananDersler.ColumnStateChanged
        Dim dgv As DataGridView = CType(sender, DataGridView)
        If dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = dgv.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub
    Private Sub GridÖgrenciyeAtananDersler_ColumnStateChanged(sender As Object, e As DataGridViewColumnStateChangedEventArgs) Handles GridÖgrenciyeAtananDersler.ColumnStateChanged
        Dim dgv As DataGridView = CType(sender, DataGridView)
        'bütün SELECTIONMODES e.FullRowSelect olanlara otomatik eklendi
        If dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
            e.Column.HeaderCell.Style.SelectionBackColor = dgv.ColumnHeadersDefaultCellStyle.BackColor
        End If
    End Sub

End Class
