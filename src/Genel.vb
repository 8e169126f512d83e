' What the screens share: the two databases, the chosen exam, the institution's details and the helpers.
Module Genel
    Public conn As ADODB.Connection
    Public ConnA As ADODB.Connection
    Public rs, rs0, rs1, rs2 As ADODB.Recordset

    Public SınavKodu, SınavTarihi, SınavGünü, SınavSaati As String
    ' Path of the exam file; "" means none, and the exam parts then do nothing.
    Public SinavDosyaYolu As String = ""
    Public SalonAdı, SeviyeDers, DersAdı, SınıfAdı, BinaKat, Seviye2, Yazi, MesajMetni As String
    Public say, TopÖgr, GN As Integer

    Public OkulAdı, ili, ilçe, Müdür, ÖgretimYılı, Dönem, OrtakSınavAdı, Başlık, DüzenAdSoyad, DüzenÜnvan As String

    ' There is no licence: the program runs as demo.
    Public DemoBoolean As Boolean = True

    Private Zar As New Random()

    Sub Main()
        Application.EnableVisualStyles()
        conn = New ADODB.Connection
        conn.Open("Data Source=" & IO.Path.Combine(Application.StartupPath, "AnaVeritabani.db"))
        KurumBilgileriYükleme()
        Application.Run(AnaFrm2)
    End Sub

    ' Reads the institution's details and the exam file's path from the one row of KurumBilgileri.
    Sub KurumBilgileriYükleme()
        Dim kayıt As New ADODB.Recordset
        kayıt.Open("select * from KurumBilgileri", conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not kayıt.EOF Then
            OkulAdı = kayıt.Fields("okuladı").Value & ""
            ili = kayıt.Fields("ili").Value & ""
            ilçe = kayıt.Fields("ilçe").Value & ""
            Müdür = kayıt.Fields("müdür").Value & ""
            ÖgretimYılı = kayıt.Fields("ögretimyılı").Value & ""
            Dönem = kayıt.Fields("dönem").Value & ""
            OrtakSınavAdı = kayıt.Fields("ortaksınavadı").Value & ""
            Başlık = kayıt.Fields("başlık").Value & ""
            DüzenAdSoyad = kayıt.Fields("düzenadsoyad").Value & ""
            DüzenÜnvan = kayıt.Fields("düzenünvan").Value & ""
            SinavDosyaYolu = kayıt.Fields("sinavdosyayolu").Value & ""
        End If
        kayıt.Close()
    End Sub

    Sub BaglanSinav(yol As String)
        ConnA = New ADODB.Connection
        ConnA.Open("Data Source=" & yol)
    End Sub

    Sub BaglanKapatSinav()
        If ConnA IsNot Nothing Then ConnA.Close()
        ConnA = Nothing
    End Sub

    ' Turkish upper case, so that "Kız", "kız" and "KIZ" compare equal.
    Function TurkceYap(metin As String) As String
        If metin Is Nothing Then Return ""
        Return metin.ToUpper(New Globalization.CultureInfo("tr-TR"))
    End Function

    ' The level of a class: "9-A" gives "9", "10/B" gives "10".
    Function SeviyeAl(sınıf As String) As String
        Return (sınıf & "").Split("-"c, "/"c)(0).Trim()
    End Function

    ' The level of a level-course name: "9-Fizik" gives "9".
    Function SeviyeAyır(ders As String) As String
        Dim i = (ders & "").IndexOf("-"c)
        Return If(i < 0, "", ders.Substring(0, i))
    End Function

    ' The course of a level-course name: "9-Fizik" gives "Fizik".
    Function DersAyır(ders As String) As String
        Return (ders & "").Substring((ders & "").IndexOf("-"c) + 1)
    End Function

    ' A random whole number from alt up to but not including üst.
    Function GetRandom(alt As Integer, üst As Integer) As Integer
        Return Zar.Next(alt, üst)
    End Function

    ' The text with every character that a file name can't hold replaced.
    Function GecersizKarakterleriDuzelt(ad As String) As String
        For Each k In IO.Path.GetInvalidFileNameChars().Concat("<>:""/\|?*")
            ad = ad.Replace(k, "_"c)
        Next
        Return ad
    End Function

    Sub Realhata(no As Integer, açıklama As String)
        MsgBox("Hata No: " & no & vbCrLf & açıklama, MsgBoxStyle.Critical, "HATA")
    End Sub

    ' Opens the PDF with the system's viewer: Mono's shell start of a document never reaches
    ' xdg-open, so xdg-open is started by name, with the path's backslashes made slashes.
    Sub PdfRaporGöster(yol As String)
        Process.Start("xdg-open", """" & yol.Replace("\", "/") & """")
    End Sub
End Module
