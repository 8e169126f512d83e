Partial Class Frm211SalonDagitim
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CBtümüTarih = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DersList = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDgtDersSil = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtCinsiyet0 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtCinsiyet2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCinsiyet1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBLToplamÖgrenciSayısı = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBLDagıtılmayanÖgrenciSayısı = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBLDagıtılanÖgrenciSayısı = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBLSeçilenDersSayısı = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnDagıtımSil = New System.Windows.Forms.Button()
        Me.BtnSalonÖgrenciYükle = New System.Windows.Forms.Button()
        Me.TarihList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grp = New System.Windows.Forms.GroupBox()
        Me.GrpDurum = New System.Windows.Forms.GroupBox()
        Me.LBLbar = New System.Windows.Forms.Label()
        Me.LBLGösterilenSınavKodu = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ÖgrenciList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.SalonList = New System.Windows.Forms.DataGridView()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.LBLSalonlarıKapasitesi = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBLSeçilenSalonSayısı = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LBLSalonToplamKapasite = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CBox1 = New System.Windows.Forms.CheckBox()
        Me.CBoxTümü = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CircleBar0 = New zenteRen.CircleBar()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnSabitDagitim = New System.Windows.Forms.Button()
        Me.BtnDagitilmayanlar = New System.Windows.Forms.Button()
        Me.Btniptal = New System.Windows.Forms.Button()
        Me.BtnOtoDagıt = New System.Windows.Forms.Button()
        Me.BtnKaydet = New System.Windows.Forms.Button()
        Me.BtnDagıtımaBasla = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CBoxAynıSalon = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.OptYatayDikey1 = New System.Windows.Forms.RadioButton()
        Me.OptYatayDikey0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.OptCinsiyet2 = New System.Windows.Forms.RadioButton()
        Me.OptCinsiyet1 = New System.Windows.Forms.RadioButton()
        Me.OptCinsiyet0 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DersList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TarihList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp.SuspendLayout()
        Me.GrpDurum.SuspendLayout()
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.SalonList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CBtümüTarih)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.TarihList)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 761)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SINAVLAR"
        '
        'CBtümüTarih
        '
        Me.CBtümüTarih.BackColor = System.Drawing.SystemColors.Control
        Me.CBtümüTarih.Location = New System.Drawing.Point(40, 18)
        Me.CBtümüTarih.Name = "CBtümüTarih"
        Me.CBtümüTarih.Size = New System.Drawing.Size(36, 36)
        Me.CBtümüTarih.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.CBtümüTarih, "Tüm sınavları seç")
        Me.CBtümüTarih.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DersList)
        Me.GroupBox5.Controls.Add(Me.BtnDgtDersSil)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 268)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(434, 360)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "DERSLER"
        '
        'DersList
        '
        Me.DersList.AllowUserToAddRows = False
        Me.DersList.AllowUserToDeleteRows = False
        Me.DersList.AllowUserToResizeRows = False
        Me.DersList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DersList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DersList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DersList.ColumnHeadersHeight = 34
        Me.DersList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DersList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.DersList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DersList.EnableHeadersVisualStyles = False
        Me.DersList.Location = New System.Drawing.Point(3, 16)
        Me.DersList.MultiSelect = False
        Me.DersList.Name = "DersList"
        Me.DersList.ReadOnly = True
        Me.DersList.RowHeadersVisible = False
        Me.DersList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DersList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DersList.Size = New System.Drawing.Size(428, 311)
        Me.DersList.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.FillWeight = 30.0!
        Me.Column1.HeaderText = "SIRA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.FillWeight = 30.0!
        Me.Column2.HeaderText = "SEÇ"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "DERS"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 35.0!
        Me.Column4.HeaderText = "ÖĞR."
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 35.0!
        Me.Column5.HeaderText = "KIZ"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 35.0!
        Me.Column6.HeaderText = "ERK."
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.FillWeight = 35.0!
        Me.Column7.HeaderText = "D. KIZ"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.FillWeight = 35.0!
        Me.Column8.HeaderText = "D. ERK."
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.FillWeight = 40.0!
        Me.Column9.HeaderText = "KALAN"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'BtnDgtDersSil
        '
        Me.BtnDgtDersSil.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnDgtDersSil.Location = New System.Drawing.Point(3, 327)
        Me.BtnDgtDersSil.Name = "BtnDgtDersSil"
        Me.BtnDgtDersSil.Size = New System.Drawing.Size(428, 30)
        Me.BtnDgtDersSil.TabIndex = 1
        Me.BtnDgtDersSil.Text = "Seçilen Derslerin Dağıtımını Sil"
        Me.ToolTip1.SetToolTip(Me.BtnDgtDersSil, "Gösterilen sınavda seçilen derslerin öğrenci yerlerini siler.")
        Me.BtnDgtDersSil.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.LBLToplamÖgrenciSayısı)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.LBLDagıtılmayanÖgrenciSayısı)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.LBLDagıtılanÖgrenciSayısı)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.LBLSeçilenDersSayısı)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox4.Location = New System.Drawing.Point(3, 628)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(434, 130)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "SAYILAR"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxtCinsiyet0)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TxtCinsiyet2)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TxtCinsiyet1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox3.Location = New System.Drawing.Point(311, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 111)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SEÇİLEN DERSLER"
        '
        'TxtCinsiyet0
        '
        Me.TxtCinsiyet0.Location = New System.Drawing.Point(56, 20)
        Me.TxtCinsiyet0.Name = "TxtCinsiyet0"
        Me.TxtCinsiyet0.ReadOnly = True
        Me.TxtCinsiyet0.Size = New System.Drawing.Size(50, 20)
        Me.TxtCinsiyet0.TabIndex = 1
        Me.TxtCinsiyet0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Öğrenci:"
        '
        'TxtCinsiyet2
        '
        Me.TxtCinsiyet2.Location = New System.Drawing.Point(56, 76)
        Me.TxtCinsiyet2.Name = "TxtCinsiyet2"
        Me.TxtCinsiyet2.ReadOnly = True
        Me.TxtCinsiyet2.Size = New System.Drawing.Size(50, 20)
        Me.TxtCinsiyet2.TabIndex = 5
        Me.TxtCinsiyet2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Erkek:"
        '
        'TxtCinsiyet1
        '
        Me.TxtCinsiyet1.Location = New System.Drawing.Point(56, 48)
        Me.TxtCinsiyet1.Name = "TxtCinsiyet1"
        Me.TxtCinsiyet1.ReadOnly = True
        Me.TxtCinsiyet1.Size = New System.Drawing.Size(50, 20)
        Me.TxtCinsiyet1.TabIndex = 3
        Me.TxtCinsiyet1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Kız:"
        '
        'LBLToplamÖgrenciSayısı
        '
        Me.LBLToplamÖgrenciSayısı.Location = New System.Drawing.Point(118, 20)
        Me.LBLToplamÖgrenciSayısı.Name = "LBLToplamÖgrenciSayısı"
        Me.LBLToplamÖgrenciSayısı.ReadOnly = True
        Me.LBLToplamÖgrenciSayısı.Size = New System.Drawing.Size(42, 20)
        Me.LBLToplamÖgrenciSayısı.TabIndex = 1
        Me.LBLToplamÖgrenciSayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Toplam Öğrenci:"
        '
        'LBLDagıtılmayanÖgrenciSayısı
        '
        Me.LBLDagıtılmayanÖgrenciSayısı.Location = New System.Drawing.Point(118, 98)
        Me.LBLDagıtılmayanÖgrenciSayısı.Name = "LBLDagıtılmayanÖgrenciSayısı"
        Me.LBLDagıtılmayanÖgrenciSayısı.ReadOnly = True
        Me.LBLDagıtılmayanÖgrenciSayısı.Size = New System.Drawing.Size(42, 20)
        Me.LBLDagıtılmayanÖgrenciSayısı.TabIndex = 7
        Me.LBLDagıtılmayanÖgrenciSayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Dağıtılmayan Öğr.:"
        '
        'LBLDagıtılanÖgrenciSayısı
        '
        Me.LBLDagıtılanÖgrenciSayısı.Location = New System.Drawing.Point(118, 72)
        Me.LBLDagıtılanÖgrenciSayısı.Name = "LBLDagıtılanÖgrenciSayısı"
        Me.LBLDagıtılanÖgrenciSayısı.ReadOnly = True
        Me.LBLDagıtılanÖgrenciSayısı.Size = New System.Drawing.Size(42, 20)
        Me.LBLDagıtılanÖgrenciSayısı.TabIndex = 5
        Me.LBLDagıtılanÖgrenciSayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Dağıtılan Öğr.:"
        '
        'LBLSeçilenDersSayısı
        '
        Me.LBLSeçilenDersSayısı.Location = New System.Drawing.Point(118, 46)
        Me.LBLSeçilenDersSayısı.Name = "LBLSeçilenDersSayısı"
        Me.LBLSeçilenDersSayısı.ReadOnly = True
        Me.LBLSeçilenDersSayısı.Size = New System.Drawing.Size(42, 20)
        Me.LBLSeçilenDersSayısı.TabIndex = 3
        Me.LBLSeçilenDersSayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Seçilen Ders:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnDagıtımSil)
        Me.GroupBox2.Controls.Add(Me.BtnSalonÖgrenciYükle)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 52)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'BtnDagıtımSil
        '
        Me.BtnDagıtımSil.Location = New System.Drawing.Point(186, 14)
        Me.BtnDagıtımSil.Name = "BtnDagıtımSil"
        Me.BtnDagıtımSil.Size = New System.Drawing.Size(174, 32)
        Me.BtnDagıtımSil.TabIndex = 1
        Me.BtnDagıtımSil.Text = "Dağıtım Sil"
        Me.ToolTip1.SetToolTip(Me.BtnDagıtımSil, "Seçilen sınavların dağıtımlarını siler.")
        Me.BtnDagıtımSil.UseVisualStyleBackColor = True
        '
        'BtnSalonÖgrenciYükle
        '
        Me.BtnSalonÖgrenciYükle.Location = New System.Drawing.Point(6, 14)
        Me.BtnSalonÖgrenciYükle.Name = "BtnSalonÖgrenciYükle"
        Me.BtnSalonÖgrenciYükle.Size = New System.Drawing.Size(174, 32)
        Me.BtnSalonÖgrenciYükle.TabIndex = 0
        Me.BtnSalonÖgrenciYükle.Text = "Salon ve Öğrenci Yükle"
        Me.BtnSalonÖgrenciYükle.UseVisualStyleBackColor = True
        '
        'TarihList
        '
        Me.TarihList.AllowUserToAddRows = False
        Me.TarihList.AllowUserToDeleteRows = False
        Me.TarihList.AllowUserToResizeRows = False
        Me.TarihList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TarihList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TarihList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TarihList.ColumnHeadersHeight = 40
        Me.TarihList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TarihList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.TarihList.Dock = System.Windows.Forms.DockStyle.Top
        Me.TarihList.EnableHeadersVisualStyles = False
        Me.TarihList.Location = New System.Drawing.Point(3, 16)
        Me.TarihList.MultiSelect = False
        Me.TarihList.Name = "TarihList"
        Me.TarihList.ReadOnly = True
        Me.TarihList.RowHeadersVisible = False
        Me.TarihList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TarihList.Size = New System.Drawing.Size(434, 200)
        Me.TarihList.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "KOD"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "TARİH"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "GÜN"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "SAAT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 45.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "DURUM"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 35.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "KAYIT"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'Grp
        '
        Me.Grp.Controls.Add(Me.GrpDurum)
        Me.Grp.Controls.Add(Me.GroupBox12)
        Me.Grp.Controls.Add(Me.GroupBox7)
        Me.Grp.Controls.Add(Me.GroupBox8)
        Me.Grp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grp.Location = New System.Drawing.Point(440, 0)
        Me.Grp.Name = "Grp"
        Me.Grp.Size = New System.Drawing.Size(744, 761)
        Me.Grp.TabIndex = 1
        Me.Grp.TabStop = False
        Me.Grp.Text = "DAĞITIM"
        '
        'GrpDurum
        '
        Me.GrpDurum.Controls.Add(Me.LBLbar)
        Me.GrpDurum.Controls.Add(Me.LBLGösterilenSınavKodu)
        Me.GrpDurum.Controls.Add(Me.Label13)
        Me.GrpDurum.Controls.Add(Me.ÖgrenciList)
        Me.GrpDurum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpDurum.Location = New System.Drawing.Point(3, 443)
        Me.GrpDurum.Name = "GrpDurum"
        Me.GrpDurum.Size = New System.Drawing.Size(738, 315)
        Me.GrpDurum.TabIndex = 3
        Me.GrpDurum.TabStop = False
        Me.GrpDurum.Text = "ÖĞRENCİLER"
        '
        'LBLbar
        '
        Me.LBLbar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLbar.ForeColor = System.Drawing.Color.DarkRed
        Me.LBLbar.Location = New System.Drawing.Point(260, 18)
        Me.LBLbar.Name = "LBLbar"
        Me.LBLbar.Size = New System.Drawing.Size(470, 20)
        Me.LBLbar.TabIndex = 2
        Me.LBLbar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLGösterilenSınavKodu
        '
        Me.LBLGösterilenSınavKodu.Location = New System.Drawing.Point(150, 18)
        Me.LBLGösterilenSınavKodu.Name = "LBLGösterilenSınavKodu"
        Me.LBLGösterilenSınavKodu.ReadOnly = True
        Me.LBLGösterilenSınavKodu.Size = New System.Drawing.Size(90, 20)
        Me.LBLGösterilenSınavKodu.TabIndex = 1
        Me.LBLGösterilenSınavKodu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Gösterilen Sınav Kodu:"
        '
        'ÖgrenciList
        '
        Me.ÖgrenciList.AllowUserToAddRows = False
        Me.ÖgrenciList.AllowUserToDeleteRows = False
        Me.ÖgrenciList.AllowUserToResizeRows = False
        Me.ÖgrenciList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ÖgrenciList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ÖgrenciList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ÖgrenciList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.ÖgrenciList.ColumnHeadersHeight = 34
        Me.ÖgrenciList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ÖgrenciList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn10, Me.Column17, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.Column18, Me.Column19, Me.Column20, Me.DataGridViewTextBoxColumn11})
        Me.ÖgrenciList.EnableHeadersVisualStyles = False
        Me.ÖgrenciList.Location = New System.Drawing.Point(6, 44)
        Me.ÖgrenciList.MultiSelect = False
        Me.ÖgrenciList.Name = "ÖgrenciList"
        Me.ÖgrenciList.ReadOnly = True
        Me.ÖgrenciList.RowHeadersVisible = False
        Me.ÖgrenciList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ÖgrenciList.Size = New System.Drawing.Size(726, 265)
        Me.ÖgrenciList.TabIndex = 3
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.FillWeight = 30.0!
        Me.DataGridViewCheckBoxColumn1.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn10.HeaderText = "SINIF"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Column17
        '
        Me.Column17.FillWeight = 35.0!
        Me.Column17.HeaderText = "NO"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "ADI SOYADI"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "DERS"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.FillWeight = 45.0!
        Me.DataGridViewTextBoxColumn14.HeaderText = "SALON"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'Column18
        '
        Me.Column18.FillWeight = 35.0!
        Me.Column18.HeaderText = "YER NO"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        Me.Column19.FillWeight = 45.0!
        Me.Column19.HeaderText = "CİNSİYET"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.FillWeight = 55.0!
        Me.Column20.HeaderText = "YABANCI DİL"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.FillWeight = 45.0!
        Me.DataGridViewTextBoxColumn11.HeaderText = "BİNA-KAT"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.SalonList)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox12.Location = New System.Drawing.Point(3, 213)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(738, 230)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "SALONLAR"
        '
        'SalonList
        '
        Me.SalonList.AllowUserToAddRows = False
        Me.SalonList.AllowUserToDeleteRows = False
        Me.SalonList.AllowUserToResizeRows = False
        Me.SalonList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SalonList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.SalonList.ColumnHeadersHeight = 34
        Me.SalonList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.SalonList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16})
        Me.SalonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SalonList.EnableHeadersVisualStyles = False
        Me.SalonList.Location = New System.Drawing.Point(3, 56)
        Me.SalonList.MultiSelect = False
        Me.SalonList.Name = "SalonList"
        Me.SalonList.ReadOnly = True
        Me.SalonList.RowHeadersVisible = False
        Me.SalonList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SalonList.Size = New System.Drawing.Size(732, 127)
        Me.SalonList.TabIndex = 1
        '
        'Column10
        '
        Me.Column10.HeaderText = "SIRA"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 45
        '
        'Column11
        '
        Me.Column11.HeaderText = "SEÇ"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 40
        '
        'Column12
        '
        Me.Column12.HeaderText = "SALON"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 130
        '
        'Column13
        '
        Me.Column13.HeaderText = "BİNA-KAT"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 90
        '
        'Column14
        '
        Me.Column14.HeaderText = "TÜR"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 70
        '
        'Column15
        '
        Me.Column15.HeaderText = "KAPASİTE"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 75
        '
        'Column16
        '
        Me.Column16.HeaderText = "DAĞITILAN"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 75
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.LBLSalonlarıKapasitesi)
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.GroupBox14.Controls.Add(Me.LBLSeçilenSalonSayısı)
        Me.GroupBox14.Controls.Add(Me.Label11)
        Me.GroupBox14.Controls.Add(Me.LBLSalonToplamKapasite)
        Me.GroupBox14.Controls.Add(Me.Label10)
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox14.Location = New System.Drawing.Point(3, 183)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(732, 44)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        '
        'LBLSalonlarıKapasitesi
        '
        Me.LBLSalonlarıKapasitesi.Location = New System.Drawing.Point(520, 15)
        Me.LBLSalonlarıKapasitesi.Name = "LBLSalonlarıKapasitesi"
        Me.LBLSalonlarıKapasitesi.ReadOnly = True
        Me.LBLSalonlarıKapasitesi.Size = New System.Drawing.Size(60, 20)
        Me.LBLSalonlarıKapasitesi.TabIndex = 5
        Me.LBLSalonlarıKapasitesi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(400, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Seçilen Kapasite:"
        '
        'LBLSeçilenSalonSayısı
        '
        Me.LBLSeçilenSalonSayısı.Location = New System.Drawing.Point(320, 15)
        Me.LBLSeçilenSalonSayısı.Name = "LBLSeçilenSalonSayısı"
        Me.LBLSeçilenSalonSayısı.ReadOnly = True
        Me.LBLSeçilenSalonSayısı.Size = New System.Drawing.Size(60, 20)
        Me.LBLSeçilenSalonSayısı.TabIndex = 3
        Me.LBLSeçilenSalonSayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(200, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Seçilen Salon Sayısı:"
        '
        'LBLSalonToplamKapasite
        '
        Me.LBLSalonToplamKapasite.Location = New System.Drawing.Point(120, 15)
        Me.LBLSalonToplamKapasite.Name = "LBLSalonToplamKapasite"
        Me.LBLSalonToplamKapasite.ReadOnly = True
        Me.LBLSalonToplamKapasite.Size = New System.Drawing.Size(60, 20)
        Me.LBLSalonToplamKapasite.TabIndex = 1
        Me.LBLSalonToplamKapasite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Toplam Kapasite:"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CBox1)
        Me.GroupBox13.Controls.Add(Me.CBoxTümü)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox13.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(732, 40)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        '
        'CBox1
        '
        Me.CBox1.AutoSize = True
        Me.CBox1.Location = New System.Drawing.Point(90, 15)
        Me.CBox1.Name = "CBox1"
        Me.CBox1.Size = New System.Drawing.Size(160, 17)
        Me.CBox1.TabIndex = 1
        Me.CBox1.Text = "Dersin okutulduğu salonlar"
        Me.ToolTip1.SetToolTip(Me.CBox1, "Yalnız adı, sınava giren bir öğrencinin sınıfı olan salonları seçer ve gösterir.")
        Me.CBox1.UseVisualStyleBackColor = True
        '
        'CBoxTümü
        '
        Me.CBoxTümü.AutoSize = True
        Me.CBoxTümü.Location = New System.Drawing.Point(8, 15)
        Me.CBoxTümü.Name = "CBoxTümü"
        Me.CBoxTümü.Size = New System.Drawing.Size(53, 17)
        Me.CBoxTümü.TabIndex = 0
        Me.CBoxTümü.Text = "Tümü"
        Me.CBoxTümü.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CircleBar0)
        Me.GroupBox7.Controls.Add(Me.BtnKapat)
        Me.GroupBox7.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.BtnSabitDagitim)
        Me.GroupBox7.Controls.Add(Me.BtnDagitilmayanlar)
        Me.GroupBox7.Controls.Add(Me.Btniptal)
        Me.GroupBox7.Controls.Add(Me.BtnOtoDagıt)
        Me.GroupBox7.Controls.Add(Me.BtnKaydet)
        Me.GroupBox7.Controls.Add(Me.BtnDagıtımaBasla)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox7.Location = New System.Drawing.Point(3, 121)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(738, 92)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        '
        'CircleBar0
        '
        Me.CircleBar0.BackColor = System.Drawing.SystemColors.Control
        Me.CircleBar0.BarColor1 = System.Drawing.Color.SeaGreen
        Me.CircleBar0.BarColor2 = System.Drawing.Color.GreenYellow
        Me.CircleBar0.BarWidth = 10.0!
        Me.CircleBar0.Dock = System.Windows.Forms.DockStyle.Right
        Me.CircleBar0.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.CircleBar0.LineColor = System.Drawing.Color.Silver
        Me.CircleBar0.LineWidth = 10
        Me.CircleBar0.Location = New System.Drawing.Point(662, 16)
        Me.CircleBar0.Maximum = CType(100, Long)
        Me.CircleBar0.Name = "CircleBar0"
        Me.CircleBar0.ProgressShape = zenteRen.CircleBar._ProgressShape.Flat
        Me.CircleBar0.ShadowOffset = 0
        Me.CircleBar0.Size = New System.Drawing.Size(73, 73)
        Me.CircleBar0.TabIndex = 8
        Me.CircleBar0.TextMode = zenteRen.CircleBar._TextMode.None
        Me.CircleBar0.Value = CType(0, Long)
        '
        'BtnKapat
        '
        Me.BtnKapat.Location = New System.Drawing.Point(368, 52)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(115, 32)
        Me.BtnKapat.TabIndex = 7
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(248, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Açıklamalar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnSabitDagitim
        '
        Me.BtnSabitDagitim.Location = New System.Drawing.Point(128, 52)
        Me.BtnSabitDagitim.Name = "BtnSabitDagitim"
        Me.BtnSabitDagitim.Size = New System.Drawing.Size(115, 32)
        Me.BtnSabitDagitim.TabIndex = 5
        Me.BtnSabitDagitim.Text = "Sabit Dağıtım"
        Me.ToolTip1.SetToolTip(Me.BtnSabitDagitim, "Öğrencileri seçilen bir sınavdaki yerlerine oturtur.")
        Me.BtnSabitDagitim.UseVisualStyleBackColor = True
        '
        'BtnDagitilmayanlar
        '
        Me.BtnDagitilmayanlar.Location = New System.Drawing.Point(8, 52)
        Me.BtnDagitilmayanlar.Name = "BtnDagitilmayanlar"
        Me.BtnDagitilmayanlar.Size = New System.Drawing.Size(115, 32)
        Me.BtnDagitilmayanlar.TabIndex = 4
        Me.BtnDagitilmayanlar.Text = "Dağıtılmayanlar"
        Me.ToolTip1.SetToolTip(Me.BtnDagitilmayanlar, "Yerleştirilemeyen öğrencilerin listesi (PDF)")
        Me.BtnDagitilmayanlar.UseVisualStyleBackColor = True
        '
        'Btniptal
        '
        Me.Btniptal.Enabled = False
        Me.Btniptal.Location = New System.Drawing.Point(368, 14)
        Me.Btniptal.Name = "Btniptal"
        Me.Btniptal.Size = New System.Drawing.Size(115, 32)
        Me.Btniptal.TabIndex = 3
        Me.Btniptal.Text = "İptal"
        Me.ToolTip1.SetToolTip(Me.Btniptal, "Otomatik dağıtımı sıradaki sınavdan önce durdurur.")
        Me.Btniptal.UseVisualStyleBackColor = True
        '
        'BtnOtoDagıt
        '
        Me.BtnOtoDagıt.Location = New System.Drawing.Point(248, 14)
        Me.BtnOtoDagıt.Name = "BtnOtoDagıt"
        Me.BtnOtoDagıt.Size = New System.Drawing.Size(115, 32)
        Me.BtnOtoDagıt.TabIndex = 2
        Me.BtnOtoDagıt.Text = "Otomatik Dağıt"
        Me.ToolTip1.SetToolTip(Me.BtnOtoDagıt, "Dağıtımı tamamlanmamış bütün sınavları sırayla dağıtır ve kaydeder.")
        Me.BtnOtoDagıt.UseVisualStyleBackColor = True
        '
        'BtnKaydet
        '
        Me.BtnKaydet.Location = New System.Drawing.Point(128, 14)
        Me.BtnKaydet.Name = "BtnKaydet"
        Me.BtnKaydet.Size = New System.Drawing.Size(115, 32)
        Me.BtnKaydet.TabIndex = 1
        Me.BtnKaydet.Text = "Kaydet"
        Me.BtnKaydet.UseVisualStyleBackColor = True
        '
        'BtnDagıtımaBasla
        '
        Me.BtnDagıtımaBasla.Location = New System.Drawing.Point(8, 14)
        Me.BtnDagıtımaBasla.Name = "BtnDagıtımaBasla"
        Me.BtnDagıtımaBasla.Size = New System.Drawing.Size(115, 32)
        Me.BtnDagıtımaBasla.TabIndex = 0
        Me.BtnDagıtımaBasla.Text = "Dağıtıma Başla"
        Me.BtnDagıtımaBasla.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.GroupBox10)
        Me.GroupBox8.Controls.Add(Me.GroupBox11)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox8.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(738, 105)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "DAĞITIM SEÇENEKLERİ"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CBoxAynıSalon)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Location = New System.Drawing.Point(443, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(292, 86)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "KENDİ SINIFI"
        '
        'CBoxAynıSalon
        '
        Me.CBoxAynıSalon.Location = New System.Drawing.Point(8, 18)
        Me.CBoxAynıSalon.Name = "CBoxAynıSalon"
        Me.CBoxAynıSalon.Size = New System.Drawing.Size(200, 60)
        Me.CBoxAynıSalon.TabIndex = 0
        Me.CBoxAynıSalon.Text = "Öğrenci listesinde belirlenen öğrencileri kendi sınıfına yerleştir"
        Me.CBoxAynıSalon.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.OptYatayDikey1)
        Me.GroupBox10.Controls.Add(Me.OptYatayDikey0)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox10.Location = New System.Drawing.Point(313, 16)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(130, 86)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "YERLEŞTİRME"
        '
        'OptYatayDikey1
        '
        Me.OptYatayDikey1.AutoSize = True
        Me.OptYatayDikey1.Location = New System.Drawing.Point(8, 45)
        Me.OptYatayDikey1.Name = "OptYatayDikey1"
        Me.OptYatayDikey1.Size = New System.Drawing.Size(51, 17)
        Me.OptYatayDikey1.TabIndex = 1
        Me.OptYatayDikey1.Text = "Dikey"
        Me.OptYatayDikey1.UseVisualStyleBackColor = True
        '
        'OptYatayDikey0
        '
        Me.OptYatayDikey0.AutoSize = True
        Me.OptYatayDikey0.Checked = True
        Me.OptYatayDikey0.Location = New System.Drawing.Point(8, 20)
        Me.OptYatayDikey0.Name = "OptYatayDikey0"
        Me.OptYatayDikey0.Size = New System.Drawing.Size(51, 17)
        Me.OptYatayDikey0.TabIndex = 0
        Me.OptYatayDikey0.TabStop = True
        Me.OptYatayDikey0.Text = "Yatay"
        Me.OptYatayDikey0.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.OptCinsiyet2)
        Me.GroupBox11.Controls.Add(Me.OptCinsiyet1)
        Me.GroupBox11.Controls.Add(Me.OptCinsiyet0)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox11.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(310, 86)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "CİNSİYET"
        '
        'OptCinsiyet2
        '
        Me.OptCinsiyet2.AutoSize = True
        Me.OptCinsiyet2.Location = New System.Drawing.Point(8, 62)
        Me.OptCinsiyet2.Name = "OptCinsiyet2"
        Me.OptCinsiyet2.Size = New System.Drawing.Size(160, 17)
        Me.OptCinsiyet2.TabIndex = 2
        Me.OptCinsiyet2.Text = "Aynı salonda kız erkek ayrı"
        Me.OptCinsiyet2.UseVisualStyleBackColor = True
        '
        'OptCinsiyet1
        '
        Me.OptCinsiyet1.AutoSize = True
        Me.OptCinsiyet1.Location = New System.Drawing.Point(8, 40)
        Me.OptCinsiyet1.Name = "OptCinsiyet1"
        Me.OptCinsiyet1.Size = New System.Drawing.Size(290, 17)
        Me.OptCinsiyet1.TabIndex = 1
        Me.OptCinsiyet1.Text = "Kızlar kız salonlarına, erkekler erkek salonlarına"
        Me.OptCinsiyet1.UseVisualStyleBackColor = True
        '
        'OptCinsiyet0
        '
        Me.OptCinsiyet0.AutoSize = True
        Me.OptCinsiyet0.Checked = True
        Me.OptCinsiyet0.Location = New System.Drawing.Point(8, 18)
        Me.OptCinsiyet0.Name = "OptCinsiyet0"
        Me.OptCinsiyet0.Size = New System.Drawing.Size(52, 17)
        Me.OptCinsiyet0.TabIndex = 0
        Me.OptCinsiyet0.TabStop = True
        Me.OptCinsiyet0.Text = "Karma"
        Me.OptCinsiyet0.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Frm211SalonDagitim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 761)
        Me.Controls.Add(Me.Grp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm211SalonDagitim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SALON DAĞITIMI"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DersList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TarihList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp.ResumeLayout(False)
        Me.GrpDurum.ResumeLayout(False)
        Me.GrpDurum.PerformLayout()
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.SalonList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DersList As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCinsiyet0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCinsiyet2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCinsiyet1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LBLToplamÖgrenciSayısı As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LBLDagıtılmayanÖgrenciSayısı As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LBLDagıtılanÖgrenciSayısı As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LBLSeçilenDersSayısı As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDagıtımSil As System.Windows.Forms.Button
    Friend WithEvents BtnSalonÖgrenciYükle As System.Windows.Forms.Button
    Friend WithEvents TarihList As System.Windows.Forms.DataGridView
    Friend WithEvents Grp As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents OptCinsiyet2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptCinsiyet1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptCinsiyet0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CBoxAynıSalon As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents OptYatayDikey0 As System.Windows.Forms.RadioButton
    Friend WithEvents OptYatayDikey1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnKapat As System.Windows.Forms.Button
    Friend WithEvents BtnKaydet As System.Windows.Forms.Button
    Friend WithEvents BtnDagıtımaBasla As System.Windows.Forms.Button
    Friend WithEvents BtnDgtDersSil As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents SalonList As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents CBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBoxTümü As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents LBLSalonlarıKapasitesi As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LBLSeçilenSalonSayısı As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LBLSalonToplamKapasite As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GrpDurum As System.Windows.Forms.GroupBox
    Friend WithEvents ÖgrenciList As System.Windows.Forms.DataGridView
    Friend WithEvents LBLGösterilenSınavKodu As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
