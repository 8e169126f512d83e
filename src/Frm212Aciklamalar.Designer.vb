<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm212Aciklamalar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtAciklama = New System.Windows.Forms.TextBox()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtAciklama
        '
        Me.TxtAciklama.BackColor = System.Drawing.Color.White
        Me.TxtAciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAciklama.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TxtAciklama.Location = New System.Drawing.Point(0, 0)
        Me.TxtAciklama.Multiline = True
        Me.TxtAciklama.Name = "TxtAciklama"
        Me.TxtAciklama.ReadOnly = True
        Me.TxtAciklama.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtAciklama.Size = New System.Drawing.Size(684, 521)
        Me.TxtAciklama.TabIndex = 1
        Me.TxtAciklama.TabStop = False
        Me.TxtAciklama.Text = "SORU ATAMA EKRANI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "DERSLER VE SINIFLAR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Solda salon dağıtımı yapılmış dersler listelenir; ekran açılınca ilk ders seçilir. Bir derse tıklayınca o dersin sınavına giren sınıflar ve her sınıfın ders öğretmeni alttaki listeye gelir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Öğrencilerini almak istediğiniz sınıfları işaretleyip EKLE düğmesine basınız. Seçili sınıfların öğrencileri salon ve yer numarası sırasıyla öğrenci listesine eklenir; eklenen sınıflar sınıf listesinden çıkar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "GRUPLAR (A - D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Grup sayısını 1 ile 4 arasında seçiniz. Gruplar listedeki sıraya göre dönüşümlü dağıtılır: A grubu 1. öğrenciden, B grubu 2., C grubu 3., D grubu 4. öğrenciden başlar ve grup sayısı kadar atlayarak ilerler. A, B, C ya da D düğmesiyle o grubun öğrencileri seçilir. Bir öğrencinin SEÇ kutusuna tıklayarak seçimini değiştirebilirsiniz." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "SORU DOSYASI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "AÇ düğmesiyle seçili grubun soru dosyasını (PDF) seçiniz; sayfa sayısı yanında görünür. GÖSTER ile dosyayı açabilirsiniz." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "BASKI SEÇENEKLERİ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Sayfa Numarası: her sayfanın üstüne ""Sayfa No"" yazılır." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Cevap Şeması: çift numaralı sayfaların altına 20 ya da 25 soruluk cevap şeması basılır." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Optik Form: çift numaralı sayfalara programın klasöründeki optik.jpg resmi basılır. Cevap şeması ile optik form birlikte seçilemez." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Üst Boşluk: sorular sayfanın üstünden verilen santimetre kadar aşağı kaydırılır." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "1, 3 ya da 5 sayfalık dosyaların sonuna bir sayfa eklenir; böylece her tek sayfanın bir çift sayfası olur." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "KAYDET" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Soru kitapçığı bu seçeneklerle yeniden düzenlenir ve programın klasöründeki sorular klasörüne ders adı, grup ve sıra numarasıyla (örnek: 9-Matematik-A0.pdf) kaydedilir; var olan dosyanın üzerine yazılmaz. Dosyanın yolu, grubu ve sayfa sayısı seçili öğrencilere atanır. Oluşturulan kitapçığı alttaki GÖSTER ile açabilirsiniz." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Bir dersin bütün soruları atanınca ATANDI kutusunu işaretleyiniz; ders yeşil görünür." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "SİLME" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "SİL: seçili öğrencilerin bu dersteki soruları silinir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "TÜMÜNÜ SİL: bütün derslerin soru atamaları ve sorular klasörü silinir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "AYRI SORU" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "AYRI SORU BASILACAKLARI GÖSTER ile yalnız bu derste ayrı soru alacak öğrenciler (öğrenci derslerinde ayrı soru işaretli olanlar) listelenir; onlara ayrı bir kitapçık atayabilirsiniz. TÜMÜNÜ GÖSTER ile bütün listeye dönülür." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "TEMİZLE öğrenci listesini boşaltır. KAPAT ekranı kapatır."
        '
        'BtnKapat
        '
        Me.BtnKapat.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnKapat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnKapat.Location = New System.Drawing.Point(0, 521)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(684, 40)
        Me.BtnKapat.TabIndex = 0
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'Frm212Aciklamalar
        '
        Me.AcceptButton = Me.BtnKapat
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnKapat
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.TxtAciklama)
        Me.Controls.Add(Me.BtnKapat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm212Aciklamalar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SORU ATAMA - AÇIKLAMALAR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAciklama As TextBox
    Friend WithEvents BtnKapat As Button
End Class
