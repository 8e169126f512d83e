' Places the students of each checked course into free exam-room seats, then writes the placements
' to the SınavDagıtım table. DagıtNormalDikey and DagıtNormalYatay take courses largest first.
' They run up to four passes, each starting at a different seat offset, and call a salon scan. The
' scan calls ÖgrenciBul2 for every empty seat to draw a random matching student. A placement is
' recorded in both grids: the seat cell in SalonList and the salon, seat and floor cells in
' ÖgrenciList. The routines share form-level fields (Tur, Baş, Adım, Dagıtılan, DersMaxÖgrSayısı,
' RowindexSln, SalonAdı, YerNo, Yerleşti, DgtBitti), which each caller must set before calling the
' next. KAYDET later saves every placed student row and marks the date row K.
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports ExcelDataReader

Partial Public Class Frm211SalonDagitim

#Region "Dağıtım Kodları"
    ''' <summary>
    ''' Vertical distribution, where SalonSeçDikey2 fills seats column by column down the salon
    ''' list. Tur is set to 1 only here and not per course, so the four passes are shared by the
    ''' whole run. Once Tur passes 4, the Select jumps to 200 and any remaining courses are left
    ''' undistributed.
    ''' </summary>
    Sub DagıtNormalDikey()
        Me.Cursor = Cursors.WaitCursor
        Deneme = 0
        If SalonList.Rows.Count > 0 Then
            SalonList.Rows(0).Selected = True
            RowindexSln = 0
        End If
        Dim DList = DersList
        DList.Sort(DList.Columns(3), System.ComponentModel.ListSortDirection.Descending)
        Tur = 1
        Adım = 4
        Dagıtılan = 0

        ' The scan restarts at m = 0 after each course is handled. A course is therefore passed
        ' over on a later scan only when its row's cells 6–8 report it full or with nothing left.
        ' The loop ends only through label 200 or an empty list.
        Do
            m = 0
            If Not DList.Rows.Count > 0 Then Exit Do
            Do
                If m > DList.Rows.Count - 1 Then GoTo 200
                DList.Rows(m).Selected = True
                DList.CurrentCell = DList.Rows(m).Cells(1)
                RowindexDrs = m
                If DList.Rows(m).Cells(1).Value = True Then
                    DgtBitti = False
                    DgtDersAdı = DList.Rows(m).Cells(2).Value
                    DersÖgrSayısı = Val(DList.Rows(m).Cells(3).Value)
                    DersKızÖgrSayısı = Val(DList.Rows(m).Cells(4).Value)
                    DersErkekÖgrSayısı = Val(DList.Rows(m).Cells(5).Value)
                    DersDgtKızSayısı = Val(DList.Rows(m).Cells(6).Value)
                    DersDgtErkekSayısı = Val(DList.Rows(m).Cells(7).Value)
                    DersKlnSayısı = Val(DList.Rows(m).Cells(8).Value)

                    DersDgtSayısı = DersDgtKızSayısı + DersDgtErkekSayısı
                    ' KlnÖgrSayısı is what ÖgrenciBul2 tests before redrawing after a gender
                    ' mismatch.
                    KlnÖgrSayısı = TopÖgrSayısı - DgtÖgrSayısı

                    '"Karma", "Kız", "Erkek"
                    If Cinsiyet = TurkceYap("Karma") Then
                        ' The run's gender picks the target. With Cinsiyet Kız, a course with 12
                        ' girls of which 5 are already placed starts with DersMaxÖgrSayısı 12 and
                        ' Dagıtılan 5, so seven more placements finish it. If Cinsiyet matches
                        ' none of the three, both keep the previous course's values.
                        DersMaxÖgrSayısı = DersÖgrSayısı
                        Dagıtılan = DersDgtSayısı
                    ElseIf Cinsiyet = TurkceYap("Kız") Then
                        DersMaxÖgrSayısı = DersKızÖgrSayısı
                        Dagıtılan = DersDgtKızSayısı
                    ElseIf Cinsiyet = TurkceYap("Erkek") Then
                        DersMaxÖgrSayısı = DersErkekÖgrSayısı
                        Dagıtılan = DersDgtErkekSayısı
                    Else
                    End If

                    ' A course with nothing remaining or already at its target is passed over
                    ' without changing Tur.
                    If DersKlnSayısı <= 0 Or Dagıtılan >= DersMaxÖgrSayısı Then
                        m += 1
                        Continue Do
                    End If
                    Do
                        ' Baş is the first seat offset of a pass. With Adım 4 the seat columns
                        ' visited are Baş+6, Baş+10 and so on. Pass 1 takes columns 7, 11, 15;
                        ' pass 2 takes 9, 13; pass 3 takes 8, 12; pass 4 takes 10, 14.
                        Select Case Tur
                            Case 1
                                Baş = 1
                            Case 2
                                Baş = 3
                            Case 3
                                Baş = 2
                            Case 4
                                Baş = 4
                            Case Else
                                GoTo 200
                        End Select
                        Application.DoEvents()
                        DrsSıra = m
                        ' SalonSeçDikey2 reads Baş, Adım, DgtDersAdı and the targets from the
                        ' shared fields and sets DgtBitti. Only when the course is still
                        ' unfinished does this loop advance Tur and retry with the next offset.
                        SalonSeçDikey2()
                        If DgtBitti Then
                            Exit Do
                        Else
                            Tur += 1
                        End If
                    Loop
                    Exit Do
                End If
                m += 1
            Loop
        Loop
200:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks each seat column of the pass and, within it, the salon rows from RowindexSln down,
    ''' asking ÖgrenciBul2 for one student per empty seat. Under On Error Resume Next a failing
    ''' statement is skipped and execution continues with the next one.
    ''' </summary>
    Sub SalonSeçDikey2()
        On Error Resume Next
        Deneme = 0
        If Dagıtılan >= DersMaxÖgrSayısı Then
            DgtBitti = True
            Exit Sub
        End If
        With SalonList
            For j = Baş To .ColumnCount - 1 Step Adım
                ' Ends the pass when the seat column would lie past the grid's last column.
                If j + 6 > .ColumnCount - 1 Then
                    GoTo 200
                End If
                ' RowindexSln survives between calls, so a new course resumes at the salon where
                ' the last one stopped. Once a column has been scanned to the last row, the value
                ' is reset and the next column starts from the first salon.
                If RowindexSln >= .Rows.Count - 1 Then RowindexSln = 0
                For S = RowindexSln To .Rows.Count - 1
                    RowindexSln = S
                    ' An empty seat cell is free, and a filled one holds the course name written
                    ' below. Salons whose cell 1 is unchecked are skipped.
                    If .Rows(S).Cells(j + 6).Value = "" Then
                        If .Rows(S).Cells(1).Value = False Then Continue For
                        .Rows(S).Selected = True
                        .CurrentCell = .Rows(S).Cells(1)
                        Application.DoEvents()
                        SalonAdı = .Rows(S).Cells(2).Value
                        BinaKat = .Rows(S).Cells(3).Value
                        SalonTürü = .Rows(S).Cells(4).Value

                        ' With OptCinsiyet1 only salons whose type matches the run's gender are
                        ' used.
                        If OptCinsiyet1.Checked = True Then
                            If TurkceYap(SalonTürü) <> TurkceYap(Cinsiyet) Then Continue For
                        End If

                        ' The seat number comes from the column header text, not the column index.
                        ' Cell 5 is the salon's capacity and cell 6 its placed count.
                        YerNo = Val(.Columns(j + 6).HeaderText)
                        Colindex = j + 6
                        MAX = Val(.Rows(S).Cells(5).Value)
                        DGT = Val(.Rows(S).Cells(6).Value)
                        If DGT >= MAX Then Continue For
                        ÖgrenciBul2()
                        ' The salon's count cell and the run's Dagıtılan advance together. The
                        ' course name marks the seat as taken, so later passes skip it.
                        If Yerleşti = True Then
                            DGT += 1
                            Dagıtılan += 1
                            .Rows(S).Cells(6).Value = DGT
                            .Rows(S).Cells(j + 6).Value = DgtDersAdı
                            If Dagıtılan >= DersMaxÖgrSayısı Then
                                GoTo 200
                            End If
                            CircleBar0.Value = Val(LBLDagıtılanÖgrenciSayısı.Text)
                        End If
                    End If
120:            Next
            Next
        End With
200:
        ' DgtBitti is set when the target is met, or when the pass count is used up. Otherwise it
        ' stays False and the caller moves to the next offset.
        If Dagıtılan < DersMaxÖgrSayısı Then
            If Tur > 4 Then
                DgtBitti = True
            End If
        Else
            DgtBitti = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the gender of the student already seated at seat YerNo − 1 in the current salon,
    ''' the odd-numbered partner of an even seat. If several rows match, the last one wins; if none
    ''' match, YanÖgrCins keeps the value the caller set.
    ''' </summary>
    Sub YanÖgrCinsAl()
        Dim OList = ÖgrenciList
        For i = 0 To OList.Rows.Count - 1
            If OList.Rows(i).Cells(6).Value = SalonAdı And
               OList.Rows(i).Cells(7).Value = CStr(YerNo - 1) Then
                YanÖgrCins = TurkceYap(OList.Rows(i).Cells(8).Value)
            End If
        Next
        OList = Nothing
    End Sub

    ''' <summary>
    ''' Draws random students until one fits the current seat. The candidate must be checked, take
    ''' DgtDersAdı and have no salon yet, and in non-mixed runs its gender must equal Cinsiyet. On
    ''' success it writes salon, seat number and floor into the student row, sets Yerleşti and runs
    ''' Toplamlar1.
    ''' </summary>
    Sub ÖgrenciBul2()
        On Error Resume Next
        Yerleşti = False
        If Dagıtımİptal Then Exit Sub
        YanÖgrCins = ""
        Dim Y = 0
        Dim XX = 1
        Dim YY = ÖgrenciList.Rows.Count + 1
        If YerNo Mod 2 = 0 Then YanÖgrCinsAl()
        Do
400:        If Dagıtılan >= DersMaxÖgrSayısı Then Exit Sub
            ' GetRandom receives 1 and Rows.Count + 1, and one is subtracted to form a row index.
            ' Y counts the draws: after Rows.Count × 10 of them (300 for 30 students) the loop
            ' exits with Yerleşti still False.
            N = GetRandom(XX, YY) - 1
            Y = Y + 1
            If Y > ÖgrenciList.Rows.Count * 10 Then
                Exit Do
            End If

            If ÖgrenciList.Rows(N).Cells(1).Value = True Then
                If ÖgrenciList.Rows(N).Cells(5).Value = DgtDersAdı And
              ÖgrenciList.Rows(N).Cells(6).Value = "" Then
                    'Cinsiyet = Karışık ise kişiyi yerleştir.
                    If Cinsiyet = TurkceYap("Karma") Then
                        GoTo 450
                    Else
                        ' A gender mismatch jumps to the Loop While test, so redrawing goes on
                        ' only while KlnÖgrSayısı is above zero. The other rejections jump to 400
                        ' and bypass that test.
                        If TurkceYap(ÖgrenciList.Rows(N).Cells(8).Value) <> Cinsiyet Then
                            GoTo 120
                        Else
                            GoTo 450
                        End If
                    End If
450:                'Yan sırada kız veya erkek varsa girenin cinsiyeti dışları seç.
                    ' For an even seat under OptCinsiyet2, the candidate's gender must equal the
                    ' partner's. These draws also raise Y against the smaller cap of Rows.Count −
                    ' 1, so this mode can give up sooner.
                    If YerNo Mod 2 = 0 And OptCinsiyet2.Checked = True Then
                        Y = Y + 1
                        If Y > ÖgrenciList.Rows.Count - 1 Then
                            Exit Do
                        End If
                        If YanÖgrCins <> TurkceYap(ÖgrenciList.Rows(N).Cells(8).Value) Then
                            GoTo 400
                        End If
                    End If

                    ' Both Kız and KIZ count as girls. A gender that matches neither girl nor boy,
                    ' and is not empty, is not counted, but the student is still placed.
                    If TurkceYap(ÖgrenciList.Rows(N).Cells(8).Value) = TurkceYap("Kız") Or
                   TurkceYap(ÖgrenciList.Rows(N).Cells(8).Value) = TurkceYap("KIZ") Then
                        DersDgtKızSayısı += 1
                    ElseIf TurkceYap(ÖgrenciList.Rows(N).Cells(8).Value) = TurkceYap("Erkek") Then
                        DersDgtErkekSayısı += 1
                    ElseIf ÖgrenciList.Rows(N).Cells(8).Value = "" Then
                        ' A student with no gender stops the run. The student's identifying
                        ' details are shown; the button's handler then closes the form unsaved.
                        Dim X0 = ÖgrenciList.Rows(N).Cells(2).Value & " - " & ÖgrenciList.Rows(N).Cells(3).Value & " - " & ÖgrenciList.Rows(N).Cells(4).Value
                        MsgBox(X0 & vbNewLine & "Öğrenci cinsiyeti belli değil. Dağıtım iptal edilecek.", MsgBoxStyle.Critical, "UYARI")
                        Dagıtımİptal = True
                        Exit Sub
                    End If

                    ÖgrenciList.Rows(N).Cells(6).Value = SalonAdı
                    ÖgrenciList.Rows(N).Cells(7).Value = Convert.ToString(YerNo)
                    ÖgrenciList.Rows(N).Cells(10).Value = BinaKat
                    Yerleşti = True
                    Toplamlar1()
                    Application.DoEvents()
                    ' Leaving through yürü right after one placement means each call fills at most
                    ' one seat.
                    GoTo yürü
                Else
                    GoTo 400
                End If
            Else
                ' An unselected student is not placed; another one is drawn.
                GoTo 400
            End If
120:    Loop While KlnÖgrSayısı > 0
200:
yürü:
    End Sub

    ''' <summary>
    ''' Horizontal distribution, where SalonSeçYatay fills one salon's seats across before moving to
    ''' the next salon. Tur is advanced inside SalonSeçYatay, not here.
    ''' </summary>
    Sub DagıtNormalYatay()
        Me.Cursor = Cursors.WaitCursor
        Deneme = 0
        If SalonList.Rows.Count > 0 Then
            SalonList.Rows(0).Selected = True
            RowindexSln = 0
        End If
        Dim DList = DersList
        DList.Sort(DList.Columns(3), System.ComponentModel.ListSortDirection.Descending)
        Tur = 1
        Adım = 4
        Dagıtılan = 0

        Do
            m = 0
            If Not DList.Rows.Count > 0 Then Exit Do
            Do
                If m > DList.Rows.Count - 1 Then GoTo 200
                DList.Rows(m).Selected = True
                RowindexDrs = m
                If DList.Rows(m).Cells(1).Value = True Then
                    DgtBitti = False
                    DgtDersAdı = DList.Rows(m).Cells(2).Value
                    DersÖgrSayısı = Val(DList.Rows(m).Cells(3).Value)
                    DersKızÖgrSayısı = Val(DList.Rows(m).Cells(4).Value)
                    DersErkekÖgrSayısı = Val(DList.Rows(m).Cells(5).Value)
                    DersDgtKızSayısı = Val(DList.Rows(m).Cells(6).Value)
                    DersDgtErkekSayısı = Val(DList.Rows(m).Cells(7).Value)
                    DersKlnSayısı = Val(DList.Rows(m).Cells(8).Value)

                    DersDgtSayısı = DersDgtKızSayısı + DersDgtErkekSayısı
                    KlnÖgrSayısı = TopÖgrSayısı - DgtÖgrSayısı

                    '"Karma", "Kız", "Erkek"
                    If Cinsiyet = TurkceYap("Karma") Then
                        DersMaxÖgrSayısı = DersÖgrSayısı
                        Dagıtılan = DersDgtSayısı
                    ElseIf Cinsiyet = TurkceYap("Kız") Then
                        DersMaxÖgrSayısı = DersKızÖgrSayısı
                        Dagıtılan = DersDgtKızSayısı
                    ElseIf Cinsiyet = TurkceYap("Erkek") Then
                        DersMaxÖgrSayısı = DersErkekÖgrSayısı
                        Dagıtılan = DersDgtErkekSayısı
                    Else
                    End If

                    If DersKlnSayısı <= 0 Or Dagıtılan >= DersMaxÖgrSayısı Then
                        m += 1
                        Continue Do
                    End If
                    ' Repeats while DgtBitti is False, and each unfinished call raises Tur. Once
                    ' Tur reaches 5, the Select for the next course ends the whole run.
                    Do
                        Select Case Tur
                            Case 1
                                Baş = 1
                            Case 2
                                Baş = 3
                            Case 3
                                Baş = 2
                            Case 4
                                Baş = 4
                            Case Else
                                GoTo 200
                        End Select
                        Application.DoEvents()
                        DrsSıra = m
                        SalonSeçYatay()
                        If DgtBitti Then
                            Exit Do
                        End If
                    Loop
                    Exit Do
                End If
                m += 1
            Loop
        Loop
200:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each checked, not-full salon from RowindexSln onward, steps through its seat columns
    ''' from Baş by Adım and places one student per empty seat. RowindexSln is read here but not
    ''' advanced, so every pass begins at the same salon.
    ''' </summary>
    Sub SalonSeçYatay()
        On Error Resume Next
        If Dagıtılan >= DersMaxÖgrSayısı Then
            GoTo 200
        End If
        With SalonList
            ' The start row wraps to the first salon only when it equals the last row index.
            If RowindexSln = .Rows.Count - 1 Then
                .Rows(0).Selected = True
                RowindexSln = 0
            End If
            For S = RowindexSln To .Rows.Count - 1
                If .Rows(S).Cells(1).Value = False Then Continue For
                Application.DoEvents()
                SalonAdı = .Rows(S).Cells(2).Value
                BinaKat = .Rows(S).Cells(3).Value
                SalonTürü = .Rows(S).Cells(4).Value

                If OptCinsiyet1.Checked = True Then
                    If TurkceYap(SalonTürü) <> TurkceYap(Cinsiyet) Then Continue For
                End If

                MAX = Val(.Rows(S).Cells(5).Value)
                DGT = Val(.Rows(S).Cells(6).Value)
                If DGT >= MAX Then Continue For
                For j = Baş To .ColumnCount - 1 Step Adım
                    If j + 6 > .ColumnCount - 1 Then
                        Exit For
                    End If

                    ' DGT < MAX is rechecked for every seat because DGT grows as this salon fills
                    ' inside the loop.
                    If .Rows(S).Cells(j + 6).Value = "" And DGT < MAX Then
                        YerNo = Val(.Columns(j + 6).HeaderText)
                        ÖgrenciBul2()
                        If Yerleşti = True Then
                            DGT += 1
                            Dagıtılan += 1
                            .Rows(S).Cells(6).Value = DGT
                            .Rows(S).Cells(j + 6).Value = DgtDersAdı
                            If Dagıtılan >= DersMaxÖgrSayısı Then
                                GoTo 200
                            Else
                                CircleBar0.Value = Val(LBLDagıtılanÖgrenciSayısı.Text)
                            End If
                        End If
                    End If
                Next
120:        Next
        End With
200:
        ' An unfinished course moves to the next offset. After pass 1 (Baş 1), Tur becomes 2 and
        ' the caller's Select gives Baş 3. After pass 4, Tur is 5 and DgtBitti stops the retries.
        If Dagıtılan < DersMaxÖgrSayısı Then
            Tur += 1
            If Tur > 4 Then
                DgtBitti = True
                Exit Sub
            End If
        Else
            DgtBitti = True
            Exit Sub
        End If
    End Sub
#End Region

#Region "Kaydet"

    Private Sub BtnKaydet_Click(sender As Object, e As EventArgs) Handles BtnKaydet.Click
        ' The confirmation dialog follows KAYDET whichever path it returned by.
        KAYDET()
        Dim nBaşlık As String = "BİLGİ"
        Dim nMessage As String = ".. İŞLEM TAMAMLANDI .."
        Dim AutoMsg = New AutoMessage(nBaşlık, nMessage, 0, 1)
        AutoMsg.ShowDialog()
    End Sub

    Sub KAYDET()
        On Error GoTo Hata

        ' Nothing is saved unless the exam loaded into the grids is the selected one.
        If SınavKodu <> GösSınavKodu Then
            MsgBox("Gösterilen sınav farklı..." & vbNewLine & "   'Salon ve Öğrenci Yükle' butonuna tıklatınız.", MsgBoxStyle.Critical, "UYARI")
            Exit Sub
        End If

        KayıtDurumu = TarihList.Rows(RowindexTrh).Cells(7).Value
        ' K is the mark DagıtımKaydet leaves on the date row, so an exam saved before has
        ' DagıtımSil run before the new records are added.
        If KayıtDurumu = "K" Then DagıtımSil()

        Me.Cursor = Cursors.WaitCursor
        DagıtımKontrol()
        DagıtımKaydet()
        BtnEnbTrue()
        Me.Cursor = Cursors.Default
        Exit Sub
Hata:
        ' Any error raised above jumps here and is reported through Realhata with its number and
        ' description.
        Realhata(Err.Number, Err.Description)
    End Sub

    Sub DagıtımKaydet()
        ' Returns without writing when SinavDosyaYolu is empty.
        If SinavDosyaYolu = "" Then Exit Sub
        Application.DoEvents()
        With ÖgrenciList
            rs = New ADODB.Recordset 'ADODB.recordseti tanıt
            ' The recordset is opened dynamic with optimistic locking so that AddNew and Update
            ' can append rows.
            rs.Open("select * from SınavDagıtım", ConnA, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            For i = 0 To .Rows.Count - 1
                ' A row is skipped only when it has both no salon and a seat number that Val reads
                ' as 0. A student with either one set is saved.
                If .Rows(i).Cells(6).Value = "" And
                   Val(.Rows(i).Cells(7).Value) = 0 Then
                    Continue For
                End If

                ÖgrenciSınıf = .Rows(i).Cells(2).Value
                ÖgrenciNo = .Rows(i).Cells(3).Value
                ÖgrenciAdSoyad = .Rows(i).Cells(4).Value
                ÖgrenciDersi = .Rows(i).Cells(5).Value
                ÖgrenciSalonu = .Rows(i).Cells(6).Value
                ÖgrenciYerNo = .Rows(i).Cells(7).Value
                ÖgrenciCinsiyet = .Rows(i).Cells(8).Value
                ÖgrenciYabancıDil = .Rows(i).Cells(9).Value
                ÖgrenciBinaKat = .Rows(i).Cells(10).Value

                rs.AddNew() 'yeni kayıt ekle

                rs.Fields("sınavkodu").Value = SınavKodu
                rs.Fields("sınavtarihi").Value = SınavTarihi
                rs.Fields("sınavgünü").Value = SınavGünü
                rs.Fields("sınavsaati").Value = SınavSaati
                rs.Fields("ögrsınıf").Value = ÖgrenciSınıf
                rs.Fields("ögrno").Value = ÖgrenciNo
                rs.Fields("ögradısoyadı").Value = ÖgrenciAdSoyad
                rs.Fields("dersadı").Value = ÖgrenciDersi
                rs.Fields("salonadı").Value = ÖgrenciSalonu
                rs.Fields("yerno").Value = ÖgrenciYerNo
                rs.Fields("ögrcinsiyet").Value = ÖgrenciCinsiyet
                rs.Fields("ögryabancıdil").Value = ÖgrenciYabancıDil
                rs.Fields("binakat").Value = ÖgrenciBinaKat

                'Alanların ilk değerlerini diğer sınavları oluşturacak kayıtlar için burada ayarla
                rs.Fields("sıra").Value = "1"
                ' These columns do not come from the grid; every new record receives the same
                ' literal values.
                rs.Fields("soruyolu1").Value = "x"
                rs.Fields("soruyolu2").Value = "x"
                rs.Fields("soruyolu3").Value = "x"
                rs.Fields("soruyolu4").Value = "x"
                rs.Fields("sorugrup").Value = "A"
                rs.Fields("görevliögretmen").Value = "xx"
                rs.Fields("dgtmkodu").Value = "00"
                rs.Fields("atamakayıt").Value = "00"
                rs.Fields("girmedi").Value = "0"

                rs.Update() 'yeni kaydı kaydet
            Next
            rs.Close() 'kapat
            rs = Nothing 'sil
        End With
        ' The K mark is written once the loop ends, even if no student row qualified, so the next
        ' KAYDET calls DagıtımSil first.
        TarihList.Rows(RowindexTrh).Cells(7).Value = "K"
    End Sub

#End Region

    ''' <summary>
    ''' Builds a readable list of the chosen options, each on its own line. Every item starts with a
    ''' newline, so the text begins with one whenever any option is checked and stays empty when
    ''' none is.
    ''' </summary>
    Sub DagitimKriteriAl()
        DagitimKriterleri = ""
        If CBoxTümü.Checked = True Then DagitimKriterleri &= vbNewLine & "- Tüm salonlara dağıt."
        If CBox1.Checked = True Then DagitimKriterleri &= vbNewLine & "- Dersin okutulduğu salonlara dağıt."
        If OptYatayDikey0.Checked = True Then DagitimKriterleri &= vbNewLine & "- Salonlarda Yatay dağıt."
        If OptYatayDikey1.Checked = True Then DagitimKriterleri &= vbNewLine & "- Salonlarda Dikey dağıt."
        If CBoxAynıSalon.Checked = True Then DagitimKriterleri &= vbNewLine & "- Öğrenci listesinde belirlenen öğrencileri kendi sınıfına yerleştir.."
        If OptCinsiyet0.Checked = True Then DagitimKriterleri &= vbNewLine & "- Tüm Öğrenciler tüm salonlara karışık.. "
        If OptCinsiyet1.Checked = True Then DagitimKriterleri &= vbNewLine & "- Kızlar, kız salonlarına; erkekler, erkek salonlarına .."
        If OptCinsiyet2.Checked = True Then DagitimKriterleri &= vbNewLine & "- Aynı salonda kız erkek ayrı .."
    End Sub
End Class
