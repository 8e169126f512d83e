' Moves the students of the checked classes into the student grid and refreshes the counts. The
' "all" check box sets the check column of the class grid, and SınıfSay recounts. The add button
' sets SınıfAdı for each checked class row, calls SınıfÖgrenciAl and removes that row. It then
' clears ÖgrenciList and rebuilds it with ListeAktar, numbers the rows, marks every student
' selected, and calls GrupSecimi and ÖgrenciSay. ListeAktar copies rows from ÖgrenciList0 whose
' column 1 matches an item of ListBox1, in ListBox1 order, so ListBox1 must be filled before it
' runs.
Partial Public Class Frm212SoruAtama
    Private Sub DersList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DersList.CellContentClick

    End Sub

    ''' <summary>
    ''' Every class row's column 1 follows the check box state, then SınıfSay recounts, so the count
    ''' stays in step with the grid.
    ''' </summary>
    Private Sub CBoxTümü_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoxTümü.CheckedChanged
        With CBoxTümü
            If .Checked = True Then
                For i As Integer = 0 To SınıfList.Rows.Count - 1
                    SınıfList.Rows(i).Cells(1).Value = True
                Next
            Else
                For i As Integer = 0 To SınıfList.Rows.Count - 1
                    SınıfList.Rows(i).Cells(1).Value = False
                Next
            End If
            SınıfSay()
        End With
    End Sub

    Private Sub BtnEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEkle.Click
        Cursor = Cursors.WaitCursor
        ' Resets the student selection box and sets the group count text to "1" before the list is
        ' rebuilt.
        CBoxÖgrSeç.Checked = False
        ComboGrupSayısı.Text = "1"
        With SınıfList
            ÖgrSay = ÖgrenciList.Rows.Count + 1
            Dim i As Integer = 0
111:        For i = 0 To .Rows.Count - 1
                Application.DoEvents()
                If .Rows(i).Cells(1).Value = True Then
                    SınıfAdı = .Rows(i).Cells(2).Value
                    SınıfÖgrenciAl()
                    Application.DoEvents()
                    .Rows.RemoveAt(i)
                    GoTo 111
                End If
            Next
        End With
        ÖgrenciList.Rows.Clear()
        ' Passing False copies every matching row, whatever its column 10 value.
        ListeAktar(False)
        SınıfSay()
        Application.DoEvents()
        ' Writes new row numbers 1, 2, 3... into column 0 of the rebuilt list.
        For i As Integer = 0 To ÖgrenciList.Rows.Count - 1
            ÖgrenciList.Rows(i).Cells(0).Value = i + 1
        Next
        CBoxÖgrSeç.Checked = True
        With ÖgrenciList
            ' The box was set just above, so this branch marks column 8 True on every student row.
            If CBoxÖgrSeç.Checked = True Then
                For i As Integer = 0 To .Rows.Count - 1
                    .Rows(i).Cells(8).Value = True
                Next
            Else
                For i As Integer = 0 To .Rows.Count - 1
                    .Rows(i).Cells(8).Value = False
                Next
            End If
        End With
        GrupSecimi()
        ÖgrenciSay()
        Cursor = Cursors.Default
        Dim kMsj As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
        kMsj.ShowDialog()
    End Sub

    ''' <summary>
    ''' ö starts one past the current row count, so ö - 1 is the index of the row just added and ö
    ''' is its displayed number. With 3 rows, the first copy goes to index 3 and is numbered "4".
    ''' Each matching ÖgrenciList0 row gives one new row, so a key listed twice in ListBox1 is
    ''' copied twice.
    ''' </summary>
    Public Sub ListeAktar(ByVal xAyrıSoru As Boolean)
        Dim ö As Integer = ÖgrenciList.Rows.Count + 1
        Dim ögr As String
        For i As Integer = 0 To ListBox1.Items.Count - 1
            ögr = ListBox1.Items(i)
            For j As Integer = 0 To ÖgrenciList0.Rows.Count - 1
                If ÖgrenciList0.Rows(j).Cells(1).Value = ögr Then
                    With ÖgrenciList
                        ' When xAyrıSoru is True, only source rows with column 10 True are copied.
                        ' Otherwise every match is copied.
                        If xAyrıSoru = True Then
                            If ÖgrenciList0.Rows(j).Cells(10).Value = True Then
                                .Rows.Add(ö.ToString)
                                .Rows(ö - 1).Cells(1).Value = ÖgrenciList0.Rows(j).Cells(1).Value
                                .Rows(ö - 1).Cells(2).Value = ÖgrenciList0.Rows(j).Cells(2).Value
                                .Rows(ö - 1).Cells(3).Value = ÖgrenciList0.Rows(j).Cells(3).Value
                                .Rows(ö - 1).Cells(4).Value = ÖgrenciList0.Rows(j).Cells(4).Value
                                .Rows(ö - 1).Cells(5).Value = ÖgrenciList0.Rows(j).Cells(5).Value
                                .Rows(ö - 1).Cells(6).Value = ÖgrenciList0.Rows(j).Cells(6).Value
                                .Rows(ö - 1).Cells(7).Value = ÖgrenciList0.Rows(j).Cells(7).Value
                                .Rows(ö - 1).Cells(8).Value = True
                                .Rows(ö - 1).Cells(9).Value = ÖgrenciList0.Rows(j).Cells(9).Value
                                If .Rows(ö - 1).Cells(9).Value = True Then .Rows(ö - 1).DefaultCellStyle.BackColor = Color.Yellow
                                .Rows(ö - 1).Cells(10).Value = ÖgrenciList0.Rows(j).Cells(10).Value
                                ' This runs after the yellow for column 9, so a row with both
                                ' flags True ends up Bisque.
                                If .Rows(ö - 1).Cells(10).Value = True Then .Rows(ö - 1).DefaultCellStyle.BackColor = Color.Bisque
                                ö += 1
                            End If
                        Else
                            .Rows.Add(ö.ToString)
                            .Rows(ö - 1).Cells(1).Value = ÖgrenciList0.Rows(j).Cells(1).Value
                            .Rows(ö - 1).Cells(2).Value = ÖgrenciList0.Rows(j).Cells(2).Value
                            .Rows(ö - 1).Cells(3).Value = ÖgrenciList0.Rows(j).Cells(3).Value
                            .Rows(ö - 1).Cells(4).Value = ÖgrenciList0.Rows(j).Cells(4).Value
                            .Rows(ö - 1).Cells(5).Value = ÖgrenciList0.Rows(j).Cells(5).Value
                            .Rows(ö - 1).Cells(6).Value = ÖgrenciList0.Rows(j).Cells(6).Value
                            .Rows(ö - 1).Cells(7).Value = ÖgrenciList0.Rows(j).Cells(7).Value
                            .Rows(ö - 1).Cells(8).Value = True
                            .Rows(ö - 1).Cells(9).Value = ÖgrenciList0.Rows(j).Cells(9).Value
                            If .Rows(ö - 1).Cells(9).Value = True Then .Rows(ö - 1).DefaultCellStyle.BackColor = Color.Yellow
                            .Rows(ö - 1).Cells(10).Value = ÖgrenciList0.Rows(j).Cells(10).Value
                            If .Rows(ö - 1).Cells(10).Value = True Then .Rows(ö - 1).DefaultCellStyle.BackColor = Color.Bisque
                            ö += 1
                        End If
                    End With
                End If
            Next
        Next
    End Sub

End Class
