<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeb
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
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.PHPcanvass = New System.Windows.Forms.PictureBox()
        Me.labLWidth = New System.Windows.Forms.Label()
        CType(Me.PHPcanvass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 100
        Me.VScrollBar1.Location = New System.Drawing.Point(1608, 3)
        Me.VScrollBar1.Maximum = 1700
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(24, 182)
        Me.VScrollBar1.SmallChange = 100
        Me.VScrollBar1.TabIndex = 1
        '
        'PHPcanvass
        '
        Me.PHPcanvass.BackColor = System.Drawing.Color.DarkGray
        Me.PHPcanvass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PHPcanvass.Location = New System.Drawing.Point(5, 3)
        Me.PHPcanvass.Name = "PHPcanvass"
        Me.PHPcanvass.Size = New System.Drawing.Size(1600, 2500)
        Me.PHPcanvass.TabIndex = 0
        Me.PHPcanvass.TabStop = False
        '
        'labLWidth
        '
        Me.labLWidth.AutoSize = True
        Me.labLWidth.BackColor = System.Drawing.Color.DarkGray
        Me.labLWidth.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLWidth.ForeColor = System.Drawing.Color.Black
        Me.labLWidth.Location = New System.Drawing.Point(1419, 18)
        Me.labLWidth.Name = "labLWidth"
        Me.labLWidth.Size = New System.Drawing.Size(73, 23)
        Me.labLWidth.TabIndex = 2
        Me.labLWidth.Text = "Label1"
        '
        'frmWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1634, 862)
        Me.Controls.Add(Me.labLWidth)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.PHPcanvass)
        Me.Name = "frmWeb"
        Me.Text = "frmWeb"
        CType(Me.PHPcanvass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PHPcanvass As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents labLWidth As System.Windows.Forms.Label
End Class
