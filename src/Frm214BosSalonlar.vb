''' <summary>
''' Finds each of a student's lessons that has no seat row in SınavDagıtım and proposes the first
''' free seat for it at that lesson's exam date and time. The constructor stores the student's
''' class, name, number and gender. Load shows them and calls BosYerleriBul, which fills the grid by
''' calling BosYerAl once per unseated lesson. Saving appends one SınavDagıtım row for each grid row
''' that got a salon, then returns OK to the caller. Lesson and salon rows are read through conn,
''' and seat rows through ConnA.
''' </summary>
Public Class Frm214BosSalonlar
    ''' <summary>
    ''' These are set once in the constructor and then read by Load, both queries and the save.
    ''' Number plus name is the key that matches a student's rows in both tables.
    ''' </summary>
    Dim VrÖgrSınıf As String, VrÖgrAd As String, VrÖgrNo As String, VrÖgrCins As String

    Sub New(sınıf As String, adSoyad As String, okulNo As String, cinsiyet As String)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()

        ' InitializeComponent() çağrısından sonra gerekli olan sınıf.
        VrÖgrSınıf = sınıf
        VrÖgrAd = adSoyad
        VrÖgrNo = okulNo
        VrÖgrCins = cinsiyet
    End Sub

    Private Sub Frm214BosSalonlar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AnaFrm2.Icon
        LBLögrenci.Text = VrÖgrSınıf & " - " & VrÖgrNo & " - " & VrÖgrAd
        BosYerleriBul()
    End Sub

    'ÖĞRENCİNİN SALONU OLMAYAN HER DERSİ İÇİN İLK BOŞ SALON VE YERİ BUL
    Sub BosYerleriBul()
        TLbosYerler.Rows.Clear()
        ' With SinavDosyaYolu empty, the grid stays cleared and no query runs. The cursor has not
        ' been changed yet, so it needs no reset.
        If SinavDosyaYolu = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = conn
        cmd.CommandText = "select * from Ögrencidersleri where ögrno=? and ögrad=?"
        cmd.Parameters.Append(cmd.CreateParameter("ögrno", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrNo))
        cmd.Parameters.Append(cmd.CreateParameter("ögrad", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrAd))
        Dim rsDers As ADODB.Recordset = cmd.Execute()

        Do Until rsDers.EOF
            ' Appending "" turns a Null field into an empty string, so each grid cell gets text.
            Dim Ders As String = rsDers("dersadı").Value & ""
            Dim Kod As String = rsDers("sınavkodu").Value & ""
            Dim Tarih As String = rsDers("sınavtarihi").Value & ""
            Dim Gün As String = rsDers("sınavgünü").Value & ""
            Dim Saat As String = rsDers("sınavsaati").Value & ""

            'DERSİN SALONU VARSA GEÇ
            cmd = New ADODB.Command
            ' A fresh command is built for each lesson, because appending to the previous command
            ' would pile its parameters onto the ones already there.
            cmd.ActiveConnection = ConnA
            cmd.CommandText = "select count(*) from SınavDagıtım where ögrno=? and ögradısoyadı=? and dersadı=?"
            cmd.Parameters.Append(cmd.CreateParameter("ögrno", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrNo))
            cmd.Parameters.Append(cmd.CreateParameter("ögradısoyadı", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrAd))
            cmd.Parameters.Append(cmd.CreateParameter("dersadı", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ders))
            Dim rsSay As ADODB.Recordset = cmd.Execute()
            ' Val turns an empty or Null count into 0, so the lesson is then treated as having no
            ' seat.
            Dim Var As Boolean = Val(rsSay.Fields(0).Value & "") > 0
            rsSay.Close()

            If Not Var Then
                Dim Salon As String = "", Bina As String = "", Yer As String = ""
                ' Salon, Bina and Yer stay empty when no salon has a free number. The row is still
                ' shown, and saving skips it by checking column 5.
                BosYerAl(Tarih, Saat, Salon, Bina, Yer)
                ' The column order here matches the cell indexes 0 to 7 that BtnKaydet_Click reads
                ' back.
                TLbosYerler.Rows.Add(New String() {Ders, Kod, Tarih, Gün, Saat, Salon, Bina, Yer})
            End If
            rsDers.MoveNext()
        Loop
        rsDers.Close()

        Me.Cursor = Cursors.Default
    End Sub

    'SALONLARI SIRAYLA DENE: O TARİH VE SAATTE KİMSENİN OTURMADIĞI İLK YER
    Sub BosYerAl(Tarih As String, Saat As String, ByRef Salon As String, ByRef Bina As String, ByRef Yer As String)
        Dim rsSalon As New ADODB.Recordset
        ' Salons are tried in the order this query returns them, and the first salon with any free
        ' number wins.
        rsSalon.Open("select * from Salonlar", conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Do Until rsSalon.EOF
            Dim Ad As String = rsSalon("salonadı").Value & ""
            Dim Dolu As New List(Of String)
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = ConnA
            cmd.CommandText = "select yerno from SınavDagıtım where sınavtarihi=? and sınavsaati=? and salonadı=?"
            cmd.Parameters.Append(cmd.CreateParameter("sınavtarihi", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Tarih))
            cmd.Parameters.Append(cmd.CreateParameter("sınavsaati", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Saat))
            cmd.Parameters.Append(cmd.CreateParameter("salonadı", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ad))
            Dim rsYer As ADODB.Recordset = cmd.Execute()
            Do Until rsYer.EOF
                ' Taken seat numbers are kept as text and later compared with i.ToString.
                Dolu.Add(rsYer("yerno").Value & "")
                rsYer.MoveNext()
            Loop
            rsYer.Close()

            ' Seat numbers run from 1 to kapasite. A kapasite that is empty or not a number gives
            ' 0, so the salon is skipped. For example, kapasite 3 with "1" and "3" taken gives Yer
            ' "2".
            For i As Integer = 1 To Val(rsSalon("kapasite").Value & "")
                If Not Dolu.Contains(i.ToString) Then
                    Salon = Ad
                    Yer = i.ToString
                    'BİNA-KAT, SALON SEÇİLDİĞİNDE YAZILDIĞI GİBİ
                    Dim BinaAdı As String = rsSalon("bina").Value & ""
                    Dim KatAdı As String = rsSalon("kat").Value & ""
                    ' For example, bina "A" and kat "2" give "A-2". An empty bina gives "2", an
                    ' empty kat gives "A", and both empty give "".
                    Bina = BinaAdı & "-" & KatAdı
                    If BinaAdı = "" Then Bina = KatAdı
                    If KatAdı = "" Then Bina = BinaAdı
                    ' The salon recordset is closed here because the early exit skips the Close
                    ' after the loop.
                    rsSalon.Close()
                    Exit Sub
                End If
            Next
            rsSalon.MoveNext()
        Loop
        rsSalon.Close()
    End Sub

    Private Sub BtnKaydet_Click(sender As Object, e As EventArgs) Handles BtnKaydet.Click
        Me.Cursor = Cursors.WaitCursor
        For Each Satır As DataGridViewRow In TLbosYerler.Rows
            'BOŞ YER BULUNAMAYAN DERS KAYDEDİLMEZ
            If Satır.Cells(5).Value & "" = "" Then Continue For

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = ConnA
            ' This query is opened only so that AddNew can append to SınavDagıtım. The rows it
            ' matches are never read.
            cmd.CommandText = "select * from SınavDagıtım where ögrno=? and ögradısoyadı=? and dersadı=?"
            cmd.Parameters.Append(cmd.CreateParameter("ögrno", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrNo))
            cmd.Parameters.Append(cmd.CreateParameter("ögradısoyadı", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, VrÖgrAd))
            cmd.Parameters.Append(cmd.CreateParameter("dersadı", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Satır.Cells(0).Value))
            Dim rsYeni As ADODB.Recordset = cmd.Execute()
            rsYeni.AddNew()
            'SalonKaydet'İN YAZDIĞI GİBİ
            rsYeni.Fields("sıra").Value = "1"
            rsYeni.Fields("ögrno").Value = VrÖgrNo
            rsYeni.Fields("ögrsınıf").Value = VrÖgrSınıf
            rsYeni.Fields("ögradısoyadı").Value = VrÖgrAd
            rsYeni.Fields("ögrcinsiyet").Value = VrÖgrCins
            rsYeni.Fields("ögryabancıdil").Value = SeviyeAl(VrÖgrSınıf) & "-İNGİLİZCE"
            rsYeni.Fields("dersadı").Value = Satır.Cells(0).Value
            rsYeni.Fields("sınavkodu").Value = Satır.Cells(1).Value
            rsYeni.Fields("sınavtarihi").Value = Satır.Cells(2).Value
            rsYeni.Fields("sınavgünü").Value = Satır.Cells(3).Value
            rsYeni.Fields("sınavsaati").Value = Satır.Cells(4).Value
            rsYeni.Fields("salonadı").Value = Satır.Cells(5).Value
            rsYeni.Fields("binakat").Value = Satır.Cells(6).Value
            rsYeni.Fields("yerno").Value = Satır.Cells(7).Value
            ' The remaining columns are written as empty strings rather than left Null.
            rsYeni.Fields("soruyolu1").Value = ""
            rsYeni.Fields("soruyolu2").Value = ""
            rsYeni.Fields("soruyolu3").Value = ""
            rsYeni.Fields("soruyolu4").Value = ""
            rsYeni.Fields("sorugrup").Value = ""
            rsYeni.Fields("görevliögretmen").Value = ""
            rsYeni.Fields("dgtmkodu").Value = ""
            rsYeni.Fields("atamakayıt").Value = ""
            rsYeni.Fields("girmedi").Value = ""
            rsYeni.Update()
            rsYeni.Close()
        Next
        Me.Cursor = Cursors.Default
        ' Setting DialogResult to OK closes a form shown with ShowDialog and tells the caller the
        ' save ran. BtnKapat only closes the form, so the caller gets Cancel instead.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnKapat_Click(sender As Object, e As EventArgs) Handles BtnKapat.Click
        Me.Close()
    End Sub
End Class
