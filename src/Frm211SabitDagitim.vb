Public Class Frm211SabitDagitim
    Inherits Form
    Sub New(sınavKodu As String, sınavTarihi As String, sınavGünü As String, sınavSaati As String)
    End Sub
End Class
