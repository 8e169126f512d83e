Partial Class Frm214NakilGelen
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TLögrenciler = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboSınıf = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LBLderssayisi = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RTB01 = New System.Windows.Forms.RichTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.BtnYazdir = New System.Windows.Forms.Button()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TLatananDersler = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LBLuyari = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.BtnDersSil = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtSalonAdı = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBLbina = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBLsalonTürü = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtYerNo = New System.Windows.Forms.ComboBox()
        Me.BtnSalonKaydet = New System.Windows.Forms.Button()
        Me.BtnSalonSil = New System.Windows.Forms.Button()
        Me.BtnOtoSalonBelirle = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtSoruYolu = New System.Windows.Forms.TextBox()
        Me.BtnSoruAc = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LBLsayfaSayisi = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboGrup = New System.Windows.Forms.ComboBox()
        Me.BtnSoruKaydet = New System.Windows.Forms.Button()
        Me.BtnSoruSil = New System.Windows.Forms.Button()
        Me.BtnSoruYazdir = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtDersAdı = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtSınavKodu = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtSınavTarihi = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtSınavGünü = New System.Windows.Forms.TextBox()
        Me.TxtSınavSaati = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TLdersler = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDersAta = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ögrimage = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSınıf = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtOkulno = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAdSoyad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtCinsiyet = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LBLresimYolu = New System.Windows.Forms.Label()
        Me.PdfAc = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TLögrenciler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TLatananDersler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.TLdersler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ögrimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 720)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SINIF VE ÖĞRENCİLER"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TLögrenciler)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(364, 621)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ÖĞRENCİLER"
        '
        'TLögrenciler
        '
        Me.TLögrenciler.AllowUserToAddRows = False
        Me.TLögrenciler.AllowUserToDeleteRows = False
        Me.TLögrenciler.AllowUserToResizeRows = False
        Me.TLögrenciler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TLögrenciler.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TLögrenciler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TLögrenciler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column17, Me.Column18, Me.Column19})
        Me.TLögrenciler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLögrenciler.Location = New System.Drawing.Point(3, 16)
        Me.TLögrenciler.MultiSelect = False
        Me.TLögrenciler.Name = "TLögrenciler"
        Me.TLögrenciler.ReadOnly = True
        Me.TLögrenciler.RowHeadersVisible = False
        Me.TLögrenciler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TLögrenciler.Size = New System.Drawing.Size(358, 602)
        Me.TLögrenciler.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.FillWeight = 28.0!
        Me.Column1.HeaderText = "SIRA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.FillWeight = 35.0!
        Me.Column2.HeaderText = "NO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.FillWeight = 110.0!
        Me.Column3.HeaderText = "ADI SOYADI"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 40.0!
        Me.Column4.HeaderText = "CİNS."
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 40.0!
        Me.Column5.HeaderText = "DİL"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 40.0!
        Me.Column6.HeaderText = "RESİM YOLU"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column17
        '
        Me.Column17.FillWeight = 33.0!
        Me.Column17.HeaderText = "DERS"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'Column18
        '
        Me.Column18.FillWeight = 33.0!
        Me.Column18.HeaderText = "DĞT."
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        Me.Column19.FillWeight = 33.0!
        Me.Column19.HeaderText = "SORU"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ComboSınıf)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.LBLderssayisi)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(364, 80)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SINIF:"
        '
        'ComboSınıf
        '
        Me.ComboSınıf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSınıf.FormattingEnabled = True
        Me.ComboSınıf.Location = New System.Drawing.Point(130, 19)
        Me.ComboSınıf.Name = "ComboSınıf"
        Me.ComboSınıf.Size = New System.Drawing.Size(150, 21)
        Me.ComboSınıf.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "SINIFIN DERS SAYISI:"
        '
        'LBLderssayisi
        '
        Me.LBLderssayisi.AutoSize = True
        Me.LBLderssayisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLderssayisi.Location = New System.Drawing.Point(130, 52)
        Me.LBLderssayisi.Name = "LBLderssayisi"
        Me.LBLderssayisi.TabIndex = 3
        Me.LBLderssayisi.Text = "0"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RTB01)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.GroupBox14)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox8.Location = New System.Drawing.Point(0, 720)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1100, 120)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "SINAV PROGRAMI"
        '
        'RTB01
        '
        Me.RTB01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTB01.Location = New System.Drawing.Point(3, 32)
        Me.RTB01.Name = "RTB01"
        Me.RTB01.Size = New System.Drawing.Size(764, 85)
        Me.RTB01.TabIndex = 1
        Me.RTB01.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Location = New System.Drawing.Point(3, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(764, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Sınav programının altına yazılacak açıklama:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.BtnYazdir)
        Me.GroupBox14.Controls.Add(Me.BtnKapat)
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox14.Location = New System.Drawing.Point(767, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(330, 101)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        '
        'BtnYazdir
        '
        Me.BtnYazdir.Location = New System.Drawing.Point(10, 15)
        Me.BtnYazdir.Name = "BtnYazdir"
        Me.BtnYazdir.Size = New System.Drawing.Size(150, 75)
        Me.BtnYazdir.TabIndex = 0
        Me.BtnYazdir.Text = "Yazdır"
        Me.BtnYazdir.UseVisualStyleBackColor = True
        '
        'BtnKapat
        '
        Me.BtnKapat.Location = New System.Drawing.Point(170, 15)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(150, 75)
        Me.BtnKapat.TabIndex = 1
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(370, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(730, 720)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "NAKİL GELEN ÖĞRENCİ"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TLatananDersler)
        Me.GroupBox6.Controls.Add(Me.LBLuyari)
        Me.GroupBox6.Controls.Add(Me.GroupBox13)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 306)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(724, 181)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ÖĞRENCİNİN DERSLERİ"
        '
        'TLatananDersler
        '
        Me.TLatananDersler.AllowUserToAddRows = False
        Me.TLatananDersler.AllowUserToDeleteRows = False
        Me.TLatananDersler.AllowUserToResizeRows = False
        Me.TLatananDersler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TLatananDersler.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TLatananDersler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TLatananDersler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column13, Me.Column14, Me.Column15, Me.Column16})
        Me.TLatananDersler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLatananDersler.Location = New System.Drawing.Point(3, 41)
        Me.TLatananDersler.MultiSelect = False
        Me.TLatananDersler.Name = "TLatananDersler"
        Me.TLatananDersler.ReadOnly = True
        Me.TLatananDersler.RowHeadersVisible = False
        Me.TLatananDersler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TLatananDersler.Size = New System.Drawing.Size(598, 137)
        Me.TLatananDersler.TabIndex = 0
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "DERS"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 45.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "SINAV KODU"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 55.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "TARİH"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "GÜN"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "SAAT"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.FillWeight = 70.0!
        Me.Column13.HeaderText = "SALON"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.FillWeight = 35.0!
        Me.Column14.HeaderText = "YER NO"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.FillWeight = 90.0!
        Me.Column15.HeaderText = "SORU YOLU"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.FillWeight = 35.0!
        Me.Column16.HeaderText = "GRUP"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'LBLuyari
        '
        Me.LBLuyari.AutoSize = False
        Me.LBLuyari.Dock = System.Windows.Forms.DockStyle.Top
        Me.LBLuyari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLuyari.ForeColor = System.Drawing.Color.Red
        Me.LBLuyari.Location = New System.Drawing.Point(3, 16)
        Me.LBLuyari.Name = "LBLuyari"
        Me.LBLuyari.Size = New System.Drawing.Size(598, 25)
        Me.LBLuyari.TabIndex = 1
        Me.LBLuyari.Text = "Öğrenciye ders atanmamış. Önce ""Ders Ata"" ile sınıfın derslerini verin."
        Me.LBLuyari.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBLuyari.Visible = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.BtnDersSil)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox13.Location = New System.Drawing.Point(601, 16)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(120, 162)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        '
        'BtnDersSil
        '
        Me.BtnDersSil.Location = New System.Drawing.Point(8, 15)
        Me.BtnDersSil.Name = "BtnDersSil"
        Me.BtnDersSil.Size = New System.Drawing.Size(104, 40)
        Me.BtnDersSil.TabIndex = 0
        Me.BtnDersSil.Text = "Ders Sil"
        Me.BtnDersSil.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TabControl1)
        Me.GroupBox7.Controls.Add(Me.GroupBox12)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox7.Location = New System.Drawing.Point(3, 487)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(724, 230)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "DERS, SALON VE SORU"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(253, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(468, 211)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(460, 185)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "SALON"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.TxtSalonAdı)
        Me.GroupBox10.Controls.Add(Me.Label7)
        Me.GroupBox10.Controls.Add(Me.LBLbina)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.LBLsalonTürü)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.TxtYerNo)
        Me.GroupBox10.Controls.Add(Me.BtnSalonKaydet)
        Me.GroupBox10.Controls.Add(Me.BtnSalonSil)
        Me.GroupBox10.Controls.Add(Me.BtnOtoSalonBelirle)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(454, 179)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "SALON:"
        '
        'TxtSalonAdı
        '
        Me.TxtSalonAdı.FormattingEnabled = True
        Me.TxtSalonAdı.Location = New System.Drawing.Point(90, 19)
        Me.TxtSalonAdı.Name = "TxtSalonAdı"
        Me.TxtSalonAdı.Size = New System.Drawing.Size(135, 21)
        Me.TxtSalonAdı.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "BİNA - KAT:"
        '
        'LBLbina
        '
        Me.LBLbina.Location = New System.Drawing.Point(90, 49)
        Me.LBLbina.Name = "LBLbina"
        Me.LBLbina.ReadOnly = True
        Me.LBLbina.Size = New System.Drawing.Size(135, 20)
        Me.LBLbina.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "SALON TÜRÜ:"
        '
        'LBLsalonTürü
        '
        Me.LBLsalonTürü.Location = New System.Drawing.Point(90, 79)
        Me.LBLsalonTürü.Name = "LBLsalonTürü"
        Me.LBLsalonTürü.ReadOnly = True
        Me.LBLsalonTürü.Size = New System.Drawing.Size(135, 20)
        Me.LBLsalonTürü.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "YER NO:"
        '
        'TxtYerNo
        '
        Me.TxtYerNo.FormattingEnabled = True
        Me.TxtYerNo.Location = New System.Drawing.Point(90, 109)
        Me.TxtYerNo.Name = "TxtYerNo"
        Me.TxtYerNo.Size = New System.Drawing.Size(80, 21)
        Me.TxtYerNo.TabIndex = 7
        '
        'BtnSalonKaydet
        '
        Me.BtnSalonKaydet.Location = New System.Drawing.Point(225, 15)
        Me.BtnSalonKaydet.Name = "BtnSalonKaydet"
        Me.BtnSalonKaydet.Size = New System.Drawing.Size(130, 35)
        Me.BtnSalonKaydet.TabIndex = 8
        Me.BtnSalonKaydet.Text = "Salon Kaydet"
        Me.BtnSalonKaydet.UseVisualStyleBackColor = True
        '
        'BtnSalonSil
        '
        Me.BtnSalonSil.Location = New System.Drawing.Point(225, 55)
        Me.BtnSalonSil.Name = "BtnSalonSil"
        Me.BtnSalonSil.Size = New System.Drawing.Size(130, 35)
        Me.BtnSalonSil.TabIndex = 9
        Me.BtnSalonSil.Text = "Salon Sil"
        Me.BtnSalonSil.UseVisualStyleBackColor = True
        '
        'BtnOtoSalonBelirle
        '
        Me.BtnOtoSalonBelirle.Location = New System.Drawing.Point(225, 95)
        Me.BtnOtoSalonBelirle.Name = "BtnOtoSalonBelirle"
        Me.BtnOtoSalonBelirle.Size = New System.Drawing.Size(130, 45)
        Me.BtnOtoSalonBelirle.TabIndex = 10
        Me.BtnOtoSalonBelirle.Text = "Otomatik Salon Belirle"
        Me.BtnOtoSalonBelirle.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(460, 185)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "SORU"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Controls.Add(Me.TxtSoruYolu)
        Me.GroupBox11.Controls.Add(Me.BtnSoruAc)
        Me.GroupBox11.Controls.Add(Me.Label16)
        Me.GroupBox11.Controls.Add(Me.LBLsayfaSayisi)
        Me.GroupBox11.Controls.Add(Me.Label14)
        Me.GroupBox11.Controls.Add(Me.ComboGrup)
        Me.GroupBox11.Controls.Add(Me.BtnSoruKaydet)
        Me.GroupBox11.Controls.Add(Me.BtnSoruSil)
        Me.GroupBox11.Controls.Add(Me.BtnSoruYazdir)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(454, 179)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "SORU DOSYASI:"
        '
        'TxtSoruYolu
        '
        Me.TxtSoruYolu.Location = New System.Drawing.Point(90, 19)
        Me.TxtSoruYolu.Name = "TxtSoruYolu"
        Me.TxtSoruYolu.ReadOnly = True
        Me.TxtSoruYolu.Size = New System.Drawing.Size(160, 20)
        Me.TxtSoruYolu.TabIndex = 1
        '
        'BtnSoruAc
        '
        Me.BtnSoruAc.Location = New System.Drawing.Point(255, 17)
        Me.BtnSoruAc.Name = "BtnSoruAc"
        Me.BtnSoruAc.Size = New System.Drawing.Size(80, 24)
        Me.BtnSoruAc.TabIndex = 2
        Me.BtnSoruAc.Text = "Soru Aç"
        Me.BtnSoruAc.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "SAYFA SAYISI:"
        '
        'LBLsayfaSayisi
        '
        Me.LBLsayfaSayisi.AutoSize = True
        Me.LBLsayfaSayisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLsayfaSayisi.Location = New System.Drawing.Point(90, 52)
        Me.LBLsayfaSayisi.Name = "LBLsayfaSayisi"
        Me.LBLsayfaSayisi.TabIndex = 4
        Me.LBLsayfaSayisi.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "GRUP:"
        '
        'ComboGrup
        '
        Me.ComboGrup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGrup.FormattingEnabled = True
        Me.ComboGrup.Location = New System.Drawing.Point(90, 79)
        Me.ComboGrup.Name = "ComboGrup"
        Me.ComboGrup.Size = New System.Drawing.Size(60, 21)
        Me.ComboGrup.TabIndex = 6
        '
        'BtnSoruKaydet
        '
        Me.BtnSoruKaydet.Location = New System.Drawing.Point(8, 115)
        Me.BtnSoruKaydet.Name = "BtnSoruKaydet"
        Me.BtnSoruKaydet.Size = New System.Drawing.Size(105, 35)
        Me.BtnSoruKaydet.TabIndex = 7
        Me.BtnSoruKaydet.Text = "Soru Kaydet"
        Me.BtnSoruKaydet.UseVisualStyleBackColor = True
        '
        'BtnSoruSil
        '
        Me.BtnSoruSil.Location = New System.Drawing.Point(118, 115)
        Me.BtnSoruSil.Name = "BtnSoruSil"
        Me.BtnSoruSil.Size = New System.Drawing.Size(105, 35)
        Me.BtnSoruSil.TabIndex = 8
        Me.BtnSoruSil.Text = "Soru Sil"
        Me.BtnSoruSil.UseVisualStyleBackColor = True
        '
        'BtnSoruYazdir
        '
        Me.BtnSoruYazdir.Location = New System.Drawing.Point(228, 115)
        Me.BtnSoruYazdir.Name = "BtnSoruYazdir"
        Me.BtnSoruYazdir.Size = New System.Drawing.Size(105, 35)
        Me.BtnSoruYazdir.TabIndex = 9
        Me.BtnSoruYazdir.Text = "Soru Yazdır"
        Me.BtnSoruYazdir.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label10)
        Me.GroupBox12.Controls.Add(Me.TxtDersAdı)
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.Controls.Add(Me.TxtSınavKodu)
        Me.GroupBox12.Controls.Add(Me.Label12)
        Me.GroupBox12.Controls.Add(Me.TxtSınavTarihi)
        Me.GroupBox12.Controls.Add(Me.Label13)
        Me.GroupBox12.Controls.Add(Me.TxtSınavGünü)
        Me.GroupBox12.Controls.Add(Me.TxtSınavSaati)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox12.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(250, 211)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "SEÇİLİ DERS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "DERS:"
        '
        'TxtDersAdı
        '
        Me.TxtDersAdı.Location = New System.Drawing.Point(85, 22)
        Me.TxtDersAdı.Name = "TxtDersAdı"
        Me.TxtDersAdı.ReadOnly = True
        Me.TxtDersAdı.Size = New System.Drawing.Size(155, 20)
        Me.TxtDersAdı.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "SINAV KODU:"
        '
        'TxtSınavKodu
        '
        Me.TxtSınavKodu.Location = New System.Drawing.Point(85, 52)
        Me.TxtSınavKodu.Name = "TxtSınavKodu"
        Me.TxtSınavKodu.ReadOnly = True
        Me.TxtSınavKodu.Size = New System.Drawing.Size(155, 20)
        Me.TxtSınavKodu.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "TARİH:"
        '
        'TxtSınavTarihi
        '
        Me.TxtSınavTarihi.Location = New System.Drawing.Point(85, 82)
        Me.TxtSınavTarihi.Name = "TxtSınavTarihi"
        Me.TxtSınavTarihi.ReadOnly = True
        Me.TxtSınavTarihi.Size = New System.Drawing.Size(155, 20)
        Me.TxtSınavTarihi.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "GÜN / SAAT:"
        '
        'TxtSınavGünü
        '
        Me.TxtSınavGünü.Location = New System.Drawing.Point(85, 112)
        Me.TxtSınavGünü.Name = "TxtSınavGünü"
        Me.TxtSınavGünü.ReadOnly = True
        Me.TxtSınavGünü.Size = New System.Drawing.Size(85, 20)
        Me.TxtSınavGünü.TabIndex = 7
        '
        'TxtSınavSaati
        '
        Me.TxtSınavSaati.Location = New System.Drawing.Point(175, 112)
        Me.TxtSınavSaati.Name = "TxtSınavSaati"
        Me.TxtSınavSaati.ReadOnly = True
        Me.TxtSınavSaati.Size = New System.Drawing.Size(65, 20)
        Me.TxtSınavSaati.TabIndex = 8
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TLdersler)
        Me.GroupBox9.Controls.Add(Me.BtnDersAta)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox9.Location = New System.Drawing.Point(3, 146)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(724, 160)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "SINIFIN DERSLERİ"
        '
        'TLdersler
        '
        Me.TLdersler.AllowUserToAddRows = False
        Me.TLdersler.AllowUserToDeleteRows = False
        Me.TLdersler.AllowUserToResizeRows = False
        Me.TLdersler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TLdersler.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TLdersler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TLdersler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column12, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        Me.TLdersler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLdersler.Location = New System.Drawing.Point(3, 16)
        Me.TLdersler.MultiSelect = False
        Me.TLdersler.Name = "TLdersler"
        Me.TLdersler.ReadOnly = True
        Me.TLdersler.RowHeadersVisible = False
        Me.TLdersler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TLdersler.Size = New System.Drawing.Size(598, 141)
        Me.TLdersler.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.FillWeight = 30.0!
        Me.Column12.HeaderText = "SEÇ"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "DERS"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.FillWeight = 45.0!
        Me.Column8.HeaderText = "SINAV KODU"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.FillWeight = 55.0!
        Me.Column9.HeaderText = "TARİH"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.FillWeight = 50.0!
        Me.Column10.HeaderText = "GÜN"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.FillWeight = 40.0!
        Me.Column11.HeaderText = "SAAT"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'BtnDersAta
        '
        Me.BtnDersAta.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDersAta.Location = New System.Drawing.Point(601, 16)
        Me.BtnDersAta.Name = "BtnDersAta"
        Me.BtnDersAta.Size = New System.Drawing.Size(120, 141)
        Me.BtnDersAta.TabIndex = 1
        Me.BtnDersAta.Text = "Ders Ata"
        Me.BtnDersAta.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ögrimage)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.TxtSınıf)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.TxtOkulno)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.TxtAdSoyad)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.TxtCinsiyet)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.LBLresimYolu)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(724, 130)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ÖĞRENCİ BİLGİLERİ"
        '
        'ögrimage
        '
        Me.ögrimage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ögrimage.Dock = System.Windows.Forms.DockStyle.Right
        Me.ögrimage.Location = New System.Drawing.Point(621, 16)
        Me.ögrimage.Name = "ögrimage"
        Me.ögrimage.Size = New System.Drawing.Size(100, 111)
        Me.ögrimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ögrimage.TabIndex = 0
        Me.ögrimage.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "SINIFI:"
        '
        'TxtSınıf
        '
        Me.TxtSınıf.Location = New System.Drawing.Point(95, 22)
        Me.TxtSınıf.Name = "TxtSınıf"
        Me.TxtSınıf.ReadOnly = True
        Me.TxtSınıf.Size = New System.Drawing.Size(200, 20)
        Me.TxtSınıf.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "OKUL NO:"
        '
        'TxtOkulno
        '
        Me.TxtOkulno.Location = New System.Drawing.Point(95, 47)
        Me.TxtOkulno.Name = "TxtOkulno"
        Me.TxtOkulno.ReadOnly = True
        Me.TxtOkulno.Size = New System.Drawing.Size(200, 20)
        Me.TxtOkulno.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "ADI SOYADI:"
        '
        'TxtAdSoyad
        '
        Me.TxtAdSoyad.Location = New System.Drawing.Point(95, 72)
        Me.TxtAdSoyad.Name = "TxtAdSoyad"
        Me.TxtAdSoyad.ReadOnly = True
        Me.TxtAdSoyad.Size = New System.Drawing.Size(200, 20)
        Me.TxtAdSoyad.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "CİNSİYETİ:"
        '
        'TxtCinsiyet
        '
        Me.TxtCinsiyet.Location = New System.Drawing.Point(95, 97)
        Me.TxtCinsiyet.Name = "TxtCinsiyet"
        Me.TxtCinsiyet.ReadOnly = True
        Me.TxtCinsiyet.Size = New System.Drawing.Size(200, 20)
        Me.TxtCinsiyet.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(550, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "FOTOĞRAF:"
        '
        'LBLresimYolu
        '
        Me.LBLresimYolu.AutoSize = False
        Me.LBLresimYolu.Location = New System.Drawing.Point(320, 47)
        Me.LBLresimYolu.Name = "LBLresimYolu"
        Me.LBLresimYolu.Size = New System.Drawing.Size(220, 75)
        Me.LBLresimYolu.TabIndex = 10
        Me.LBLresimYolu.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Frm214NakilGelen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 840)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Name = "Frm214NakilGelen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "NAKİL GELEN ÖĞRENCİLER"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.TLögrenciler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.TLatananDersler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.TLdersler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ögrimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboSınıf As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TLögrenciler As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ögrimage As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TLdersler As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDersSil As System.Windows.Forms.Button
    Friend WithEvents BtnDersAta As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtYerNo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSalonAdı As System.Windows.Forms.ComboBox
    Friend WithEvents LBLbina As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LBLsalonTürü As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnSalonSil As System.Windows.Forms.Button
    Friend WithEvents BtnSalonKaydet As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSınavGünü As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtSınavSaati As System.Windows.Forms.TextBox
    Friend WithEvents TxtDersAdı As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtSınavTarihi As System.Windows.Forms.TextBox
    Friend WithEvents TxtSınavKodu As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtnOtoSalonBelirle As System.Windows.Forms.Button
    Friend WithEvents BtnSoruKaydet As System.Windows.Forms.Button
    Friend WithEvents BtnSoruSil As System.Windows.Forms.Button
    Friend WithEvents BtnSoruAc As System.Windows.Forms.Button
    Friend WithEvents TxtSoruYolu As System.Windows.Forms.TextBox
End Class
