Partial Class Frm212SoruAtama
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DersList = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CBoxTümü = New System.Windows.Forms.CheckBox()
        Me.SınıfList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.BtnEkle = New System.Windows.Forms.Button()
        Me.LBLseçilensınıf = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBLsınıfsayısı = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ÖgrenciList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col15 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ÖgrenciList0 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col14 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col16 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CBoxÖgrSeç = New System.Windows.Forms.CheckBox()
        Me.LBLseçilen = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LBLatanan = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBLtopögr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.BtnGösterYeni = New System.Windows.Forms.Button()
        Me.LBLsayfaSayisiYeni = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LBLsoruYoluYeni = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.BtnGöster = New System.Windows.Forms.Button()
        Me.LBLsayfaSayisi = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnAc = New System.Windows.Forms.Button()
        Me.LBLsoruYolu = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NUDüstbosluk = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CBoxOptikForm = New System.Windows.Forms.CheckBox()
        Me.RBtnCevapSemasi25 = New System.Windows.Forms.RadioButton()
        Me.RBtnCevapSemasi20 = New System.Windows.Forms.RadioButton()
        Me.CBoxCevapSemasi = New System.Windows.Forms.CheckBox()
        Me.CBoxSayfaNo = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GrpD = New System.Windows.Forms.RadioButton()
        Me.GrpC = New System.Windows.Forms.RadioButton()
        Me.GrpB = New System.Windows.Forms.RadioButton()
        Me.GrpA = New System.Windows.Forms.RadioButton()
        Me.ComboGrupSayısı = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Bar1 = New System.Windows.Forms.ProgressBar()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.BtnAciklamalar = New System.Windows.Forms.Button()
        Me.BtnAyrıSoru = New System.Windows.Forms.Button()
        Me.BtnTemizle = New System.Windows.Forms.Button()
        Me.BtnTümünüSil = New System.Windows.Forms.Button()
        Me.BtnSil = New System.Windows.Forms.Button()
        Me.BtnKaydet = New System.Windows.Forms.Button()
        Me.PdfAc = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DersList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.SınıfList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ÖgrenciList0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.NUDüstbosluk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 797)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DERSLER VE SINIFLAR"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DersList)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 330)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DAĞITIMI YAPILAN DERSLER"
        '
        'DersList
        '
        Me.DersList.AllowUserToAddRows = False
        Me.DersList.AllowUserToDeleteRows = False
        Me.DersList.AllowUserToResizeRows = False
        Me.DersList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DersList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DersList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DersList.ColumnHeadersHeight = 36
        Me.DersList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DersList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column20, Me.Column3, Me.Column13, Me.Column14})
        Me.DersList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DersList.EnableHeadersVisualStyles = False
        Me.DersList.Location = New System.Drawing.Point(3, 46)
        Me.DersList.MultiSelect = False
        Me.DersList.Name = "DersList"
        Me.DersList.ReadOnly = True
        Me.DersList.RowHeadersVisible = False
        Me.DersList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DersList.Size = New System.Drawing.Size(308, 281)
        Me.DersList.TabIndex = 1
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
        Me.Column2.FillWeight = 120.0!
        Me.Column2.HeaderText = "DERS"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.FillWeight = 50.0!
        Me.Column20.HeaderText = "SINAV KODU"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.FillWeight = 45.0!
        Me.Column3.HeaderText = "ATANDI"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.FillWeight = 30.0!
        Me.Column13.HeaderText = "Column13"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'Column14
        '
        Me.Column14.FillWeight = 30.0!
        Me.Column14.HeaderText = "Column14"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dersi seçiniz. Soruları atanan dersin ATANDI kutusunu işaretleyiniz."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CBoxTümü)
        Me.GroupBox4.Controls.Add(Me.SınıfList)
        Me.GroupBox4.Controls.Add(Me.GroupBox11)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox4.Location = New System.Drawing.Point(3, 346)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(314, 448)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "SINIFLAR"
        '
        'CBoxTümü
        '
        Me.CBoxTümü.BackColor = System.Drawing.SystemColors.Control
        Me.CBoxTümü.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBoxTümü.Location = New System.Drawing.Point(48, 18)
        Me.CBoxTümü.Name = "CBoxTümü"
        Me.CBoxTümü.Size = New System.Drawing.Size(100, 32)
        Me.CBoxTümü.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CBoxTümü, "Tüm sınıfları seç")
        Me.CBoxTümü.UseVisualStyleBackColor = False
        '
        'SınıfList
        '
        Me.SınıfList.AllowUserToAddRows = False
        Me.SınıfList.AllowUserToDeleteRows = False
        Me.SınıfList.AllowUserToResizeColumns = False
        Me.SınıfList.AllowUserToResizeRows = False
        Me.SınıfList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.SınıfList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SınıfList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.SınıfList.ColumnHeadersHeight = 36
        Me.SınıfList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.SınıfList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column4})
        Me.SınıfList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SınıfList.EnableHeadersVisualStyles = False
        Me.SınıfList.Location = New System.Drawing.Point(3, 16)
        Me.SınıfList.Name = "SınıfList"
        Me.SınıfList.ReadOnly = True
        Me.SınıfList.RowHeadersVisible = False
        Me.SınıfList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SınıfList.Size = New System.Drawing.Size(308, 349)
        Me.SınıfList.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewCheckBoxColumn1.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Width = 100
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 60.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "SINIF"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 100.0!
        Me.Column4.HeaderText = "ÖĞRETMEN"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.BtnEkle)
        Me.GroupBox11.Controls.Add(Me.LBLseçilensınıf)
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.LBLsınıfsayısı)
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox11.Location = New System.Drawing.Point(3, 365)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(308, 80)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        '
        'BtnEkle
        '
        Me.BtnEkle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEkle.Location = New System.Drawing.Point(8, 42)
        Me.BtnEkle.Name = "BtnEkle"
        Me.BtnEkle.Size = New System.Drawing.Size(292, 30)
        Me.BtnEkle.TabIndex = 4
        Me.BtnEkle.Text = "Ekle"
        Me.ToolTip1.SetToolTip(Me.BtnEkle, "Seçili sınıfların öğrencilerini listeye ekler")
        Me.BtnEkle.UseVisualStyleBackColor = True
        '
        'LBLseçilensınıf
        '
        Me.LBLseçilensınıf.Location = New System.Drawing.Point(225, 15)
        Me.LBLseçilensınıf.Name = "LBLseçilensınıf"
        Me.LBLseçilensınıf.ReadOnly = True
        Me.LBLseçilensınıf.Size = New System.Drawing.Size(40, 20)
        Me.LBLseçilensınıf.TabIndex = 3
        Me.LBLseçilensınıf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(130, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Seçilen Sınıf:"
        '
        'LBLsınıfsayısı
        '
        Me.LBLsınıfsayısı.Location = New System.Drawing.Point(80, 15)
        Me.LBLsınıfsayısı.Name = "LBLsınıfsayısı"
        Me.LBLsınıfsayısı.ReadOnly = True
        Me.LBLsınıfsayısı.Size = New System.Drawing.Size(40, 20)
        Me.LBLsınıfsayısı.TabIndex = 1
        Me.LBLsınıfsayısı.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Sınıf Sayısı:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox8)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(320, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(784, 797)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ÖĞRENCİLER"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ÖgrenciList)
        Me.GroupBox6.Controls.Add(Me.ÖgrenciList0)
        Me.GroupBox6.Controls.Add(Me.ListBox1)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 64)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(778, 550)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'ÖgrenciList
        '
        Me.ÖgrenciList.AllowUserToAddRows = False
        Me.ÖgrenciList.AllowUserToDeleteRows = False
        Me.ÖgrenciList.AllowUserToResizeRows = False
        Me.ÖgrenciList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ÖgrenciList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ÖgrenciList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ÖgrenciList.ColumnHeadersHeight = 48
        Me.ÖgrenciList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ÖgrenciList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Col13, Me.Col15})
        Me.ÖgrenciList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ÖgrenciList.EnableHeadersVisualStyles = False
        Me.ÖgrenciList.Location = New System.Drawing.Point(3, 16)
        Me.ÖgrenciList.Name = "ÖgrenciList"
        Me.ÖgrenciList.ReadOnly = True
        Me.ÖgrenciList.RowHeadersVisible = False
        Me.ÖgrenciList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ÖgrenciList.Size = New System.Drawing.Size(772, 531)
        Me.ÖgrenciList.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 60.0!
        Me.Column5.HeaderText = "SALON"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 40.0!
        Me.Column6.HeaderText = "YER NO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.FillWeight = 140.0!
        Me.Column7.HeaderText = "ADI SOYADI"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.FillWeight = 50.0!
        Me.Column8.HeaderText = "SINIFI"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.FillWeight = 45.0!
        Me.Column9.HeaderText = "NO"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.FillWeight = 200.0!
        Me.Column10.HeaderText = "SORU YOLU"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.FillWeight = 40.0!
        Me.Column11.HeaderText = "GRUP"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.FillWeight = 35.0!
        Me.Column12.HeaderText = "SEÇ"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Col13
        '
        Me.Col13.FillWeight = 60.0!
        Me.Col13.HeaderText = "AYRI SORU ÖĞRENCİSİ"
        Me.Col13.Name = "Col13"
        Me.Col13.ReadOnly = True
        '
        'Col15
        '
        Me.Col15.FillWeight = 60.0!
        Me.Col15.HeaderText = "AYRI SORU DERSİ"
        Me.Col15.Name = "Col15"
        Me.Col15.ReadOnly = True
        '
        'ÖgrenciList0
        '
        Me.ÖgrenciList0.AllowUserToAddRows = False
        Me.ÖgrenciList0.AllowUserToDeleteRows = False
        Me.ÖgrenciList0.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewCheckBoxColumn2, Me.Col14, Me.Col16})
        Me.ÖgrenciList0.Location = New System.Drawing.Point(20, 60)
        Me.ÖgrenciList0.Name = "ÖgrenciList0"
        Me.ÖgrenciList0.ReadOnly = True
        Me.ÖgrenciList0.RowHeadersVisible = False
        Me.ÖgrenciList0.Size = New System.Drawing.Size(240, 150)
        Me.ÖgrenciList0.TabIndex = 1
        Me.ÖgrenciList0.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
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
        Me.DataGridViewTextBoxColumn6.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn6.HeaderText = "YER NO"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 140.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "ADI SOYADI"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "SINIFI"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.FillWeight = 45.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "NO"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.FillWeight = 200.0!
        Me.DataGridViewTextBoxColumn10.HeaderText = "SORU YOLU"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn11.HeaderText = "GRUP"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.FillWeight = 35.0!
        Me.DataGridViewCheckBoxColumn2.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        '
        'Col14
        '
        Me.Col14.FillWeight = 60.0!
        Me.Col14.HeaderText = "AYRI SORU ÖĞRENCİSİ"
        Me.Col14.Name = "Col14"
        Me.Col14.ReadOnly = True
        '
        'Col16
        '
        Me.Col16.FillWeight = 60.0!
        Me.Col16.HeaderText = "AYRI SORU DERSİ"
        Me.Col16.Name = "Col16"
        Me.Col16.ReadOnly = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(280, 60)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 2
        Me.ListBox1.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CBoxÖgrSeç)
        Me.GroupBox8.Controls.Add(Me.LBLseçilen)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.LBLatanan)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.LBLtopögr)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox8.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(778, 48)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        '
        'CBoxÖgrSeç
        '
        Me.CBoxÖgrSeç.AutoSize = True
        Me.CBoxÖgrSeç.Location = New System.Drawing.Point(420, 19)
        Me.CBoxÖgrSeç.Name = "CBoxÖgrSeç"
        Me.CBoxÖgrSeç.Size = New System.Drawing.Size(85, 17)
        Me.CBoxÖgrSeç.TabIndex = 6
        Me.CBoxÖgrSeç.Text = "Tümünü Seç"
        Me.CBoxÖgrSeç.UseVisualStyleBackColor = True
        '
        'LBLseçilen
        '
        Me.LBLseçilen.Location = New System.Drawing.Point(345, 17)
        Me.LBLseçilen.Name = "LBLseçilen"
        Me.LBLseçilen.ReadOnly = True
        Me.LBLseçilen.Size = New System.Drawing.Size(50, 20)
        Me.LBLseçilen.TabIndex = 5
        Me.LBLseçilen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(290, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Seçilen:"
        '
        'LBLatanan
        '
        Me.LBLatanan.Location = New System.Drawing.Point(220, 17)
        Me.LBLatanan.Name = "LBLatanan"
        Me.LBLatanan.ReadOnly = True
        Me.LBLatanan.Size = New System.Drawing.Size(50, 20)
        Me.LBLatanan.TabIndex = 3
        Me.LBLatanan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(165, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Atanan:"
        '
        'LBLtopögr
        '
        Me.LBLtopögr.Location = New System.Drawing.Point(100, 17)
        Me.LBLtopögr.Name = "LBLtopögr"
        Me.LBLtopögr.ReadOnly = True
        Me.LBLtopögr.Size = New System.Drawing.Size(50, 20)
        Me.LBLtopögr.TabIndex = 1
        Me.LBLtopögr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Toplam Öğrenci:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox13)
        Me.GroupBox7.Controls.Add(Me.GroupBox10)
        Me.GroupBox7.Controls.Add(Me.GroupBox12)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox7.Location = New System.Drawing.Point(3, 614)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(778, 180)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "SORU ATAMA"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.BtnGösterYeni)
        Me.GroupBox13.Controls.Add(Me.LBLsayfaSayisiYeni)
        Me.GroupBox13.Controls.Add(Me.Label13)
        Me.GroupBox13.Controls.Add(Me.LBLsoruYoluYeni)
        Me.GroupBox13.Controls.Add(Me.Label14)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(173, 101)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(362, 76)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "OLUŞTURULAN SORU KİTAPÇIĞI"
        '
        'BtnGösterYeni
        '
        Me.BtnGösterYeni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGösterYeni.Location = New System.Drawing.Point(296, 42)
        Me.BtnGösterYeni.Name = "BtnGösterYeni"
        Me.BtnGösterYeni.Size = New System.Drawing.Size(60, 26)
        Me.BtnGösterYeni.TabIndex = 4
        Me.BtnGösterYeni.Text = "Göster"
        Me.BtnGösterYeni.UseVisualStyleBackColor = True
        '
        'LBLsayfaSayisiYeni
        '
        Me.LBLsayfaSayisiYeni.AutoSize = True
        Me.LBLsayfaSayisiYeni.Location = New System.Drawing.Point(90, 48)
        Me.LBLsayfaSayisiYeni.Name = "LBLsayfaSayisiYeni"
        Me.LBLsayfaSayisiYeni.Size = New System.Drawing.Size(13, 13)
        Me.LBLsayfaSayisiYeni.TabIndex = 3
        Me.LBLsayfaSayisiYeni.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Sayfa Sayısı:"
        '
        'LBLsoruYoluYeni
        '
        Me.LBLsoruYoluYeni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLsoruYoluYeni.Location = New System.Drawing.Point(90, 17)
        Me.LBLsoruYoluYeni.Name = "LBLsoruYoluYeni"
        Me.LBLsoruYoluYeni.ReadOnly = True
        Me.LBLsoruYoluYeni.Size = New System.Drawing.Size(266, 20)
        Me.LBLsoruYoluYeni.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Yeni Dosya:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.BtnGöster)
        Me.GroupBox10.Controls.Add(Me.LBLsayfaSayisi)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.BtnAc)
        Me.GroupBox10.Controls.Add(Me.LBLsoruYolu)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox10.Location = New System.Drawing.Point(173, 16)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(362, 85)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "SORU DOSYASI (PDF)"
        '
        'BtnGöster
        '
        Me.BtnGöster.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGöster.Location = New System.Drawing.Point(296, 48)
        Me.BtnGöster.Name = "BtnGöster"
        Me.BtnGöster.Size = New System.Drawing.Size(60, 26)
        Me.BtnGöster.TabIndex = 5
        Me.BtnGöster.Text = "Göster"
        Me.BtnGöster.UseVisualStyleBackColor = True
        '
        'LBLsayfaSayisi
        '
        Me.LBLsayfaSayisi.AutoSize = True
        Me.LBLsayfaSayisi.Location = New System.Drawing.Point(90, 54)
        Me.LBLsayfaSayisi.Name = "LBLsayfaSayisi"
        Me.LBLsayfaSayisi.Size = New System.Drawing.Size(13, 13)
        Me.LBLsayfaSayisi.TabIndex = 4
        Me.LBLsayfaSayisi.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Sayfa Sayısı:"
        '
        'BtnAc
        '
        Me.BtnAc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAc.Location = New System.Drawing.Point(296, 16)
        Me.BtnAc.Name = "BtnAc"
        Me.BtnAc.Size = New System.Drawing.Size(60, 26)
        Me.BtnAc.TabIndex = 2
        Me.BtnAc.Text = "Aç"
        Me.BtnAc.UseVisualStyleBackColor = True
        '
        'LBLsoruYolu
        '
        Me.LBLsoruYolu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBLsoruYolu.Location = New System.Drawing.Point(90, 19)
        Me.LBLsoruYolu.Name = "LBLsoruYolu"
        Me.LBLsoruYolu.ReadOnly = True
        Me.LBLsoruYolu.Size = New System.Drawing.Size(200, 20)
        Me.LBLsoruYolu.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Soru Dosyası:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CheckBox1)
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.Controls.Add(Me.NUDüstbosluk)
        Me.GroupBox12.Controls.Add(Me.Label10)
        Me.GroupBox12.Controls.Add(Me.CBoxOptikForm)
        Me.GroupBox12.Controls.Add(Me.RBtnCevapSemasi25)
        Me.GroupBox12.Controls.Add(Me.RBtnCevapSemasi20)
        Me.GroupBox12.Controls.Add(Me.CBoxCevapSemasi)
        Me.GroupBox12.Controls.Add(Me.CBoxSayfaNo)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox12.Location = New System.Drawing.Point(535, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(240, 161)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "BASKI SEÇENEKLERİ"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(10, 128)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(146, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "cm"
        '
        'NUDüstbosluk
        '
        Me.NUDüstbosluk.DecimalPlaces = 1
        Me.NUDüstbosluk.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUDüstbosluk.Location = New System.Drawing.Point(85, 97)
        Me.NUDüstbosluk.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDüstbosluk.Name = "NUDüstbosluk"
        Me.NUDüstbosluk.Size = New System.Drawing.Size(55, 20)
        Me.NUDüstbosluk.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.NUDüstbosluk, "Soruların sayfanın üstünden ne kadar aşağıdan başlayacağı (cm)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Üst Boşluk:"
        '
        'CBoxOptikForm
        '
        Me.CBoxOptikForm.AutoSize = True
        Me.CBoxOptikForm.Location = New System.Drawing.Point(10, 70)
        Me.CBoxOptikForm.Name = "CBoxOptikForm"
        Me.CBoxOptikForm.Size = New System.Drawing.Size(75, 17)
        Me.CBoxOptikForm.TabIndex = 4
        Me.CBoxOptikForm.Text = "Optik Form"
        Me.ToolTip1.SetToolTip(Me.CBoxOptikForm, "Çift sayfalara programın klasöründeki optik.jpg basılır")
        Me.CBoxOptikForm.UseVisualStyleBackColor = True
        '
        'RBtnCevapSemasi25
        '
        Me.RBtnCevapSemasi25.AutoSize = True
        Me.RBtnCevapSemasi25.Location = New System.Drawing.Point(175, 45)
        Me.RBtnCevapSemasi25.Name = "RBtnCevapSemasi25"
        Me.RBtnCevapSemasi25.Size = New System.Drawing.Size(37, 17)
        Me.RBtnCevapSemasi25.TabIndex = 3
        Me.RBtnCevapSemasi25.Text = "25"
        Me.RBtnCevapSemasi25.UseVisualStyleBackColor = True
        '
        'RBtnCevapSemasi20
        '
        Me.RBtnCevapSemasi20.AutoSize = True
        Me.RBtnCevapSemasi20.Location = New System.Drawing.Point(125, 45)
        Me.RBtnCevapSemasi20.Name = "RBtnCevapSemasi20"
        Me.RBtnCevapSemasi20.Size = New System.Drawing.Size(37, 17)
        Me.RBtnCevapSemasi20.TabIndex = 2
        Me.RBtnCevapSemasi20.Text = "20"
        Me.RBtnCevapSemasi20.UseVisualStyleBackColor = True
        '
        'CBoxCevapSemasi
        '
        Me.CBoxCevapSemasi.AutoSize = True
        Me.CBoxCevapSemasi.Location = New System.Drawing.Point(10, 45)
        Me.CBoxCevapSemasi.Name = "CBoxCevapSemasi"
        Me.CBoxCevapSemasi.Size = New System.Drawing.Size(93, 17)
        Me.CBoxCevapSemasi.TabIndex = 1
        Me.CBoxCevapSemasi.Text = "Cevap Şeması"
        Me.CBoxCevapSemasi.UseVisualStyleBackColor = True
        '
        'CBoxSayfaNo
        '
        Me.CBoxSayfaNo.AutoSize = True
        Me.CBoxSayfaNo.Location = New System.Drawing.Point(10, 20)
        Me.CBoxSayfaNo.Name = "CBoxSayfaNo"
        Me.CBoxSayfaNo.Size = New System.Drawing.Size(106, 17)
        Me.CBoxSayfaNo.TabIndex = 0
        Me.CBoxSayfaNo.Text = "Sayfa Numarası"
        Me.CBoxSayfaNo.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GrpD)
        Me.GroupBox9.Controls.Add(Me.GrpC)
        Me.GroupBox9.Controls.Add(Me.GrpB)
        Me.GroupBox9.Controls.Add(Me.GrpA)
        Me.GroupBox9.Controls.Add(Me.ComboGrupSayısı)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox9.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(170, 161)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GRUPLAR"
        '
        'GrpD
        '
        Me.GrpD.AutoSize = True
        Me.GrpD.Location = New System.Drawing.Point(90, 84)
        Me.GrpD.Name = "GrpD"
        Me.GrpD.Size = New System.Drawing.Size(64, 17)
        Me.GrpD.TabIndex = 5
        Me.GrpD.Text = "D Grubu"
        Me.GrpD.UseVisualStyleBackColor = True
        '
        'GrpC
        '
        Me.GrpC.AutoSize = True
        Me.GrpC.Location = New System.Drawing.Point(12, 84)
        Me.GrpC.Name = "GrpC"
        Me.GrpC.Size = New System.Drawing.Size(63, 17)
        Me.GrpC.TabIndex = 4
        Me.GrpC.Text = "C Grubu"
        Me.GrpC.UseVisualStyleBackColor = True
        '
        'GrpB
        '
        Me.GrpB.AutoSize = True
        Me.GrpB.Location = New System.Drawing.Point(90, 56)
        Me.GrpB.Name = "GrpB"
        Me.GrpB.Size = New System.Drawing.Size(63, 17)
        Me.GrpB.TabIndex = 3
        Me.GrpB.Text = "B Grubu"
        Me.GrpB.UseVisualStyleBackColor = True
        '
        'GrpA
        '
        Me.GrpA.AutoSize = True
        Me.GrpA.Location = New System.Drawing.Point(12, 56)
        Me.GrpA.Name = "GrpA"
        Me.GrpA.Size = New System.Drawing.Size(63, 17)
        Me.GrpA.TabIndex = 2
        Me.GrpA.Text = "A Grubu"
        Me.GrpA.UseVisualStyleBackColor = True
        '
        'ComboGrupSayısı
        '
        Me.ComboGrupSayısı.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGrupSayısı.FormattingEnabled = True
        Me.ComboGrupSayısı.Location = New System.Drawing.Point(90, 22)
        Me.ComboGrupSayısı.Name = "ComboGrupSayısı"
        Me.ComboGrupSayısı.Size = New System.Drawing.Size(60, 21)
        Me.ComboGrupSayısı.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Grup Sayısı:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Bar1)
        Me.GroupBox1.Controls.Add(Me.BtnKapat)
        Me.GroupBox1.Controls.Add(Me.BtnAciklamalar)
        Me.GroupBox1.Controls.Add(Me.BtnAyrıSoru)
        Me.GroupBox1.Controls.Add(Me.BtnTemizle)
        Me.GroupBox1.Controls.Add(Me.BtnTümünüSil)
        Me.GroupBox1.Controls.Add(Me.BtnSil)
        Me.GroupBox1.Controls.Add(Me.BtnKaydet)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 797)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1104, 60)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bar1.Location = New System.Drawing.Point(746, 22)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(242, 22)
        Me.Bar1.TabIndex = 7
        Me.Bar1.Visible = False
        '
        'BtnKapat
        '
        Me.BtnKapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnKapat.Location = New System.Drawing.Point(996, 16)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(100, 34)
        Me.BtnKapat.TabIndex = 6
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'BtnAciklamalar
        '
        Me.BtnAciklamalar.Location = New System.Drawing.Point(638, 16)
        Me.BtnAciklamalar.Name = "BtnAciklamalar"
        Me.BtnAciklamalar.Size = New System.Drawing.Size(100, 34)
        Me.BtnAciklamalar.TabIndex = 5
        Me.BtnAciklamalar.Text = "Açıklamalar"
        Me.BtnAciklamalar.UseVisualStyleBackColor = True
        '
        'BtnAyrıSoru
        '
        Me.BtnAyrıSoru.Location = New System.Drawing.Point(432, 16)
        Me.BtnAyrıSoru.Name = "BtnAyrıSoru"
        Me.BtnAyrıSoru.Size = New System.Drawing.Size(200, 34)
        Me.BtnAyrıSoru.TabIndex = 4
        Me.BtnAyrıSoru.Text = "Ayrı Soru Basılacakları Göster"
        Me.BtnAyrıSoru.UseVisualStyleBackColor = True
        '
        'BtnTemizle
        '
        Me.BtnTemizle.Location = New System.Drawing.Point(326, 16)
        Me.BtnTemizle.Name = "BtnTemizle"
        Me.BtnTemizle.Size = New System.Drawing.Size(100, 34)
        Me.BtnTemizle.TabIndex = 3
        Me.BtnTemizle.Text = "Temizle"
        Me.BtnTemizle.UseVisualStyleBackColor = True
        '
        'BtnTümünüSil
        '
        Me.BtnTümünüSil.Location = New System.Drawing.Point(220, 16)
        Me.BtnTümünüSil.Name = "BtnTümünüSil"
        Me.BtnTümünüSil.Size = New System.Drawing.Size(100, 34)
        Me.BtnTümünüSil.TabIndex = 2
        Me.BtnTümünüSil.Text = "Tümünü Sil"
        Me.ToolTip1.SetToolTip(Me.BtnTümünüSil, "Bütün derslerin soru atamalarını ve sorular klasörünü siler")
        Me.BtnTümünüSil.UseVisualStyleBackColor = True
        '
        'BtnSil
        '
        Me.BtnSil.Location = New System.Drawing.Point(114, 16)
        Me.BtnSil.Name = "BtnSil"
        Me.BtnSil.Size = New System.Drawing.Size(100, 34)
        Me.BtnSil.TabIndex = 1
        Me.BtnSil.Text = "Sil"
        Me.ToolTip1.SetToolTip(Me.BtnSil, "Seçili öğrencilerin sorularını siler")
        Me.BtnSil.UseVisualStyleBackColor = True
        '
        'BtnKaydet
        '
        Me.BtnKaydet.Location = New System.Drawing.Point(8, 16)
        Me.BtnKaydet.Name = "BtnKaydet"
        Me.BtnKaydet.Size = New System.Drawing.Size(100, 34)
        Me.BtnKaydet.TabIndex = 0
        Me.BtnKaydet.Text = "Kaydet"
        Me.ToolTip1.SetToolTip(Me.BtnKaydet, "Soru kitapçığını oluşturur ve seçili öğrencilere atar")
        Me.BtnKaydet.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Frm212SoruAtama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1104, 857)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm212SoruAtama"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SORU ATAMA"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DersList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.SınıfList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.ÖgrenciList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ÖgrenciList0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.NUDüstbosluk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnKaydet As Button
    Friend WithEvents BtnTümünüSil As Button
    Friend WithEvents BtnSil As Button
    Friend WithEvents BtnKapat As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DersList As DataGridView
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents BtnEkle As Button
    Friend WithEvents LBLseçilensınıf As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents LBLsınıfsayısı As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents SınıfList As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents ÖgrenciList As DataGridView
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CBoxÖgrSeç As CheckBox
    Friend WithEvents LBLtopögr As TextBox
    Friend WithEvents LBLatanan As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LBLseçilen As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents ComboGrupSayısı As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents LBLsoruYolu As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents BtnAc As Button
    Friend WithEvents GrpD As RadioButton
    Friend WithEvents GrpC As RadioButton
    Friend WithEvents GrpB As RadioButton
    Friend WithEvents GrpA As RadioButton
    Friend WithEvents CBoxTümü As CheckBox
    Friend WithEvents BtnTemizle As Button
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents PdfAc As OpenFileDialog
    Friend WithEvents BtnGöster As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents LBLsayfaSayisi As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents BtnAciklamalar As Button
    Friend WithEvents ÖgrenciList0 As DataGridView
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
End Class
