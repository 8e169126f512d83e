Public Class Frm214BosSalonlar
    Inherits Form
    Sub New(sınıf As String, adSoyad As String, okulNo As String, cinsiyet As String)
    End Sub
End Class
