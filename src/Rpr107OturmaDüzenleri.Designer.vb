Partial Class Rpr107OturmaDüzenleri
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrdTarih As System.Windows.Forms.DataGridView
    Friend WithEvents DerslerList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnKapat As System.Windows.Forms.Button
    Friend WithEvents BtnYazOturma As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SalonList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents CBögrBilgileri2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBögrBilgileri1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBögrBilgileri0 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnFoto As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnNormal As System.Windows.Forms.RadioButton
    Friend WithEvents SIRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TARİH1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SAAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnYazimza As System.Windows.Forms.Button
    Friend WithEvents BtnYazDersAdi As System.Windows.Forms.Button
    Friend WithEvents BtnYazPaket As System.Windows.Forms.Button
    Friend WithEvents LBLsecilenSalon As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboPaketYazıtipi As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboPaketYazıBoyutu As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboPaketSayfa As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Comboüstboşluk As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CByoklama As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnDikey As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnYatay As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CboxTümüSalon As System.Windows.Forms.CheckBox
    Friend WithEvents ÖgrenciList As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrdTarih = New System.Windows.Forms.DataGridView()
        Me.SIRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TARİH1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SAAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DerslerList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CboxTümüSalon = New System.Windows.Forms.CheckBox()
        Me.SalonList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LBLsecilenSalon = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ÖgrenciList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GridÖgrenciSayısı = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.BtnYazOturma = New System.Windows.Forms.Button()
        Me.BtnYazimza = New System.Windows.Forms.Button()
        Me.BtnYazPaket = New System.Windows.Forms.Button()
        Me.BtnYazDersAdi = New System.Windows.Forms.Button()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CircleBar0 = New zenteRen.CircleBar()
        Me.LBLbar0 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboPaketSayfa = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboPaketYazıtipi = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboPaketYazıBoyutu = New System.Windows.Forms.ComboBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.RBtnDikey = New System.Windows.Forms.RadioButton()
        Me.RBtnYatay = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RBtnNormal = New System.Windows.Forms.RadioButton()
        Me.RBtnFoto = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CBögrBilgileri0 = New System.Windows.Forms.CheckBox()
        Me.CBögrBilgileri1 = New System.Windows.Forms.CheckBox()
        Me.CBögrBilgileri2 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Comboüstboşluk = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CByoklama = New System.Windows.Forms.CheckBox()
        Me.CBoxBEP = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrdTarih, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DerslerList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.SalonList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.GridÖgrenciSayısı, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GrdTarih)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 571)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SINAVLAR"
        '
        'GrdTarih
        '
        Me.GrdTarih.AllowUserToAddRows = False
        Me.GrdTarih.AllowUserToDeleteRows = False
        Me.GrdTarih.AllowUserToResizeRows = False
        Me.GrdTarih.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GrdTarih.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdTarih.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SIRA, Me.KOD, Me.TARİH1, Me.Column6, Me.SAAT})
        Me.GrdTarih.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdTarih.EnableHeadersVisualStyles = False
        Me.GrdTarih.Location = New System.Drawing.Point(3, 16)
        Me.GrdTarih.MultiSelect = False
        Me.GrdTarih.Name = "GrdTarih"
        Me.GrdTarih.ReadOnly = True
        Me.GrdTarih.RowHeadersVisible = False
        Me.GrdTarih.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdTarih.Size = New System.Drawing.Size(334, 322)
        Me.GrdTarih.TabIndex = 0
        '
        'SIRA
        '
        Me.SIRA.FillWeight = 30.0!
        Me.SIRA.HeaderText = "SIRA"
        Me.SIRA.Name = "SIRA"
        Me.SIRA.ReadOnly = True
        '
        'KOD
        '
        Me.KOD.FillWeight = 35.0!
        Me.KOD.HeaderText = "KOD"
        Me.KOD.Name = "KOD"
        Me.KOD.ReadOnly = True
        '
        'TARİH1
        '
        Me.TARİH1.FillWeight = 70.0!
        Me.TARİH1.HeaderText = "TARİH"
        Me.TARİH1.Name = "TARİH1"
        Me.TARİH1.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 60.0!
        Me.Column6.HeaderText = "GÜN"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'SAAT
        '
        Me.SAAT.FillWeight = 45.0!
        Me.SAAT.HeaderText = "SAAT"
        Me.SAAT.Name = "SAAT"
        Me.SAAT.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DerslerList)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(3, 338)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 230)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SINAVIN DERSLERİ"
        '
        'DerslerList
        '
        Me.DerslerList.AllowUserToAddRows = False
        Me.DerslerList.AllowUserToDeleteRows = False
        Me.DerslerList.AllowUserToResizeRows = False
        Me.DerslerList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DerslerList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DerslerList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.DerslerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DerslerList.EnableHeadersVisualStyles = False
        Me.DerslerList.Location = New System.Drawing.Point(3, 16)
        Me.DerslerList.MultiSelect = False
        Me.DerslerList.Name = "DerslerList"
        Me.DerslerList.ReadOnly = True
        Me.DerslerList.RowHeadersVisible = False
        Me.DerslerList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DerslerList.Size = New System.Drawing.Size(328, 211)
        Me.DerslerList.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 25.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "DERS"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 35.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "ÖĞR. SAYISI"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.LBLsecilenSalon)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(340, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(424, 571)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SALONLAR"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CboxTümüSalon)
        Me.GroupBox6.Controls.Add(Me.SalonList)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 36)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(418, 532)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'CboxTümüSalon
        '
        Me.CboxTümüSalon.Location = New System.Drawing.Point(33, 18)
        Me.CboxTümüSalon.Name = "CboxTümüSalon"
        Me.CboxTümüSalon.Size = New System.Drawing.Size(30, 18)
        Me.CboxTümüSalon.TabIndex = 1
        Me.CboxTümüSalon.UseVisualStyleBackColor = True
        '
        'SalonList
        '
        Me.SalonList.AllowUserToAddRows = False
        Me.SalonList.AllowUserToDeleteRows = False
        Me.SalonList.AllowUserToResizeRows = False
        Me.SalonList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.SalonList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.SalonList.ColumnHeadersHeight = 22
        Me.SalonList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.SalonList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column1, Me.Column2})
        Me.SalonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SalonList.EnableHeadersVisualStyles = False
        Me.SalonList.Location = New System.Drawing.Point(3, 16)
        Me.SalonList.MultiSelect = False
        Me.SalonList.Name = "SalonList"
        Me.SalonList.ReadOnly = True
        Me.SalonList.RowHeadersVisible = False
        Me.SalonList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SalonList.Size = New System.Drawing.Size(412, 513)
        Me.SalonList.TabIndex = 0
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 25.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.FillWeight = 25.0!
        Me.DataGridViewCheckBoxColumn1.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "SALON"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "BİNA-KAT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 35.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "KAP."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.FillWeight = 35.0!
        Me.Column1.HeaderText = "ÖĞR."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "GÖZETMENLER"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'LBLsecilenSalon
        '
        Me.LBLsecilenSalon.Dock = System.Windows.Forms.DockStyle.Top
        Me.LBLsecilenSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLsecilenSalon.Location = New System.Drawing.Point(3, 16)
        Me.LBLsecilenSalon.Name = "LBLsecilenSalon"
        Me.LBLsecilenSalon.Size = New System.Drawing.Size(418, 20)
        Me.LBLsecilenSalon.TabIndex = 0
        Me.LBLsecilenSalon.Text = "Seçilen Salon : 0"
        Me.LBLsecilenSalon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ÖgrenciList)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox7.Location = New System.Drawing.Point(764, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(420, 571)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "SALONDAKİ ÖĞRENCİLER"
        '
        'ÖgrenciList
        '
        Me.ÖgrenciList.AllowUserToAddRows = False
        Me.ÖgrenciList.AllowUserToDeleteRows = False
        Me.ÖgrenciList.AllowUserToResizeRows = False
        Me.ÖgrenciList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ÖgrenciList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ÖgrenciList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Column3, Me.Column4, Me.Column5, Me.Column7})
        Me.ÖgrenciList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ÖgrenciList.EnableHeadersVisualStyles = False
        Me.ÖgrenciList.Location = New System.Drawing.Point(3, 16)
        Me.ÖgrenciList.MultiSelect = False
        Me.ÖgrenciList.Name = "ÖgrenciList"
        Me.ÖgrenciList.ReadOnly = True
        Me.ÖgrenciList.RowHeadersVisible = False
        Me.ÖgrenciList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ÖgrenciList.Size = New System.Drawing.Size(414, 392)
        Me.ÖgrenciList.TabIndex = 0
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "YER"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "ADI SOYADI"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.FillWeight = 35.0!
        Me.DataGridViewTextBoxColumn10.HeaderText = "NO"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.FillWeight = 40.0!
        Me.Column3.HeaderText = "SINIF"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 80.0!
        Me.Column4.HeaderText = "DERS"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 30.0!
        Me.Column5.HeaderText = "GRUP"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "FOTO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GridÖgrenciSayısı)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox8.Location = New System.Drawing.Point(3, 408)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(414, 160)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "SALONDAKİ DERSLER"
        '
        'GridÖgrenciSayısı
        '
        Me.GridÖgrenciSayısı.AllowUserToAddRows = False
        Me.GridÖgrenciSayısı.AllowUserToDeleteRows = False
        Me.GridÖgrenciSayısı.AllowUserToResizeRows = False
        Me.GridÖgrenciSayısı.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridÖgrenciSayısı.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridÖgrenciSayısı.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.GridÖgrenciSayısı.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridÖgrenciSayısı.EnableHeadersVisualStyles = False
        Me.GridÖgrenciSayısı.Location = New System.Drawing.Point(3, 16)
        Me.GridÖgrenciSayısı.MultiSelect = False
        Me.GridÖgrenciSayısı.Name = "GridÖgrenciSayısı"
        Me.GridÖgrenciSayısı.ReadOnly = True
        Me.GridÖgrenciSayısı.RowHeadersVisible = False
        Me.GridÖgrenciSayısı.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridÖgrenciSayısı.Size = New System.Drawing.Size(408, 141)
        Me.GridÖgrenciSayısı.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.FillWeight = 25.0!
        Me.DataGridViewTextBoxColumn11.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "DERS"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn16.HeaderText = "SAYI"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox12)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Controls.Add(Me.GroupBox10)
        Me.GroupBox5.Controls.Add(Me.GroupBox13)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox5.Location = New System.Drawing.Point(0, 571)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1184, 190)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RAPORLAR"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.BtnYazOturma)
        Me.GroupBox12.Controls.Add(Me.BtnYazimza)
        Me.GroupBox12.Controls.Add(Me.BtnYazPaket)
        Me.GroupBox12.Controls.Add(Me.BtnYazDersAdi)
        Me.GroupBox12.Controls.Add(Me.BtnKapat)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Location = New System.Drawing.Point(553, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(528, 171)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "YAZDIR"
        '
        'BtnYazOturma
        '
        Me.BtnYazOturma.Location = New System.Drawing.Point(10, 22)
        Me.BtnYazOturma.Name = "BtnYazOturma"
        Me.BtnYazOturma.Size = New System.Drawing.Size(120, 35)
        Me.BtnYazOturma.TabIndex = 0
        Me.BtnYazOturma.Text = "Oturma Düzeni"
        Me.BtnYazOturma.UseVisualStyleBackColor = True
        '
        'BtnYazimza
        '
        Me.BtnYazimza.Location = New System.Drawing.Point(10, 63)
        Me.BtnYazimza.Name = "BtnYazimza"
        Me.BtnYazimza.Size = New System.Drawing.Size(120, 35)
        Me.BtnYazimza.TabIndex = 1
        Me.BtnYazimza.Text = "İmza Sirküsü"
        Me.BtnYazimza.UseVisualStyleBackColor = True
        '
        'BtnYazPaket
        '
        Me.BtnYazPaket.Location = New System.Drawing.Point(140, 22)
        Me.BtnYazPaket.Name = "BtnYazPaket"
        Me.BtnYazPaket.Size = New System.Drawing.Size(120, 35)
        Me.BtnYazPaket.TabIndex = 2
        Me.BtnYazPaket.Text = "Paket"
        Me.BtnYazPaket.UseVisualStyleBackColor = True
        '
        'BtnYazDersAdi
        '
        Me.BtnYazDersAdi.Location = New System.Drawing.Point(140, 63)
        Me.BtnYazDersAdi.Name = "BtnYazDersAdi"
        Me.BtnYazDersAdi.Size = New System.Drawing.Size(120, 35)
        Me.BtnYazDersAdi.TabIndex = 3
        Me.BtnYazDersAdi.Text = "Ders Adı"
        Me.BtnYazDersAdi.UseVisualStyleBackColor = True
        '
        'BtnKapat
        '
        Me.BtnKapat.Location = New System.Drawing.Point(140, 120)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(120, 35)
        Me.BtnKapat.TabIndex = 4
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CircleBar0)
        Me.GroupBox4.Controls.Add(Me.LBLbar0)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox4.Location = New System.Drawing.Point(1081, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(100, 171)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'CircleBar0
        '
        Me.CircleBar0.Location = New System.Drawing.Point(10, 19)
        Me.CircleBar0.Maximum = CType(100, Long)
        Me.CircleBar0.Name = "CircleBar0"
        Me.CircleBar0.Size = New System.Drawing.Size(80, 80)
        Me.CircleBar0.TabIndex = 0
        Me.CircleBar0.Value = CType(0, Long)
        '
        'LBLbar0
        '
        Me.LBLbar0.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LBLbar0.Location = New System.Drawing.Point(3, 138)
        Me.LBLbar0.Name = "LBLbar0"
        Me.LBLbar0.Size = New System.Drawing.Size(94, 30)
        Me.LBLbar0.TabIndex = 1
        Me.LBLbar0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label1)
        Me.GroupBox10.Controls.Add(Me.ComboPaketSayfa)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Controls.Add(Me.ComboPaketYazıtipi)
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Controls.Add(Me.ComboPaketYazıBoyutu)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox10.Location = New System.Drawing.Point(353, 16)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 171)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "PAKET / DERS ADI ETİKETİ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Etiket Sayısı :"
        '
        'ComboPaketSayfa
        '
        Me.ComboPaketSayfa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaketSayfa.Items.AddRange(New Object() {"1", "2", "4", "6", "8", "12", "16", "18", "24"})
        Me.ComboPaketSayfa.Location = New System.Drawing.Point(90, 25)
        Me.ComboPaketSayfa.Name = "ComboPaketSayfa"
        Me.ComboPaketSayfa.Size = New System.Drawing.Size(100, 21)
        Me.ComboPaketSayfa.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Yazı Tipi :"
        '
        'ComboPaketYazıtipi
        '
        Me.ComboPaketYazıtipi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaketYazıtipi.Items.AddRange(New Object() {"Normal", "Kalın", "İtalik", "Kalın-İtalik"})
        Me.ComboPaketYazıtipi.Location = New System.Drawing.Point(90, 58)
        Me.ComboPaketYazıtipi.Name = "ComboPaketYazıtipi"
        Me.ComboPaketYazıtipi.Size = New System.Drawing.Size(100, 21)
        Me.ComboPaketYazıtipi.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Yazı Boyutu :"
        '
        'ComboPaketYazıBoyutu
        '
        Me.ComboPaketYazıBoyutu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaketYazıBoyutu.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "24", "28"})
        Me.ComboPaketYazıBoyutu.Location = New System.Drawing.Point(90, 91)
        Me.ComboPaketYazıBoyutu.Name = "ComboPaketYazıBoyutu"
        Me.ComboPaketYazıBoyutu.Size = New System.Drawing.Size(100, 21)
        Me.ComboPaketYazıBoyutu.TabIndex = 5
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.GroupBox9)
        Me.GroupBox13.Controls.Add(Me.GroupBox11)
        Me.GroupBox13.Controls.Add(Me.Label4)
        Me.GroupBox13.Controls.Add(Me.Comboüstboşluk)
        Me.GroupBox13.Controls.Add(Me.Label5)
        Me.GroupBox13.Controls.Add(Me.CByoklama)
        Me.GroupBox13.Controls.Add(Me.CBoxBEP)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox13.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(350, 171)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "OTURMA DÜZENİ"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RBtnDikey)
        Me.GroupBox14.Controls.Add(Me.RBtnYatay)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(100, 70)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Sayfa Yönü"
        '
        'RBtnDikey
        '
        Me.RBtnDikey.AutoSize = True
        Me.RBtnDikey.Location = New System.Drawing.Point(10, 20)
        Me.RBtnDikey.Name = "RBtnDikey"
        Me.RBtnDikey.Size = New System.Drawing.Size(52, 17)
        Me.RBtnDikey.TabIndex = 0
        Me.RBtnDikey.Text = "Dikey"
        Me.RBtnDikey.UseVisualStyleBackColor = True
        '
        'RBtnYatay
        '
        Me.RBtnYatay.AutoSize = True
        Me.RBtnYatay.Location = New System.Drawing.Point(10, 43)
        Me.RBtnYatay.Name = "RBtnYatay"
        Me.RBtnYatay.Size = New System.Drawing.Size(52, 17)
        Me.RBtnYatay.TabIndex = 1
        Me.RBtnYatay.Text = "Yatay"
        Me.RBtnYatay.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RBtnNormal)
        Me.GroupBox9.Controls.Add(Me.RBtnFoto)
        Me.GroupBox9.Location = New System.Drawing.Point(112, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(100, 70)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Plan"
        '
        'RBtnNormal
        '
        Me.RBtnNormal.AutoSize = True
        Me.RBtnNormal.Location = New System.Drawing.Point(10, 20)
        Me.RBtnNormal.Name = "RBtnNormal"
        Me.RBtnNormal.Size = New System.Drawing.Size(58, 17)
        Me.RBtnNormal.TabIndex = 0
        Me.RBtnNormal.Text = "Normal"
        Me.RBtnNormal.UseVisualStyleBackColor = True
        '
        'RBtnFoto
        '
        Me.RBtnFoto.AutoSize = True
        Me.RBtnFoto.Location = New System.Drawing.Point(10, 43)
        Me.RBtnFoto.Name = "RBtnFoto"
        Me.RBtnFoto.Size = New System.Drawing.Size(73, 17)
        Me.RBtnFoto.TabIndex = 1
        Me.RBtnFoto.Text = "Fotoğraflı"
        Me.RBtnFoto.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CBögrBilgileri0)
        Me.GroupBox11.Controls.Add(Me.CBögrBilgileri1)
        Me.GroupBox11.Controls.Add(Me.CBögrBilgileri2)
        Me.GroupBox11.Location = New System.Drawing.Point(218, 19)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(120, 92)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Öğrenci Bilgileri"
        '
        'CBögrBilgileri0
        '
        Me.CBögrBilgileri0.AutoSize = True
        Me.CBögrBilgileri0.Checked = True
        Me.CBögrBilgileri0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBögrBilgileri0.Location = New System.Drawing.Point(10, 20)
        Me.CBögrBilgileri0.Name = "CBögrBilgileri0"
        Me.CBögrBilgileri0.Size = New System.Drawing.Size(77, 17)
        Me.CBögrBilgileri0.TabIndex = 0
        Me.CBögrBilgileri0.Text = "Adı Soyadı"
        Me.CBögrBilgileri0.UseVisualStyleBackColor = True
        '
        'CBögrBilgileri1
        '
        Me.CBögrBilgileri1.AutoSize = True
        Me.CBögrBilgileri1.Checked = True
        Me.CBögrBilgileri1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBögrBilgileri1.Location = New System.Drawing.Point(10, 43)
        Me.CBögrBilgileri1.Name = "CBögrBilgileri1"
        Me.CBögrBilgileri1.Size = New System.Drawing.Size(65, 17)
        Me.CBögrBilgileri1.TabIndex = 1
        Me.CBögrBilgileri1.Text = "Okul No"
        Me.CBögrBilgileri1.UseVisualStyleBackColor = True
        '
        'CBögrBilgileri2
        '
        Me.CBögrBilgileri2.AutoSize = True
        Me.CBögrBilgileri2.Checked = True
        Me.CBögrBilgileri2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBögrBilgileri2.Location = New System.Drawing.Point(10, 66)
        Me.CBögrBilgileri2.Name = "CBögrBilgileri2"
        Me.CBögrBilgileri2.Size = New System.Drawing.Size(50, 17)
        Me.CBögrBilgileri2.TabIndex = 2
        Me.CBögrBilgileri2.Text = "Sınıfı"
        Me.CBögrBilgileri2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Üst Boşluk :"
        '
        'Comboüstboşluk
        '
        Me.Comboüstboşluk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comboüstboşluk.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60"})
        Me.Comboüstboşluk.Location = New System.Drawing.Point(80, 98)
        Me.Comboüstboşluk.Name = "Comboüstboşluk"
        Me.Comboüstboşluk.Size = New System.Drawing.Size(60, 21)
        Me.Comboüstboşluk.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(146, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "nokta"
        '
        'CByoklama
        '
        Me.CByoklama.AutoSize = True
        Me.CByoklama.Location = New System.Drawing.Point(10, 126)
        Me.CByoklama.Name = "CByoklama"
        Me.CByoklama.Size = New System.Drawing.Size(98, 17)
        Me.CByoklama.TabIndex = 6
        Me.CByoklama.Text = "Yoklama Listesi"
        Me.CByoklama.UseVisualStyleBackColor = True
        '
        'CBoxBEP
        '
        Me.CBoxBEP.AutoSize = True
        Me.CBoxBEP.Location = New System.Drawing.Point(10, 148)
        Me.CBoxBEP.Name = "CBoxBEP"
        Me.CBoxBEP.Size = New System.Drawing.Size(170, 17)
        Me.CBoxBEP.TabIndex = 7
        Me.CBoxBEP.Text = "BEP'li öğrencileri renklendir"
        Me.CBoxBEP.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Rpr107OturmaDüzenleri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 761)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Name = "Rpr107OturmaDüzenleri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Oturma Düzenleri ve Salon Raporları"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GrdTarih, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DerslerList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.SalonList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.GridÖgrenciSayısı, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
