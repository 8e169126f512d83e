' The program's main window: it opens on the main database and opens each screen.
Public Class AnaFrm2
    Private Sub AnaFrm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LBLokul.Text = OkulAdı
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
End Class
