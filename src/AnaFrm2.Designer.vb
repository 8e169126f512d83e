<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnaFrm2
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
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnSalonDagitim = New System.Windows.Forms.Button()
        Me.BtnSoruAtama = New System.Windows.Forms.Button()
        Me.BtnNakilGelen = New System.Windows.Forms.Button()
        Me.BtnOturmaDuzenleri = New System.Windows.Forms.Button()
        Me.BtnAtananDersler = New System.Windows.Forms.Button()
        Me.LBLokul = New System.Windows.Forms.Label()
        Me.GridÖgrenciler = New System.Windows.Forms.DataGridView()
        Me.ColSınıf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOkulNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAdıSoyadı = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCinsiyeti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.GridÖgrenciler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnSalonDagitim)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnSoruAtama)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnNakilGelen)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnOturmaDuzenleri)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnAtananDersler)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 30)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(784, 46)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'BtnSalonDagitim
        '
        Me.BtnSalonDagitim.Location = New System.Drawing.Point(3, 3)
        Me.BtnSalonDagitim.Name = "BtnSalonDagitim"
        Me.BtnSalonDagitim.Size = New System.Drawing.Size(150, 38)
        Me.BtnSalonDagitim.TabIndex = 0
        Me.BtnSalonDagitim.Text = "Salon Dağıtımı"
        Me.BtnSalonDagitim.UseVisualStyleBackColor = True
        '
        'BtnSoruAtama
        '
        Me.BtnSoruAtama.Location = New System.Drawing.Point(159, 3)
        Me.BtnSoruAtama.Name = "BtnSoruAtama"
        Me.BtnSoruAtama.Size = New System.Drawing.Size(150, 38)
        Me.BtnSoruAtama.TabIndex = 1
        Me.BtnSoruAtama.Text = "Soru Atama"
        Me.BtnSoruAtama.UseVisualStyleBackColor = True
        '
        'BtnNakilGelen
        '
        Me.BtnNakilGelen.Location = New System.Drawing.Point(315, 3)
        Me.BtnNakilGelen.Name = "BtnNakilGelen"
        Me.BtnNakilGelen.Size = New System.Drawing.Size(150, 38)
        Me.BtnNakilGelen.TabIndex = 2
        Me.BtnNakilGelen.Text = "Nakil Gelen Öğrenciler"
        Me.BtnNakilGelen.UseVisualStyleBackColor = True
        '
        'BtnOturmaDuzenleri
        '
        Me.BtnOturmaDuzenleri.Location = New System.Drawing.Point(471, 3)
        Me.BtnOturmaDuzenleri.Name = "BtnOturmaDuzenleri"
        Me.BtnOturmaDuzenleri.Size = New System.Drawing.Size(150, 38)
        Me.BtnOturmaDuzenleri.TabIndex = 3
        Me.BtnOturmaDuzenleri.Text = "Oturma Düzenleri"
        Me.BtnOturmaDuzenleri.UseVisualStyleBackColor = True
        '
        'BtnAtananDersler
        '
        Me.BtnAtananDersler.Location = New System.Drawing.Point(627, 3)
        Me.BtnAtananDersler.Name = "BtnAtananDersler"
        Me.BtnAtananDersler.Size = New System.Drawing.Size(150, 38)
        Me.BtnAtananDersler.TabIndex = 4
        Me.BtnAtananDersler.Text = "Öğrenci Dersleri"
        Me.BtnAtananDersler.UseVisualStyleBackColor = True
        '
        'LBLokul
        '
        Me.LBLokul.Dock = System.Windows.Forms.DockStyle.Top
        Me.LBLokul.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLokul.Location = New System.Drawing.Point(0, 0)
        Me.LBLokul.Name = "LBLokul"
        Me.LBLokul.Size = New System.Drawing.Size(784, 30)
        Me.LBLokul.TabIndex = 1
        Me.LBLokul.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridÖgrenciler
        '
        Me.GridÖgrenciler.AllowUserToAddRows = False
        Me.GridÖgrenciler.AllowUserToDeleteRows = False
        Me.GridÖgrenciler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridÖgrenciler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridÖgrenciler.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSınıf, Me.ColOkulNo, Me.ColAdıSoyadı, Me.ColCinsiyeti})
        Me.GridÖgrenciler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridÖgrenciler.Location = New System.Drawing.Point(0, 76)
        Me.GridÖgrenciler.MultiSelect = False
        Me.GridÖgrenciler.Name = "GridÖgrenciler"
        Me.GridÖgrenciler.ReadOnly = True
        Me.GridÖgrenciler.RowHeadersVisible = False
        Me.GridÖgrenciler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridÖgrenciler.Size = New System.Drawing.Size(784, 385)
        Me.GridÖgrenciler.TabIndex = 2
        '
        'ColSınıf
        '
        Me.ColSınıf.FillWeight = 20.0!
        Me.ColSınıf.HeaderText = "SINIF"
        Me.ColSınıf.Name = "ColSınıf"
        Me.ColSınıf.ReadOnly = True
        '
        'ColOkulNo
        '
        Me.ColOkulNo.FillWeight = 20.0!
        Me.ColOkulNo.HeaderText = "NO"
        Me.ColOkulNo.Name = "ColOkulNo"
        Me.ColOkulNo.ReadOnly = True
        '
        'ColAdıSoyadı
        '
        Me.ColAdıSoyadı.HeaderText = "ADI SOYADI"
        Me.ColAdıSoyadı.Name = "ColAdıSoyadı"
        Me.ColAdıSoyadı.ReadOnly = True
        '
        'ColCinsiyeti
        '
        Me.ColCinsiyeti.FillWeight = 20.0!
        Me.ColCinsiyeti.HeaderText = "CİNSİYETİ"
        Me.ColCinsiyeti.Name = "ColCinsiyeti"
        Me.ColCinsiyeti.ReadOnly = True
        '
        'AnaFrm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.GridÖgrenciler)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.LBLokul)
        Me.Name = "AnaFrm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sınav İşlemleri"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.GridÖgrenciler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents BtnSalonDagitim As Button
    Friend WithEvents BtnSoruAtama As Button
    Friend WithEvents BtnNakilGelen As Button
    Friend WithEvents BtnOturmaDuzenleri As Button
    Friend WithEvents LBLokul As Label
    Friend WithEvents BtnAtananDersler As Button
    Friend WithEvents GridÖgrenciler As DataGridView
    Friend WithEvents ColSınıf As DataGridViewTextBoxColumn
    Friend WithEvents ColOkulNo As DataGridViewTextBoxColumn
    Friend WithEvents ColAdıSoyadı As DataGridViewTextBoxColumn
    Friend WithEvents ColCinsiyeti As DataGridViewTextBoxColumn
End Class
