Public Class Frm211Aciklamalar
    Inherits Form
End Class
