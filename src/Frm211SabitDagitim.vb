' Sabit dağıtım: bu sınavın yeri olmayan öğrencilerini, seçilen başka bir sınavda oturdukları salon ve
' yere oturtur; yer bu sınavda doluysa öğrenci yerleşmez.
Public Class Frm211SabitDagitim
    ''' <summary>
    ''' These identify the exam being filled and are set once by the constructor; the code goes into
    ''' every query and all four values go into each inserted row.
    ''' </summary>
    Private SabitSınavKodu, SabitSınavTarihi, SabitSınavGünü, SabitSınavSaati As String

    Sub New(sınavKodu As String, sınavTarihi As String, sınavGünü As String, sınavSaati As String)

        ' Bu çağrı, Tasarımcı için gereklidir.
        InitializeComponent()
        SabitSınavKodu = sınavKodu
        SabitSınavTarihi = sınavTarihi
        SabitSınavGünü = sınavGünü
        SabitSınavSaati = sınavSaati
        LBLsınav.Text = sınavKodu & "  -  " & sınavTarihi & " " & sınavGünü & " " & sınavSaati

    End Sub

    ' Bir komutun ? yerlerine değerleri sırayla parametre olarak koyup çalıştırır.
    Private Function Sorgu(bağlantı As ADODB.Connection, metin As String, ParamArray değerler() As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = bağlantı
        cmd.CommandText = metin
        ' Parameters are appended as p0, p1 and so on in argument order, each as Unicode text of
        ' up to 255 characters, so the values must come in the same order as the ? marks.
        For i = 0 To değerler.Length - 1
            cmd.Parameters.Append(cmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, değerler(i)))
        Next
        ' Execute returns a recordset for select commands; for the insert the result is ignored.
        Return cmd.Execute()
    End Function

    Private Sub Frm211SabitDagitim_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Dağıtımı kaydedilmiş öteki sınavlar
        Dim kayıt = Sorgu(ConnA, "select sınavkodu, sınavtarihi, sınavgünü, sınavsaati from SınavDagıtım where sınavkodu<>? group by sınavkodu, sınavtarihi, sınavgünü, sınavsaati", SabitSınavKodu)
        Do Until kayıt.EOF
            SınavList.Rows.Add(kayıt.Fields("sınavkodu").Value & "", kayıt.Fields("sınavtarihi").Value & "", kayıt.Fields("sınavgünü").Value & "", kayıt.Fields("sınavsaati").Value & "")
            kayıt.MoveNext()
        Loop
        kayıt.Close()
    End Sub

    Private Sub BtnSabitDagit_Click(sender As Object, e As EventArgs) Handles BtnSabitDagit.Click
        ' With no exam chosen the click does nothing and the dialog stays open.
        If SınavList.CurrentRow Is Nothing Then Exit Sub
        Dim kaynakKod As String = SınavList.CurrentRow.Cells(0).Value & ""
        Me.Cursor = Cursors.WaitCursor
        ' Enrolled students come from the main database through conn, while placements are read
        ' and written in the exam file through ConnA.
        Dim ögrenci = Sorgu(conn, "select * from Ögrencidersleri where sınavkodu=?", SabitSınavKodu)
        Do Until ögrenci.EOF
            Dim sınıf As String = ögrenci.Fields("ögrsınıf").Value & ""
            Dim no As String = ögrenci.Fields("ögrno").Value & ""
            ' Bu sınavda yeri olan öğrenci olduğu gibi kalır.
            If Sorgu(ConnA, "select * from SınavDagıtım where sınavkodu=? and ögrsınıf=? and ögrno=?", SabitSınavKodu, sınıf, no).EOF Then
                ' Looks up where the same class and school number sat in the chosen source exam; a
                ' student absent there is left unplaced.
                Dim eski = Sorgu(ConnA, "select * from SınavDagıtım where sınavkodu=? and ögrsınıf=? and ögrno=?", kaynakKod, sınıf, no)
                If Not eski.EOF Then
                    Dim salon As String = eski.Fields("salonadı").Value & ""
                    Dim yer As String = eski.Fields("yerno").Value & ""
                    ' The seat must still be empty in this exam; if it is taken, the student gets
                    ' no place and no other seat is tried.
                    If Sorgu(ConnA, "select * from SınavDagıtım where sınavkodu=? and salonadı=? and yerno=?", SabitSınavKodu, salon, yer).EOF Then
                        ' Alanların ilk değerleri DagıtımKaydet'in yazdıklarıdır.
                        Sorgu(ConnA, "insert into SınavDagıtım (sınavkodu, sınavtarihi, sınavgünü, sınavsaati, ögrsınıf, ögrno, ögradısoyadı, dersadı, salonadı, yerno, ögrcinsiyet, ögryabancıdil, binakat, " &
                              "sıra, soruyolu1, soruyolu2, soruyolu3, soruyolu4, sorugrup, görevliögretmen, dgtmkodu, atamakayıt, girmedi) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                              SabitSınavKodu, SabitSınavTarihi, SabitSınavGünü, SabitSınavSaati, sınıf, no, ögrenci.Fields("ögrad").Value & "", ögrenci.Fields("dersadı").Value & "",
                              salon, yer, ögrenci.Fields("ögrcins").Value & "", SeviyeAl(sınıf) & "-" & ögrenci.Fields("ögrybdil").Value & "", eski.Fields("binakat").Value & "",
                              "1", "x", "x", "x", "x", "A", "xx", "00", "00", "0")
                    End If
                End If
                eski.Close()
            End If
            ögrenci.MoveNext()
        Loop
        ögrenci.Close()
        Me.Cursor = Cursors.Default
        ' Setting DialogResult closes the modal dialog and reports OK to the caller.
        DialogResult = DialogResult.OK
    End Sub
End Class
