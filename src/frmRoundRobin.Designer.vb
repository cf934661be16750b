<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoundRobin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdSpin As System.Windows.Forms.Button
    Public WithEvents tmrTimer As System.Windows.Forms.Timer
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents picWindow As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSpin = New System.Windows.Forms.Button
        Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picWindow = New System.Windows.Forms.Panel
        Me.labCenter = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PopMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuName = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.picWindow.SuspendLayout()
        Me.PopMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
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
        'tmrTimer
        '
        '
        'picWindow
        '
        Me.picWindow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.picWindow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picWindow.Controls.Add(Me.labCenter)
        Me.picWindow.Controls.Add(Me.cmdClose)
        Me.picWindow.Controls.Add(Me.cmdSpin)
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
        'labCenter
        '
        Me.labCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labCenter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labCenter.Location = New System.Drawing.Point(253, 285)
        Me.labCenter.Name = "labCenter"
        Me.labCenter.Size = New System.Drawing.Size(145, 22)
        Me.labCenter.TabIndex = 15
        Me.labCenter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'frmRoundRobin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1016, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.picWindow)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoundRobin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "SeldaTo Spinning Wheel"
        Me.picWindow.ResumeLayout(False)
        Me.PopMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PopMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents labCenter As System.Windows.Forms.Label
End Class
