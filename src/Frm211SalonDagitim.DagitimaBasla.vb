' Runs the student-to-room seating distribution for the exam row selected in TarihList and colours
' the room rows by how full they are. The click handler validates the selection and capacity, then
' runs an optional same-room step and one or two placement passes chosen by the gender option. It
' then saves when the date row reads "Tamam". If students remain unplaced, the whole distribution
' is repeated once before the unplaced count is reported. SalonSatırRenklendir is called after
' each pass to recolour SalonList.
Imports System.Security.Cryptography

Partial Public Class Frm211SalonDagitim

    Private Sub SalonList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SalonList.CellContentClick

    End Sub

    Private Sub BtnDagıtımaBasla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDagıtımaBasla.Click
        ' A mismatch between the exam in the class fields and the displayed exam stops the run
        ' before anything is read from the grid.
        If SınavKodu <> GösSınavKodu Then
            MsgBox("Gösterilen sınav farklı..." & vbCrLf &
               "   'Salon ve Öğrenci Yükle' butonuna tıklatınız.", MsgBoxStyle.Critical, "UYARI")
        Else
            Dim DagitilamayanlarSonuc01 As String = ""
            Dim ÖğrSinıfDagıTmyLimınİlk As Integer = 0
            Dim ÖğrSinıfDagıTmyLimın As Integer
            ' Runs at most twice. The second run happens only when the first one leaves students
            ' unplaced (see the exit test at the bottom).
            While (True)

                ÖğrSinıfDagıTmyLimın = 0

                ' Exam fields are reloaded from the selected date row on every pass, so the checks
                ' below see the status left by the previous pass.
                With TarihList
                    If .Rows.Count <= 0 Then Exit Sub
                    SınavKodu = .Rows(RowindexTrh).Cells(2).Value
                    SınavTarihi = .Rows(RowindexTrh).Cells(3).Value
                    SınavGünü = .Rows(RowindexTrh).Cells(4).Value
                    SınavSaati = .Rows(RowindexTrh).Cells(5).Value
                    DagıtımDurumu = .Rows(RowindexTrh).Cells(6).Value
                    KayıtDurumu = .Rows(RowindexTrh).Cells(7).Value
                End With

                If ÖgrenciList.Rows.Count <= 0 Or TopÖgrSayısı <= 0 Then
                    MsgBox("Dağıtılacak öğrenci yok.", MsgBoxStyle.Critical, "UYARI")
                    Exit Sub
                End If

                ' On the second pass a status of "Tamam" jumps to Bitir and skips the
                ' unplaced-students message.
                If DagıtımDurumu = "Tamam" Then
                    MsgBox("Bu dağıtım daha önce tamamlanmış. Tekrar dağıtım yapmak için önce silmelisiniz.", MsgBoxStyle.Critical, "Uyarı")
                    GoTo Bitir
                End If

                If GösSınavKodu <> SınavKodu Then
                    MsgBox("Seçilen sınav kodu ile gösterilen sınav kodu farklı. Önce 'Salon ve Öğrenci Yükle' butonuna tıklatarak sınava girecek öğrenciler ile salonların yüklenmesini sağlayınız.", MsgBoxStyle.Critical, "Uyarı")
                    GoTo Bitir
                End If

                If Val(LBLSeçilenDersSayısı.Text) <= 0 Then
                    MsgBox("Dağıtım yapılacak dersi / dersleri seçmediniz. Önce ders seçiniz.", MsgBoxStyle.Critical, "Uyarı")
                    GoTo Bitir
                End If

                If Val(LBLSeçilenSalonSayısı.Text) <= 0 Then
                    MsgBox("Salon seçmediniz. Lütfen Salon seçiniz.", MsgBoxStyle.Critical, "UYARI")
                    GoTo Bitir
                End If

                ' Val turns non-numeric text into 0.
                DagıtılacakÖS = Val(TxtCinsiyet0.Text)

                Dim CinsiyetGezinme As Integer
                ' Options 0 and 2 both give a single mixed pass. Option 1 starts with the girls'
                ' pass, and the loop below adds the boys' pass.
                If OptCinsiyet0.Checked = True Then
                    CinsiyetGezinme = 0
                    Cinsiyet = TurkceYap("Karma")
                ElseIf OptCinsiyet1.Checked = True Then
                    CinsiyetGezinme = 1
                    Cinsiyet = TurkceYap("Kız")
                ElseIf OptCinsiyet2.Checked = True Then
                    CinsiyetGezinme = 0
                    Cinsiyet = TurkceYap("Karma")
                End If

                If Val(LBLDagıtılmayanÖgrenciSayısı.Text) > SeçKapasite Then
                    Dim yanıt As MsgBoxResult
                    ' Choosing Yes jumps past the progress reset and the same-room step straight
                    ' to placement.
                    yanıt = MsgBox("Sınava girecek öğrenci sayısı, seçilen salonların toplam kapasitesinden büyük. Bazı Öğrenciler dağıtılamaz. " & vbCrLf & "DEVAM EDİLSİN Mİ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Uyarı")
                    If yanıt = MsgBoxResult.Yes Then
                        GoTo CinsiyetDagitimi
                    Else
                        GoTo Bitir
                    End If
                End If

                ' The progress maximum is the unplaced count at the start, so the bar resets on
                ' the retry pass.
                CircleBar0.Maximum = Val(LBLDagıtılmayanÖgrenciSayısı.Text)
                CircleBar0.Value = 0

                ' Dağıtımların hazırlıkları biter...
                ' ................................................................ Öğrenci Dağıt  Başlar..

                If CBoxAynıSalon.Checked = True Then
                    SayımlarDers()
                    DagıtAynıSalon()
                End If
                ' Lets the form repaint before the placement loop starts.
                Application.DoEvents()

CinsiyetDagitimi:
                ' With option 1 this runs twice: first Kız with CinsiyetGezinme = 1, then Erkek
                ' with CinsiyetGezinme = 2, after which the test above exits. With any other
                ' option it exits after one placement.
                While True 'cinsiyet için Do While timeler

                    ' Counts are refreshed before each placement so the second gender pass works
                    ' from what the first one left.
                    SayımlarDers()

                    BtnDagitilmayanlar.Enabled = False
                    LBLbar.Text = "Öğrenci Salon Dağıtımı yapılıyor."
                    Application.DoEvents()

                    If OptYatayDikey0.Checked = True Then
                        DagıtNormalYatay()
                    ElseIf OptYatayDikey1.Checked = True Then
                        DagıtNormalDikey()
                    End If

                    ' The pass counter is checked before the option, so the loop exits after the
                    ' second gender pass.
                    If CinsiyetGezinme > 1 Then
                        Exit While
                    End If

                    If OptCinsiyet1.Checked = True Then
                        CinsiyetGezinme = 2
                        Cinsiyet = TurkceYap("Erkek")
                    Else
                        Exit While
                    End If

                End While 'cinsiyet için Do While biter
                ' The cancel flag is checked only after every placement pass has finished. The
                ' form then closes without the check or save.
                If Dagıtımİptal Then Me.Close() : Exit Sub

                ' .................................................................... Öğrenci Dağıt  Biter..
                DagıtımKontrol()
                BtnDgtDersSil.Enabled = False
                LBLbar.Text = ""

                ' The status is read straight from the grid cell after DagıtımKontrol, not from
                ' DagıtımDurumu captured at the top of the pass.
                If TarihList.Rows(RowindexTrh).Cells(6).Value = "Tamam" Then
                    KAYDET()
                    Dim DrMsg As New AutoMessage("BİLGİ", ".. İŞLEM TAMAMLANDI ..", 0, 1)
                    DrMsg.ShowDialog()
                End If

                ' Refreshes the exam fields so they match the grid after the check and save.
                With TarihList
                    SınavKodu = .Rows(RowindexTrh).Cells(2).Value
                    SınavTarihi = .Rows(RowindexTrh).Cells(3).Value
                    SınavGünü = .Rows(RowindexTrh).Cells(4).Value
                    SınavSaati = .Rows(RowindexTrh).Cells(5).Value
                    DagıtımDurumu = .Rows(RowindexTrh).Cells(6).Value
                    KayıtDurumu = .Rows(RowindexTrh).Cells(7).Value
                End With
                BtnEnbTrue()
                SalonSatırRenklendir()

                With DersList
                    For d As Integer = 0 To .Rows.Count - 1
                        ' Sums column 8 of every ticked course row with a positive value. The
                        ' total is the count of students still unplaced.
                        If .Rows(d).Cells(1).Value = True And Val(.Rows(d).Cells(8).Value) > 0 Then
                            ÖğrSinıfDagıTmyLimın = ÖğrSinıfDagıTmyLimın + Val(.Rows(d).Cells(8).Value)
                        End If
                    Next
                End With

                ' Example: the first pass leaves 5 unplaced, so the flag becomes 1 and the loop
                ' repeats. The second pass leaves 3, so the loop exits and 3 is reported. If the
                ' first pass leaves 0, the loop exits with the flag at 0 and nothing is reported.
                If ÖğrSinıfDagıTmyLimınİlk = 0 And ÖğrSinıfDagıTmyLimın > 0 Then ÖğrSinıfDagıTmyLimınİlk = 1 Else Exit While

            End While

            ' Reports only after a retry that still left students unplaced. The "unplaced
            ' students" button is enabled so they can be viewed.
            If ÖğrSinıfDagıTmyLimınİlk = 1 And ÖğrSinıfDagıTmyLimın > 0 Then '11.09.2023
                DagitilamayanlarSonuc01 = ÖğrSinıfDagıTmyLimın & " öğrenci dağıtılamadı."

                MesajMetni = "DAĞITILAMAYAN ÖĞRENCİLER VAR !!! "
                MesajMetni += vbCrLf & DagitilamayanlarSonuc01
                MesajMetni += vbCrLf & vbCrLf & "Aşağıdaki seçenekleri uygulayın."
                MesajMetni += vbCrLf & vbCrLf & "1. Salon kapasitelerini arttırın"
                MesajMetni += vbCrLf & "2. Cinsiyete göre dağıtım yapıyorsanız diğer seçenekleri uygulayın."

                MsgBox(MesajMetni, MsgBoxStyle.Critical, "DAĞITIM TAMAMLANAMADI.")
                BtnDagitilmayanlar.Enabled = True
            End If
' Every validation failure jumps here, so the cursor is reset on those paths.
Bitir:
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Public Sub SalonSatırRenklendir()
        ' A bad cell value skips only that statement, and the loop carries on with the next row.
        On Error Resume Next
        With SalonList
            For KalanSıra As Integer = 0 To .Rows.Count - 1
                ' Column 5 holds the room maximum and column 6 the number placed.
                MAX = Val(.Rows(KalanSıra).Cells(5).Value)
                DGT = Val(.Rows(KalanSıra).Cells(6).Value)

                ' Cases are tried in order, so a room with MAX 0 and DGT 0 is coloured black. A
                ' DGT above MAX matches no case and keeps its previous colour. Example: MAX 30
                ' with DGT 12 gives red, and DGT 30 gives blue.
                Select Case DGT
                    Case Is = 0 'Salon dağıtılmamış
                        .Rows(KalanSıra).DefaultCellStyle.ForeColor = Color.Black
                    Case Is = MAX 'hepsi dağıtılmış
                        .Rows(KalanSıra).DefaultCellStyle.ForeColor = Color.Blue
                    Case Is < MAX
                        .Rows(KalanSıra).DefaultCellStyle.ForeColor = Color.Red
                End Select
            Next
        End With
    End Sub  'Dgt sayı ne kadarsa farklı renkli yaz

End Class
