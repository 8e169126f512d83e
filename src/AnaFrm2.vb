' The program's main window: it opens on the main database and opens each screen.
Public Class AnaFrm2
    Private Sub AnaFrm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LBLokul.Text = OkulAdı
        ÖgrenciListesiAl()
    End Sub

    ' The school's students, by class and number.
    Sub ÖgrenciListesiAl()
        GridÖgrenciler.Rows.Clear()
        Dim kayıt As New ADODB.Recordset
        kayıt.Open("select * from Ögrenciler order by sınıf, okulno", conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not kayıt.EOF
            GridÖgrenciler.Rows.Add(kayıt.Fields("sınıf").Value & "", kayıt.Fields("okulno").Value & "", kayıt.Fields("adısoyadı").Value & "", kayıt.Fields("cinsiyeti").Value & "")
            kayıt.MoveNext()
        Loop
        kayıt.Close()
    End Sub

    ' Every screen opens the exam file on load and closes it when it closes.
    Private Sub BtnSalonDagitim_Click(sender As Object, e As EventArgs) Handles BtnSalonDagitim.Click
        Using f As New Frm211SalonDagitim
            f.ShowDialog()
        End Using
    End Sub

    Private Sub BtnSoruAtama_Click(sender As Object, e As EventArgs) Handles BtnSoruAtama.Click
        Using f As New Frm212SoruAtama
            f.ShowDialog()
        End Using
    End Sub

    Private Sub BtnNakilGelen_Click(sender As Object, e As EventArgs) Handles BtnNakilGelen.Click
        Using f As New Frm214NakilGelen
            f.ShowDialog()
        End Using
    End Sub

    Private Sub BtnOturmaDuzenleri_Click(sender As Object, e As EventArgs) Handles BtnOturmaDuzenleri.Click
        Using f As New Rpr107OturmaDüzenleri
            f.ShowDialog()
        End Using
    End Sub

    ' The courses of the student chosen in the list.
    Private Sub BtnAtananDersler_Click(sender As Object, e As EventArgs) Handles BtnAtananDersler.Click
        If GridÖgrenciler.CurrentRow Is Nothing Then Exit Sub
        With GridÖgrenciler.CurrentRow
            Using f As New Frm112AtananDersler(.Cells(0).Value, .Cells(1).Value, .Cells(2).Value, .Cells(3).Value)
                f.ShowDialog()
            End Using
        End With
    End Sub
End Class
