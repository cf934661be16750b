<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MyMsgbox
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
	Public WithEvents _cmdOk_6 As System.Windows.Forms.Button
	Public WithEvents _cmdOk_5 As System.Windows.Forms.Button
	Public WithEvents _cmdOk_4 As System.Windows.Forms.Button
	Public WithEvents txtMsgBox As System.Windows.Forms.Label
	Public WithEvents cmdOk As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyMsgbox))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cmdOk_6 = New System.Windows.Forms.Button
		Me._cmdOk_5 = New System.Windows.Forms.Button
		Me._cmdOk_4 = New System.Windows.Forms.Button
		Me.txtMsgBox = New System.Windows.Forms.Label
		Me.cmdOk = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.labUpWait = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.LabLogo = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblDoing = New System.Windows.Forms.Label
		Me.lblWorking = New System.Windows.Forms.Label
		Me.lblUpload = New System.Windows.Forms.Label
		Me.labfolder = New System.Windows.Forms.Label
		Me.panButton = New System.Windows.Forms.Panel
		CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panButton.SuspendLayout()
		Me.SuspendLayout()
		'
		'_cmdOk_6
		'
		Me._cmdOk_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me._cmdOk_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOk_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdOk_6.ForeColor = System.Drawing.Color.Black
		Me.cmdOk.SetIndex(Me._cmdOk_6, CType(6, Short))
		Me._cmdOk_6.Location = New System.Drawing.Point(116, 5)
		Me._cmdOk_6.Name = "_cmdOk_6"
		Me._cmdOk_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOk_6.Size = New System.Drawing.Size(51, 19)
		Me._cmdOk_6.TabIndex = 3
		Me._cmdOk_6.Text = "End"
		Me._cmdOk_6.UseVisualStyleBackColor = False
		'
		'_cmdOk_5
		'
		Me._cmdOk_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me._cmdOk_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOk_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdOk_5.ForeColor = System.Drawing.Color.Black
		Me.cmdOk.SetIndex(Me._cmdOk_5, CType(5, Short))
		Me._cmdOk_5.Location = New System.Drawing.Point(61, 5)
		Me._cmdOk_5.Name = "_cmdOk_5"
		Me._cmdOk_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOk_5.Size = New System.Drawing.Size(51, 19)
		Me._cmdOk_5.TabIndex = 2
		Me._cmdOk_5.Text = "Email"
		Me._cmdOk_5.UseVisualStyleBackColor = False
		'
		'_cmdOk_4
		'
		Me._cmdOk_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me._cmdOk_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOk_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdOk_4.ForeColor = System.Drawing.Color.Black
		Me.cmdOk.SetIndex(Me._cmdOk_4, CType(4, Short))
		Me._cmdOk_4.Location = New System.Drawing.Point(5, 5)
		Me._cmdOk_4.Name = "_cmdOk_4"
		Me._cmdOk_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOk_4.Size = New System.Drawing.Size(51, 19)
		Me._cmdOk_4.TabIndex = 1
		Me._cmdOk_4.Text = "Resume"
		Me._cmdOk_4.UseVisualStyleBackColor = False
		'
		'txtMsgBox
		'
		Me.txtMsgBox.BackColor = System.Drawing.Color.Transparent
		Me.txtMsgBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtMsgBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMsgBox.ForeColor = System.Drawing.Color.Black
		Me.txtMsgBox.Location = New System.Drawing.Point(35, 46)
		Me.txtMsgBox.Name = "txtMsgBox"
		Me.txtMsgBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMsgBox.Size = New System.Drawing.Size(362, 157)
		Me.txtMsgBox.TabIndex = 0
		Me.txtMsgBox.UseMnemonic = False
		'
		'labUpWait
		'
		Me.labUpWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.labUpWait.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labUpWait.ForeColor = System.Drawing.Color.Black
		Me.labUpWait.Location = New System.Drawing.Point(79, 211)
		Me.labUpWait.Name = "labUpWait"
		Me.labUpWait.Size = New System.Drawing.Size(267, 29)
		Me.labUpWait.TabIndex = 5
		Me.labUpWait.Text = "Generating error info. Please wait..."
		Me.labUpWait.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.labUpWait.Visible = False
		'
		'Timer1
		'
		Me.Timer1.Interval = 1000
		'
		'LabLogo
		'
		Me.LabLogo.BackColor = System.Drawing.Color.Transparent
		Me.LabLogo.Image = CType(resources.GetObject("LabLogo.Image"), System.Drawing.Image)
		Me.LabLogo.Location = New System.Drawing.Point(92, 4)
		Me.LabLogo.Name = "LabLogo"
		Me.LabLogo.Size = New System.Drawing.Size(250, 33)
		Me.LabLogo.TabIndex = 6
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
		Me.Label1.Location = New System.Drawing.Point(1, 183)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(93, 99)
		Me.Label1.TabIndex = 7
		'
		'lblDoing
		'
		Me.lblDoing.BackColor = System.Drawing.Color.Transparent
		Me.lblDoing.Location = New System.Drawing.Point(354, 209)
		Me.lblDoing.Name = "lblDoing"
		Me.lblDoing.Size = New System.Drawing.Size(48, 32)
		Me.lblDoing.TabIndex = 8
		'
		'lblWorking
		'
		Me.lblWorking.BackColor = System.Drawing.Color.Transparent
		Me.lblWorking.Image = CType(resources.GetObject("lblWorking.Image"), System.Drawing.Image)
		Me.lblWorking.Location = New System.Drawing.Point(314, 250)
		Me.lblWorking.Name = "lblWorking"
		Me.lblWorking.Size = New System.Drawing.Size(48, 32)
		Me.lblWorking.TabIndex = 9
		Me.lblWorking.Visible = False
		'
		'lblUpload
		'
		Me.lblUpload.BackColor = System.Drawing.Color.Transparent
		Me.lblUpload.Image = CType(resources.GetObject("lblUpload.Image"), System.Drawing.Image)
		Me.lblUpload.Location = New System.Drawing.Point(341, 250)
		Me.lblUpload.Name = "lblUpload"
		Me.lblUpload.Size = New System.Drawing.Size(32, 32)
		Me.lblUpload.TabIndex = 10
		Me.lblUpload.Visible = False
		'
		'labfolder
		'
		Me.labfolder.BackColor = System.Drawing.Color.Transparent
		Me.labfolder.Image = CType(resources.GetObject("labfolder.Image"), System.Drawing.Image)
		Me.labfolder.Location = New System.Drawing.Point(365, 250)
		Me.labfolder.Name = "labfolder"
		Me.labfolder.Size = New System.Drawing.Size(32, 32)
		Me.labfolder.TabIndex = 11
		Me.labfolder.Visible = False
		'
		'panButton
		'
		Me.panButton.BackColor = System.Drawing.Color.Transparent
		Me.panButton.Controls.Add(Me._cmdOk_6)
		Me.panButton.Controls.Add(Me._cmdOk_4)
		Me.panButton.Controls.Add(Me._cmdOk_5)
		Me.panButton.Location = New System.Drawing.Point(124, 246)
		Me.panButton.Name = "panButton"
		Me.panButton.Size = New System.Drawing.Size(174, 29)
		Me.panButton.TabIndex = 12
		Me.panButton.Visible = False
		'
		'MyMsgbox
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Black
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(427, 282)
		Me.ControlBox = False
		Me.Controls.Add(Me.panButton)
		Me.Controls.Add(Me.labfolder)
		Me.Controls.Add(Me.lblUpload)
		Me.Controls.Add(Me.lblWorking)
		Me.Controls.Add(Me.lblDoing)
		Me.Controls.Add(Me.labUpWait)
		Me.Controls.Add(Me.LabLogo)
		Me.Controls.Add(Me.txtMsgBox)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(394, 198)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "MyMsgbox"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "On Load"
		Me.TopMost = True
		CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panButton.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents labUpWait As System.Windows.Forms.Label
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents LabLogo As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lblDoing As System.Windows.Forms.Label
	Friend WithEvents lblWorking As System.Windows.Forms.Label
	Friend WithEvents lblUpload As System.Windows.Forms.Label
	Friend WithEvents labfolder As System.Windows.Forms.Label
	Friend WithEvents panButton As System.Windows.Forms.Panel
#End Region
End Class
