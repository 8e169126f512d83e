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
        Me.LBLokul = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnSalonDagitim)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnSoruAtama)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnNakilGelen)
        Me.FlowLayoutPanel1.Controls.Add(Me.BtnOturmaDuzenleri)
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
        'AnaFrm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.LBLokul)
        Me.Name = "AnaFrm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sınav İşlemleri"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents BtnSalonDagitim As Button
    Friend WithEvents BtnSoruAtama As Button
    Friend WithEvents BtnNakilGelen As Button
    Friend WithEvents BtnOturmaDuzenleri As Button
    Friend WithEvents LBLokul As Label
End Class
