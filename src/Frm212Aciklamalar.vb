Public Class Frm212Aciklamalar
    Inherits Form
End Class
