' Handles the course, class and student grids of a question-assignment form, with course and class
' rows read through ADODB recordsets. A tick in a course row's column 3 writes or clears the
' atamakayıt flag on every SınavDagıtım record for that course. SınıfAl then rebuilds the class
' grid from the same records, and DersÖgretmeniAl looks up each class's teacher through a second
' recordset on conn. The methods pass data through shared fields (RowindexDrs, DersAdı, DrsSınıf,
' DrsÖgrt, rs, rs1), so DersAdı must be set before the SınavDagıtım queries run, and DrsSınıf
' before a teacher lookup.
Imports ADODB
Partial Public Class Frm212SoruAtama
    ''' <summary>
    ''' Stores the clicked row index and its column-1 course name in RowindexDrs and DersAdı, which
    ''' SoruAtamaKaydet, SoruAtamaSil and SınıfAl read. Any click on a data row, in any column, then
    ''' reloads the class grid and unticks the answer-sheet and page-number boxes.
    ''' </summary>
    Private Sub DersList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DersList.CellClick
        On Error GoTo Hata
        With DersList
            ' Header clicks give a row index of -1, so they leave the fields and the class grid
            ' untouched.
            If e.RowIndex < 0 Then Exit Sub
            RowindexDrs = .CurrentCell.RowIndex
            DersAdı = .Rows(RowindexDrs).Cells(1).Value

            If e.ColumnIndex = 3 Then
                ' The tick is flipped by hand and read back through EditedFormattedValue: ticked
                ' paints the row green-yellow and writes the flag, unticked paints it white and
                ' clears the flag.
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then
                    .Rows(RowindexDrs).DefaultCellStyle.BackColor = Color.GreenYellow
                    Call SoruAtamaKaydet()
                Else
                    .Rows(RowindexDrs).DefaultCellStyle.BackColor = Color.White
                    Call SoruAtamaSil()
                End If
            End If
        End With


        Call SınıfAl()
        CBoxCevapSemasi.Checked = False
        CBoxSayfaNo.Checked = False
        Exit Sub
' A runtime error anywhere above jumps here, skips the remaining steps and passes the error number
' and description to Realhata.
Hata:   Realhata(Err.Number, Err.Description)
    End Sub

    ''' <summary>
    ''' The answer-sheet and optical-form boxes exclude each other. Ticking this one enables the 20
    ''' and 25 radio buttons with 20 chosen; unticking disables both and clears them.
    ''' </summary>
    Private Sub CBoxCevapSemasi_CheckedChanged(sender As Object, e As EventArgs) Handles CBoxCevapSemasi.CheckedChanged
        If CBoxCevapSemasi.Checked = True Then
            CBoxOptikForm.Checked = False
            RBtnCevapSemasi20.Enabled = True
            RBtnCevapSemasi25.Enabled = True
            RBtnCevapSemasi20.Checked = True
            RBtnCevapSemasi25.Checked = False
        Else
            RBtnCevapSemasi20.Enabled = False
            RBtnCevapSemasi25.Enabled = False
            RBtnCevapSemasi20.Checked = False
            RBtnCevapSemasi25.Checked = False

        End If
    End Sub

    Private Sub BtnGösterYeni_Click(sender As Object, e As EventArgs) Handles BtnGösterYeni.Click
        On Error GoTo Hata
        PdfYolu = LBLsoruYoluYeni.Text
        ' An empty path label means nothing is shown.
        If PdfYolu <> "" Then
            PdfRaporGöster(PdfYolu)
        End If


        Exit Sub
Hata:   Realhata(Err.Number, Err.Description)
    End Sub

    Private Sub LBLsoruYoluYeni_TextChanged(sender As Object, e As EventArgs) Handles LBLsoruYoluYeni.TextChanged
        BtnGösterYeni.Enabled = True
        ' Any non-empty path enables the show button, while an empty one disables it and resets
        ' the page count label to "0".
        If LBLsoruYoluYeni.Text = "" Then BtnGösterYeni.Enabled = False : LBLsayfaSayisiYeni.Text = "0"
    End Sub

    Private Sub CBoxOptikForm_CheckedChanged(sender As Object, e As EventArgs) Handles CBoxOptikForm.CheckedChanged
        ' Only ticking clears the answer-sheet box; unticking leaves it as it is.
        If CBoxOptikForm.Checked Then CBoxCevapSemasi.Checked = False
    End Sub

    Private Sub BtnBEP_Click(sender As Object, e As EventArgs) Handles BtnAyrıSoru.Click
        Me.Cursor = Cursors.WaitCursor
        CBoxÖgrSeç.Checked = False
        ComboGrupSayısı.Text = "1"
        ÖgrenciList.Rows.Clear()

        ' The button caption holds the toggle state and is compared literally, so changing either
        ' caption text breaks the switch between ListeAktar(True) and ListeAktar(False).
        If BtnAyrıSoru.Text = "Ayrı Soru Basılacakları Göster" Then
            ListeAktar(True)
            BtnAyrıSoru.Text = "Tümünü Göster"
        Else
            ListeAktar(False)
            BtnAyrıSoru.Text = "Ayrı Soru Basılacakları Göster"
        End If
        SınıfSay()
        Application.DoEvents()
        Dim strMsg As AutoMessage
        ' Column 0 is renumbered 1 to n after the list is refilled.
        For i As Integer = 0 To ÖgrenciList.Rows.Count - 1
            ÖgrenciList.Rows.Item(i).Cells.Item(0).Value = i + 1
        Next

        ' The select-all box is ticked again, and column 8 of each student row is set to match it
        ' before GrupSecimi and ÖgrenciSay run.
        CBoxÖgrSeç.Checked = True
        With ÖgrenciList
            If CBoxÖgrSeç.Checked = True Then
                For I As Integer = 0 To .Rows.Count - 1
                    .Rows(I).Cells(8).Value = True
                Next
            Else
                For I As Integer = 0 To .Rows.Count - 1
                    .Rows(I).Cells(8).Value = False

                Next
            End If
        End With
        GrupSecimi()
        ÖgrenciSay()
        Me.Cursor = Cursors.Default
        strMsg = New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        strMsg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets atamakayıt to "ok" on each SınavDagıtım record of DersAdı, updating one row at a time
    ''' through an optimistic-lock recordset on ConnA. Single quotes are doubled for the SQL
    ''' literal, so O'Neil becomes O''Neil.
    ''' </summary>
    Sub SoruAtamaKaydet()
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        rs = New ADODB.Recordset
        rs.Open("select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'", ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' EOF and BOF are both true only when no record matched, and then the code goes straight
        ' to closing the recordset.
        If rs.EOF And rs.BOF Then
            GoTo son
        Else
            rs.MoveFirst()
            Do Until rs.EOF
                rs("atamakayıt").Value = "ok"
                rs.Update()
                rs.MoveNext()
            Loop
        End If
Son:    rs.Close()
        rs = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirrors SoruAtamaKaydet but writes an empty string, which unmarks the course's records.
    ''' </summary>
    Sub SoruAtamaSil()
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        rs = New ADODB.Recordset
        rs.Open("select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'", ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs.EOF And rs.BOF Then
            GoTo son
        Else
            rs.MoveFirst()
            Do Until rs.EOF
                rs("atamakayıt").Value = ""
                rs.Update()
                rs.MoveNext()
            Loop
        End If
Son:    rs.Close()
        rs = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears the student grids, labels and buttons, then adds one class row for each distinct
    ''' ögrsınıf among the course's SınavDagıtım records.
    ''' </summary>
    Sub SınıfAl()
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        DersAdı = DersList.Rows(RowindexDrs).Cells(1).Value
        ÖgrenciList.Rows.Clear()
        ÖgrenciList0.Rows.Clear()
        ListBox1.Items.Clear()
        CBoxTümü.Checked = False
        LBLsoruYolu.Text = ""
        LBLsoruYoluYeni.Text = ""
        LBLatanan.Text = ""
        LBLseçilen.Text = ""
        LBLtopögr.Text = ""
        BtnAyrıSoru.Text = "Ayrı Soru Basılacakları Göster"
        BtnSil.Enabled = False
        BtnTemizle.Enabled = False
        BtnKaydet.Enabled = False
        BtnEkle.Enabled = False
        BtnAc.Enabled = False
        BtnAyrıSoru.Enabled = False

        ' say is the next row number, so say - 1 is the index of the row just added. topögr counts
        ' every matching record, including repeats of a class.
        say = 1
        Dim topögr As Integer = 0
        With SınıfList
            .Rows.Clear()
            rs = New ADODB.Recordset
            rs.Open("select * from SınavDagıtım where dersadı='" & Replace(DersAdı, "'", "''") & "'", ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rs.EOF And rs.BOF Then
                GoTo son
            Else
                rs.MoveFirst()
                Do Until rs.EOF
                    ' Searches column 2 of the grid for the record's class. When it is found, the
                    ' record is only counted. For example, records 9A, 9A and 9B give two rows and
                    ' a topögr of 3.
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Cells(2).Value = rs.Fields("ögrsınıf").Value & "" Then
                            topögr += 1
                            GoTo devam
                        End If
                    Next
                    topögr += 1
                    Dim ss As String() = New String() {say.ToString}
                    .Rows.Add(ss)
                    ' New class rows start unticked, and their teacher comes from DersÖgretmeniAl
                    ' using DrsSınıf.
                    .Rows(say - 1).Cells(1).Value = False
                    .Rows(say - 1).Cells(2).Value = rs.Fields("ögrsınıf").Value & ""
                    DrsSınıf = rs.Fields("ögrsınıf").Value & ""
                    Call DersÖgretmeniAl()
                    .Rows(say - 1).Cells(3).Value = DrsÖgrt
                    say += 1
devam:

                    rs.MoveNext()
                Loop
            End If
son:        rs.Close()
            rs = Nothing
            ' The grid is sorted by class name, and column 0 is renumbered because sorting
            ' reorders the numbers set when the rows were added.
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            For i As Integer = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next

            LBLtopögr.Text = topögr

            ' SınıfSay runs afterwards and sets BtnEkle again from the ticked rows, so its final
            ' state comes from there.
            If topögr > 0 Then
                BtnEkle.Enabled = True
                CBoxTümü.Checked = True
            End If


        End With
        Call SınıfSay()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables BtnEkle and enables it again only if at least one class row has column 1 ticked. It
    ''' also writes the total class count and the ticked class count to the two labels.
    ''' </summary>
    Sub SınıfSay()
        BtnEkle.Enabled = False
        With SınıfList
            Dim sınıfsayı As Integer = 0
            Dim seçilensınıf As Integer = 0
            For i As Integer = 0 To .Rows.Count - 1

                ' sınıfsayı counts every class and seçilensınıf counts only the ticked ones.
                If .Rows(i).Cells(1).Value = True Then seçilensınıf += 1
                sınıfsayı += 1
            Next
            If seçilensınıf > 0 Then BtnEkle.Enabled = True
            LBLsınıfsayısı.Text = sınıfsayı
            LBLseçilensınıf.Text = seçilensınıf
        End With

    End Sub
    Sub DersÖgretmeniAl()
        ' DersAdı is split by SeviyeAyır and DersAyır, and only the DrsAd part is matched against
        ' DersÖgretmenleri, together with DrsSınıf.
        Seviye2 = SeviyeAyır(DersAdı)
        DrsAd = DersAyır(DersAdı)
        Dim query As String
        query = "select * from DersÖgretmenleri where dersadı='" & Replace(DrsAd, "'", "''") & "' and sınıfadı='" & Replace(DrsSınıf, "'", "''") & "'"

        DrsÖgrt = ""
        ' Uses rs1 and conn, so the lookup leaves alone rs, which SınıfAl is still walking.
        rs1 = New ADODB.Recordset
        rs1.Open(query, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If rs1.EOF And rs1.BOF Then
            GoTo Son
        Else
            rs1.MoveFirst()
            ' When several rows match, the last teacher wins. When none match, DrsÖgrt stays empty.
            Do Until rs1.EOF
                DrsÖgrt = rs1.Fields("ögretmenadı").Value & ""
                rs1.MoveNext()
            Loop
        End If
Son:    rs1.Close()
        rs1 = Nothing
    End Sub

    Private Sub SınıfList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SınıfList.CellClick
        With SınıfList
            If e.RowIndex < 0 Then Exit Sub

            If e.ColumnIndex = 1 Then
                ' Column 1 is toggled by hand. SınıfSay then recounts after a click on any column.
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then

                End If
            End If
        End With
        SınıfSay()
    End Sub

    Private Sub Frm212SoruAtama_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The group boxes follow the form size: a form 1400 wide and 800 high gives GroupBox3 a
        ' width of 400 and GroupBox4 a height of 400.
        GroupBox3.Width = Me.Width * 2 / 7
        GroupBox4.Height = Me.Height * 1 / 2
    End Sub

    Private Sub ÖgrenciList0_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ÖgrenciList0.CellClick
    End Sub

    Private Sub ÖgrenciList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ÖgrenciList.CellClick
        With ÖgrenciList
            If e.RowIndex < 0 Then Exit Sub
            ' A click on column 8 empties the group cell in column 7 and flips the tick. When the
            ' row ends up ticked, the letter of the checked group button is written into column 7.
            ' If no group button is checked, Grp keeps its earlier value.
            If e.ColumnIndex = 8 Then
                .Rows(e.RowIndex).Cells(7).Value = ""
                .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If Convert.ToBoolean(.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue) = True Then

                    If GrpA.Checked = True Then Grp = "A"
                    If GrpB.Checked = True Then Grp = "B"
                    If GrpC.Checked = True Then Grp = "C"
                    If GrpD.Checked = True Then Grp = "D"

                    .Rows(e.RowIndex).Cells(7).Value = Grp
                End If
            End If
        End With
        ÖgrenciSay()
    End Sub
    ''' <summary>
    ''' In full-row select mode, a column's selected header back colour is set to the normal header
    ''' colour, so headers show no selection highlight. The two handlers below do the same for their
    ''' grids.
    ''' </summary>
    Private Sub DersList_ColumnStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnStateChangedEventArgs) Handles DersList.ColumnStateChanged

        With CType(sender, DataGridView)
            If .SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                e.Column.HeaderCell.Style.SelectionBackColor = .ColumnHeadersDefaultCellStyle.BackColor
            End If
        End With

    End Sub

    Private Sub SınıfList_ColumnStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnStateChangedEventArgs) Handles SınıfList.ColumnStateChanged

        With CType(sender, DataGridView)
            If .SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                e.Column.HeaderCell.Style.SelectionBackColor = .ColumnHeadersDefaultCellStyle.BackColor
            End If
        End With

    End Sub

    Private Sub ÖgrenciList_ColumnStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnStateChangedEventArgs) Handles ÖgrenciList.ColumnStateChanged

        With CType(sender, DataGridView)
            If .SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                e.Column.HeaderCell.Style.SelectionBackColor = .ColumnHeadersDefaultCellStyle.BackColor
            End If
        End With

    End Sub

    ''' <summary>
    ''' CBoxGöster runs on every cell paint of the class grid, so it runs often.
    ''' </summary>
    Private Sub SınıfList_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles SınıfList.CellPainting
        CBoxGöster()
    End Sub

End Class
