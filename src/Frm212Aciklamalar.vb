' Help for the question-booklet screen (Frm212SoruAtama); its text is in the designer part.
Public Class Frm212Aciklamalar
End Class
