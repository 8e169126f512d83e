Public Class AutoMessage
    Dim Sayac As Integer
    Sub New(msBaşlık As String, mesaj As String, imageİndex As Integer, xSayac As Integer)

        ' Bu çağrı, Tasarımcı için gereklidir.
        InitializeComponent()
        Me.Text = msBaşlık
        LBLmesaj.Text = mesaj
        ' Each unit of xSayac adds 300 ring steps. For example, xSayac 2 gives Maximum 600.
        Sayac = xSayac * 300
        ' InitializeComponent() çağrısından sonra başlangıç değerlerini ekleyin.

    End Sub

    Private Sub AutoMessage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterScreen

        '------------------‘Sayacı Başlat---------------
        Timer1.Enabled = True

        ' Value Property  
        CircleBar1.Value = 0
        CircleBar1.Maximum = Sayac

        Media.SystemSounds.Beep.Play()
    End Sub
    Private Sub AutoMessage_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' DoEvents lets the ring repaint between steps, and each step waits at least 5 ms, so each
        ' unit of xSayac keeps the message up for 1.5 seconds or more. The form closes itself on the
        ' final step.
        For i = 0 To Sayac
            CircleBar1.Value = i
            Application.DoEvents()
            Threading.Thread.Sleep(5)
            If Sayac <= i Then
                Me.Close()
            End If
        Next i
    End Sub
End Class
