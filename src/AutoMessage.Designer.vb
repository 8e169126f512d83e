<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoMessage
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LBLmesaj = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CircleBar1 = New zenteRen.CircleBar()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LBLmesaj)
        Me.GroupBox1.Controls.Add(Me.CircleBar1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 132)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'LBLmesaj
        '
        Me.LBLmesaj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLmesaj.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLmesaj.ForeColor = System.Drawing.Color.White
        Me.LBLmesaj.Location = New System.Drawing.Point(116, 16)
        Me.LBLmesaj.Name = "LBLmesaj"
        Me.LBLmesaj.Size = New System.Drawing.Size(375, 113)
        Me.LBLmesaj.TabIndex = 0
        Me.LBLmesaj.Text = "Kaydedildi."
        Me.LBLmesaj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'CircleBar1
        '
        Me.CircleBar1.BackColor = System.Drawing.Color.Black
        Me.CircleBar1.BarColor1 = System.Drawing.Color.Black
        Me.CircleBar1.BarColor2 = System.Drawing.Color.GreenYellow
        Me.CircleBar1.BarWidth = 21.0!
        Me.CircleBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CircleBar1.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.CircleBar1.ForeColor = System.Drawing.Color.White
        Me.CircleBar1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.CircleBar1.LineColor = System.Drawing.Color.Black
        Me.CircleBar1.LineWidth = 21
        Me.CircleBar1.Location = New System.Drawing.Point(3, 16)
        Me.CircleBar1.Maximum = CType(100, Long)
        Me.CircleBar1.MinimumSize = New System.Drawing.Size(58, 58)
        Me.CircleBar1.Name = "CircleBar1"
        Me.CircleBar1.ProgressShape = zenteRen.CircleBar._ProgressShape.Flat
        Me.CircleBar1.ShadowOffset = 0
        Me.CircleBar1.Size = New System.Drawing.Size(113, 113)
        Me.CircleBar1.TabIndex = 1
        Me.CircleBar1.TextMode = zenteRen.CircleBar._TextMode.None
        Me.CircleBar1.Value = CType(50, Long)
        '
        'AutoMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(494, 132)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AutoMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoMessage"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LBLmesaj As Label
    Friend WithEvents CircleBar1 As CircleBar
    Friend WithEvents Timer1 As Timer
End Class
