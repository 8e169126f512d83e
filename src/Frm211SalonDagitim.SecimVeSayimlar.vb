' Shows how students for one exam code are spread over exam halls (salons) and counts them, using
' four grids on the form: dates, courses, salons and students. Loading the form picks the first
' date, and TarihSeçimi2 then reads that row's exam code. DersÖgrenciSay counts enrolled students
' per course and gender, and SayımlarDers totals the checked courses. TümSalonSec and
' DersinOkutulduguSalonSeç pick salons, and SayımlarSalon totals them. GösterDagıtım lays the
' stored seat assignments over all three grids and recounts. The methods share class-level fields
' such as SınavKodu, RowindexTrh, RowindexSln and the counters, and they address grid cells only
' by column index.
Imports ExcelDataReader
Imports System.Data.OleDb
Imports ADODB
Partial Public Class Frm211SalonDagitim

    ''' <summary>
    ''' Runs one query per salon row against SınavDagıtım for the current exam code. Each returned
    ''' seat record is matched to a student row by class (column 2) and number (column 3). It then
    ''' writes salon, seat and floor to that student, puts the course name under the seat column in
    ''' the salon grid, and adds to the course's distributed girl or boy count. Under On Error
    ''' Resume Next any failing statement is skipped and the loop goes on.
    ''' </summary>
    Public Sub GösterDagıtım()
        On Error Resume Next

        If SinavDosyaYolu = "" Then Exit Sub

        Dim i = 0
        Dim j = 0
        GösSınavKodu = SınavKodu
        LBLGösterilenSınavKodu.Text = GösSınavKodu
        ' DGT is then reloaded from column 6 of each salon row, so the per-salon count grows from
        ' the value that cell already holds.
        DGT = 0


        With SalonList
            System.Windows.Forms.Application.DoEvents()
            For RowindexSln = 0 To .Rows.Count - 1
                SalonAdı = .Rows(RowindexSln).Cells(2).Value
                BinaKat = .Rows(RowindexSln).Cells(3).Value

                DGT = .Rows(RowindexSln).Cells(6).Value
                .Rows(RowindexSln).Selected = True
                .CurrentCell = .Rows(RowindexSln).Cells(0)
                ' Single quotes in the exam code and salon name are doubled so they stay inside
                ' the SQL string literals.
                Dim SqlCümlesi = "select * from SınavDagıtım where sınavkodu='" & Replace(SınavKodu, "'", "''") & "' and salonadı='" & Replace(SalonAdı, "'", "''") & "'"
                rs = New ADODB.Recordset
                rs.Open(SqlCümlesi, ConnA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' An empty result (EOF and BOF both true) jumps to label 50, which closes the
                ' recordset and moves on to the next salon.
                If rs.EOF And rs.BOF Then
                    GoTo 50
                End If
                rs.MoveFirst()
                Do While rs.EOF = False
                    For i = 0 To ÖgrenciList.Rows.Count - 1
                        If ÖgrenciList.Rows(i).Cells(2).Value = rs.Fields("ögrsınıf").Value & "" And ÖgrenciList.Rows(i).Cells(3).Value = rs.Fields("ögrno").Value & "" Then

                            ÖgrenciList.Rows(i).Cells(6).Value = rs.Fields("salonadı").Value & ""
                            ÖgrenciList.Rows(i).Cells(7).Value = rs.Fields("yerno").Value & ""
                            ÖgrenciList.Rows(i).Cells(10).Value = rs.Fields("binakat").Value & ""
                            ÖgrenciList.Rows(i).Selected = True

                            DGT = DGT + 1
                            .Rows(RowindexSln).Cells(6).Value = DGT
                            ' The seat number picks the salon-grid column whose header equals it;
                            ' for example, yerno "12" gives j = 12, and the course name goes into
                            ' the first column from index 7 on with header text 12.
                            j = Val(rs.Fields("yerno").Value & "")
                            For a = 7 To .ColumnCount - 1
                                If .Columns(a).HeaderText = j Then
                                    .Rows(RowindexSln).Cells(a).Value = rs.Fields("dersadı").Value & ""

                                    Exit For
                                End If

                            Next
                            'Derslerdeki kız erkek sayısını güncelleme
                            For k = 0 To DersList.Rows.Count - 1

                                ' Column 6 counts distributed girls and column 7 distributed boys;
                                ' a gender value matching neither, after TurkceYap, adds to no
                                ' count.
                                If DersList.Rows(k).Cells(2).Value = rs.Fields("dersadı").Value & "" Then
                                    If TurkceYap(rs.Fields("ögrcinsiyet").Value & "") = TurkceYap("Kız") Then
                                        DersList.Rows(k).Cells(6).Value = Val(DersList.Rows(k).Cells(6).Value + 1)
                                    Else
                                        If TurkceYap(rs.Fields("ögrcinsiyet").Value & "") = TurkceYap("Erkek") Then
                                            DersList.Rows(k).Cells(7).Value = Val(DersList.Rows(k).Cells(7).Value + 1)
                                        End If
                                    End If
                                    ' Column 8 is enrolled minus distributed; for example, 30
                                    ' enrolled with 12 girls and 10 boys seated leaves 8.
                                    DersList.Rows(k).Cells(8).Value = Val(DersList.Rows(k).Cells(3).Value) - (Val(DersList.Rows(k).Cells(6).Value) + Val(DersList.Rows(k).Cells(7).Value))

                                End If
                            Next
                        End If
                    Next
                    rs.MoveNext()
                Loop

50:             rs.Close() : rs = Nothing
                System.Windows.Forms.Application.DoEvents()

100:        Next

        End With
        ' Totals are recounted from DersList after all salons are read, and the salon cursor
        ' returns to the first row; with no salon rows the error there is skipped by Resume Next.
        SayımlarDers()
        RowindexSln = 0
        SalonList.CurrentCell = SalonList.Rows(RowindexSln).Cells(1)

        SalonSatırRenklendir()


    End Sub

    ''' <summary>
    ''' With CBox1 checked, only salons marked by DerslerinSınıfları stay visible; otherwise every
    ''' salon is shown and unchecked. Either way the salon totals are recounted.
    ''' </summary>
    Public Sub DersinOkutulduguSalonSeç()
        On Error GoTo HATA
        ' Clearing CBoxTümü while it is checked raises CheckedChanged, which runs TümSalonSec and
        ' unchecks every salon before the branch below.
        CBoxTümü.Enabled = False
        CBoxTümü.Checked = False

        If CBox1.Checked = True Then

            DerslerinSınıfları()
            With SalonList
5:              For i = 0 To .Rows.Count - 1
                    ' Rows already checked in column 1 skip the hide step through the jump to
                    ' label 10.
                    If .Rows(i).Cells(1).Value = True Then GoTo 10
                    .Rows(i).Visible = False
10:             Next
            End With
        Else
            CBoxTümü.Enabled = True
            With SalonList
50:             For i = 0 To .Rows.Count - 1
                    .Rows(i).Visible = True
                    .Rows(i).Cells(1).Value = False
100:            Next
            End With
        End If
        SayımlarSalon()
        Exit Sub
HATA:
        Realhata(Err.Number, Err.Description)

    End Sub
    ''' <summary>
    ''' Clears every salon check and then checks each salon whose name equals column 2 of any
    ''' student row, the column GösterDagıtım matches against a record's class.
    ''' </summary>
    Public Sub DerslerinSınıfları()
        On Error Resume Next
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        With SalonList
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells(1).Value = False
            Next
            For i = 0 To .Rows.Count - 1
                SalonAdı = .Rows(i).Cells(2).Value

                For k = 0 To ÖgrenciList.Rows.Count - 1
                    If ÖgrenciList.Rows(k).Cells(2).Value = SalonAdı Then
                        .Rows(i).Cells(1).Value = True
                        Exit For
                    End If
                Next
10:             System.Windows.Forms.Application.DoEvents()
            Next
        End With
        SayımlarSalon()
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums capacity (column 5) and distributed count (column 6) over salons checked in column 1.
    ''' Only the salon count and capacity reach labels; the distributed sum stays in the shared
    ''' DgtÖgrSayısı field.
    ''' </summary>
    Sub SayımlarSalon()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        SalonSayısı = 0 : DgtÖgrSayısı = 0 : SeçKapasite = 0
        With SalonList
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value Then
                    SeçKapasite = SeçKapasite + Val(.Rows(i).Cells(5).Value)
                    DgtÖgrSayısı = DgtÖgrSayısı + Val(.Rows(i).Cells(6).Value)
                    SalonSayısı = SalonSayısı + 1
                End If
            Next
        End With
        LBLSeçilenSalonSayısı.Text = SalonSayısı
        LBLSalonlarıKapasitesi.Text = SeçKapasite
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CBoxTümü_CheckedChanged(sender As Object, e As EventArgs) Handles CBoxTümü.CheckedChanged
        TümSalonSec()
    End Sub

    ''' <summary>
    ''' Sets every salon's check in column 1 to match CBoxTümü, then recounts.
    ''' </summary>
    Public Sub TümSalonSec()
        With CBoxTümü
            If .Checked = True Then
                For i = 0 To SalonList.Rows.Count - 1
                    SalonList.Rows(i).Cells(1).Value = True
                Next
            Else

                For i = 0 To SalonList.Rows.Count - 1
                    SalonList.Rows(i).Cells(1).Value = False
                Next
            End If
        End With
        SayımlarSalon()
    End Sub
    Private Sub Frm211SalonDagitim_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = AnaFrm2.Icon

        ' The form takes seven eighths of the primary screen and is inset by one sixteenth on each
        ' side; on a 1920×1080 screen that gives 1680×945 at (120, 67.5), and the fractional
        ' values are converted to Integer.
        Dim wdth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim hgth As Integer = Screen.PrimaryScreen.Bounds.Height

        Size = New System.Drawing.Size(wdth - wdth / 8, hgth - hgth / 8)
        Location = New Point(wdth / 16, hgth / 16)
        GroupBox1.Width = Me.Width * 1 / 3
        KurumBilgileriYükleme()
        BaglanSinav(SinavDosyaYolu)
        TarihYükle()
        CBoxGösterTarih()
        DataDagıtımKontrol()
        SalonYükle(SalonList)
        EnbFalse()
        BtnSalonÖgrenciYükle.Enabled = False
        BtnDgtDersSil.Enabled = False
        ' Action buttons are enabled through EnbTrue only when the exam code of the first date
        ' equals GösSınavKodu, the code of the distribution last shown.
        If TarihList.Rows.Count > 0 Then
            RowindexTrh = 0
            TarihList.Rows(RowindexTrh).Selected = True
            TarihSeçimi2()
            If SınavKodu = GösSınavKodu Then EnbTrue()
            BtnSalonÖgrenciYükle.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Lays the CBtümüTarih checkbox over the header cell of column 1 of TarihList, shifted by the
    ''' grid's own position, 2 pixels lower and 4 pixels shorter; it does nothing while the grid has
    ''' no columns.
    ''' </summary>
    Public Sub CBoxGösterTarih()
        With TarihList
            If .ColumnCount <= 0 Then Exit Sub
            Dim loc As Point = New Point()
            Dim cbsize As Size = New Size
            loc = .GetColumnDisplayRectangle(1, False).Location
            loc.X += .Location.X
            loc.Y += (.Location.Y + 2)
            cbsize.Height = .Columns(1).HeaderCell.Size.Height - 4
            cbsize.Width = .Columns(1).HeaderCell.Size.Width
            CBtümüTarih.Location = loc
            CBtümüTarih.Size = cbsize
        End With
    End Sub

    ''' <summary>
    ''' Loads everything for the date row at RowindexTrh: exam code and status fields, that exam's
    ''' courses, student counts, and salon selection.
    ''' </summary>
    Public Sub TarihSeçimi2()
        On Error GoTo HATA

5:      DersSilmeBool = False
        ' When DersÖgrenciSay deletes courses it sets DersSilmeBool, and the jump back to label 5
        ' clears the flag and reloads the whole selection so the deleted courses drop out of
        ' DersList.
        With TarihList
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            SınavKodu = .Rows(RowindexTrh).Cells(2).Value
            SınavTarihi = .Rows(RowindexTrh).Cells(3).Value
            SınavGünü = .Rows(RowindexTrh).Cells(4).Value
            SınavSaati = .Rows(RowindexTrh).Cells(5).Value
            DagıtımDurumu = .Rows(RowindexTrh).Cells(6).Value
            KayıtDurumu = .Rows(RowindexTrh).Cells(7).Value

            LBLToplamÖgrenciSayısı.Text = ""
            LBLSeçilenSalonSayısı.Text = ""
            LBLSeçilenDersSayısı.Text = ""
            LBLSalonlarıKapasitesi.Text = ""

            LBLDagıtılanÖgrenciSayısı.Text = ""
            LBLDagıtılmayanÖgrenciSayısı.Text = ""
            TxtCinsiyet0.Text = ""
            TxtCinsiyet1.Text = ""
            TxtCinsiyet2.Text = ""

            System.Windows.Forms.Application.DoEvents()

            SınavProgramıDersAl()
            ' An empty course list means no exam is saved on this date, so loading students is
            ' blocked and the user is told to add one.
            If DersList.Rows.Count <= 0 Then
                BtnSalonÖgrenciYükle.Enabled = False
                MsgBox("Bu tarihte sınav yok. " &
                       vbCrLf & "Sınav programı bölümünden bu tarihe sınav kaydediniz.. ", MsgBoxStyle.Information, "BİLGİ")
                EnbFalse()
            Else
                BtnSalonÖgrenciYükle.Enabled = True
                DersÖgrenciSay()
                SayımlarDers()

                ' TümSalonSec applies the current CBoxTümü state to all salons before
                ' DersinOkutulduguSalonSeç clears it and applies its own filter.
                TümSalonSec()
                DersinOkutulduguSalonSeç()
                BtnSalonÖgrenciYükle.Enabled = True
            End If
        End With
10:     If DersSilmeBool = True Then GoTo 5
        System.Windows.Forms.Application.DoEvents()

        Me.Cursor = Cursors.Default
        Exit Sub
HATA:
        Me.Cursor = Cursors.Default
        Realhata(Err.Number, Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Totals only the courses checked in column 1. TxtCinsiyet0, 1 and 2 receive enrolled, girls
    ''' and boys from columns 3 to 5, and the distributed counts come from columns 6 and 7. The
    ''' delete button is enabled only when at least one course is checked.
    ''' </summary>
    Sub SayımlarDers()
        On Error Resume Next
        SDersSayısı = 0 : SalonSayısı = 0 : SÖgrSayısı = 0
        DgtÖgrSayısı = 0 : DgtKızÖgrSayısı = 0 : DgtErkekÖgrSayısı = 0 : KlnÖgrSayısı = 0
        SDersSayısı = 0 : BtnDgtDersSil.Enabled = False
        TxtCinsiyet0.Text = 0
        TxtCinsiyet1.Text = 0
        TxtCinsiyet2.Text = 0

        With DersList
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(1).Value = True Then
                    SDersSayısı = SDersSayısı + 1
                    SÖgrSayısı = SÖgrSayısı + Val(.Rows(i).Cells(3).Value)
                    DgtKızÖgrSayısı = DgtKızÖgrSayısı + Val(.Rows(i).Cells(6).Value)
                    DgtErkekÖgrSayısı = DgtErkekÖgrSayısı + Val(.Rows(i).Cells(7).Value)
                    DgtÖgrSayısı = DgtKızÖgrSayısı + DgtErkekÖgrSayısı
                    TxtCinsiyet0.Text = Val(TxtCinsiyet0.Text) + Val(.Rows(i).Cells(3).Value)
                    TxtCinsiyet1.Text = Val(TxtCinsiyet1.Text) + Val(.Rows(i).Cells(4).Value)
                    TxtCinsiyet2.Text = Val(TxtCinsiyet2.Text) + Val(.Rows(i).Cells(5).Value)
                    BtnDgtDersSil.Enabled = True
                End If


            Next

        End With
        KlnÖgrSayısı = TopÖgrSayısı - DgtÖgrSayısı
        LBLSeçilenDersSayısı.Text = SDersSayısı
        LBLDagıtılanÖgrenciSayısı.Text = DgtÖgrSayısı

        ' The undistributed label shows checked-course enrolment minus distributed students; for
        ' example, 50 enrolled with 20 girls and 18 boys seated shows 12.
        KlnÖgrSayısı = SÖgrSayısı - DgtÖgrSayısı
        LBLDagıtılmayanÖgrenciSayısı.Text = KlnÖgrSayısı

    End Sub


    ''' <summary>
    ''' For each course row it reads ögrencidersleri through conn, not ConnA, by exam code and
    ''' course name. It writes enrolled, girl and boy counts to columns 3 to 5, resets the
    ''' distributed columns 6 and 7 to zero, and sets column 8 to the enrolled count. Courses left
    ''' with zero students can then be removed from the exam programme.
    ''' </summary>
    Sub DersÖgrenciSay()
        On Error Resume Next
        ÖgrSay = 0 : TopÖgrSayısı = 0
        TxtCinsiyet0.Text = 0
        TxtCinsiyet1.Text = 0
        TxtCinsiyet2.Text = 0
        Dim Myazisi As String

        With DersList
            For i = 0 To .Rows.Count - 1
                DersÖgrSayısı = 0
                DersKızÖgrSayısı = 0 : DersErkekÖgrSayısı = 0
                DgtKızÖgrSayısı = 0 : DgtErkekÖgrSayısı = 0
                DersDgtSayısı = 0 : DersKlnSayısı = 0
                SeviyeDers = .Rows(i).Cells(2).Value
                Dim SqlCümlesi = "Select * from ögrencidersleri where sınavkodu='" & Replace(SınavKodu, "'", "''") & "' and dersadı='" & Replace(SeviyeDers, "'", "''") & "'"
                rs0 = New ADODB.Recordset
                rs0.Open(SqlCümlesi, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs0.EOF And rs0.BOF Then
                    GoTo 20
                End If
                rs0.MoveFirst()
                Do While rs0.EOF = False
                    TopÖgrSayısı = TopÖgrSayısı + 1
                    DersÖgrSayısı = DersÖgrSayısı + 1

                    ' Columns 4 and 5 are reread on every record and written back after the
                    ' increment, so each matching record adds one to the value the row held before
                    ' this call.
                    DersKızÖgrSayısı = Val(.Rows(i).Cells(4).Value)
                    DersErkekÖgrSayısı = Val(.Rows(i).Cells(5).Value)

                    LBLToplamÖgrenciSayısı.Text = TopÖgrSayısı

                    TxtCinsiyet0.Text = TopÖgrSayısı
                    ' Gender is compared after TurkceYap in both spellings, so "Kız" and "KIZ"
                    ' count as girls and "Erkek" and "ERKEK" as boys; other values add only to the
                    ' totals.
                    If TurkceYap(rs0.Fields("ögrcins").Value & "") = TurkceYap("Kız") Or
                       TurkceYap(rs0.Fields("ögrcins").Value & "") = TurkceYap("KIZ") Then
                        DersKızÖgrSayısı = DersKızÖgrSayısı + 1
                        TxtCinsiyet1.Text = Val(TxtCinsiyet1.Text) + 1

                    ElseIf TurkceYap(rs0.Fields("ögrcins").Value & "") = TurkceYap("Erkek") Or
                            TurkceYap(rs0.Fields("ögrcins").Value & "") = TurkceYap("ERKEK") Then
                        DersErkekÖgrSayısı = DersErkekÖgrSayısı + 1
                        TxtCinsiyet2.Text = Val(TxtCinsiyet2.Text) + 1
                    End If

                    ' DersDgtSayısı stays zero here, so column 8 always equals the enrolled count
                    ' until GösterDagıtım adds seat assignments.
                    DersKlnSayısı = DersÖgrSayısı - DersDgtSayısı
                    .Rows(i).Cells(3).Value = DersÖgrSayısı
                    .Rows(i).Cells(4).Value = DersKızÖgrSayısı
                    .Rows(i).Cells(5).Value = DersErkekÖgrSayısı
                    .Rows(i).Cells(6).Value = DgtKızÖgrSayısı
                    .Rows(i).Cells(7).Value = DgtErkekÖgrSayısı
                    .Rows(i).Cells(8).Value = DersKlnSayısı
10:                 rs0.MoveNext()
                Loop

20:
                rs0.Close()
                rs0 = Nothing
                System.Windows.Forms.Application.DoEvents()
            Next
        End With
        Dim denemeStr As String = ""
        With DersList
            For i = 0 To .Rows.Count - 1
                ' A course with no records keeps its earlier column 3 value, and it is listed here
                ' when that value reads as zero.
                If Val(.Rows(i).Cells(3).Value) = 0 Then denemeStr = denemeStr & vbCrLf & .Rows(i).Cells(2).Value
            Next
        End With
        If denemeStr <> "" Then
            Dim istr As String = "Aşağıdaki derslerde öğrenci yok."
            istr = istr & "Bu dersler sınav programında kayıtlı. "
            istr = istr & "Ancak öğrenciler için sınavlar kayıtlı değil. "
            istr = istr & "Sınav programı hazırlama bölümünden dersleri sınav tarihlerine tekrar kaydedin."
            istr = istr & vbCrLf & " YA DA "
            istr = istr & vbCrLf & "BU DERSLERİ SINAV PROGRAMINDAN ÇIKARTIN/SİLİN."
            istr = istr & vbCrLf & "Şimdi silmek için EVET butonuna basın. "
            ' Choosing Yes deletes every listed course from sınavprogramı, and DersSilmeBool then
            ' makes TarihSeçimi2 reload.
            If MsgBox(istr & vbCrLf & denemeStr, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "UYARI") = MsgBoxResult.Yes Then
                Myazisi = ""
                With DersList
                    For i = 0 To .Rows.Count - 1
                        If Val(.Rows(i).Cells(3).Value) = 0 Then
                            ' Only the course's programme rows of this exam code are removed; its
                            ' rows under other exam codes stay.
                            Myazisi = "delete from sınavprogramı where kod=? and " &
                            "seviyeders='" & Replace(.Rows(i).Cells(2).Value & "", "'", "''") & "'"
                            ' The exam code is passed as an ADO parameter, while the course name
                            ' is placed in the SQL text with single quotes doubled.
                            Dim komut As New ADODB.Command With {.ActiveConnection = ConnA, .CommandText = Myazisi}
                            komut.Parameters.Append(komut.CreateParameter("kod", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, SınavKodu))
                            rs0 = New ADODB.Recordset
                            rs0.Open(komut, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                            DersSilmeBool = True

                        End If

                    Next
                End With

            End If
        End If

    End Sub

End Class
