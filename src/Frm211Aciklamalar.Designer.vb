<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211Aciklamalar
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
        Me.TxtAçıklama = New System.Windows.Forms.TextBox()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtAçıklama
        '
        Me.TxtAçıklama.BackColor = System.Drawing.Color.White
        Me.TxtAçıklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAçıklama.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TxtAçıklama.Location = New System.Drawing.Point(0, 0)
        Me.TxtAçıklama.Multiline = True
        Me.TxtAçıklama.Name = "TxtAçıklama"
        Me.TxtAçıklama.ReadOnly = True
        Me.TxtAçıklama.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtAçıklama.Size = New System.Drawing.Size(684, 521)
        Me.TxtAçıklama.TabIndex = 1
        Me.TxtAçıklama.TabStop = False
        Me.TxtAçıklama.Text = "SALON DAĞITIMI - AÇIKLAMALAR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Önce soldaki listeden sınavı seçin ve ""Salon ve Öğrenci Yükle"" düğmesine basın. Sonra dağıtılacak dersleri ve salonları işaretleyip ""Dağıtıma Başla"" düğmesine basın. Bütün öğrenciler yerleşince dağıtım kaydedilir ve sınav ""Tamam"" olur; yerleşmeyen öğrenci kalırsa o anki yerleşim ""Kaydet"" düğmesiyle kaydedilir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "CİNSİYET SEÇENEKLERİ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "- Karma: Seçilen derslerin öğrencileri kız erkek ayrımı yapılmadan seçilen salonlara yerleştirilir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "- Kızlar kız salonlarına, erkekler erkek salonlarına: Önce kız öğrenciler türü ""KIZ"" olan salonlara, sonra erkek öğrenciler türü ""ERKEK"" olan salonlara yerleştirilir. Türü bunlardan başka olan salonlar bu seçenekte kullanılmaz." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "- Aynı salonda kız erkek ayrı: Öğrenciler bütün seçilen salonlara yerleştirilir; çift numaralı yere, yanındaki (bir önceki numaralı) yerde oturan öğrenciyle aynı cinsiyetten bir öğrenci oturtulur. Böylece yan yana oturan iki öğrenci aynı cinsiyettendir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "YERLEŞTİRME" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Dersler öğrencisi çok olandan aza doğru sırayla dağıtılır; dersin öğrencileri rastgele seçilir. Bir dersin öğrencileri yan yana oturmasın diye her dördüncü yer kullanılır: önce 1, 5, 9 ... numaralı yerler, bunlar dolunca 3, 7, 11 ..., sonra 2, 6, 10 ..., en son 4, 8, 12 ... numaralı yerler." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "- Yatay: Bir dersin öğrencileri salon salon yerleştirilir; bir salonun sıradaki yerleri dolunca sonraki salona geçilir." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "- Dikey: Bir dersin öğrencileri bütün seçilen salonlara yayılır; önce her salonun 1 numaralı yerine, sonra her salonun 5 numaralı yerine ... oturtulur." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "KENDİ SINIFINDA SINAVA GİRECEK ÖĞRENCİLER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            """Öğrenci listesinde belirlenen öğrencileri kendi sınıfına yerleştir"" seçiliyse, öğrenci listesinde ""Aynı Salon"" olarak işaretlenen öğrenciler dağıtımdan önce, adı kendi sınıfının adı olan salona yerleştirilir. Sınıfı salon olarak kayıtlı değilse uyarı verilir ve öğrenci öteki öğrencilerle birlikte dağıtılır." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "OTOMATİK DAĞIT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Dağıtımı tamamlanmamış bütün sınavlar sırayla seçilir; her birinin salonları ve öğrencileri yüklenir, seçilen ölçütlere göre dağıtılır ve kaydedilir. Her sınavda salonlar ""Dersin okutulduğu salonlar"" seçeneğine göre yeniden seçilir. ""İptal"" düğmesi, o anda dağıtılan sınav bitip kaydedildikten sonra sıradaki sınava geçmeden durdurur." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "SABİT DAĞITIM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Öğrencilerin bir sınavdan ötekine aynı yerde oturmasını sağlar. Açılan pencerede dağıtımı kaydedilmiş başka bir sınav seçilir; bu sınavda henüz yeri olmayan her öğrenci, seçilen sınavda oturduğu salon ve yere oturtulur. O yer bu sınavda doluysa öğrenci yerleştirilmez." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "DAĞITILMAYANLAR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Gösterilen sınavda salonu ve yeri olmayan öğrencilerin listesini PDF olarak hazırlar ve açar."
        '
        'BtnKapat
        '
        Me.BtnKapat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnKapat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnKapat.Location = New System.Drawing.Point(0, 521)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(684, 40)
        Me.BtnKapat.TabIndex = 0
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'Frm211Aciklamalar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnKapat
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.TxtAçıklama)
        Me.Controls.Add(Me.BtnKapat)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm211Aciklamalar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Salon Dağıtımı - Açıklamalar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAçıklama As TextBox
    Friend WithEvents BtnKapat As Button
End Class
