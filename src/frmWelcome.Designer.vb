<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
	Public WithEvents PicAnim As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents imaMail As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lblPrtScreen = New System.Windows.Forms.Label
		Me.PicAnim = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.imaMail = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.lblLink3 = New System.Windows.Forms.Label
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me.txtUser = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblLog = New System.Windows.Forms.Label
		Me.chkLog = New System.Windows.Forms.CheckBox
		Me.lblStart = New System.Windows.Forms.Label
		Me.Timer2 = New System.Windows.Forms.Timer(components)
		Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
		Me.lblSexp = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.labLogOff = New System.Windows.Forms.Label
		Me.panMember = New System.Windows.Forms.Panel
		Me.labContact = New System.Windows.Forms.Label
		Me.lblOS = New System.Windows.Forms.Label
		Me.labVersion = New System.Windows.Forms.Label
		Me.picFlag = New System.Windows.Forms.PictureBox
		Me.PicFlagHold = New System.Windows.Forms.PictureBox
		Me.labRegisteredtxt = New System.Windows.Forms.Label
		Me.labRegistered = New System.Windows.Forms.Label
		Me.butClose = New System.Windows.Forms.Button
		Me.labTusername = New System.Windows.Forms.Label
		Me.lblExp = New System.Windows.Forms.Label
		Me.labTemail = New System.Windows.Forms.Label
		Me.labActive = New System.Windows.Forms.Label
		Me.labUsername = New System.Windows.Forms.Label
		Me.labID = New System.Windows.Forms.Label
		Me.labEmail = New System.Windows.Forms.Label
		Me.labNO = New System.Windows.Forms.Label
		Me.labYes = New System.Windows.Forms.Label
		Me.labSO = New System.Windows.Forms.Label
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.txtCodeEntry = New System.Windows.Forms.TextBox
		Me.labResult = New System.Windows.Forms.Label
		Me.labCon = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblCodeMess = New System.Windows.Forms.Label
		Me.labMore = New System.Windows.Forms.Label
		Me.labRenew = New System.Windows.Forms.Label
		Me.panLogon = New System.Windows.Forms.Panel
		Me.LinkLabel3 = New System.Windows.Forms.Label
		Me.chkRead = New System.Windows.Forms.CheckBox
		Me.butRetry = New System.Windows.Forms.Button
		Me.ButCancel = New System.Windows.Forms.Button
		Me.labTop = New System.Windows.Forms.Label
		Me.labArrow = New System.Windows.Forms.Label
		Me.labSkull = New System.Windows.Forms.Label
		CType(Me.PicAnim, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imaMail, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panMember.SuspendLayout()
		CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panLogon.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
		Me.ToolTip1.ForeColor = System.Drawing.Color.Black
		Me.ToolTip1.IsBalloon = True
		Me.lblPrtScreen.BackColor = System.Drawing.Color.Silver
		Me.lblPrtScreen.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblPrtScreen.Image = CType(resources.GetObject("lblPrtScreen.Image"), System.Drawing.Image)
		Me.lblPrtScreen.Location = New System.Drawing.Point(657, 4)
		Me.lblPrtScreen.Name = "lblPrtScreen"
		Me.lblPrtScreen.Size = New System.Drawing.Size(14, 14)
		Me.lblPrtScreen.TabIndex = 614
		Me.ToolTip1.SetToolTip(Me.lblPrtScreen, "Take a screenshot ready for pasting")
		Me.lblLink3.BackColor = System.Drawing.Color.Transparent
		Me.lblLink3.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lblLink3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLink3.ForeColor = System.Drawing.Color.DarkRed
		Me.lblLink3.Location = New System.Drawing.Point(13, 153)
		Me.lblLink3.Name = "lblLink3"
		Me.lblLink3.Size = New System.Drawing.Size(273, 18)
		Me.lblLink3.TabIndex = 10
		Me.lblLink3.Text = "Support / Contact Us"
		Me.lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblLink3.Visible = False
		Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPassword.Location = New System.Drawing.Point(101, 30)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.Size = New System.Drawing.Size(102, 20)
		Me.txtPassword.TabIndex = 59
		Me.txtUser.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUser.Location = New System.Drawing.Point(101, 6)
		Me.txtUser.Name = "txtUser"
		Me.txtUser.Size = New System.Drawing.Size(196, 20)
		Me.txtUser.TabIndex = 58
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(10, 2)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(86, 23)
		Me.Label3.TabIndex = 61
		Me.Label3.Text = "User Name:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(10, 26)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(86, 23)
		Me.Label4.TabIndex = 62
		Me.Label4.Text = "Password:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblLog.BackColor = System.Drawing.Color.Transparent
		Me.lblLog.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblLog.Location = New System.Drawing.Point(1, 80)
		Me.lblLog.Name = "lblLog"
		Me.lblLog.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLog.Size = New System.Drawing.Size(306, 32)
		Me.lblLog.TabIndex = 63
		Me.lblLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblLog.UseMnemonic = False
		Me.chkLog.BackColor = System.Drawing.Color.White
		Me.chkLog.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.chkLog.Location = New System.Drawing.Point(209, 24)
		Me.chkLog.Name = "chkLog"
		Me.chkLog.Size = New System.Drawing.Size(77, 30)
		Me.chkLog.TabIndex = 65
		Me.chkLog.Text = "Remember my logon"
		Me.chkLog.UseVisualStyleBackColor = False
		Me.chkLog.Visible = False
		Me.lblStart.BackColor = System.Drawing.Color.Transparent
		Me.lblStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStart.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStart.ForeColor = System.Drawing.Color.Chocolate
		Me.lblStart.Location = New System.Drawing.Point(0, 111)
		Me.lblStart.Name = "lblStart"
		Me.lblStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStart.Size = New System.Drawing.Size(310, 23)
		Me.lblStart.TabIndex = 68
		Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblStart.UseMnemonic = False
		Me.lblStart.Visible = False
		Me.Timer2.Interval = 2500
		Me.LinkLabel2.AutoSize = True
		Me.LinkLabel2.BackColor = System.Drawing.Color.Silver
		Me.LinkLabel2.Location = New System.Drawing.Point(678, 5)
		Me.LinkLabel2.Name = "LinkLabel2"
		Me.LinkLabel2.Size = New System.Drawing.Size(28, 14)
		Me.LinkLabel2.TabIndex = 69
		Me.LinkLabel2.TabStop = True
		Me.LinkLabel2.Text = "Help"
		Me.lblSexp.BackColor = System.Drawing.Color.Transparent
		Me.lblSexp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSexp.ForeColor = System.Drawing.Color.White
		Me.lblSexp.Location = New System.Drawing.Point(16, 199)
		Me.lblSexp.Name = "lblSexp"
		Me.lblSexp.Size = New System.Drawing.Size(76, 15)
		Me.lblSexp.TabIndex = 75
		Me.lblSexp.Text = "Expiry Date:"
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(26, 98)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(15, 15)
		Me.PictureBox1.TabIndex = 122
		Me.PictureBox1.TabStop = False
		Me.labLogOff.BackColor = System.Drawing.Color.Transparent
		Me.labLogOff.Cursor = System.Windows.Forms.Cursors.Hand
		Me.labLogOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labLogOff.ForeColor = System.Drawing.Color.DarkRed
		Me.labLogOff.Location = New System.Drawing.Point(3, 153)
		Me.labLogOff.Name = "labLogOff"
		Me.labLogOff.Size = New System.Drawing.Size(126, 18)
		Me.labLogOff.TabIndex = 123
		Me.labLogOff.Text = "Log off"
		Me.labLogOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.labLogOff.Visible = False
		Me.panMember.BackColor = System.Drawing.Color.White
		Me.panMember.BackgroundImage = CType(resources.GetObject("panMember.BackgroundImage"), System.Drawing.Image)
		Me.panMember.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.panMember.Controls.Add(Me.labContact)
		Me.panMember.Controls.Add(Me.lblOS)
		Me.panMember.Controls.Add(Me.labVersion)
		Me.panMember.Controls.Add(Me.picFlag)
		Me.panMember.Controls.Add(Me.PicFlagHold)
		Me.panMember.Controls.Add(Me.labRegisteredtxt)
		Me.panMember.Controls.Add(Me.labRegistered)
		Me.panMember.Controls.Add(Me.butClose)
		Me.panMember.Controls.Add(Me.labTusername)
		Me.panMember.Controls.Add(Me.lblExp)
		Me.panMember.Controls.Add(Me.labTemail)
		Me.panMember.Controls.Add(Me.labActive)
		Me.panMember.Controls.Add(Me.labUsername)
		Me.panMember.Controls.Add(Me.lblSexp)
		Me.panMember.Controls.Add(Me.labID)
		Me.panMember.Controls.Add(Me.PictureBox1)
		Me.panMember.Controls.Add(Me.labEmail)
		Me.panMember.Location = New System.Drawing.Point(348, 27)
		Me.panMember.Name = "panMember"
		Me.panMember.Size = New System.Drawing.Size(364, 335)
		Me.panMember.TabIndex = 124
		Me.labContact.BackColor = System.Drawing.Color.Transparent
		Me.labContact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labContact.ForeColor = System.Drawing.Color.DimGray
		Me.labContact.Location = New System.Drawing.Point(0, -1)
		Me.labContact.Name = "labContact"
		Me.labContact.Size = New System.Drawing.Size(163, 96)
		Me.labContact.TabIndex = 623
		Me.labContact.Text = "Please add us to your contacts to ensure our emails reach you;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "support@welroto.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "welroto@welroto.example"
		Me.labContact.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblOS.BackColor = System.Drawing.Color.Transparent
		Me.lblOS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOS.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOS.ForeColor = System.Drawing.Color.Silver
		Me.lblOS.Location = New System.Drawing.Point(26, 310)
		Me.lblOS.Name = "lblOS"
		Me.lblOS.Size = New System.Drawing.Size(313, 13)
		Me.lblOS.TabIndex = 622
		Me.lblOS.Text = "OS Version"
		Me.lblOS.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.labVersion.BackColor = System.Drawing.Color.Transparent
		Me.labVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labVersion.ForeColor = System.Drawing.Color.White
		Me.labVersion.Location = New System.Drawing.Point(122, 123)
		Me.labVersion.Name = "labVersion"
		Me.labVersion.Size = New System.Drawing.Size(110, 16)
		Me.labVersion.TabIndex = 621
		Me.labVersion.Text = "Version"
		Me.labVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.picFlag.BackColor = System.Drawing.Color.Transparent
		Me.picFlag.Location = New System.Drawing.Point(19, 125)
		Me.picFlag.Name = "picFlag"
		Me.picFlag.Size = New System.Drawing.Size(40, 25)
		Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.picFlag.TabIndex = 619
		Me.picFlag.TabStop = False
		Me.PicFlagHold.BackColor = System.Drawing.Color.DimGray
		Me.PicFlagHold.Location = New System.Drawing.Point(3, 313)
		Me.PicFlagHold.Name = "PicFlagHold"
		Me.PicFlagHold.Size = New System.Drawing.Size(24, 18)
		Me.PicFlagHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PicFlagHold.TabIndex = 620
		Me.PicFlagHold.TabStop = False
		Me.PicFlagHold.Visible = False
		Me.labRegisteredtxt.BackColor = System.Drawing.Color.Transparent
		Me.labRegisteredtxt.Cursor = System.Windows.Forms.Cursors.Default
		Me.labRegisteredtxt.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labRegisteredtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.labRegisteredtxt.Location = New System.Drawing.Point(89, 290)
		Me.labRegisteredtxt.Name = "labRegisteredtxt"
		Me.labRegisteredtxt.Size = New System.Drawing.Size(256, 13)
		Me.labRegisteredtxt.TabIndex = 618
		Me.labRegisteredtxt.Text = "Registered / Lifetime access to Standard features"
		Me.labRegisteredtxt.Visible = False
		Me.labRegistered.BackColor = System.Drawing.Color.Transparent
		Me.labRegistered.Image = CType(resources.GetObject("labRegistered.Image"), System.Drawing.Image)
		Me.labRegistered.Location = New System.Drawing.Point(50, 280)
		Me.labRegistered.Name = "labRegistered"
		Me.labRegistered.Size = New System.Drawing.Size(39, 33)
		Me.labRegistered.TabIndex = 617
		Me.labRegistered.Visible = False
		Me.butClose.BackColor = System.Drawing.Color.Silver
		Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
		Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.butClose.ForeColor = System.Drawing.Color.Maroon
		Me.butClose.Location = New System.Drawing.Point(286, 21)
		Me.butClose.Name = "butClose"
		Me.butClose.Size = New System.Drawing.Size(68, 23)
		Me.butClose.TabIndex = 616
		Me.butClose.TabStop = False
		Me.butClose.Text = "Close"
		Me.butClose.UseVisualStyleBackColor = False
		Me.butClose.Visible = False
		Me.labTusername.BackColor = System.Drawing.Color.Transparent
		Me.labTusername.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labTusername.ForeColor = System.Drawing.Color.White
		Me.labTusername.Location = New System.Drawing.Point(97, 155)
		Me.labTusername.Name = "labTusername"
		Me.labTusername.Size = New System.Drawing.Size(242, 19)
		Me.labTusername.TabIndex = 613
		Me.labTusername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblExp.BackColor = System.Drawing.Color.Transparent
		Me.lblExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExp.ForeColor = System.Drawing.Color.White
		Me.lblExp.Location = New System.Drawing.Point(97, 195)
		Me.lblExp.Name = "lblExp"
		Me.lblExp.Size = New System.Drawing.Size(242, 19)
		Me.lblExp.TabIndex = 612
		Me.lblExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labTemail.BackColor = System.Drawing.Color.Transparent
		Me.labTemail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labTemail.ForeColor = System.Drawing.Color.White
		Me.labTemail.Location = New System.Drawing.Point(97, 237)
		Me.labTemail.Name = "labTemail"
		Me.labTemail.Size = New System.Drawing.Size(242, 19)
		Me.labTemail.TabIndex = 611
		Me.labTemail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labActive.BackColor = System.Drawing.Color.Transparent
		Me.labActive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labActive.ForeColor = System.Drawing.Color.SaddleBrown
		Me.labActive.Location = New System.Drawing.Point(238, 98)
		Me.labActive.Name = "labActive"
		Me.labActive.Size = New System.Drawing.Size(101, 38)
		Me.labActive.TabIndex = 610
		Me.labActive.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.labActive.UseMnemonic = False
		Me.labUsername.BackColor = System.Drawing.Color.Transparent
		Me.labUsername.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labUsername.ForeColor = System.Drawing.Color.White
		Me.labUsername.Location = New System.Drawing.Point(16, 155)
		Me.labUsername.Name = "labUsername"
		Me.labUsername.Size = New System.Drawing.Size(76, 19)
		Me.labUsername.TabIndex = 608
		Me.labUsername.Text = "User Name:"
		Me.labUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labID.BackColor = System.Drawing.Color.Transparent
		Me.labID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labID.ForeColor = System.Drawing.Color.White
		Me.labID.Location = New System.Drawing.Point(43, 95)
		Me.labID.Name = "labID"
		Me.labID.Size = New System.Drawing.Size(72, 19)
		Me.labID.TabIndex = 607
		Me.labID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labEmail.BackColor = System.Drawing.Color.Transparent
		Me.labEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labEmail.ForeColor = System.Drawing.Color.White
		Me.labEmail.Location = New System.Drawing.Point(16, 237)
		Me.labEmail.Name = "labEmail"
		Me.labEmail.Size = New System.Drawing.Size(86, 19)
		Me.labEmail.TabIndex = 609
		Me.labEmail.Text = "Subsc. Email:"
		Me.labEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labNO.BackColor = System.Drawing.Color.Transparent
		Me.labNO.Image = CType(resources.GetObject("labNO.Image"), System.Drawing.Image)
		Me.labNO.Location = New System.Drawing.Point(310, 283)
		Me.labNO.Name = "labNO"
		Me.labNO.Size = New System.Drawing.Size(32, 32)
		Me.labNO.TabIndex = 2
		Me.labNO.Visible = False
		Me.labYes.BackColor = System.Drawing.Color.Transparent
		Me.labYes.Image = CType(resources.GetObject("labYes.Image"), System.Drawing.Image)
		Me.labYes.Location = New System.Drawing.Point(310, 315)
		Me.labYes.Name = "labYes"
		Me.labYes.Size = New System.Drawing.Size(32, 32)
		Me.labYes.TabIndex = 1
		Me.labYes.Visible = False
		Me.labSO.BackColor = System.Drawing.Color.Transparent
		Me.labSO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labSO.ForeColor = System.Drawing.Color.DimGray
		Me.labSO.Location = New System.Drawing.Point(257, 287)
		Me.labSO.Name = "labSO"
		Me.labSO.Size = New System.Drawing.Size(78, 16)
		Me.labSO.TabIndex = 4
		Me.labSO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.PictureBox2.Location = New System.Drawing.Point(20, 315)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(15, 15)
		Me.PictureBox2.TabIndex = 611
		Me.PictureBox2.TabStop = False
		Me.txtCodeEntry.BackColor = System.Drawing.Color.DarkSeaGreen
		Me.txtCodeEntry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtCodeEntry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCodeEntry.ForeColor = System.Drawing.Color.Black
		Me.txtCodeEntry.Location = New System.Drawing.Point(110, 314)
		Me.txtCodeEntry.MaxLength = 11
		Me.txtCodeEntry.Name = "txtCodeEntry"
		Me.txtCodeEntry.Size = New System.Drawing.Size(100, 20)
		Me.txtCodeEntry.TabIndex = 18
		Me.txtCodeEntry.TabStop = False
		Me.labResult.BackColor = System.Drawing.Color.Transparent
		Me.labResult.Location = New System.Drawing.Point(214, 277)
		Me.labResult.Name = "labResult"
		Me.labResult.Size = New System.Drawing.Size(32, 32)
		Me.labResult.TabIndex = 3
		Me.labCon.BackColor = System.Drawing.Color.Transparent
		Me.labCon.Cursor = System.Windows.Forms.Cursors.Hand
		Me.labCon.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labCon.ForeColor = System.Drawing.Color.Black
		Me.labCon.Location = New System.Drawing.Point(18, 287)
		Me.labCon.Name = "labCon"
		Me.labCon.Size = New System.Drawing.Size(194, 13)
		Me.labCon.TabIndex = 610
		Me.labCon.Text = "Test connection..."
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Black
		Me.Label11.Location = New System.Drawing.Point(41, 316)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(76, 15)
		Me.Label11.TabIndex = 19
		Me.Label11.Text = "Enter Code:"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCodeMess.BackColor = System.Drawing.Color.Transparent
		Me.lblCodeMess.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeMess.ForeColor = System.Drawing.Color.Black
		Me.lblCodeMess.Location = New System.Drawing.Point(20, 340)
		Me.lblCodeMess.Name = "lblCodeMess"
		Me.lblCodeMess.Size = New System.Drawing.Size(284, 15)
		Me.lblCodeMess.TabIndex = 20
		Me.lblCodeMess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labMore.BackColor = System.Drawing.Color.Transparent
		Me.labMore.Cursor = System.Windows.Forms.Cursors.Hand
		Me.labMore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labMore.ForeColor = System.Drawing.Color.Black
		Me.labMore.Location = New System.Drawing.Point(18, 261)
		Me.labMore.Name = "labMore"
		Me.labMore.Size = New System.Drawing.Size(192, 14)
		Me.labMore.TabIndex = 601
		Me.labMore.Text = "More info online..."
		Me.labRenew.BackColor = System.Drawing.Color.Transparent
		Me.labRenew.Cursor = System.Windows.Forms.Cursors.Hand
		Me.labRenew.Font = New System.Drawing.Font("Arial", 9.75!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
						Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labRenew.ForeColor = System.Drawing.Color.DarkGreen
		Me.labRenew.Location = New System.Drawing.Point(17, 229)
		Me.labRenew.Name = "labRenew"
		Me.labRenew.Size = New System.Drawing.Size(278, 22)
		Me.labRenew.TabIndex = 603
		Me.labRenew.Text = "Renew your membership"
		Me.labRenew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.panLogon.Controls.Add(Me.LinkLabel3)
		Me.panLogon.Controls.Add(Me.chkRead)
		Me.panLogon.Controls.Add(Me.txtUser)
		Me.panLogon.Controls.Add(Me.lblLink3)
		Me.panLogon.Controls.Add(Me.labLogOff)
		Me.panLogon.Controls.Add(Me.txtPassword)
		Me.panLogon.Controls.Add(Me.Label3)
		Me.panLogon.Controls.Add(Me.Label4)
		Me.panLogon.Controls.Add(Me.lblStart)
		Me.panLogon.Controls.Add(Me.lblLog)
		Me.panLogon.Controls.Add(Me.chkLog)
		Me.panLogon.Controls.Add(Me.butRetry)
		Me.panLogon.Controls.Add(Me.ButCancel)
		Me.panLogon.Location = New System.Drawing.Point(7, 41)
		Me.panLogon.Name = "panLogon"
		Me.panLogon.Size = New System.Drawing.Size(311, 185)
		Me.panLogon.TabIndex = 125
		Me.LinkLabel3.BackColor = System.Drawing.Color.White
		Me.LinkLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LinkLabel3.ForeColor = System.Drawing.Color.MediumBlue
		Me.LinkLabel3.Location = New System.Drawing.Point(13, 52)
		Me.LinkLabel3.Name = "LinkLabel3"
		Me.LinkLabel3.Size = New System.Drawing.Size(118, 32)
		Me.LinkLabel3.TabIndex = 609
		Me.LinkLabel3.Text = "Terms & Conditions"
		Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.LinkLabel3.UseMnemonic = False
		Me.chkRead.BackColor = System.Drawing.Color.LightGray
		Me.chkRead.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRead.ForeColor = System.Drawing.Color.Maroon
		Me.chkRead.Location = New System.Drawing.Point(131, 52)
		Me.chkRead.Name = "chkRead"
		Me.chkRead.Size = New System.Drawing.Size(166, 32)
		Me.chkRead.TabIndex = 124
		Me.chkRead.TabStop = False
		Me.chkRead.Text = "I have read, understand and accept the terms and conditions"
		Me.chkRead.UseVisualStyleBackColor = False
		Me.chkRead.Visible = False
		Me.butRetry.BackColor = System.Drawing.Color.Silver
		Me.butRetry.FlatAppearance.BorderColor = System.Drawing.Color.Blue
		Me.butRetry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.butRetry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
		Me.butRetry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butRetry.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.butRetry.ForeColor = System.Drawing.Color.SteelBlue
		Me.butRetry.Location = New System.Drawing.Point(167, 114)
		Me.butRetry.Name = "butRetry"
		Me.butRetry.Size = New System.Drawing.Size(109, 27)
		Me.butRetry.TabIndex = 614
		Me.butRetry.TabStop = False
		Me.butRetry.Text = "Validate"
		Me.butRetry.UseVisualStyleBackColor = False
		Me.ButCancel.BackColor = System.Drawing.Color.Silver
		Me.ButCancel.FlatAppearance.BorderColor = System.Drawing.Color.Blue
		Me.ButCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ButCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
		Me.ButCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ButCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ButCancel.ForeColor = System.Drawing.Color.SteelBlue
		Me.ButCancel.Location = New System.Drawing.Point(25, 114)
		Me.ButCancel.Name = "ButCancel"
		Me.ButCancel.Size = New System.Drawing.Size(109, 27)
		Me.ButCancel.TabIndex = 615
		Me.ButCancel.TabStop = False
		Me.ButCancel.Text = "Cancel"
		Me.ButCancel.UseVisualStyleBackColor = False
		Me.labTop.BackColor = System.Drawing.Color.Silver
		Me.labTop.Cursor = System.Windows.Forms.Cursors.Default
		Me.labTop.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labTop.ForeColor = System.Drawing.Color.MidnightBlue
		Me.labTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.labTop.Location = New System.Drawing.Point(-2, -1)
		Me.labTop.Name = "labTop"
		Me.labTop.Size = New System.Drawing.Size(716, 27)
		Me.labTop.TabIndex = 612
		Me.labTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.labArrow.BackColor = System.Drawing.Color.Transparent
		Me.labArrow.Image = CType(resources.GetObject("labArrow.Image"), System.Drawing.Image)
		Me.labArrow.Location = New System.Drawing.Point(310, 329)
		Me.labArrow.Name = "labArrow"
		Me.labArrow.Size = New System.Drawing.Size(34, 25)
		Me.labArrow.TabIndex = 613
		Me.labArrow.Visible = False
		Me.labSkull.BackColor = System.Drawing.Color.Silver
		Me.labSkull.Image = CType(resources.GetObject("labSkull.Image"), System.Drawing.Image)
		Me.labSkull.Location = New System.Drawing.Point(1, 3)
		Me.labSkull.Name = "labSkull"
		Me.labSkull.Size = New System.Drawing.Size(20, 20)
		Me.labSkull.TabIndex = 615
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(714, 365)
		Me.ControlBox = False
		Me.Controls.Add(Me.labSkull)
		Me.Controls.Add(Me.lblPrtScreen)
		Me.Controls.Add(Me.labArrow)
		Me.Controls.Add(Me.labSO)
		Me.Controls.Add(Me.labNO)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.labYes)
		Me.Controls.Add(Me.panLogon)
		Me.Controls.Add(Me.panMember)
		Me.Controls.Add(Me.txtCodeEntry)
		Me.Controls.Add(Me.LinkLabel2)
		Me.Controls.Add(Me.labResult)
		Me.Controls.Add(Me.labCon)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.labMore)
		Me.Controls.Add(Me.lblCodeMess)
		Me.Controls.Add(Me.labRenew)
		Me.Controls.Add(Me.labTop)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWelcome"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "My Seldato Pro Membership"
		Me.TopMost = True
		CType(Me.PicAnim, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imaMail, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panMember.ResumeLayout(False)
		CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panLogon.ResumeLayout(False)
		Me.panLogon.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lblLink3 As System.Windows.Forms.Label
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents txtUser As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblLog As System.Windows.Forms.Label
	Friend WithEvents chkLog As System.Windows.Forms.CheckBox
	Public WithEvents lblStart As System.Windows.Forms.Label
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
	Friend WithEvents lblSexp As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents labLogOff As System.Windows.Forms.Label
	Friend WithEvents panMember As System.Windows.Forms.Panel
	Friend WithEvents labUsername As System.Windows.Forms.Label
	Friend WithEvents labID As System.Windows.Forms.Label
	Friend WithEvents txtCodeEntry As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents lblCodeMess As System.Windows.Forms.Label
	Friend WithEvents labSO As System.Windows.Forms.Label
	Friend WithEvents labNO As System.Windows.Forms.Label
	Friend WithEvents labResult As System.Windows.Forms.Label
	Friend WithEvents labYes As System.Windows.Forms.Label
	Friend WithEvents labMore As System.Windows.Forms.Label
	Friend WithEvents labRenew As System.Windows.Forms.Label
	Friend WithEvents labEmail As System.Windows.Forms.Label
	Friend WithEvents panLogon As System.Windows.Forms.Panel
	Friend WithEvents labCon As System.Windows.Forms.Label
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents chkRead As System.Windows.Forms.CheckBox
	Friend WithEvents LinkLabel3 As System.Windows.Forms.Label
	Friend WithEvents labTop As System.Windows.Forms.Label
	Friend WithEvents labActive As System.Windows.Forms.Label
	Friend WithEvents labTemail As System.Windows.Forms.Label
	Friend WithEvents lblExp As System.Windows.Forms.Label
	Friend WithEvents labTusername As System.Windows.Forms.Label
	Friend WithEvents butRetry As System.Windows.Forms.Button
	Friend WithEvents ButCancel As System.Windows.Forms.Button
	Friend WithEvents butClose As System.Windows.Forms.Button
	Friend WithEvents labArrow As System.Windows.Forms.Label
	Friend WithEvents labRegisteredtxt As System.Windows.Forms.Label
	Friend WithEvents labRegistered As System.Windows.Forms.Label
	Friend WithEvents picFlag As System.Windows.Forms.PictureBox
	Friend WithEvents PicFlagHold As System.Windows.Forms.PictureBox
	Friend WithEvents labVersion As System.Windows.Forms.Label
	Friend WithEvents lblOS As System.Windows.Forms.Label
	Friend WithEvents lblPrtScreen As System.Windows.Forms.Label
	Friend WithEvents labSkull As System.Windows.Forms.Label
	Friend WithEvents labContact As System.Windows.Forms.Label
#End Region
End Class
