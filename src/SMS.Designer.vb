<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS))
        Me.lblSMS = New System.Windows.Forms.Label
        Me.labWhite = New System.Windows.Forms.Label
        Me.TB2 = New System.Windows.Forms.TextBox
        Me.labTB = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panGuard = New System.Windows.Forms.Panel
        Me.panOption = New System.Windows.Forms.Panel
        Me.labInfo2 = New System.Windows.Forms.Label
        Me.lblChar = New System.Windows.Forms.Label
        Me.lab100 = New System.Windows.Forms.Label
        Me.TM = New System.Windows.Forms.TextBox
        Me.lblTXTsent = New System.Windows.Forms.Label
        Me.labEdit = New System.Windows.Forms.Label
        Me.labSend = New System.Windows.Forms.Label
        Me.labReset = New System.Windows.Forms.Label
        Me.panBubble = New System.Windows.Forms.Panel
        Me.labSending = New System.Windows.Forms.Label
        Me.labPlace = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.picCon = New System.Windows.Forms.PictureBox
        Me.panFlyer = New System.Windows.Forms.Panel
        Me.labXplain = New System.Windows.Forms.Label
        Me.lstText = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.labInfo = New System.Windows.Forms.Label
        Me.PanPhone2 = New System.Windows.Forms.Panel
        Me.lblTourRelated = New System.Windows.Forms.Label
        Me.panOption.SuspendLayout()
        Me.panBubble.SuspendLayout()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFlyer.SuspendLayout()
        Me.PanPhone2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSMS
        '
        Me.lblSMS.BackColor = System.Drawing.Color.Transparent
        Me.lblSMS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS.ForeColor = System.Drawing.Color.White
        Me.lblSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSMS.Location = New System.Drawing.Point(22, 83)
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Size = New System.Drawing.Size(207, 44)
        Me.lblSMS.TabIndex = 14
        Me.lblSMS.Text = "Bulk Texting"
        Me.lblSMS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labWhite
        '
        Me.labWhite.BackColor = System.Drawing.Color.LightGray
        Me.labWhite.Cursor = System.Windows.Forms.Cursors.Default
        Me.labWhite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWhite.ForeColor = System.Drawing.Color.DimGray
        Me.labWhite.Location = New System.Drawing.Point(192, 301)
        Me.labWhite.Name = "labWhite"
        Me.labWhite.Size = New System.Drawing.Size(199, 80)
        Me.labWhite.TabIndex = 17
        Me.labWhite.Text = "Label1"
        Me.labWhite.Visible = False
        '
        'TB2
        '
        Me.TB2.BackColor = System.Drawing.Color.LightGray
        Me.TB2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB2.Location = New System.Drawing.Point(24, 337)
        Me.TB2.MaxLength = 125
        Me.TB2.Multiline = True
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(203, 59)
        Me.TB2.TabIndex = 14
        Me.TB2.Text = "Sample LEAVE"
        '
        'labTB
        '
        Me.labTB.BackColor = System.Drawing.Color.Silver
        Me.labTB.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTB.ForeColor = System.Drawing.Color.Blue
        Me.labTB.Location = New System.Drawing.Point(179, 398)
        Me.labTB.Name = "labTB"
        Me.labTB.Size = New System.Drawing.Size(46, 11)
        Me.labTB.TabIndex = 96
        Me.labTB.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Image = CType(resources.GetObject("lblExit.Image"), System.Drawing.Image)
        Me.lblExit.Location = New System.Drawing.Point(206, 27)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(15, 15)
        Me.lblExit.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.lblExit, "Close")
        '
        'panGuard
        '
        Me.panGuard.BackColor = System.Drawing.Color.Transparent
        Me.panGuard.Location = New System.Drawing.Point(77, 67)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(10, 12)
        Me.panGuard.TabIndex = 19
        '
        'panOption
        '
        Me.panOption.BackColor = System.Drawing.Color.Transparent
        Me.panOption.Controls.Add(Me.labInfo2)
        Me.panOption.Controls.Add(Me.lblChar)
        Me.panOption.Controls.Add(Me.lab100)
        Me.panOption.Controls.Add(Me.TM)
        Me.panOption.Location = New System.Drawing.Point(302, 7)
        Me.panOption.Name = "panOption"
        Me.panOption.Size = New System.Drawing.Size(432, 495)
        Me.panOption.TabIndex = 20
        '
        'labInfo2
        '
        Me.labInfo2.Image = CType(resources.GetObject("labInfo2.Image"), System.Drawing.Image)
        Me.labInfo2.Location = New System.Drawing.Point(404, 459)
        Me.labInfo2.Name = "labInfo2"
        Me.labInfo2.Size = New System.Drawing.Size(15, 15)
        Me.labInfo2.TabIndex = 579
        '
        'lblChar
        '
        Me.lblChar.BackColor = System.Drawing.Color.Transparent
        Me.lblChar.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar.ForeColor = System.Drawing.Color.Maroon
        Me.lblChar.Location = New System.Drawing.Point(383, 3)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(46, 13)
        Me.lblChar.TabIndex = 95
        Me.lblChar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab100
        '
        Me.lab100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab100.ForeColor = System.Drawing.Color.Black
        Me.lab100.Location = New System.Drawing.Point(16, 3)
        Me.lab100.Name = "lab100"
        Me.lab100.Size = New System.Drawing.Size(403, 32)
        Me.lab100.TabIndex = 2
        Me.lab100.Text = "Label1"
        Me.lab100.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lab100.UseMnemonic = False
        '
        'TM
        '
        Me.TM.BackColor = System.Drawing.Color.LightGray
        Me.TM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TM.ForeColor = System.Drawing.Color.Blue
        Me.TM.Location = New System.Drawing.Point(28, 94)
        Me.TM.MaxLength = 125
        Me.TM.Multiline = True
        Me.TM.Name = "TM"
        Me.TM.Size = New System.Drawing.Size(340, 48)
        Me.TM.TabIndex = 1
        Me.TM.Visible = False
        '
        'lblTXTsent
        '
        Me.lblTXTsent.BackColor = System.Drawing.Color.Transparent
        Me.lblTXTsent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTsent.Location = New System.Drawing.Point(16, 35)
        Me.lblTXTsent.Name = "lblTXTsent"
        Me.lblTXTsent.Size = New System.Drawing.Size(171, 95)
        Me.lblTXTsent.TabIndex = 98
        Me.lblTXTsent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTXTsent.UseMnemonic = False
        '
        'labEdit
        '
        Me.labEdit.Image = CType(resources.GetObject("labEdit.Image"), System.Drawing.Image)
        Me.labEdit.Location = New System.Drawing.Point(363, 4)
        Me.labEdit.Name = "labEdit"
        Me.labEdit.Size = New System.Drawing.Size(16, 16)
        Me.labEdit.TabIndex = 99
        Me.labEdit.Visible = False
        '
        'labSend
        '
        Me.labSend.AutoSize = True
        Me.labSend.BackColor = System.Drawing.Color.Transparent
        Me.labSend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSend.Location = New System.Drawing.Point(52, 442)
        Me.labSend.Name = "labSend"
        Me.labSend.Size = New System.Drawing.Size(35, 14)
        Me.labSend.TabIndex = 100
        Me.labSend.Text = "Send"
        '
        'labReset
        '
        Me.labReset.AutoSize = True
        Me.labReset.BackColor = System.Drawing.Color.Transparent
        Me.labReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReset.ForeColor = System.Drawing.Color.Maroon
        Me.labReset.Location = New System.Drawing.Point(151, 442)
        Me.labReset.Name = "labReset"
        Me.labReset.Size = New System.Drawing.Size(39, 14)
        Me.labReset.TabIndex = 101
        Me.labReset.Text = "Reset"
        '
        'panBubble
        '
        Me.panBubble.BackColor = System.Drawing.Color.Transparent
        Me.panBubble.BackgroundImage = CType(resources.GetObject("panBubble.BackgroundImage"), System.Drawing.Image)
        Me.panBubble.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panBubble.Controls.Add(Me.labSending)
        Me.panBubble.Controls.Add(Me.lblTXTsent)
        Me.panBubble.Location = New System.Drawing.Point(23, 130)
        Me.panBubble.Name = "panBubble"
        Me.panBubble.Size = New System.Drawing.Size(203, 177)
        Me.panBubble.TabIndex = 102
        '
        'labSending
        '
        Me.labSending.AutoSize = True
        Me.labSending.BackColor = System.Drawing.Color.Transparent
        Me.labSending.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSending.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSending.ForeColor = System.Drawing.Color.Green
        Me.labSending.Location = New System.Drawing.Point(69, 20)
        Me.labSending.Name = "labSending"
        Me.labSending.Size = New System.Drawing.Size(62, 15)
        Me.labSending.TabIndex = 102
        Me.labSending.Text = "Sending..."
        Me.labSending.Visible = False
        '
        'labPlace
        '
        Me.labPlace.BackColor = System.Drawing.Color.Silver
        Me.labPlace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labPlace.Location = New System.Drawing.Point(24, 308)
        Me.labPlace.Name = "labPlace"
        Me.labPlace.Size = New System.Drawing.Size(203, 28)
        Me.labPlace.TabIndex = 103
        Me.labPlace.Text = "Place"
        Me.labPlace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(24, 397)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 28)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "(No-Reply)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCon
        '
        Me.picCon.BackColor = System.Drawing.Color.Transparent
        Me.picCon.Cursor = System.Windows.Forms.Cursors.Help
        Me.picCon.Image = CType(resources.GetObject("picCon.Image"), System.Drawing.Image)
        Me.picCon.Location = New System.Drawing.Point(27, 47)
        Me.picCon.Name = "picCon"
        Me.picCon.Size = New System.Drawing.Size(32, 32)
        Me.picCon.TabIndex = 575
        Me.picCon.TabStop = False
        '
        'panFlyer
        '
        Me.panFlyer.BackColor = System.Drawing.Color.Transparent
        Me.panFlyer.Controls.Add(Me.labXplain)
        Me.panFlyer.Controls.Add(Me.lstText)
        Me.panFlyer.Controls.Add(Me.labEdit)
        Me.panFlyer.Controls.Add(Me.Label2)
        Me.panFlyer.Location = New System.Drawing.Point(740, 101)
        Me.panFlyer.Name = "panFlyer"
        Me.panFlyer.Size = New System.Drawing.Size(432, 502)
        Me.panFlyer.TabIndex = 576
        Me.panFlyer.Visible = False
        '
        'labXplain
        '
        Me.labXplain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labXplain.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labXplain.ForeColor = System.Drawing.Color.Indigo
        Me.labXplain.Location = New System.Drawing.Point(6, 23)
        Me.labXplain.Name = "labXplain"
        Me.labXplain.Size = New System.Drawing.Size(423, 78)
        Me.labXplain.TabIndex = 3
        Me.labXplain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labXplain.UseMnemonic = False
        '
        'lstText
        '
        Me.lstText.BackColor = System.Drawing.Color.DarkGray
        Me.lstText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstText.CheckOnClick = True
        Me.lstText.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstText.ForeColor = System.Drawing.Color.Black
        Me.lstText.FormattingEnabled = True
        Me.lstText.Location = New System.Drawing.Point(6, 136)
        Me.lstText.Name = "lstText"
        Me.lstText.Size = New System.Drawing.Size(422, 360)
        Me.lstText.Sorted = True
        Me.lstText.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label2.Location = New System.Drawing.Point(23, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(394, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ALIAS        CELL/CARRIER"
        '
        'labInfo
        '
        Me.labInfo.Image = CType(resources.GetObject("labInfo.Image"), System.Drawing.Image)
        Me.labInfo.Location = New System.Drawing.Point(31, 24)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(15, 15)
        Me.labInfo.TabIndex = 578
        '
        'PanPhone2
        '
        Me.PanPhone2.BackColor = System.Drawing.Color.Transparent
        Me.PanPhone2.BackgroundImage = CType(resources.GetObject("PanPhone2.BackgroundImage"), System.Drawing.Image)
        Me.PanPhone2.Controls.Add(Me.labInfo)
        Me.PanPhone2.Controls.Add(Me.lblSMS)
        Me.PanPhone2.Controls.Add(Me.panBubble)
        Me.PanPhone2.Controls.Add(Me.labWhite)
        Me.PanPhone2.Controls.Add(Me.labPlace)
        Me.PanPhone2.Controls.Add(Me.lblExit)
        Me.PanPhone2.Controls.Add(Me.labTB)
        Me.PanPhone2.Controls.Add(Me.TB2)
        Me.PanPhone2.Controls.Add(Me.Label1)
        Me.PanPhone2.Controls.Add(Me.picCon)
        Me.PanPhone2.Controls.Add(Me.labReset)
        Me.PanPhone2.Controls.Add(Me.labSend)
        Me.PanPhone2.Controls.Add(Me.panGuard)
        Me.PanPhone2.Location = New System.Drawing.Point(21, 22)
        Me.PanPhone2.Name = "PanPhone2"
        Me.PanPhone2.Size = New System.Drawing.Size(250, 494)
        Me.PanPhone2.TabIndex = 579
        '
        'lblTourRelated
        '
        Me.lblTourRelated.BackColor = System.Drawing.Color.Transparent
        Me.lblTourRelated.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblTourRelated.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTourRelated.ForeColor = System.Drawing.Color.Firebrick
        Me.lblTourRelated.Location = New System.Drawing.Point(266, 505)
        Me.lblTourRelated.Name = "lblTourRelated"
        Me.lblTourRelated.Size = New System.Drawing.Size(493, 22)
        Me.lblTourRelated.TabIndex = 580
        Me.lblTourRelated.Text = "TEXT MUST BE INFORMATIONAL / NON PROMOTIONAL, AND TOURNAMENT RELATED"
        Me.lblTourRelated.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(760, 528)
        Me.Controls.Add(Me.lblTourRelated)
        Me.Controls.Add(Me.PanPhone2)
        Me.Controls.Add(Me.panFlyer)
        Me.Controls.Add(Me.panOption)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMS"
        Me.Text = "Seldato / SMS"
        Me.panOption.ResumeLayout(False)
        Me.panOption.PerformLayout()
        Me.panBubble.ResumeLayout(False)
        Me.panBubble.PerformLayout()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFlyer.ResumeLayout(False)
        Me.PanPhone2.ResumeLayout(False)
        Me.PanPhone2.PerformLayout()
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents lblSMS As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents TB2 As System.Windows.Forms.TextBox
    Friend WithEvents panGuard As System.Windows.Forms.Panel
    Friend WithEvents panOption As System.Windows.Forms.Panel
    Friend WithEvents TM As System.Windows.Forms.TextBox
    Friend WithEvents lab100 As System.Windows.Forms.Label
    Friend WithEvents labWhite As System.Windows.Forms.Label
    Friend WithEvents lblChar As System.Windows.Forms.Label
    Friend WithEvents labTB As System.Windows.Forms.Label
    Friend WithEvents lblTXTsent As System.Windows.Forms.Label
    Friend WithEvents labEdit As System.Windows.Forms.Label
    Friend WithEvents labSend As System.Windows.Forms.Label
    Friend WithEvents labReset As System.Windows.Forms.Label
    Friend WithEvents panBubble As System.Windows.Forms.Panel
    Friend WithEvents labPlace As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labSending As System.Windows.Forms.Label
    Friend WithEvents picCon As System.Windows.Forms.PictureBox
    Friend WithEvents panFlyer As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstText As System.Windows.Forms.CheckedListBox
    Friend WithEvents labXplain As System.Windows.Forms.Label
    Friend WithEvents labInfo As System.Windows.Forms.Label
    Friend WithEvents labInfo2 As System.Windows.Forms.Label
    Friend WithEvents PanPhone2 As System.Windows.Forms.Panel
    Friend WithEvents lblTourRelated As System.Windows.Forms.Label
#End Region 
End Class
