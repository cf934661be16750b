<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWait))
        Me.PGB = New System.Windows.Forms.ProgressBar()
        Me.lblWAIT = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTell = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labCD = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PGB
        '
        Me.PGB.BackColor = System.Drawing.Color.DimGray
        Me.PGB.ForeColor = System.Drawing.Color.DarkOrange
        Me.PGB.Location = New System.Drawing.Point(20, 92)
        Me.PGB.MarqueeAnimationSpeed = 1000
        Me.PGB.Name = "PGB"
        Me.PGB.Size = New System.Drawing.Size(241, 14)
        Me.PGB.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PGB.TabIndex = 10
        Me.PGB.Value = 1
        Me.PGB.Visible = False
        '
        'lblWAIT
        '
        Me.lblWAIT.AutoSize = True
        Me.lblWAIT.BackColor = System.Drawing.Color.Transparent
        Me.lblWAIT.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWAIT.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblWAIT.Location = New System.Drawing.Point(20, 65)
        Me.lblWAIT.Name = "lblWAIT"
        Me.lblWAIT.Size = New System.Drawing.Size(118, 22)
        Me.lblWAIT.TabIndex = 574
        Me.lblWAIT.Text = "Please Wait..."
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblTell
        '
        Me.lblTell.BackColor = System.Drawing.Color.Transparent
        Me.lblTell.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTell.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblTell.Location = New System.Drawing.Point(15, 44)
        Me.lblTell.Name = "lblTell"
        Me.lblTell.Size = New System.Drawing.Size(309, 20)
        Me.lblTell.TabIndex = 575
        Me.lblTell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 40)
        Me.Label1.TabIndex = 576
        '
        'labCD
        '
        Me.labCD.BackColor = System.Drawing.Color.Transparent
        Me.labCD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCD.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCD.ForeColor = System.Drawing.Color.White
        Me.labCD.Location = New System.Drawing.Point(267, 82)
        Me.labCD.Name = "labCD"
        Me.labCD.Size = New System.Drawing.Size(51, 28)
        Me.labCD.TabIndex = 577
        Me.labCD.Text = "Cancel Download"
        Me.labCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labCD.UseCompatibleTextRendering = True
        Me.labCD.Visible = False
        '
        'frmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(336, 112)
        Me.ControlBox = False
        Me.Controls.Add(Me.labCD)
        Me.Controls.Add(Me.lblTell)
        Me.Controls.Add(Me.lblWAIT)
        Me.Controls.Add(Me.PGB)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWait"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PGB As System.Windows.Forms.ProgressBar
    Friend WithEvents lblWAIT As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTell As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labCD As System.Windows.Forms.Label
End Class
