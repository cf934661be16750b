<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFargoWelcome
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFargoWelcome))
        Me.labGuide = New System.Windows.Forms.Label
        Me.lblGotIt = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblApp = New System.Windows.Forms.Label
        Me.LabVid = New System.Windows.Forms.Label
        Me.lblHTTP = New System.Windows.Forms.Label
        Me.lblLogo = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLink3 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'labGuide
        '
        Me.labGuide.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGuide.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labGuide.Location = New System.Drawing.Point(12, 71)
        Me.labGuide.Name = "labGuide"
        Me.labGuide.Size = New System.Drawing.Size(813, 276)
        Me.labGuide.TabIndex = 585
        Me.labGuide.UseMnemonic = False
        '
        'lblGotIt
        '
        Me.lblGotIt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGotIt.Font = New System.Drawing.Font("Arial", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGotIt.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lblGotIt.Location = New System.Drawing.Point(649, 347)
        Me.lblGotIt.Name = "lblGotIt"
        Me.lblGotIt.Size = New System.Drawing.Size(92, 30)
        Me.lblGotIt.TabIndex = 586
        Me.lblGotIt.Text = "Got it!"
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(333, 356)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 21)
        Me.Label1.TabIndex = 587
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblApp)
        Me.Panel2.Controls.Add(Me.LabVid)
        Me.Panel2.Controls.Add(Me.lblHTTP)
        Me.Panel2.Controls.Add(Me.lblLogo)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(840, 65)
        Me.Panel2.TabIndex = 588
        '
        'lblApp
        '
        Me.lblApp.AutoSize = True
        Me.lblApp.BackColor = System.Drawing.Color.Transparent
        Me.lblApp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblApp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApp.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblApp.Location = New System.Drawing.Point(230, 15)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(27, 14)
        Me.lblApp.TabIndex = 640
        Me.lblApp.Text = "APP"
        Me.ToolTip1.SetToolTip(Me.lblApp, "Link to FargoRate APP")
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabVid.ForeColor = System.Drawing.Color.Orange
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabVid.Location = New System.Drawing.Point(277, 14)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(464, 21)
        Me.LabVid.TabIndex = 639
        Me.LabVid.Text = "         Click here to view our detailled Submission Process Video"
        Me.ToolTip1.SetToolTip(Me.LabVid, "Online Tutorial Video")
        '
        'lblHTTP
        '
        Me.lblHTTP.BackColor = System.Drawing.Color.Transparent
        Me.lblHTTP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHTTP.Image = CType(resources.GetObject("lblHTTP.Image"), System.Drawing.Image)
        Me.lblHTTP.Location = New System.Drawing.Point(175, 9)
        Me.lblHTTP.Name = "lblHTTP"
        Me.lblHTTP.Size = New System.Drawing.Size(48, 33)
        Me.lblHTTP.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblHTTP, "Visit FargoRate.com")
        '
        'lblLogo
        '
        Me.lblLogo.BackColor = System.Drawing.Color.Transparent
        Me.lblLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLogo.Location = New System.Drawing.Point(12, 6)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(157, 49)
        Me.lblLogo.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblLink3
        '
        Me.lblLink3.BackColor = System.Drawing.Color.Transparent
        Me.lblLink3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLink3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink3.ForeColor = System.Drawing.Color.DarkRed
        Me.lblLink3.Location = New System.Drawing.Point(33, 357)
        Me.lblLink3.Name = "lblLink3"
        Me.lblLink3.Size = New System.Drawing.Size(166, 18)
        Me.lblLink3.TabIndex = 589
        Me.lblLink3.Text = "Support / Contact Us"
        Me.lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFargoWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(837, 387)
        Me.Controls.Add(Me.lblLink3)
        Me.Controls.Add(Me.labGuide)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblGotIt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFargoWelcome"
        Me.Text = "frmFargoWelcome"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labGuide As System.Windows.Forms.Label
    Friend WithEvents lblGotIt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents lblHTTP As System.Windows.Forms.Label
    Friend WithEvents LabVid As System.Windows.Forms.Label
    Friend WithEvents lblApp As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLink3 As System.Windows.Forms.Label
End Class
