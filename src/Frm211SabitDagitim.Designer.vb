<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm211SabitDagitim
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LBLsınav = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SınavList = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSabitDagit = New System.Windows.Forms.Button()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SınavList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LBLsınav)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(484, 76)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SINAV"
        '
        'LBLsınav
        '
        Me.LBLsınav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLsınav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLsınav.Location = New System.Drawing.Point(3, 16)
        Me.LBLsınav.Name = "LBLsınav"
        Me.LBLsınav.Size = New System.Drawing.Size(478, 24)
        Me.LBLsınav.TabIndex = 0
        Me.LBLsınav.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(478, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bu sınavda yeri olmayan öğrenciler, aşağıda seçilen sınavda oturdukları salon ve yere oturtulur. O yer bu sınavda doluysa öğrenci yerleştirilmez."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SınavList)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(484, 249)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DAĞITIMI KAYDEDİLMİŞ SINAVLAR"
        '
        'SınavList
        '
        Me.SınavList.AllowUserToAddRows = False
        Me.SınavList.AllowUserToDeleteRows = False
        Me.SınavList.AllowUserToResizeRows = False
        Me.SınavList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.SınavList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SınavList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.SınavList.ColumnHeadersHeight = 30
        Me.SınavList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.SınavList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SınavList.EnableHeadersVisualStyles = False
        Me.SınavList.Location = New System.Drawing.Point(3, 16)
        Me.SınavList.MultiSelect = False
        Me.SınavList.Name = "SınavList"
        Me.SınavList.ReadOnly = True
        Me.SınavList.RowHeadersVisible = False
        Me.SınavList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SınavList.Size = New System.Drawing.Size(478, 230)
        Me.SınavList.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.FillWeight = 40.0!
        Me.Column1.HeaderText = "KOD"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "TARİH"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "GÜN"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 60.0!
        Me.Column4.HeaderText = "SAAT"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'BtnSabitDagit
        '
        Me.BtnSabitDagit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnSabitDagit.Location = New System.Drawing.Point(0, 325)
        Me.BtnSabitDagit.Name = "BtnSabitDagit"
        Me.BtnSabitDagit.Size = New System.Drawing.Size(484, 36)
        Me.BtnSabitDagit.TabIndex = 2
        Me.BtnSabitDagit.Text = "Seçilen Sınavdaki Yerlere Oturt"
        Me.BtnSabitDagit.UseVisualStyleBackColor = True
        '
        'BtnKapat
        '
        Me.BtnKapat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnKapat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnKapat.Location = New System.Drawing.Point(0, 361)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(484, 36)
        Me.BtnKapat.TabIndex = 3
        Me.BtnKapat.Text = "Kapat"
        Me.BtnKapat.UseVisualStyleBackColor = True
        '
        'Frm211SabitDagitim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnKapat
        Me.ClientSize = New System.Drawing.Size(484, 397)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnSabitDagit)
        Me.Controls.Add(Me.BtnKapat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm211SabitDagitim"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sabit Dağıtım"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.SınavList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LBLsınav As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents SınavList As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents BtnSabitDagit As Button
    Friend WithEvents BtnKapat As Button
End Class
