<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmELOselect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmELOselect))
        Me.lblMinimum = New System.Windows.Forms.Label()
        Me.lblTopDisplay = New System.Windows.Forms.Label()
        Me.lblRunReport = New System.Windows.Forms.Label()
        Me.txtMatchNum = New System.Windows.Forms.TextBox()
        Me.txtTopDisplay = New System.Windows.Forms.TextBox()
        Me.chkBoxAll = New System.Windows.Forms.CheckBox()
        Me.panGuard = New System.Windows.Forms.Panel()
        Me.picHelp34 = New System.Windows.Forms.PictureBox()
        CType(Me.picHelp34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMinimum
        '
        Me.lblMinimum.BackColor = System.Drawing.Color.Transparent
        Me.lblMinimum.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMinimum.Location = New System.Drawing.Point(117, 19)
        Me.lblMinimum.Name = "lblMinimum"
        Me.lblMinimum.Size = New System.Drawing.Size(175, 18)
        Me.lblMinimum.TabIndex = 0
        Me.lblMinimum.Text = "Minimum Match Logged:"
        '
        'lblTopDisplay
        '
        Me.lblTopDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblTopDisplay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopDisplay.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTopDisplay.Location = New System.Drawing.Point(117, 55)
        Me.lblTopDisplay.Name = "lblTopDisplay"
        Me.lblTopDisplay.Size = New System.Drawing.Size(186, 18)
        Me.lblTopDisplay.TabIndex = 1
        Me.lblTopDisplay.Text = "Show only top X players:"
        '
        'lblRunReport
        '
        Me.lblRunReport.BackColor = System.Drawing.Color.Transparent
        Me.lblRunReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRunReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRunReport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunReport.ForeColor = System.Drawing.Color.Black
        Me.lblRunReport.Image = CType(resources.GetObject("lblRunReport.Image"), System.Drawing.Image)
        Me.lblRunReport.Location = New System.Drawing.Point(253, 114)
        Me.lblRunReport.Name = "lblRunReport"
        Me.lblRunReport.Size = New System.Drawing.Size(156, 27)
        Me.lblRunReport.TabIndex = 5
        Me.lblRunReport.Text = "Run ELO Report"
        Me.lblRunReport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMatchNum
        '
        Me.txtMatchNum.BackColor = System.Drawing.Color.Chocolate
        Me.txtMatchNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMatchNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatchNum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtMatchNum.Location = New System.Drawing.Point(294, 16)
        Me.txtMatchNum.MaxLength = 4
        Me.txtMatchNum.Name = "txtMatchNum"
        Me.txtMatchNum.Size = New System.Drawing.Size(88, 26)
        Me.txtMatchNum.TabIndex = 2
        Me.txtMatchNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTopDisplay
        '
        Me.txtTopDisplay.BackColor = System.Drawing.Color.Chocolate
        Me.txtTopDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTopDisplay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTopDisplay.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtTopDisplay.Location = New System.Drawing.Point(294, 53)
        Me.txtTopDisplay.MaxLength = 4
        Me.txtTopDisplay.Name = "txtTopDisplay"
        Me.txtTopDisplay.Size = New System.Drawing.Size(88, 26)
        Me.txtTopDisplay.TabIndex = 3
        Me.txtTopDisplay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkBoxAll
        '
        Me.chkBoxAll.AutoSize = True
        Me.chkBoxAll.BackColor = System.Drawing.Color.Transparent
        Me.chkBoxAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBoxAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBoxAll.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBoxAll.ForeColor = System.Drawing.Color.DarkGray
        Me.chkBoxAll.Location = New System.Drawing.Point(120, 89)
        Me.chkBoxAll.Name = "chkBoxAll"
        Me.chkBoxAll.Size = New System.Drawing.Size(128, 20)
        Me.chkBoxAll.TabIndex = 1
        Me.chkBoxAll.Text = "Show All Entries"
        Me.chkBoxAll.UseVisualStyleBackColor = False
        '
        'panGuard
        '
        Me.panGuard.BackColor = System.Drawing.Color.Transparent
        Me.panGuard.Location = New System.Drawing.Point(3, 8)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(12, 27)
        Me.panGuard.TabIndex = 4
        '
        'picHelp34
        '
        Me.picHelp34.BackColor = System.Drawing.Color.Transparent
        Me.picHelp34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp34.Image = CType(resources.GetObject("picHelp34.Image"), System.Drawing.Image)
        Me.picHelp34.Location = New System.Drawing.Point(391, 38)
        Me.picHelp34.Name = "picHelp34"
        Me.picHelp34.Size = New System.Drawing.Size(18, 18)
        Me.picHelp34.TabIndex = 510
        Me.picHelp34.TabStop = False
        '
        'frmELOselect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(423, 156)
        Me.Controls.Add(Me.picHelp34)
        Me.Controls.Add(Me.panGuard)
        Me.Controls.Add(Me.chkBoxAll)
        Me.Controls.Add(Me.txtTopDisplay)
        Me.Controls.Add(Me.txtMatchNum)
        Me.Controls.Add(Me.lblRunReport)
        Me.Controls.Add(Me.lblTopDisplay)
        Me.Controls.Add(Me.lblMinimum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmELOselect"
        Me.Text = "frmELOselect"
        CType(Me.picHelp34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMinimum As System.Windows.Forms.Label
    Friend WithEvents lblTopDisplay As System.Windows.Forms.Label
    Friend WithEvents lblRunReport As System.Windows.Forms.Label
    Friend WithEvents txtMatchNum As System.Windows.Forms.TextBox
    Friend WithEvents txtTopDisplay As System.Windows.Forms.TextBox
    Friend WithEvents chkBoxAll As System.Windows.Forms.CheckBox
    Friend WithEvents panGuard As System.Windows.Forms.Panel
    Friend WithEvents picHelp34 As System.Windows.Forms.PictureBox
End Class
