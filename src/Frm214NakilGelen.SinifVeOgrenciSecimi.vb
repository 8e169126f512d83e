' Handles picking a class and then a student on this form, filling the student and course panels
' from the database. Choosing a class clears the panels, counts and loads the class's courses and
' students, and selects the first student. Selecting a student copies grid cells into shared
' fields, shows them, lists the student's courses from conn, then adds hall, seat, question path
' and group from ConnA. The steps share the recordsets rs and rs1 and fields such as SınıfAdı,
' ÖgrNo and ÖgrAd, so each field must be set before the query that reads it runs.
Imports System.IO

Partial Public Class Frm214NakilGelen

    Public WithEvents TxtCinsiyet As System.Windows.Forms.TextBox
    Public WithEvents TxtAdSoyad As System.Windows.Forms.TextBox
    Public WithEvents TxtOkulno As System.Windows.Forms.TextBox
    Public WithEvents TxtSınıf As System.Windows.Forms.TextBox
    Public WithEvents TLatananDersler As System.Windows.Forms.DataGridView

    Private Sub ComboSınıf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSınıf.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        ÖgrenciTxtTemizle()
        DersBilgiTemizle()
        ' SınıfAdı is set before SınıfAtananDersSay because its count query filters on this field.
        SınıfAdı = ComboSınıf.Text
        TxtSınıf.Text = SınıfAdı
        SınıfAtananDersSay()
        SınıfDersYükle()
        SınıfÖgrenciYükle()   '''''''''Bu yük eklendi

        ' TLögrenciSeçimi reads the row at RowindexÖGR, so the index is set to the selected row
        ' first; with no students nothing is filled and the panels stay cleared.
        If TLögrenciler.Rows.Count > 0 Then
            TLögrenciler.Rows(0).Selected = True
            TLögrenciler.CurrentCell = TLögrenciler.Rows(0).Cells(1)
            RowindexÖGR = 0
            TLögrenciSeçimi()
        End If

        Me.Cursor = Cursors.Default
    End Sub


    Sub SınıfAtananDersSay()

        Dim say As Integer = 0
        Dim Str As String = ""

        say = 0
        ' Doubling single quotes keeps a name such as O'Neil from ending the SQL literal early.
        Str = "SELECT * FROM sınıfdersleri where sınıfadı='" + Replace(SınıfAdı, "'", "''") + "'"
        rs1 = New ADODB.Recordset
        rs1.Open(Str, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockUnspecified)

        ' EOF and BOF both true means no rows, so the count stays 0.
        If rs1.EOF And rs1.BOF Then
        Else
            ' Moving to the end before reading RecordCount lets the static cursor report the full
            ' row count.
            rs1.MoveLast()
            say = rs1.RecordCount
        End If

        rs1.Close()
        rs1 = Nothing
        LBLderssayisi.Text = say '------------------------------------
    End Sub

    ''' <summary>
    ''' Turns on the six course buttons, then turns hall save and delete back off while no seat
    ''' number is chosen.
    ''' </summary>
    Sub EnbTrue()

        BtnDersSil.Enabled = True
        BtnOtoSalonBelirle.Enabled = True
        BtnSalonKaydet.Enabled = True
        BtnSalonSil.Enabled = True
        BtnSoruKaydet.Enabled = True
        BtnSoruSil.Enabled = True
        If TxtYerNo.Text = "" Then
            BtnSalonKaydet.Enabled = False
            BtnSalonSil.Enabled = False
        End If

    End Sub

    Sub EnbFalse()

        BtnDersSil.Enabled = False
        BtnOtoSalonBelirle.Enabled = False
        BtnSalonKaydet.Enabled = False
        BtnSalonSil.Enabled = False
        BtnSoruKaydet.Enabled = False
        BtnSoruSil.Enabled = False

    End Sub

    ''' <summary>
    ''' Disables the buttons and clears both panels first, so nothing from the previous student
    ''' stays visible or clickable; buttons stay off until EnbTrue runs.
    ''' </summary>
    Sub TLögrenciSeçimi()

        EnbFalse()
        ÖgrenciTxtTemizle()
        DersBilgiTemizle()

        ' Grid column layout: 1 number, 2 name, 3 gender, 5 photo path; column 4 is not read.
        With TLögrenciler
            ÖgrNo = .Rows(RowindexÖGR).Cells(1).Value
            ÖgrAd = .Rows(RowindexÖGR).Cells(2).Value
            ÖgrCins = .Rows(RowindexÖGR).Cells(3).Value
            ÖgrFoto = .Rows(RowindexÖGR).Cells(5).Value
        End With

        ÖgrenciTxtDoldur()
        ÖgrenciDersAl()
        ÖgrenciSınavDagıtımAl()

        If TLatananDersler.Rows.Count > 0 Then
            TLatananDersler.Rows(0).Selected = True
            ' RowindexATN is set to the selected course row before DersBilgiDoldur, matching how
            ' RowindexÖGR is handled for students.
            RowindexATN = 0
            DersBilgiDoldur()
        End If
    End Sub

    ''' <summary>
    ''' Runs after ÖgrenciDersAl has filled the course grid and writes columns 6 to 9 of each row
    ''' from SınavDagıtım, matching number, name and course name. An empty SinavDosyaYolu leaves
    ''' those columns untouched. If several records match one course, each pass overwrites the
    ''' cells, so the last record's values stay.
    ''' </summary>
    Sub ÖgrenciSınavDagıtımAl()

        If SinavDosyaYolu = "" Then Exit Sub
        Dim Str, DersAdı As String
        With TLatananDersler
            If .Rows.Count <= 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To .Rows.Count - 1
                DersAdı = .Rows(i).Cells(1).Value
                Str = "select * from SınavDagıtım where ögrno='" + Replace(ÖgrNo, "'", "''") + "' and ögradısoyadı='" + Replace(ÖgrAd, "'", "''") + "' and dersadı='" + Replace(DersAdı, "'", "''") + "'"
                rs1 = New ADODB.Recordset
                rs1.Open(Str, ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs1.EOF And rs1.BOF Then
                Else
                    rs1.MoveFirst()
                    Do While rs1.EOF <> True
                        ' Appending "" turns database nulls into empty text; hall "A1" with floor
                        ' "2" gives "A1-2", and a null floor gives "A1-".
                        .Rows(i).Cells(6).Value = rs1.Fields("salonadı").Value & "-" & rs1.Fields("binakat").Value & ""
                        .Rows(i).Cells(7).Value = rs1.Fields("yerno").Value & ""
                        .Rows(i).Cells(8).Value = rs1.Fields("soruyolu1").Value & ""
                        .Rows(i).Cells(9).Value = rs1.Fields("sorugrup").Value & ""
                        ' A stored "x" question path is shown as an empty cell.
                        If .Rows(i).Cells(8).Value = "x" Then .Rows(i).Cells(8).Value = Nothing
                        ' Lets the form repaint while a student with many courses is being filled; no
                        ' click or key is run meanwhile, so the grid and rs1 stay this student's.
                        Me.Refresh()
                        rs1.MoveNext()
                    Loop
                End If
                rs1.Close()
                rs1 = Nothing
            Next
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the course grid for the current ÖgrNo and ÖgrAd. The tab control is enabled only
    ''' when courses exist; otherwise the warning label is shown.
    ''' </summary>
    Sub ÖgrenciDersAl()

        Me.Cursor = Cursors.WaitCursor
        TabControl1.Enabled = False
        LBLuyari.Visible = False
        Dim Str As String
        Dim sy As Integer = 1

        With TLatananDersler
            .Rows.Clear()

            Str = "select * from ögrencidersleri where ögrno='" + Replace(ÖgrNo, "'", "''") + "' and ögrad='" + Replace(ÖgrAd, "'", "''") + "'"
            rs = New ADODB.Recordset
            rs.Open(Str, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF And rs.BOF Then
            Else
                rs.MoveFirst()
                Do While rs.EOF <> True
                    ' The grid was cleared above, so the row just added is always at index sy - 1;
                    ' its first cell gets the running number.
                    .Rows.Add(New String() {sy.ToString()})

                    .Rows(sy - 1).Cells(1).Value = rs.Fields("dersadı").Value & ""
                    .Rows(sy - 1).Cells(2).Value = rs.Fields("sınavkodu").Value & ""
                    .Rows(sy - 1).Cells(3).Value = rs.Fields("sınavtarihi").Value & ""
                    .Rows(sy - 1).Cells(4).Value = rs.Fields("sınavgünü").Value & ""
                    .Rows(sy - 1).Cells(5).Value = rs.Fields("sınavsaati").Value & ""
                    sy = sy + 1
                    rs.MoveNext()
                Loop
            End If

            rs.Close()
            rs = Nothing

            ' After sorting by course name, column 0 is renumbered so the numbers follow the
            ' sorted order: three courses read 1, 2, 3 from top to bottom.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            For k As Integer = 0 To .Rows.Count - 1
                .Rows(k).Cells(0).Value = k + 1
            Next

            If .Rows.Count > 0 Then TabControl1.Enabled = True
            If .Rows.Count <= 0 Then LBLuyari.Visible = True
        End With

        Me.Cursor = Cursors.Default
    End Sub


    Sub ÖgrenciTxtTemizle()

        TxtOkulno.Text = ""
        TxtAdSoyad.Text = ""
        TxtCinsiyet.Text = ""
        ögrimage.Image = Nothing

    End Sub

    Private Sub TLögrenciler_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TLögrenciler.CellContentClick

    End Sub

    Sub ÖgrenciTxtDoldur()
        Dim sonuc As Boolean
        TxtSınıf.Text = SınıfAdı
        TxtOkulno.Text = ÖgrNo
        TxtAdSoyad.Text = ÖgrAd
        TxtCinsiyet.Text = ÖgrCins

        ' The photo loads only when the path exists; otherwise the image cleared earlier stays
        ' empty.
        sonuc = File.Exists(ÖgrFoto)
        If sonuc = True Then
            ögrimage.Load(ÖgrFoto)
        End If

    End Sub

    Private Sub TxtSalonAdı_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSalonAdı.SelectedIndexChanged

        ' An empty hall clears the seat and labels here, then KapasiteTürAl still runs and
        ' rebuilds an empty seat list.
        If TxtSalonAdı.Text = "" Then
            TxtYerNo.Text = ""
            LBLsalonTürü.Text = ""
            LBLbina.Text = ""
        End If

        SalonAdı = TxtSalonAdı.Text
        KapasiteTürAl()

    End Sub

    ''' <summary>
    ''' Reads capacity, type, building and floor for SalonAdı; if several halls share the name, the
    ''' last record's values win.
    ''' </summary>
    Sub KapasiteTürAl()

        SalonAdı = TxtSalonAdı.Text
        Dim Str As String
        Kapasite = 0
        LBLsalonTürü.Text = ""
        LBLbina.Text = ""

        '---------Burada salonun kapasitesi AL-------------------------------------------------------------
        Str = "select * from Salonlar where salonadı='" + Replace(SalonAdı, "'", "''") + "'"
        rs = New ADODB.Recordset
        rs.Open(Str, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF And rs.BOF Then
        Else
            rs.MoveFirst()
            Do While rs.EOF <> True
                Kapasite = rs.Fields("kapasite").Value & ""
                SalonTürü = rs.Fields("tür").Value & ""
                BinaAdı = rs.Fields("bina").Value & ""
                KatAdı = rs.Fields("kat").Value & ""
                LBLsalonTürü.Text = SalonTürü
                ' Building "B" with floor "2" gives "B-2"; only one of them shows it alone;
                ' neither gives an empty label.
                LBLbina.Text = BinaAdı & "-" & KatAdı
                If BinaAdı = "" Then LBLbina.Text = KatAdı
                If KatAdı = "" Then LBLbina.Text = BinaAdı
                If BinaAdı = "" And KatAdı = "" Then LBLbina.Text = ""
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        rs = Nothing
        '--------Buraya kadar---------------------------
        With TxtYerNo
            .Items.Clear()
            .Enabled = False
            For i As Integer = 1 To Kapasite
                .Items.Add(i)
                .Enabled = True
            Next
            ' A seat beyond the new capacity is cleared: capacity 30 and seat "35" gives empty.
            ' Val of empty text is 0, so an empty seat stays empty.
            If Val(.Text) > Kapasite Then .Text = ""
        End With

    End Sub

    ''' <summary>
    ''' Empties every course field, then refills the group combo through ComboGrupDoldur.
    ''' </summary>
    Sub DersBilgiTemizle()

        TxtDersAdı.Text = ""
        TxtSınavKodu.Text = ""
        TxtSınavTarihi.Text = ""
        TxtSınavGünü.Text = ""
        TxtSınavSaati.Text = ""
        TxtSalonAdı.Text = ""
        TxtYerNo.Text = ""
        TxtSoruYolu.Text = ""
        ComboGrupDoldur()

    End Sub

    Private Sub TLatananDersler_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TLatananDersler.CellContentClick
    End Sub


End Class
