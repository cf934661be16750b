<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmWheel
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdSpin As System.Windows.Forms.Button
    Public WithEvents lblWheel As System.Windows.Forms.Label
    Public WithEvents tmrTimer As System.Windows.Forms.Timer
    Public WithEvents cmdreset As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents lblDone As System.Windows.Forms.Label
    Public WithEvents picWindow As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWheel))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.labDual = New System.Windows.Forms.Label()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSpin = New System.Windows.Forms.Button()
        Me.lblWheel = New System.Windows.Forms.Label()
        Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picWindow = New System.Windows.Forms.Panel()
        Me.labBackImg = New System.Windows.Forms.Label()
        Me.labLogo = New System.Windows.Forms.Label()
        Me.labBulLarge = New System.Windows.Forms.Label()
        Me.labBullet = New System.Windows.Forms.Label()
        Me.cmdreset = New System.Windows.Forms.Button()
        Me.lblDone = New System.Windows.Forms.Label()
        Me.lblSpin = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MOveNextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PopMenu1 = New ContextMenuStrip(Me.components)
        Me.mnuName = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.picWindow.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PopMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(7, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 44)
        Me.Button1.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.Button1, "Sound Horn")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'labDual
        '
        Me.labDual.BackColor = System.Drawing.Color.Transparent
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.Image = CType(resources.GetObject("labDual.Image"), System.Drawing.Image)
        Me.labDual.Location = New System.Drawing.Point(639, 7)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(18, 18)
        Me.labDual.TabIndex = 611
        Me.ToolTip1.SetToolTip(Me.labDual, "Move to Next Monitor")
        Me.labDual.Visible = False
        '
        'labInfo
        '
        Me.labInfo.BackColor = System.Drawing.Color.Transparent
        Me.labInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labInfo.Image = CType(resources.GetObject("labInfo.Image"), System.Drawing.Image)
        Me.labInfo.Location = New System.Drawing.Point(640, 33)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(16, 16)
        Me.labInfo.TabIndex = 612
        Me.ToolTip1.SetToolTip(Me.labInfo, "Move to Next Monitor")
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(241, 194)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(106, 32)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        Me.cmdClose.Visible = False
        '
        'cmdSpin
        '
        Me.cmdSpin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSpin.Enabled = False
        Me.cmdSpin.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpin.ForeColor = System.Drawing.Color.Red
        Me.cmdSpin.Location = New System.Drawing.Point(132, 194)
        Me.cmdSpin.Name = "cmdSpin"
        Me.cmdSpin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSpin.Size = New System.Drawing.Size(106, 32)
        Me.cmdSpin.TabIndex = 11
        Me.cmdSpin.Text = "Spin"
        Me.cmdSpin.UseVisualStyleBackColor = False
        Me.cmdSpin.Visible = False
        '
        'lblWheel
        '
        Me.lblWheel.BackColor = System.Drawing.Color.Transparent
        Me.lblWheel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWheel.Font = New System.Drawing.Font("Times New Roman", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWheel.ForeColor = System.Drawing.Color.White
        Me.lblWheel.Location = New System.Drawing.Point(169, 127)
        Me.lblWheel.Name = "lblWheel"
        Me.lblWheel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWheel.Size = New System.Drawing.Size(304, 43)
        Me.lblWheel.TabIndex = 13
        Me.lblWheel.Text = "Ready to Spin!"
        Me.lblWheel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrTimer
        '
        '
        'picWindow
        '
        Me.picWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.picWindow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picWindow.Controls.Add(Me.labBackImg)
        Me.picWindow.Controls.Add(Me.labLogo)
        Me.picWindow.Controls.Add(Me.labInfo)
        Me.picWindow.Controls.Add(Me.labDual)
        Me.picWindow.Controls.Add(Me.labBulLarge)
        Me.picWindow.Controls.Add(Me.Button1)
        Me.picWindow.Controls.Add(Me.cmdClose)
        Me.picWindow.Controls.Add(Me.cmdSpin)
        Me.picWindow.Controls.Add(Me.lblWheel)
        Me.picWindow.Controls.Add(Me.labBullet)
        Me.picWindow.Controls.Add(Me.cmdreset)
        Me.picWindow.Controls.Add(Me.lblDone)
        Me.picWindow.Controls.Add(Me.lblSpin)
        Me.picWindow.Controls.Add(Me.MenuStrip1)
        Me.picWindow.Cursor = System.Windows.Forms.Cursors.Default
        Me.picWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picWindow.ForeColor = System.Drawing.Color.White
        Me.picWindow.Location = New System.Drawing.Point(38, 21)
        Me.picWindow.Name = "picWindow"
        Me.picWindow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picWindow.Size = New System.Drawing.Size(670, 670)
        Me.picWindow.TabIndex = 0
        Me.picWindow.TabStop = True
        '
        'labBackImg
        '
        Me.labBackImg.BackColor = System.Drawing.Color.Transparent
        Me.labBackImg.Image = CType(resources.GetObject("labBackImg.Image"), System.Drawing.Image)
        Me.labBackImg.Location = New System.Drawing.Point(505, 3)
        Me.labBackImg.Name = "labBackImg"
        Me.labBackImg.Size = New System.Drawing.Size(76, 48)
        Me.labBackImg.TabIndex = 644
        Me.labBackImg.Visible = False
        '
        'labLogo
        '
        Me.labLogo.BackColor = System.Drawing.Color.Transparent
        Me.labLogo.Location = New System.Drawing.Point(603, 7)
        Me.labLogo.Name = "labLogo"
        Me.labLogo.Size = New System.Drawing.Size(17, 19)
        Me.labLogo.TabIndex = 643
        Me.labLogo.Visible = False
        '
        'labBulLarge
        '
        Me.labBulLarge.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBulLarge.ForeColor = System.Drawing.Color.Black
        Me.labBulLarge.Image = CType(resources.GetObject("labBulLarge.Image"), System.Drawing.Image)
        Me.labBulLarge.Location = New System.Drawing.Point(588, 100)
        Me.labBulLarge.Name = "labBulLarge"
        Me.labBulLarge.Size = New System.Drawing.Size(32, 24)
        Me.labBulLarge.TabIndex = 610
        Me.labBulLarge.Text = "122"
        Me.labBulLarge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labBulLarge.Visible = False
        '
        'labBullet
        '
        Me.labBullet.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBullet.ForeColor = System.Drawing.Color.Black
        Me.labBullet.Image = CType(resources.GetObject("labBullet.Image"), System.Drawing.Image)
        Me.labBullet.Location = New System.Drawing.Point(564, 73)
        Me.labBullet.Name = "labBullet"
        Me.labBullet.Size = New System.Drawing.Size(17, 11)
        Me.labBullet.TabIndex = 11
        Me.labBullet.Text = "122"
        Me.labBullet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labBullet.Visible = False
        '
        'cmdreset
        '
        Me.cmdreset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdreset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdreset.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdreset.ForeColor = System.Drawing.Color.Navy
        Me.cmdreset.Location = New System.Drawing.Point(350, 194)
        Me.cmdreset.Name = "cmdreset"
        Me.cmdreset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdreset.Size = New System.Drawing.Size(106, 32)
        Me.cmdreset.TabIndex = 8
        Me.cmdreset.Text = "Reset All"
        Me.cmdreset.UseVisualStyleBackColor = False
        Me.cmdreset.Visible = False
        '
        'lblDone
        '
        Me.lblDone.BackColor = System.Drawing.Color.Transparent
        Me.lblDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDone.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDone.Location = New System.Drawing.Point(220, 240)
        Me.lblDone.Name = "lblDone"
        Me.lblDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDone.Size = New System.Drawing.Size(140, 21)
        Me.lblDone.TabIndex = 7
        Me.lblDone.Text = "All Players Won!"
        Me.lblDone.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSpin
        '
        Me.lblSpin.BackColor = System.Drawing.Color.Transparent
        Me.lblSpin.Image = CType(resources.GetObject("lblSpin.Image"), System.Drawing.Image)
        Me.lblSpin.Location = New System.Drawing.Point(552, 474)
        Me.lblSpin.Name = "lblSpin"
        Me.lblSpin.Size = New System.Drawing.Size(24, 24)
        Me.lblSpin.TabIndex = 12
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MOveNextToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(670, 24)
        Me.MenuStrip1.TabIndex = 609
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'MOveNextToolStripMenuItem
        '
        Me.MOveNextToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpinTool})
        Me.MOveNextToolStripMenuItem.Name = "MOveNextToolStripMenuItem"
        Me.MOveNextToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.MOveNextToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.MOveNextToolStripMenuItem.Text = "MOveNext"
        Me.MOveNextToolStripMenuItem.Visible = False
        '
        'SpinTool
        '
        Me.SpinTool.Name = "SpinTool"
        Me.SpinTool.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.SpinTool.Size = New System.Drawing.Size(139, 22)
        Me.SpinTool.Text = "Spin"
        Me.SpinTool.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'PopMenu1
        '
        Me.PopMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuName})
        Me.PopMenu1.Name = "PopMenu1"
        Me.PopMenu1.Size = New System.Drawing.Size(138, 26)
        '
        'mnuName
        '
        Me.mnuName.Name = "mnuName"
        Me.mnuName.Size = New System.Drawing.Size(137, 22)
        Me.mnuName.Text = "NameMenu"
        '
        'Timer2
        '
        Me.Timer2.Interval = 250
        '
        'frmWheel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1016, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.picWindow)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWheel"
        Me.Opacity = 0.0R
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "SeldaTo Spinning Wheel"
        Me.picWindow.ResumeLayout(False)
        Me.picWindow.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PopMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labBullet As System.Windows.Forms.Label
    Friend WithEvents PopMenu1 As ContextMenuStrip
    Friend WithEvents mnuName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSpin As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MOveNextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labBulLarge As System.Windows.Forms.Label
    Friend WithEvents labDual As System.Windows.Forms.Label
    Friend WithEvents SpinTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labInfo As System.Windows.Forms.Label
    Friend WithEvents labLogo As System.Windows.Forms.Label
    Friend WithEvents labBackImg As System.Windows.Forms.Label
#End Region
End Class
