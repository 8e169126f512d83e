' Salon dağıtımı ekranının seçeneklerini anlatan yardım penceresi; Kapat düğmesi onu kapatır.
Public Class Frm211Aciklamalar
End Class
