<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm112AtananDersler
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm112AtananDersler))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GridSınıfaAtananDersler = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CBtümüSinif = New System.Windows.Forms.CheckBox()
        Me.BtndersAta = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LBLsinif = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GridÖgrenciyeAtananDersler = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CBtümüÖgrenci = New System.Windows.Forms.CheckBox()
        Me.BtnDersSil = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LBLögrenci = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridSınıfaAtananDersler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridÖgrenciyeAtananDersler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.GroupBox1.Controls.Add(Me.GridSınıfaAtananDersler)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.BtndersAta)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(744, 692)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SINIFA ATANAN DERSLER"
        '
        'GridSınıfaAtananDersler
        '
        Me.GridSınıfaAtananDersler.AllowUserToAddRows = False
        Me.GridSınıfaAtananDersler.AllowUserToDeleteRows = False
        Me.GridSınıfaAtananDersler.AllowUserToResizeColumns = False
        Me.GridSınıfaAtananDersler.AllowUserToResizeRows = False
        Me.GridSınıfaAtananDersler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridSınıfaAtananDersler.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridSınıfaAtananDersler.ColumnHeadersHeight = 33
        Me.GridSınıfaAtananDersler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.Column4, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6})
        Me.GridSınıfaAtananDersler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSınıfaAtananDersler.EnableHeadersVisualStyles = False
        Me.GridSınıfaAtananDersler.Location = New System.Drawing.Point(4, 132)
        Me.GridSınıfaAtananDersler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GridSınıfaAtananDersler.Name = "GridSınıfaAtananDersler"
        Me.GridSınıfaAtananDersler.ReadOnly = True
        Me.GridSınıfaAtananDersler.RowHeadersVisible = False
        Me.GridSınıfaAtananDersler.RowHeadersWidth = 62
        Me.GridSınıfaAtananDersler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSınıfaAtananDersler.Size = New System.Drawing.Size(736, 489)
        Me.GridSınıfaAtananDersler.TabIndex = 4
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.FillWeight = 25.0!
        Me.DataGridViewCheckBoxColumn1.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 8
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "DERS"
        Me.Column4.MinimumWidth = 8
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.FillWeight = 35.0!
        Me.Column1.HeaderText = "ATAMA"
        Me.Column1.MinimumWidth = 8
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.FillWeight = 30.0!
        Me.Column2.HeaderText = "KOD"
        Me.Column2.MinimumWidth = 8
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.FillWeight = 30.0!
        Me.Column3.HeaderText = "TARİH"
        Me.Column3.MinimumWidth = 8
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.FillWeight = 30.0!
        Me.Column5.HeaderText = "GÜN"
        Me.Column5.MinimumWidth = 8
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.FillWeight = 30.0!
        Me.Column6.HeaderText = "SAAT"
        Me.Column6.MinimumWidth = 8
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CBtümüSinif)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Location = New System.Drawing.Point(4, 87)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(736, 45)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'CBtümüSinif
        '
        Me.CBtümüSinif.AutoSize = True
        Me.CBtümüSinif.Location = New System.Drawing.Point(8, 14)
        Me.CBtümüSinif.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CBtümüSinif.Name = "CBtümüSinif"
        Me.CBtümüSinif.Size = New System.Drawing.Size(125, 24)
        Me.CBtümüSinif.TabIndex = 0
        Me.CBtümüSinif.Text = "Tümünü Seç"
        Me.CBtümüSinif.UseVisualStyleBackColor = True
        '
        'BtndersAta
        '
        Me.BtndersAta.BackColor = System.Drawing.Color.White
        Me.BtndersAta.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtndersAta.Image = CType(resources.GetObject("BtndersAta.Image"), System.Drawing.Image)
        Me.BtndersAta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtndersAta.Location = New System.Drawing.Point(4, 621)
        Me.BtndersAta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtndersAta.Name = "BtndersAta"
        Me.BtndersAta.Size = New System.Drawing.Size(736, 66)
        Me.BtndersAta.TabIndex = 8
        Me.BtndersAta.Text = "Seçili Dersleri Öğrenciye Kaydet"
        Me.BtndersAta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtndersAta.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LBLsinif)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(4, 24)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(736, 63)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'LBLsinif
        '
        Me.LBLsinif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLsinif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLsinif.Location = New System.Drawing.Point(74, 24)
        Me.LBLsinif.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLsinif.Name = "LBLsinif"
        Me.LBLsinif.Size = New System.Drawing.Size(658, 34)
        Me.LBLsinif.TabIndex = 6
        Me.LBLsinif.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(4, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 34)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "SINIF: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.NavajoWhite
        Me.GroupBox3.Controls.Add(Me.GridÖgrenciyeAtananDersler)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.BtnDersSil)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox3.Location = New System.Drawing.Point(744, 0)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(507, 692)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ÖĞRENCİYE ATANAN DERSLER"
        '
        'GridÖgrenciyeAtananDersler
        '
        Me.GridÖgrenciyeAtananDersler.AllowUserToAddRows = False
        Me.GridÖgrenciyeAtananDersler.AllowUserToDeleteRows = False
        Me.GridÖgrenciyeAtananDersler.AllowUserToResizeColumns = False
        Me.GridÖgrenciyeAtananDersler.AllowUserToResizeRows = False
        Me.GridÖgrenciyeAtananDersler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridÖgrenciyeAtananDersler.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridÖgrenciyeAtananDersler.ColumnHeadersHeight = 33
        Me.GridÖgrenciyeAtananDersler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn5})
        Me.GridÖgrenciyeAtananDersler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridÖgrenciyeAtananDersler.EnableHeadersVisualStyles = False
        Me.GridÖgrenciyeAtananDersler.Location = New System.Drawing.Point(4, 132)
        Me.GridÖgrenciyeAtananDersler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GridÖgrenciyeAtananDersler.Name = "GridÖgrenciyeAtananDersler"
        Me.GridÖgrenciyeAtananDersler.ReadOnly = True
        Me.GridÖgrenciyeAtananDersler.RowHeadersVisible = False
        Me.GridÖgrenciyeAtananDersler.RowHeadersWidth = 62
        Me.GridÖgrenciyeAtananDersler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridÖgrenciyeAtananDersler.Size = New System.Drawing.Size(499, 489)
        Me.GridÖgrenciyeAtananDersler.TabIndex = 4
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.FillWeight = 20.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "SIRA"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.FillWeight = 20.0!
        Me.DataGridViewCheckBoxColumn2.HeaderText = "SEÇ"
        Me.DataGridViewCheckBoxColumn2.MinimumWidth = 8
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "DERS"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 8
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CBtümüÖgrenci)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox6.Location = New System.Drawing.Point(4, 87)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Size = New System.Drawing.Size(499, 45)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        '
        'CBtümüÖgrenci
        '
        Me.CBtümüÖgrenci.AutoSize = True
        Me.CBtümüÖgrenci.Location = New System.Drawing.Point(8, 14)
        Me.CBtümüÖgrenci.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CBtümüÖgrenci.Name = "CBtümüÖgrenci"
        Me.CBtümüÖgrenci.Size = New System.Drawing.Size(125, 24)
        Me.CBtümüÖgrenci.TabIndex = 0
        Me.CBtümüÖgrenci.Text = "Tümünü Seç"
        Me.CBtümüÖgrenci.UseVisualStyleBackColor = True
        '
        'BtnDersSil
        '
        Me.BtnDersSil.BackColor = System.Drawing.Color.White
        Me.BtnDersSil.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnDersSil.Image = CType(resources.GetObject("BtnDersSil.Image"), System.Drawing.Image)
        Me.BtnDersSil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDersSil.Location = New System.Drawing.Point(4, 621)
        Me.BtnDersSil.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnDersSil.Name = "BtnDersSil"
        Me.BtnDersSil.Size = New System.Drawing.Size(499, 66)
        Me.BtnDersSil.TabIndex = 8
        Me.BtnDersSil.Text = "Seçili Dersleri Öğrenciden Sil"
        Me.BtnDersSil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnDersSil.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LBLögrenci)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(4, 24)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(499, 63)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        '
        'LBLögrenci
        '
        Me.LBLögrenci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLögrenci.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLögrenci.Location = New System.Drawing.Point(103, 24)
        Me.LBLögrenci.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBLögrenci.Name = "LBLögrenci"
        Me.LBLögrenci.Size = New System.Drawing.Size(392, 34)
        Me.LBLögrenci.TabIndex = 6
        Me.LBLögrenci.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(4, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 34)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "ÖĞRENCİ: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm112AtananDersler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(1251, 692)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm112AtananDersler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SINIF - ÖĞRENCİ DERS KARŞILAŞTIRMA"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridSınıfaAtananDersler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridÖgrenciyeAtananDersler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GridSınıfaAtananDersler As System.Windows.Forms.DataGridView
    Friend WithEvents BtndersAta As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LBLsinif As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GridÖgrenciyeAtananDersler As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDersSil As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LBLögrenci As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CBtümüSinif As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CBtümüÖgrenci As System.Windows.Forms.CheckBox
End Class
