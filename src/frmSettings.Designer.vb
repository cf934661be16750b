Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblPrtScreen = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.labVidSMS = New System.Windows.Forms.Label()
        Me.labIM = New System.Windows.Forms.Label()
        Me.picHelp44 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picCol = New System.Windows.Forms.Panel()
        Me.panPlayTime = New System.Windows.Forms.Panel()
        Me.labPlayTime = New System.Windows.Forms.Label()
        Me.cmbback = New System.Windows.Forms.ComboBox()
        Me._lblColor_0 = New System.Windows.Forms.Label()
        Me._lblColor_1 = New System.Windows.Forms.Label()
        Me._lblColor_2 = New System.Windows.Forms.Label()
        Me._lblColor_4 = New System.Windows.Forms.Label()
        Me._lblColor_6 = New System.Windows.Forms.Label()
        Me._lblColor_5 = New System.Windows.Forms.Label()
        Me._lblColor_3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton0 = New System.Windows.Forms.RadioButton()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.chkConfirm = New System.Windows.Forms.CheckBox()
        Me.cmdClear = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.cmdCol = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.imHelp = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblColor = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtMyMess = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblSoundOpt = New System.Windows.Forms.Label()
        Me.chkSapplause = New System.Windows.Forms.CheckBox()
        Me.chkSbuzzexceed = New System.Windows.Forms.CheckBox()
        Me.chkSbleepdispatch = New System.Windows.Forms.CheckBox()
        Me.chkPlaySound = New System.Windows.Forms.CheckBox()
        Me.chkAutoAnnounce = New System.Windows.Forms.CheckBox()
        Me.chkKO = New System.Windows.Forms.CheckBox()
        Me.cmbSkill = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PayBack = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.labSimulate = New System.Windows.Forms.Label()
        Me.LabResetDefault = New System.Windows.Forms.Label()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.LabREADME = New System.Windows.Forms.Label()
        Me.fraSim = New System.Windows.Forms.Panel()
        Me.ND1 = New System.Windows.Forms.NumericUpDown()
        Me.labAllRange = New System.Windows.Forms.Label()
        Me.txtAD = New System.Windows.Forms.TextBox()
        Me.txtSP = New System.Windows.Forms.TextBox()
        Me.lblEx = New System.Windows.Forms.Label()
        Me._lblSPF_1 = New System.Windows.Forms.Label()
        Me.txtPerP = New System.Windows.Forms.TextBox()
        Me._Label5_1 = New System.Windows.Forms.Label()
        Me._lblSPF_0 = New System.Windows.Forms.Label()
        Me._Label5_0 = New System.Windows.Forms.Label()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.panPay = New System.Windows.Forms.Panel()
        Me.txtGridPay = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.TBspeed1 = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkSched = New System.Windows.Forms.CheckBox()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAI5 = New System.Windows.Forms.TextBox()
        Me.txtAI4 = New System.Windows.Forms.TextBox()
        Me.txtAI3 = New System.Windows.Forms.TextBox()
        Me.txtAI2 = New System.Windows.Forms.TextBox()
        Me.txtAI1 = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkAlready = New System.Windows.Forms.CheckBox()
        Me.lblFeature = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.lstTMN = New System.Windows.Forms.ListBox()
        Me.chkTabScroll = New System.Windows.Forms.CheckBox()
        Me.chkLineUp = New System.Windows.Forms.CheckBox()
        Me.chkFast = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkMDay = New System.Windows.Forms.CheckBox()
        Me.cmbExceed = New System.Windows.Forms.ComboBox()
        Me.chkGotOff = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkJoePic = New System.Windows.Forms.CheckBox()
        Me.chkAlias = New System.Windows.Forms.CheckBox()
        Me.chkJoeFlag = New System.Windows.Forms.CheckBox()
        Me.chkTB = New System.Windows.Forms.CheckBox()
        Me.labReset = New System.Windows.Forms.Label()
        Me.chkInfo = New System.Windows.Forms.CheckBox()
        Me.picHelp1 = New System.Windows.Forms.PictureBox()
        Me.picHelp2 = New System.Windows.Forms.PictureBox()
        Me.picHelp3 = New System.Windows.Forms.PictureBox()
        Me.picHelp4 = New System.Windows.Forms.PictureBox()
        Me.picHelp5 = New System.Windows.Forms.PictureBox()
        Me.picHelp6 = New System.Windows.Forms.PictureBox()
        Me.picHelp7 = New System.Windows.Forms.PictureBox()
        Me.picHelp8 = New System.Windows.Forms.PictureBox()
        Me.picHelp9 = New System.Windows.Forms.PictureBox()
        Me.picHelp10 = New System.Windows.Forms.PictureBox()
        Me.picHelp11 = New System.Windows.Forms.PictureBox()
        Me.picHelp12 = New System.Windows.Forms.PictureBox()
        Me.picHelp13 = New System.Windows.Forms.PictureBox()
        Me.picHelp14 = New System.Windows.Forms.PictureBox()
        Me.picHelp15 = New System.Windows.Forms.PictureBox()
        Me.picHelp16 = New System.Windows.Forms.PictureBox()
        Me.picHelp17 = New System.Windows.Forms.PictureBox()
        Me.picHelp18 = New System.Windows.Forms.PictureBox()
        Me.picHelp19 = New System.Windows.Forms.PictureBox()
        Me.picHelp20 = New System.Windows.Forms.PictureBox()
        Me.picHelp21 = New System.Windows.Forms.PictureBox()
        Me.picHelp22 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picHelp23 = New System.Windows.Forms.PictureBox()
        Me.chkDon = New System.Windows.Forms.CheckBox()
        Me.chkLetter = New System.Windows.Forms.CheckBox()
        Me.picHelp24 = New System.Windows.Forms.PictureBox()
        Me.picHelp25 = New System.Windows.Forms.PictureBox()
        Me.chkModMix = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picHelp26 = New System.Windows.Forms.PictureBox()
        Me.txtAuction = New System.Windows.Forms.TextBox()
        Me.chkWEBdat = New System.Windows.Forms.CheckBox()
        Me.picHelp27 = New System.Windows.Forms.PictureBox()
        Me.ckTable1 = New System.Windows.Forms.CheckBox()
        Me.ckTable2 = New System.Windows.Forms.CheckBox()
        Me.picHelp28 = New System.Windows.Forms.PictureBox()
        Me.chkResetDispatch = New System.Windows.Forms.CheckBox()
        Me.picHelp29 = New System.Windows.Forms.PictureBox()
        Me.chkFRenable = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picHelp30 = New System.Windows.Forms.PictureBox()
        Me.cmbODDS = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkEloMonitorStop = New System.Windows.Forms.CheckBox()
        Me.picHelp31 = New System.Windows.Forms.PictureBox()
        Me.chkPacing = New System.Windows.Forms.CheckBox()
        Me.picHelp32 = New System.Windows.Forms.PictureBox()
        Me.picHelp33 = New System.Windows.Forms.PictureBox()
        Me.chkBuyBack = New System.Windows.Forms.CheckBox()
        Me.lblSetDesktop = New System.Windows.Forms.Label()
        Me.picHelp34 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbVolatility = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkUploadFullName = New System.Windows.Forms.CheckBox()
        Me.picHelp35 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ckTable3 = New System.Windows.Forms.CheckBox()
        Me.panTV = New System.Windows.Forms.Panel()
        Me.cmdApply = New System.Windows.Forms.Label()
        Me.chkShowBid = New System.Windows.Forms.CheckBox()
        Me.picHelp36 = New System.Windows.Forms.PictureBox()
        Me.labAutoScrollSpeed = New System.Windows.Forms.Label()
        Me.picHelp37 = New System.Windows.Forms.PictureBox()
        Me.TBspeed2 = New System.Windows.Forms.TrackBar()
        Me.picHelp38 = New System.Windows.Forms.PictureBox()
        Me.chkDatBack = New System.Windows.Forms.CheckBox()
        Me.chkCHIPInaRow = New System.Windows.Forms.CheckBox()
        Me.picHelp39 = New System.Windows.Forms.PictureBox()
        Me.cmbInRow = New System.Windows.Forms.ComboBox()
        Me.picHelp40 = New System.Windows.Forms.PictureBox()
        Me.chkCHIPbacktoback = New System.Windows.Forms.CheckBox()
        Me.chkMoveWinUp = New System.Windows.Forms.CheckBox()
        Me.picHelp41 = New System.Windows.Forms.PictureBox()
        Me.chkCHIPcount = New System.Windows.Forms.CheckBox()
        Me.picHelp42 = New System.Windows.Forms.PictureBox()
        Me.chkAutoText = New System.Windows.Forms.CheckBox()
        Me.chkCHIPRoundUp = New System.Windows.Forms.CheckBox()
        Me.picHelp43 = New System.Windows.Forms.PictureBox()
        Me.picHelp45 = New System.Windows.Forms.PictureBox()
        Me.chkAVG = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        CType(Me.picHelp44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picCol.SuspendLayout()
        Me.panPlayTime.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMyMess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PayBack.SuspendLayout()
        Me.fraSim.SuspendLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPay.SuspendLayout()
        CType(Me.TBspeed1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfo.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.panTV.SuspendLayout()
        CType(Me.picHelp36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBspeed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.IsBalloon = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Purple
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(10, 316)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 23)
        Me.Label6.TabIndex = 371
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label6, "Active Membership required")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Purple
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.Location = New System.Drawing.Point(10, 338)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 23)
        Me.Label9.TabIndex = 372
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label9, "Active Membership required")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Purple
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(10, 250)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 23)
        Me.Label10.TabIndex = 384
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label10, "Active Membership required")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Purple
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(237, 499)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 26)
        Me.Label12.TabIndex = 395
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label12, "Active Membership required")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Purple
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(10, 471)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 23)
        Me.Label16.TabIndex = 513
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label16, "Active Membership required")
        '
        'lblPrtScreen
        '
        Me.lblPrtScreen.BackColor = System.Drawing.Color.Transparent
        Me.lblPrtScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrtScreen.Image = CType(resources.GetObject("lblPrtScreen.Image"), System.Drawing.Image)
        Me.lblPrtScreen.Location = New System.Drawing.Point(1014, 2)
        Me.lblPrtScreen.Name = "lblPrtScreen"
        Me.lblPrtScreen.Size = New System.Drawing.Size(14, 14)
        Me.lblPrtScreen.TabIndex = 641
        Me.ToolTip1.SetToolTip(Me.lblPrtScreen, "Take a screenshot ready for pasting")
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label18.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Purple
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(10, 494)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 23)
        Me.Label18.TabIndex = 652
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label18, "Active Membership required")
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label19.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Purple
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(628, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 23)
        Me.Label19.TabIndex = 664
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label19, "Active Membership required")
        '
        'labVidSMS
        '
        Me.labVidSMS.BackColor = System.Drawing.Color.Transparent
        Me.labVidSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labVidSMS.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVidSMS.ForeColor = System.Drawing.Color.Purple
        Me.labVidSMS.Image = CType(resources.GetObject("labVidSMS.Image"), System.Drawing.Image)
        Me.labVidSMS.Location = New System.Drawing.Point(355, 37)
        Me.labVidSMS.Name = "labVidSMS"
        Me.labVidSMS.Size = New System.Drawing.Size(21, 21)
        Me.labVidSMS.TabIndex = 665
        Me.labVidSMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labVidSMS, "Auto-Texting Video...")
        '
        'labIM
        '
        Me.labIM.BackColor = System.Drawing.Color.White
        Me.labIM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labIM.Image = CType(resources.GetObject("labIM.Image"), System.Drawing.Image)
        Me.labIM.Location = New System.Drawing.Point(289, 38)
        Me.labIM.Name = "labIM"
        Me.labIM.Size = New System.Drawing.Size(24, 17)
        Me.labIM.TabIndex = 669
        Me.ToolTip1.SetToolTip(Me.labIM, "Pick a special background")
        '
        'picHelp44
        '
        Me.picHelp44.BackColor = System.Drawing.Color.Transparent
        Me.picHelp44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp44.Image = CType(resources.GetObject("picHelp44.Image"), System.Drawing.Image)
        Me.picHelp44.Location = New System.Drawing.Point(166, 38)
        Me.picHelp44.Name = "picHelp44"
        Me.picHelp44.Size = New System.Drawing.Size(13, 17)
        Me.picHelp44.TabIndex = 670
        Me.picHelp44.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHelp44, "Download Backgrounds")
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Purple
        Me.Label20.Image = CType(resources.GetObject("Label20.Image"), System.Drawing.Image)
        Me.Label20.Location = New System.Drawing.Point(340, 215)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 15)
        Me.Label20.TabIndex = 668
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCol
        '
        Me.picCol.BackColor = System.Drawing.Color.Silver
        Me.picCol.BackgroundImage = CType(resources.GetObject("picCol.BackgroundImage"), System.Drawing.Image)
        Me.picCol.Controls.Add(Me.panPlayTime)
        Me.picCol.Controls.Add(Me.picHelp44)
        Me.picCol.Controls.Add(Me.labIM)
        Me.picCol.Controls.Add(Me.cmbback)
        Me.picCol.Controls.Add(Me._lblColor_0)
        Me.picCol.Controls.Add(Me._lblColor_1)
        Me.picCol.Controls.Add(Me._lblColor_2)
        Me.picCol.Controls.Add(Me._lblColor_4)
        Me.picCol.Controls.Add(Me._lblColor_6)
        Me.picCol.Controls.Add(Me._lblColor_5)
        Me.picCol.Controls.Add(Me._lblColor_3)
        Me.picCol.Controls.Add(Me.Panel1)
        Me.picCol.Controls.Add(Me.picBack)
        Me.picCol.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCol.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCol.Location = New System.Drawing.Point(6, 24)
        Me.picCol.Name = "picCol"
        Me.picCol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCol.Size = New System.Drawing.Size(336, 164)
        Me.picCol.TabIndex = 9
        Me.picCol.TabStop = True
        '
        'panPlayTime
        '
        Me.panPlayTime.BackColor = System.Drawing.Color.Black
        Me.panPlayTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPlayTime.Controls.Add(Me.labPlayTime)
        Me.panPlayTime.Location = New System.Drawing.Point(180, 130)
        Me.panPlayTime.Name = "panPlayTime"
        Me.panPlayTime.Size = New System.Drawing.Size(118, 16)
        Me.panPlayTime.TabIndex = 671
        Me.panPlayTime.Visible = False
        '
        'labPlayTime
        '
        Me.labPlayTime.BackColor = System.Drawing.Color.Black
        Me.labPlayTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayTime.ForeColor = System.Drawing.Color.White
        Me.labPlayTime.Location = New System.Drawing.Point(26, -1)
        Me.labPlayTime.Name = "labPlayTime"
        Me.labPlayTime.Size = New System.Drawing.Size(65, 16)
        Me.labPlayTime.TabIndex = 0
        Me.labPlayTime.Text = "25/12 08:30"
        Me.labPlayTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labPlayTime.UseCompatibleTextRendering = True
        '
        'cmbback
        '
        Me.cmbback.BackColor = System.Drawing.SystemColors.Window
        Me.cmbback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbback.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbback.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbback.ForeColor = System.Drawing.Color.Navy
        Me.cmbback.Location = New System.Drawing.Point(182, 36)
        Me.cmbback.Name = "cmbback"
        Me.cmbback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbback.Size = New System.Drawing.Size(104, SPI_SETDESKWALLPAPER)
        Me.cmbback.TabIndex = 30
        '
        '_lblColor_0
        '
        Me._lblColor_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_0, CType(0, Short))
        Me._lblColor_0.Location = New System.Drawing.Point(17, 33)
        Me._lblColor_0.Name = "_lblColor_0"
        Me._lblColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_0.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_0.TabIndex = 16
        Me._lblColor_0.Text = "Player's Bye"
        Me._lblColor_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_1
        '
        Me._lblColor_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_1, CType(1, Short))
        Me._lblColor_1.Location = New System.Drawing.Point(71, 47)
        Me._lblColor_1.Name = "_lblColor_1"
        Me._lblColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_1.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_1.TabIndex = 15
        Me._lblColor_1.Text = "Match to come"
        Me._lblColor_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_2
        '
        Me._lblColor_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_2, CType(2, Short))
        Me._lblColor_2.Location = New System.Drawing.Point(17, 61)
        Me._lblColor_2.Name = "_lblColor_2"
        Me._lblColor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_2.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_2.TabIndex = 14
        Me._lblColor_2.Text = "In progress"
        Me._lblColor_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_4
        '
        Me._lblColor_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_4, CType(4, Short))
        Me._lblColor_4.Location = New System.Drawing.Point(17, 89)
        Me._lblColor_4.Name = "_lblColor_4"
        Me._lblColor_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_4.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_4.TabIndex = 12
        Me._lblColor_4.Text = "Finished"
        Me._lblColor_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_6
        '
        Me._lblColor_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_6, CType(6, Short))
        Me._lblColor_6.Location = New System.Drawing.Point(71, 103)
        Me._lblColor_6.Name = "_lblColor_6"
        Me._lblColor_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_6.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_6.TabIndex = 10
        Me._lblColor_6.Text = "Bye Position"
        Me._lblColor_6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_5
        '
        Me._lblColor_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me._lblColor_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_5.ForeColor = System.Drawing.Color.Gray
        Me.lblColor.SetIndex(Me._lblColor_5, CType(5, Short))
        Me._lblColor_5.Location = New System.Drawing.Point(17, 117)
        Me._lblColor_5.Name = "_lblColor_5"
        Me._lblColor_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_5.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_5.TabIndex = 11
        Me._lblColor_5.Text = "Not In Use"
        Me._lblColor_5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        '_lblColor_3
        '
        Me._lblColor_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblColor_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblColor_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblColor_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.SetIndex(Me._lblColor_3, CType(3, Short))
        Me._lblColor_3.Location = New System.Drawing.Point(71, 75)
        Me._lblColor_3.Name = "_lblColor_3"
        Me._lblColor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblColor_3.Size = New System.Drawing.Size(86, 13)
        Me._lblColor_3.TabIndex = 13
        Me._lblColor_3.Text = "Waiting"
        Me._lblColor_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.Controls.Add(Me.RadioButton13)
        Me.Panel1.Controls.Add(Me.RadioButton12)
        Me.Panel1.Controls.Add(Me.RadioButton11)
        Me.Panel1.Controls.Add(Me.RadioButton10)
        Me.Panel1.Controls.Add(Me.RadioButton9)
        Me.Panel1.Controls.Add(Me.RadioButton8)
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton7)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton6)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.RadioButton0)
        Me.Panel1.Location = New System.Drawing.Point(180, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(118, 64)
        Me.Panel1.TabIndex = 42
        '
        'RadioButton13
        '
        Me.RadioButton13.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton13.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton13.ForeColor = System.Drawing.Color.Black
        Me.RadioButton13.Location = New System.Drawing.Point(89, 43)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(27, 19)
        Me.RadioButton13.TabIndex = 160
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "G8"
        Me.RadioButton13.UseVisualStyleBackColor = False
        '
        'RadioButton12
        '
        Me.RadioButton12.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton12.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton12.ForeColor = System.Drawing.Color.Black
        Me.RadioButton12.Location = New System.Drawing.Point(60, 43)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton12.TabIndex = 159
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "G7"
        Me.RadioButton12.UseVisualStyleBackColor = False
        '
        'RadioButton11
        '
        Me.RadioButton11.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton11.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton11.ForeColor = System.Drawing.Color.Black
        Me.RadioButton11.Location = New System.Drawing.Point(31, 43)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton11.TabIndex = 158
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "G6"
        Me.RadioButton11.UseVisualStyleBackColor = False
        '
        'RadioButton10
        '
        Me.RadioButton10.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton10.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton10.ForeColor = System.Drawing.Color.Black
        Me.RadioButton10.Location = New System.Drawing.Point(2, 43)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton10.TabIndex = 157
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "G5"
        Me.RadioButton10.UseVisualStyleBackColor = False
        '
        'RadioButton9
        '
        Me.RadioButton9.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton9.ForeColor = System.Drawing.Color.Black
        Me.RadioButton9.Location = New System.Drawing.Point(89, 23)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(27, 19)
        Me.RadioButton9.TabIndex = 6
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "G4"
        Me.RadioButton9.UseVisualStyleBackColor = False
        '
        'RadioButton8
        '
        Me.RadioButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton8.ForeColor = System.Drawing.Color.Black
        Me.RadioButton8.Location = New System.Drawing.Point(60, 23)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "G3"
        Me.RadioButton8.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.ForeColor = System.Drawing.Color.Black
        Me.RadioButton5.Location = New System.Drawing.Point(97, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "C"
        Me.RadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton5.UseVisualStyleBackColor = False
        '
        'RadioButton7
        '
        Me.RadioButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.ForeColor = System.Drawing.Color.Black
        Me.RadioButton7.Location = New System.Drawing.Point(31, 23)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "G2"
        Me.RadioButton7.UseVisualStyleBackColor = False
        '
        'RadioButton4
        '
        Me.RadioButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(78, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "5"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton6
        '
        Me.RadioButton6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.ForeColor = System.Drawing.Color.Black
        Me.RadioButton6.Location = New System.Drawing.Point(2, 23)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(28, 19)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "G1"
        Me.RadioButton6.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(59, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "4"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(40, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "3"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(21, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "2"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton0
        '
        Me.RadioButton0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton0.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton0.ForeColor = System.Drawing.Color.Black
        Me.RadioButton0.Location = New System.Drawing.Point(2, 3)
        Me.RadioButton0.Name = "RadioButton0"
        Me.RadioButton0.Size = New System.Drawing.Size(19, 19)
        Me.RadioButton0.TabIndex = 0
        Me.RadioButton0.TabStop = True
        Me.RadioButton0.Text = "1"
        Me.RadioButton0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton0.UseVisualStyleBackColor = False
        '
        'picBack
        '
        Me.picBack.BackColor = System.Drawing.Color.Transparent
        Me.picBack.Location = New System.Drawing.Point(0, 11)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(317, 138)
        Me.picBack.TabIndex = 155
        Me.picBack.TabStop = False
        Me.picBack.Tag = "Water"
        '
        'chkConfirm
        '
        Me.chkConfirm.AutoSize = True
        Me.chkConfirm.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirm.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkConfirm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirm.ForeColor = System.Drawing.Color.Black
        Me.chkConfirm.Location = New System.Drawing.Point(67, 83)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkConfirm.Size = New System.Drawing.Size(185, 16)
        Me.chkConfirm.TabIndex = 4
        Me.chkConfirm.Text = "Confirm winner / Score recording"
        Me.chkConfirm.UseVisualStyleBackColor = False
        '
        'lblSoundOpt
        '
        Me.lblSoundOpt.BackColor = System.Drawing.Color.Transparent
        Me.lblSoundOpt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOpt.ForeColor = System.Drawing.Color.Black
        Me.lblSoundOpt.Location = New System.Drawing.Point(122, 527)
        Me.lblSoundOpt.Name = "lblSoundOpt"
        Me.lblSoundOpt.Size = New System.Drawing.Size(100, 14)
        Me.lblSoundOpt.TabIndex = 43
        Me.lblSoundOpt.Text = "SOUND OPTIONS"
        '
        'chkSapplause
        '
        Me.chkSapplause.AutoSize = True
        Me.chkSapplause.BackColor = System.Drawing.Color.Transparent
        Me.chkSapplause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSapplause.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSapplause.ForeColor = System.Drawing.Color.Black
        Me.chkSapplause.Location = New System.Drawing.Point(240, 567)
        Me.chkSapplause.Name = "chkSapplause"
        Me.chkSapplause.Size = New System.Drawing.Size(158, 16)
        Me.chkSapplause.TabIndex = 44
        Me.chkSapplause.Text = "Applause on declare winner"
        Me.chkSapplause.UseVisualStyleBackColor = False
        '
        'chkSbuzzexceed
        '
        Me.chkSbuzzexceed.AutoSize = True
        Me.chkSbuzzexceed.BackColor = System.Drawing.Color.Transparent
        Me.chkSbuzzexceed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSbuzzexceed.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSbuzzexceed.ForeColor = System.Drawing.Color.Black
        Me.chkSbuzzexceed.Location = New System.Drawing.Point(240, 545)
        Me.chkSbuzzexceed.Name = "chkSbuzzexceed"
        Me.chkSbuzzexceed.Size = New System.Drawing.Size(190, 16)
        Me.chkSbuzzexceed.TabIndex = 45
        Me.chkSbuzzexceed.Text = "Buzz when table time is exceeded"
        Me.chkSbuzzexceed.UseVisualStyleBackColor = False
        '
        'chkSbleepdispatch
        '
        Me.chkSbleepdispatch.AutoSize = True
        Me.chkSbleepdispatch.BackColor = System.Drawing.Color.Transparent
        Me.chkSbleepdispatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSbleepdispatch.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSbleepdispatch.ForeColor = System.Drawing.Color.Black
        Me.chkSbleepdispatch.Location = New System.Drawing.Point(67, 567)
        Me.chkSbleepdispatch.Name = "chkSbleepdispatch"
        Me.chkSbleepdispatch.Size = New System.Drawing.Size(139, 16)
        Me.chkSbleepdispatch.TabIndex = 46
        Me.chkSbleepdispatch.Text = "Bleep when dispatching"
        Me.chkSbleepdispatch.UseVisualStyleBackColor = False
        '
        'chkPlaySound
        '
        Me.chkPlaySound.AutoSize = True
        Me.chkPlaySound.BackColor = System.Drawing.Color.Transparent
        Me.chkPlaySound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPlaySound.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlaySound.ForeColor = System.Drawing.Color.Black
        Me.chkPlaySound.Location = New System.Drawing.Point(67, 545)
        Me.chkPlaySound.Name = "chkPlaySound"
        Me.chkPlaySound.Size = New System.Drawing.Size(66, 16)
        Me.chkPlaySound.TabIndex = 47
        Me.chkPlaySound.Text = "Sound on"
        Me.chkPlaySound.UseVisualStyleBackColor = False
        '
        'chkAutoAnnounce
        '
        Me.chkAutoAnnounce.AutoSize = True
        Me.chkAutoAnnounce.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoAnnounce.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoAnnounce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoAnnounce.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoAnnounce.ForeColor = System.Drawing.Color.Black
        Me.chkAutoAnnounce.Location = New System.Drawing.Point(405, 38)
        Me.chkAutoAnnounce.Name = "chkAutoAnnounce"
        Me.chkAutoAnnounce.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoAnnounce.Size = New System.Drawing.Size(131, 16)
        Me.chkAutoAnnounce.TabIndex = 48
        Me.chkAutoAnnounce.Text = "Auto Announce Match"
        Me.chkAutoAnnounce.UseVisualStyleBackColor = False
        '
        'chkKO
        '
        Me.chkKO.BackColor = System.Drawing.Color.Transparent
        Me.chkKO.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkKO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkKO.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKO.ForeColor = System.Drawing.Color.Black
        Me.chkKO.Location = New System.Drawing.Point(67, 213)
        Me.chkKO.Name = "chkKO"
        Me.chkKO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkKO.Size = New System.Drawing.Size(242, 17)
        Me.chkKO.TabIndex = 50
        Me.chkKO.Text = "Double KO default on double elimination"
        Me.chkKO.UseVisualStyleBackColor = False
        '
        'cmbSkill
        '
        Me.cmbSkill.BackColor = System.Drawing.Color.DarkGray
        Me.cmbSkill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSkill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSkill.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkill.ForeColor = System.Drawing.Color.Black
        Me.cmbSkill.Location = New System.Drawing.Point(135, 364)
        Me.cmbSkill.Name = "cmbSkill"
        Me.cmbSkill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSkill.Size = New System.Drawing.Size(65, SPI_SETDESKWALLPAPER)
        Me.cmbSkill.TabIndex = 121
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(67, 367)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 12)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Pro Level"
        '
        'PayBack
        '
        Me.PayBack.BackColor = System.Drawing.Color.Transparent
        Me.PayBack.BackgroundImage = CType(resources.GetObject("PayBack.BackgroundImage"), System.Drawing.Image)
        Me.PayBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PayBack.Controls.Add(Me.Label17)
        Me.PayBack.Controls.Add(Me.labSimulate)
        Me.PayBack.Controls.Add(Me.LabResetDefault)
        Me.PayBack.Controls.Add(Me.RB3)
        Me.PayBack.Controls.Add(Me.LabREADME)
        Me.PayBack.Controls.Add(Me.fraSim)
        Me.PayBack.Controls.Add(Me.RB2)
        Me.PayBack.Controls.Add(Me.RB1)
        Me.PayBack.Controls.Add(Me.panPay)
        Me.PayBack.Controls.Add(Me.Label5)
        Me.PayBack.Location = New System.Drawing.Point(665, 325)
        Me.PayBack.Name = "PayBack"
        Me.PayBack.Size = New System.Drawing.Size(354, 272)
        Me.PayBack.TabIndex = 123
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(206, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 510
        Me.Label17.Text = "(Rounded to nearest 5)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labSimulate
        '
        Me.labSimulate.BackColor = System.Drawing.Color.Transparent
        Me.labSimulate.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSimulate.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSimulate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labSimulate.Location = New System.Drawing.Point(10, 187)
        Me.labSimulate.Name = "labSimulate"
        Me.labSimulate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSimulate.Size = New System.Drawing.Size(96, 15)
        Me.labSimulate.TabIndex = 509
        Me.labSimulate.Text = "Simulate Payouts"
        '
        'LabResetDefault
        '
        Me.LabResetDefault.BackColor = System.Drawing.Color.Transparent
        Me.LabResetDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabResetDefault.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabResetDefault.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabResetDefault.Location = New System.Drawing.Point(207, 23)
        Me.LabResetDefault.Name = "LabResetDefault"
        Me.LabResetDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabResetDefault.Size = New System.Drawing.Size(137, 15)
        Me.LabResetDefault.TabIndex = 508
        Me.LabResetDefault.Text = "Reset to SeldaTo default"
        Me.LabResetDefault.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RB3
        '
        Me.RB3.BackColor = System.Drawing.Color.Transparent
        Me.RB3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB3.FlatAppearance.BorderSize = 2
        Me.RB3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RB3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB3.ForeColor = System.Drawing.Color.Black
        Me.RB3.Location = New System.Drawing.Point(148, 18)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(55, 22)
        Me.RB3.TabIndex = 507
        Me.RB3.TabStop = True
        Me.RB3.Text = "CHIP"
        Me.RB3.UseVisualStyleBackColor = False
        '
        'LabREADME
        '
        Me.LabREADME.BackColor = System.Drawing.Color.Transparent
        Me.LabREADME.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabREADME.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabREADME.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LabREADME.Location = New System.Drawing.Point(229, 187)
        Me.LabREADME.Name = "LabREADME"
        Me.LabREADME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabREADME.Size = New System.Drawing.Size(122, 15)
        Me.LabREADME.TabIndex = 506
        Me.LabREADME.Text = "Modified Format README"
        '
        'fraSim
        '
        Me.fraSim.BackColor = System.Drawing.Color.Transparent
        Me.fraSim.Controls.Add(Me.ND1)
        Me.fraSim.Controls.Add(Me.labAllRange)
        Me.fraSim.Controls.Add(Me.txtAD)
        Me.fraSim.Controls.Add(Me.txtSP)
        Me.fraSim.Controls.Add(Me.lblEx)
        Me.fraSim.Controls.Add(Me._lblSPF_1)
        Me.fraSim.Controls.Add(Me.txtPerP)
        Me.fraSim.Controls.Add(Me._Label5_1)
        Me.fraSim.Controls.Add(Me._lblSPF_0)
        Me.fraSim.Controls.Add(Me._Label5_0)
        Me.fraSim.ForeColor = System.Drawing.Color.White
        Me.fraSim.Location = New System.Drawing.Point(3, 204)
        Me.fraSim.Name = "fraSim"
        Me.fraSim.Size = New System.Drawing.Size(348, 67)
        Me.fraSim.TabIndex = 156
        '
        'ND1
        '
        Me.ND1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ND1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ND1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ND1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ND1.Location = New System.Drawing.Point(9, 44)
        Me.ND1.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.ND1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.ND1.Name = "ND1"
        Me.ND1.Size = New System.Drawing.Size(40, 18)
        Me.ND1.TabIndex = 511
        Me.ND1.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'labAllRange
        '
        Me.labAllRange.BackColor = System.Drawing.Color.Transparent
        Me.labAllRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.labAllRange.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAllRange.ForeColor = System.Drawing.Color.Yellow
        Me.labAllRange.Location = New System.Drawing.Point(254, 25)
        Me.labAllRange.Name = "labAllRange"
        Me.labAllRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labAllRange.Size = New System.Drawing.Size(86, 15)
        Me.labAllRange.TabIndex = 510
        Me.labAllRange.Text = "Display all range"
        '
        'txtAD
        '
        Me.txtAD.AcceptsReturn = True
        Me.txtAD.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.txtAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAD.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtAD.Location = New System.Drawing.Point(197, 22)
        Me.txtAD.MaxLength = 0
        Me.txtAD.Name = "txtAD"
        Me.txtAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAD.Size = New System.Drawing.Size(36, SPI_SETDESKWALLPAPER)
        Me.txtAD.TabIndex = 92
        Me.txtAD.Text = "25"
        '
        'txtSP
        '
        Me.txtSP.AcceptsReturn = True
        Me.txtSP.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.txtSP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtSP.Location = New System.Drawing.Point(80, 22)
        Me.txtSP.MaxLength = 0
        Me.txtSP.Name = "txtSP"
        Me.txtSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSP.Size = New System.Drawing.Size(36, SPI_SETDESKWALLPAPER)
        Me.txtSP.TabIndex = 53
        Me.txtSP.Text = "10"
        '
        'lblEx
        '
        Me.lblEx.BackColor = System.Drawing.Color.Transparent
        Me.lblEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEx.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEx.Location = New System.Drawing.Point(47, 44)
        Me.lblEx.Name = "lblEx"
        Me.lblEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEx.Size = New System.Drawing.Size(295, 14)
        Me.lblEx.TabIndex = 57
        Me.lblEx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblSPF_1
        '
        Me._lblSPF_1.BackColor = System.Drawing.Color.Transparent
        Me._lblSPF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSPF_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSPF_1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me._lblSPF_1.Location = New System.Drawing.Point(149, 24)
        Me._lblSPF_1.Name = "_lblSPF_1"
        Me._lblSPF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSPF_1.Size = New System.Drawing.Size(42, 15)
        Me._lblSPF_1.TabIndex = 91
        Me._lblSPF_1.Text = "Added:"
        '
        'txtPerP
        '
        Me.txtPerP.AcceptsReturn = True
        Me.txtPerP.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(33, Byte), Integer), SPI_SETDESKWALLPAPER)
        Me.txtPerP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPerP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPerP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtPerP.Location = New System.Drawing.Point(280, 0)
        Me.txtPerP.MaxLength = 0
        Me.txtPerP.Name = "txtPerP"
        Me.txtPerP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPerP.Size = New System.Drawing.Size(36, SPI_SETDESKWALLPAPER)
        Me.txtPerP.TabIndex = 80
        Me.txtPerP.Text = "00.00"
        Me.txtPerP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Label5_1
        '
        Me._Label5_1.BackColor = System.Drawing.Color.Transparent
        Me._Label5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me._Label5_1.Location = New System.Drawing.Point(318, 1)
        Me._Label5_1.Name = "_Label5_1"
        Me._Label5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_1.Size = New System.Drawing.Size(12, 15)
        Me._Label5_1.TabIndex = 81
        Me._Label5_1.Text = "%"
        '
        '_lblSPF_0
        '
        Me._lblSPF_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSPF_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSPF_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSPF_0.ForeColor = System.Drawing.Color.WhiteSmoke
        Me._lblSPF_0.Location = New System.Drawing.Point(6, 24)
        Me._lblSPF_0.Name = "_lblSPF_0"
        Me._lblSPF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSPF_0.Size = New System.Drawing.Size(71, 15)
        Me._lblSPF_0.TabIndex = 54
        Me._lblSPF_0.Text = "Sample Fee:"
        '
        '_Label5_0
        '
        Me._Label5_0.BackColor = System.Drawing.Color.Transparent
        Me._Label5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label5_0.ForeColor = System.Drawing.Color.WhiteSmoke
        Me._Label5_0.Location = New System.Drawing.Point(6, 2)
        Me._Label5_0.Name = "_Label5_0"
        Me._Label5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_0.Size = New System.Drawing.Size(287, 13)
        Me._Label5_0.TabIndex = 79
        Me._Label5_0.Text = "Percentage of total registration fee allocated to Prize:"
        '
        'RB2
        '
        Me.RB2.BackColor = System.Drawing.Color.Transparent
        Me.RB2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB2.FlatAppearance.BorderSize = 2
        Me.RB2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RB2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.ForeColor = System.Drawing.Color.Black
        Me.RB2.Location = New System.Drawing.Point(79, 18)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(73, 22)
        Me.RB2.TabIndex = 124
        Me.RB2.TabStop = True
        Me.RB2.Text = "Double"
        Me.RB2.UseVisualStyleBackColor = False
        '
        'RB1
        '
        Me.RB1.BackColor = System.Drawing.Color.Transparent
        Me.RB1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB1.FlatAppearance.BorderSize = 2
        Me.RB1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RB1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RB1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1.ForeColor = System.Drawing.Color.Black
        Me.RB1.Location = New System.Drawing.Point(13, 18)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(71, 22)
        Me.RB1.TabIndex = 123
        Me.RB1.TabStop = True
        Me.RB1.Text = "Single"
        Me.RB1.UseVisualStyleBackColor = False
        '
        'panPay
        '
        Me.panPay.BackColor = System.Drawing.Color.Gray
        Me.panPay.Controls.Add(Me.txtGridPay)
        Me.panPay.Location = New System.Drawing.Point(6, 43)
        Me.panPay.Name = "panPay"
        Me.panPay.Size = New System.Drawing.Size(336, 139)
        Me.panPay.TabIndex = 117
        '
        'txtGridPay
        '
        Me.txtGridPay.BackColor = System.Drawing.Color.White
        Me.txtGridPay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGridPay.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGridPay.Location = New System.Drawing.Point(173, 99)
        Me.txtGridPay.Name = "txtGridPay"
        Me.txtGridPay.Size = New System.Drawing.Size(40, 11)
        Me.txtGridPay.TabIndex = 1
        Me.txtGridPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGridPay.Visible = False
        Me.txtGridPay.WordWrap = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(11, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 14)
        Me.Label5.TabIndex = 370
        Me.Label5.Text = "DEFAULT PAYOUT TABLES"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picGuard
        '
        Me.picGuard.BackColor = System.Drawing.Color.Transparent
        Me.picGuard.Location = New System.Drawing.Point(12, 12)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(24, 21)
        Me.picGuard.TabIndex = 124
        '
        'TBspeed1
        '
        Me.TBspeed1.BackColor = System.Drawing.Color.DarkGray
        Me.TBspeed1.LargeChange = 1
        Me.TBspeed1.Location = New System.Drawing.Point(210, 375)
        Me.TBspeed1.Maximum = 8
        Me.TBspeed1.Minimum = 1
        Me.TBspeed1.Name = "TBspeed1"
        Me.TBspeed1.Size = New System.Drawing.Size(81, 45)
        Me.TBspeed1.TabIndex = 125
        Me.TBspeed1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBspeed1.Value = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(67, 389)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 16)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Main Bracket Scroll Speed"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(399, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(256, 27)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Settings and Defaults"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSched
        '
        Me.chkSched.BackColor = System.Drawing.Color.Transparent
        Me.chkSched.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSched.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSched.ForeColor = System.Drawing.Color.Black
        Me.chkSched.Location = New System.Drawing.Point(67, 61)
        Me.chkSched.Name = "chkSched"
        Me.chkSched.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSched.Size = New System.Drawing.Size(190, 16)
        Me.chkSched.TabIndex = 128
        Me.chkSched.Text = "Scheduling ON by default"
        Me.chkSched.UseVisualStyleBackColor = False
        '
        'panInfo
        '
        Me.panInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panInfo.BackgroundImage = CType(resources.GetObject("panInfo.BackgroundImage"), System.Drawing.Image)
        Me.panInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panInfo.Controls.Add(Me.Label39)
        Me.panInfo.Controls.Add(Me.Button1)
        Me.panInfo.Controls.Add(Me.Label8)
        Me.panInfo.Controls.Add(Me.txtAI5)
        Me.panInfo.Controls.Add(Me.txtAI4)
        Me.panInfo.Controls.Add(Me.txtAI3)
        Me.panInfo.Controls.Add(Me.txtAI2)
        Me.panInfo.Controls.Add(Me.txtAI1)
        Me.panInfo.Location = New System.Drawing.Point(596, 580)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(334, 232)
        Me.panInfo.TabIndex = 319
        Me.panInfo.Visible = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(43, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(255, 34)
        Me.Label39.TabIndex = 329
        Me.Label39.Text = "The following will appear on the printed Flyer and in the published tournament ""M" &
    "ore Info"" section online."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.UseMnemonic = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(241, 207)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, SPI_SETDESKWALLPAPER)
        Me.Button1.TabIndex = 264
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(33, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(271, 24)
        Me.Label8.TabIndex = 261
        Me.Label8.Text = "Additional Default Tournament Info (40 chars each)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.UseMnemonic = False
        '
        'txtAI5
        '
        Me.txtAI5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI5.Location = New System.Drawing.Point(43, 158)
        Me.txtAI5.MaxLength = 40
        Me.txtAI5.Name = "txtAI5"
        Me.txtAI5.Size = New System.Drawing.Size(248, SPI_SETDESKWALLPAPER)
        Me.txtAI5.TabIndex = 4
        '
        'txtAI4
        '
        Me.txtAI4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI4.Location = New System.Drawing.Point(43, 135)
        Me.txtAI4.MaxLength = 40
        Me.txtAI4.Name = "txtAI4"
        Me.txtAI4.Size = New System.Drawing.Size(248, SPI_SETDESKWALLPAPER)
        Me.txtAI4.TabIndex = 3
        '
        'txtAI3
        '
        Me.txtAI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI3.Location = New System.Drawing.Point(43, 112)
        Me.txtAI3.MaxLength = 40
        Me.txtAI3.Name = "txtAI3"
        Me.txtAI3.Size = New System.Drawing.Size(248, SPI_SETDESKWALLPAPER)
        Me.txtAI3.TabIndex = 2
        '
        'txtAI2
        '
        Me.txtAI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI2.Location = New System.Drawing.Point(43, 89)
        Me.txtAI2.MaxLength = 40
        Me.txtAI2.Name = "txtAI2"
        Me.txtAI2.Size = New System.Drawing.Size(248, SPI_SETDESKWALLPAPER)
        Me.txtAI2.TabIndex = 1
        '
        'txtAI1
        '
        Me.txtAI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI1.Location = New System.Drawing.Point(43, 66)
        Me.txtAI1.MaxLength = 40
        Me.txtAI1.Name = "txtAI1"
        Me.txtAI1.Size = New System.Drawing.Size(248, SPI_SETDESKWALLPAPER)
        Me.txtAI1.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(19, 19)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(99, 54)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 322
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'chkAlready
        '
        Me.chkAlready.AutoSize = True
        Me.chkAlready.BackColor = System.Drawing.Color.Transparent
        Me.chkAlready.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAlready.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAlready.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlready.ForeColor = System.Drawing.Color.Black
        Me.chkAlready.Location = New System.Drawing.Point(67, 301)
        Me.chkAlready.Name = "chkAlready"
        Me.chkAlready.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAlready.Size = New System.Drawing.Size(204, 16)
        Me.chkAlready.TabIndex = 323
        Me.chkAlready.Text = "Alert if at the same table more than"
        Me.chkAlready.UseVisualStyleBackColor = False
        '
        'lblFeature
        '
        Me.lblFeature.BackColor = System.Drawing.Color.Transparent
        Me.lblFeature.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeature.ForeColor = System.Drawing.Color.Black
        Me.lblFeature.Location = New System.Drawing.Point(67, 411)
        Me.lblFeature.Name = "lblFeature"
        Me.lblFeature.Size = New System.Drawing.Size(186, 18)
        Me.lblFeature.TabIndex = 324
        Me.lblFeature.Text = "Edit default Tourney Features"
        '
        'lstTMN
        '
        Me.lstTMN.FormattingEnabled = True
        Me.lstTMN.ItemHeight = 14
        Me.lstTMN.Location = New System.Drawing.Point(-41, 573)
        Me.lstTMN.Name = "lstTMN"
        Me.lstTMN.Size = New System.Drawing.Size(79, 46)
        Me.lstTMN.TabIndex = 329
        Me.lstTMN.Visible = False
        '
        'chkTabScroll
        '
        Me.chkTabScroll.AutoSize = True
        Me.chkTabScroll.BackColor = System.Drawing.Color.Transparent
        Me.chkTabScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTabScroll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTabScroll.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTabScroll.ForeColor = System.Drawing.Color.Black
        Me.chkTabScroll.Location = New System.Drawing.Point(67, 169)
        Me.chkTabScroll.Name = "chkTabScroll"
        Me.chkTabScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTabScroll.Size = New System.Drawing.Size(127, 16)
        Me.chkTabScroll.TabIndex = 330
        Me.chkTabScroll.Text = "No tables Auto-Scroll"
        Me.chkTabScroll.UseVisualStyleBackColor = False
        '
        'chkLineUp
        '
        Me.chkLineUp.BackColor = System.Drawing.Color.Transparent
        Me.chkLineUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLineUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLineUp.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLineUp.ForeColor = System.Drawing.Color.Black
        Me.chkLineUp.Location = New System.Drawing.Point(67, 147)
        Me.chkLineUp.Name = "chkLineUp"
        Me.chkLineUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLineUp.Size = New System.Drawing.Size(195, 17)
        Me.chkLineUp.TabIndex = 331
        Me.chkLineUp.Text = "Hide Vertical lines on bracket "
        Me.chkLineUp.UseVisualStyleBackColor = False
        '
        'chkFast
        '
        Me.chkFast.AutoSize = True
        Me.chkFast.BackColor = System.Drawing.Color.Transparent
        Me.chkFast.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFast.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFast.ForeColor = System.Drawing.Color.Black
        Me.chkFast.Location = New System.Drawing.Point(209, 169)
        Me.chkFast.Name = "chkFast"
        Me.chkFast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFast.Size = New System.Drawing.Size(73, 16)
        Me.chkFast.TabIndex = 332
        Me.chkFast.Text = "Fast Scroll"
        Me.chkFast.UseVisualStyleBackColor = False
        '
        'chkTime
        '
        Me.chkTime.BackColor = System.Drawing.Color.Transparent
        Me.chkTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTime.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTime.ForeColor = System.Drawing.Color.Black
        Me.chkTime.Location = New System.Drawing.Point(67, 126)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTime.Size = New System.Drawing.Size(201, 17)
        Me.chkTime.TabIndex = 333
        Me.chkTime.Text = "Use Military Time on Bracket"
        Me.chkTime.UseVisualStyleBackColor = False
        '
        'chkMDay
        '
        Me.chkMDay.BackColor = System.Drawing.Color.Transparent
        Me.chkMDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMDay.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMDay.ForeColor = System.Drawing.Color.Black
        Me.chkMDay.Location = New System.Drawing.Point(67, 105)
        Me.chkMDay.Name = "chkMDay"
        Me.chkMDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMDay.Size = New System.Drawing.Size(219, 17)
        Me.chkMDay.TabIndex = 335
        Me.chkMDay.Text = "Format schedule MM/DD on bracket"
        Me.chkMDay.UseVisualStyleBackColor = False
        '
        'cmbExceed
        '
        Me.cmbExceed.BackColor = System.Drawing.Color.DarkGray
        Me.cmbExceed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExceed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExceed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbExceed.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExceed.ForeColor = System.Drawing.Color.Black
        Me.cmbExceed.Location = New System.Drawing.Point(280, 299)
        Me.cmbExceed.Name = "cmbExceed"
        Me.cmbExceed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExceed.Size = New System.Drawing.Size(63, SPI_SETDESKWALLPAPER)
        Me.cmbExceed.TabIndex = 338
        '
        'chkGotOff
        '
        Me.chkGotOff.BackColor = System.Drawing.Color.Transparent
        Me.chkGotOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGotOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkGotOff.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGotOff.ForeColor = System.Drawing.Color.Black
        Me.chkGotOff.Location = New System.Drawing.Point(67, 279)
        Me.chkGotOff.Name = "chkGotOff"
        Me.chkGotOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGotOff.Size = New System.Drawing.Size(242, 17)
        Me.chkGotOff.TabIndex = 339
        Me.chkGotOff.Text = "Alert if on the same table back-to-back"
        Me.chkGotOff.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chkJoePic
        '
        Me.chkJoePic.AutoSize = True
        Me.chkJoePic.BackColor = System.Drawing.Color.Transparent
        Me.chkJoePic.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkJoePic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkJoePic.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJoePic.ForeColor = System.Drawing.Color.Black
        Me.chkJoePic.Location = New System.Drawing.Point(67, 323)
        Me.chkJoePic.Name = "chkJoePic"
        Me.chkJoePic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkJoePic.Size = New System.Drawing.Size(166, 16)
        Me.chkJoePic.TabIndex = 340
        Me.chkJoePic.Text = "Show Player's Pic on Bracket"
        Me.chkJoePic.UseVisualStyleBackColor = False
        '
        'chkAlias
        '
        Me.chkAlias.BackColor = System.Drawing.Color.Transparent
        Me.chkAlias.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAlias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAlias.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlias.ForeColor = System.Drawing.Color.Black
        Me.chkAlias.Location = New System.Drawing.Point(405, 60)
        Me.chkAlias.Name = "chkAlias"
        Me.chkAlias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAlias.Size = New System.Drawing.Size(201, 17)
        Me.chkAlias.TabIndex = 341
        Me.chkAlias.Text = "Warn on new Record Alias entry"
        Me.chkAlias.UseVisualStyleBackColor = False
        '
        'chkJoeFlag
        '
        Me.chkJoeFlag.AutoSize = True
        Me.chkJoeFlag.BackColor = System.Drawing.Color.Transparent
        Me.chkJoeFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkJoeFlag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkJoeFlag.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJoeFlag.ForeColor = System.Drawing.Color.Black
        Me.chkJoeFlag.Location = New System.Drawing.Point(67, 345)
        Me.chkJoeFlag.Name = "chkJoeFlag"
        Me.chkJoeFlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkJoeFlag.Size = New System.Drawing.Size(172, 16)
        Me.chkJoeFlag.TabIndex = 342
        Me.chkJoeFlag.Text = "Show Player's Flag on Bracket"
        Me.chkJoeFlag.UseVisualStyleBackColor = False
        '
        'chkTB
        '
        Me.chkTB.BackColor = System.Drawing.Color.Transparent
        Me.chkTB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTB.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTB.ForeColor = System.Drawing.Color.Black
        Me.chkTB.Location = New System.Drawing.Point(67, 191)
        Me.chkTB.Name = "chkTB"
        Me.chkTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTB.Size = New System.Drawing.Size(242, 17)
        Me.chkTB.TabIndex = 343
        Me.chkTB.Text = "Assign players Top-to-Bottom on bracket"
        Me.chkTB.UseVisualStyleBackColor = False
        '
        'labReset
        '
        Me.labReset.BackColor = System.Drawing.Color.Transparent
        Me.labReset.Location = New System.Drawing.Point(12, 215)
        Me.labReset.Name = "labReset"
        Me.labReset.Size = New System.Drawing.Size(24, 28)
        Me.labReset.TabIndex = 345
        '
        'chkInfo
        '
        Me.chkInfo.BackColor = System.Drawing.Color.Transparent
        Me.chkInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkInfo.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInfo.ForeColor = System.Drawing.Color.Black
        Me.chkInfo.Location = New System.Drawing.Point(67, 39)
        Me.chkInfo.Name = "chkInfo"
        Me.chkInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInfo.Size = New System.Drawing.Size(186, 17)
        Me.chkInfo.TabIndex = 346
        Me.chkInfo.Text = "Show Match Results on Bracket"
        Me.chkInfo.UseVisualStyleBackColor = False
        '
        'picHelp1
        '
        Me.picHelp1.BackColor = System.Drawing.Color.Transparent
        Me.picHelp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp1.Image = CType(resources.GetObject("picHelp1.Image"), System.Drawing.Image)
        Me.picHelp1.Location = New System.Drawing.Point(44, 37)
        Me.picHelp1.Name = "picHelp1"
        Me.picHelp1.Size = New System.Drawing.Size(18, 18)
        Me.picHelp1.TabIndex = 347
        Me.picHelp1.TabStop = False
        '
        'picHelp2
        '
        Me.picHelp2.BackColor = System.Drawing.Color.Transparent
        Me.picHelp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp2.Image = CType(resources.GetObject("picHelp2.Image"), System.Drawing.Image)
        Me.picHelp2.Location = New System.Drawing.Point(44, 124)
        Me.picHelp2.Name = "picHelp2"
        Me.picHelp2.Size = New System.Drawing.Size(18, 18)
        Me.picHelp2.TabIndex = 348
        Me.picHelp2.TabStop = False
        '
        'picHelp3
        '
        Me.picHelp3.BackColor = System.Drawing.Color.Transparent
        Me.picHelp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp3.Image = CType(resources.GetObject("picHelp3.Image"), System.Drawing.Image)
        Me.picHelp3.Location = New System.Drawing.Point(44, 189)
        Me.picHelp3.Name = "picHelp3"
        Me.picHelp3.Size = New System.Drawing.Size(18, 18)
        Me.picHelp3.TabIndex = 349
        Me.picHelp3.TabStop = False
        '
        'picHelp4
        '
        Me.picHelp4.BackColor = System.Drawing.Color.Transparent
        Me.picHelp4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp4.Image = CType(resources.GetObject("picHelp4.Image"), System.Drawing.Image)
        Me.picHelp4.Location = New System.Drawing.Point(44, 103)
        Me.picHelp4.Name = "picHelp4"
        Me.picHelp4.Size = New System.Drawing.Size(18, 18)
        Me.picHelp4.TabIndex = 350
        Me.picHelp4.TabStop = False
        '
        'picHelp5
        '
        Me.picHelp5.BackColor = System.Drawing.Color.Transparent
        Me.picHelp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp5.Image = CType(resources.GetObject("picHelp5.Image"), System.Drawing.Image)
        Me.picHelp5.Location = New System.Drawing.Point(44, 145)
        Me.picHelp5.Name = "picHelp5"
        Me.picHelp5.Size = New System.Drawing.Size(18, 18)
        Me.picHelp5.TabIndex = 351
        Me.picHelp5.TabStop = False
        '
        'picHelp6
        '
        Me.picHelp6.BackColor = System.Drawing.Color.Transparent
        Me.picHelp6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp6.Image = CType(resources.GetObject("picHelp6.Image"), System.Drawing.Image)
        Me.picHelp6.Location = New System.Drawing.Point(44, 167)
        Me.picHelp6.Name = "picHelp6"
        Me.picHelp6.Size = New System.Drawing.Size(18, 18)
        Me.picHelp6.TabIndex = 352
        Me.picHelp6.TabStop = False
        '
        'picHelp7
        '
        Me.picHelp7.BackColor = System.Drawing.Color.Transparent
        Me.picHelp7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp7.Image = CType(resources.GetObject("picHelp7.Image"), System.Drawing.Image)
        Me.picHelp7.Location = New System.Drawing.Point(44, 59)
        Me.picHelp7.Name = "picHelp7"
        Me.picHelp7.Size = New System.Drawing.Size(18, 18)
        Me.picHelp7.TabIndex = 353
        Me.picHelp7.TabStop = False
        '
        'picHelp8
        '
        Me.picHelp8.BackColor = System.Drawing.Color.Transparent
        Me.picHelp8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp8.Image = CType(resources.GetObject("picHelp8.Image"), System.Drawing.Image)
        Me.picHelp8.Location = New System.Drawing.Point(382, 36)
        Me.picHelp8.Name = "picHelp8"
        Me.picHelp8.Size = New System.Drawing.Size(18, 18)
        Me.picHelp8.TabIndex = 354
        Me.picHelp8.TabStop = False
        '
        'picHelp9
        '
        Me.picHelp9.BackColor = System.Drawing.Color.Transparent
        Me.picHelp9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp9.Image = CType(resources.GetObject("picHelp9.Image"), System.Drawing.Image)
        Me.picHelp9.Location = New System.Drawing.Point(44, 277)
        Me.picHelp9.Name = "picHelp9"
        Me.picHelp9.Size = New System.Drawing.Size(18, 18)
        Me.picHelp9.TabIndex = 355
        Me.picHelp9.TabStop = False
        '
        'picHelp10
        '
        Me.picHelp10.BackColor = System.Drawing.Color.Transparent
        Me.picHelp10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp10.Image = CType(resources.GetObject("picHelp10.Image"), System.Drawing.Image)
        Me.picHelp10.Location = New System.Drawing.Point(44, 299)
        Me.picHelp10.Name = "picHelp10"
        Me.picHelp10.Size = New System.Drawing.Size(18, 18)
        Me.picHelp10.TabIndex = 356
        Me.picHelp10.TabStop = False
        '
        'picHelp11
        '
        Me.picHelp11.BackColor = System.Drawing.Color.Transparent
        Me.picHelp11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp11.Image = CType(resources.GetObject("picHelp11.Image"), System.Drawing.Image)
        Me.picHelp11.Location = New System.Drawing.Point(44, 211)
        Me.picHelp11.Name = "picHelp11"
        Me.picHelp11.Size = New System.Drawing.Size(18, 18)
        Me.picHelp11.TabIndex = 357
        Me.picHelp11.TabStop = False
        '
        'picHelp12
        '
        Me.picHelp12.BackColor = System.Drawing.Color.Transparent
        Me.picHelp12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp12.Image = CType(resources.GetObject("picHelp12.Image"), System.Drawing.Image)
        Me.picHelp12.Location = New System.Drawing.Point(44, 81)
        Me.picHelp12.Name = "picHelp12"
        Me.picHelp12.Size = New System.Drawing.Size(18, 18)
        Me.picHelp12.TabIndex = 358
        Me.picHelp12.TabStop = False
        '
        'picHelp13
        '
        Me.picHelp13.BackColor = System.Drawing.Color.Transparent
        Me.picHelp13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp13.Image = CType(resources.GetObject("picHelp13.Image"), System.Drawing.Image)
        Me.picHelp13.Location = New System.Drawing.Point(382, 58)
        Me.picHelp13.Name = "picHelp13"
        Me.picHelp13.Size = New System.Drawing.Size(18, 18)
        Me.picHelp13.TabIndex = 359
        Me.picHelp13.TabStop = False
        '
        'picHelp14
        '
        Me.picHelp14.BackColor = System.Drawing.Color.Transparent
        Me.picHelp14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp14.Image = CType(resources.GetObject("picHelp14.Image"), System.Drawing.Image)
        Me.picHelp14.Location = New System.Drawing.Point(44, 321)
        Me.picHelp14.Name = "picHelp14"
        Me.picHelp14.Size = New System.Drawing.Size(18, 18)
        Me.picHelp14.TabIndex = 360
        Me.picHelp14.TabStop = False
        '
        'picHelp15
        '
        Me.picHelp15.BackColor = System.Drawing.Color.Transparent
        Me.picHelp15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp15.Image = CType(resources.GetObject("picHelp15.Image"), System.Drawing.Image)
        Me.picHelp15.Location = New System.Drawing.Point(44, 343)
        Me.picHelp15.Name = "picHelp15"
        Me.picHelp15.Size = New System.Drawing.Size(18, 18)
        Me.picHelp15.TabIndex = 361
        Me.picHelp15.TabStop = False
        '
        'picHelp16
        '
        Me.picHelp16.BackColor = System.Drawing.Color.Transparent
        Me.picHelp16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp16.Image = CType(resources.GetObject("picHelp16.Image"), System.Drawing.Image)
        Me.picHelp16.Location = New System.Drawing.Point(44, 365)
        Me.picHelp16.Name = "picHelp16"
        Me.picHelp16.Size = New System.Drawing.Size(18, 18)
        Me.picHelp16.TabIndex = 362
        Me.picHelp16.TabStop = False
        '
        'picHelp17
        '
        Me.picHelp17.BackColor = System.Drawing.Color.Transparent
        Me.picHelp17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp17.Image = CType(resources.GetObject("picHelp17.Image"), System.Drawing.Image)
        Me.picHelp17.Location = New System.Drawing.Point(44, 387)
        Me.picHelp17.Name = "picHelp17"
        Me.picHelp17.Size = New System.Drawing.Size(18, 18)
        Me.picHelp17.TabIndex = 363
        Me.picHelp17.TabStop = False
        '
        'picHelp18
        '
        Me.picHelp18.BackColor = System.Drawing.Color.Transparent
        Me.picHelp18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp18.Image = CType(resources.GetObject("picHelp18.Image"), System.Drawing.Image)
        Me.picHelp18.Location = New System.Drawing.Point(44, 409)
        Me.picHelp18.Name = "picHelp18"
        Me.picHelp18.Size = New System.Drawing.Size(18, 18)
        Me.picHelp18.TabIndex = 364
        Me.picHelp18.TabStop = False
        '
        'picHelp19
        '
        Me.picHelp19.BackColor = System.Drawing.Color.Transparent
        Me.picHelp19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp19.Image = CType(resources.GetObject("picHelp19.Image"), System.Drawing.Image)
        Me.picHelp19.Location = New System.Drawing.Point(217, 565)
        Me.picHelp19.Name = "picHelp19"
        Me.picHelp19.Size = New System.Drawing.Size(18, 18)
        Me.picHelp19.TabIndex = 365
        Me.picHelp19.TabStop = False
        '
        'picHelp20
        '
        Me.picHelp20.BackColor = System.Drawing.Color.Transparent
        Me.picHelp20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp20.Image = CType(resources.GetObject("picHelp20.Image"), System.Drawing.Image)
        Me.picHelp20.Location = New System.Drawing.Point(217, 543)
        Me.picHelp20.Name = "picHelp20"
        Me.picHelp20.Size = New System.Drawing.Size(18, 18)
        Me.picHelp20.TabIndex = 366
        Me.picHelp20.TabStop = False
        '
        'picHelp21
        '
        Me.picHelp21.BackColor = System.Drawing.Color.Transparent
        Me.picHelp21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp21.Image = CType(resources.GetObject("picHelp21.Image"), System.Drawing.Image)
        Me.picHelp21.Location = New System.Drawing.Point(44, 565)
        Me.picHelp21.Name = "picHelp21"
        Me.picHelp21.Size = New System.Drawing.Size(18, 18)
        Me.picHelp21.TabIndex = 367
        Me.picHelp21.TabStop = False
        '
        'picHelp22
        '
        Me.picHelp22.BackColor = System.Drawing.Color.Transparent
        Me.picHelp22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp22.Image = CType(resources.GetObject("picHelp22.Image"), System.Drawing.Image)
        Me.picHelp22.Location = New System.Drawing.Point(44, 543)
        Me.picHelp22.Name = "picHelp22"
        Me.picHelp22.Size = New System.Drawing.Size(18, 18)
        Me.picHelp22.TabIndex = 368
        Me.picHelp22.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 14)
        Me.Label3.TabIndex = 369
        Me.Label3.Text = "BRACKET STYLE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHelp23
        '
        Me.picHelp23.BackColor = System.Drawing.Color.Transparent
        Me.picHelp23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp23.Image = CType(resources.GetObject("picHelp23.Image"), System.Drawing.Image)
        Me.picHelp23.Location = New System.Drawing.Point(382, 213)
        Me.picHelp23.Name = "picHelp23"
        Me.picHelp23.Size = New System.Drawing.Size(18, 18)
        Me.picHelp23.TabIndex = 373
        Me.picHelp23.TabStop = False
        '
        'chkDon
        '
        Me.chkDon.BackColor = System.Drawing.Color.Transparent
        Me.chkDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDon.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDon.ForeColor = System.Drawing.Color.Black
        Me.chkDon.Location = New System.Drawing.Point(405, 215)
        Me.chkDon.Name = "chkDon"
        Me.chkDon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDon.Size = New System.Drawing.Size(255, 17)
        Me.chkDon.TabIndex = 374
        Me.chkDon.Text = "Show table timers’ readings on bracket."
        Me.chkDon.UseMnemonic = False
        Me.chkDon.UseVisualStyleBackColor = False
        '
        'chkLetter
        '
        Me.chkLetter.BackColor = System.Drawing.Color.Transparent
        Me.chkLetter.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLetter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLetter.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLetter.ForeColor = System.Drawing.Color.Black
        Me.chkLetter.Location = New System.Drawing.Point(67, 235)
        Me.chkLetter.Name = "chkLetter"
        Me.chkLetter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLetter.Size = New System.Drawing.Size(242, 17)
        Me.chkLetter.TabIndex = 375
        Me.chkLetter.Text = "Display Skill-Level without Letter-Rating"
        Me.chkLetter.UseVisualStyleBackColor = False
        '
        'picHelp24
        '
        Me.picHelp24.BackColor = System.Drawing.Color.Transparent
        Me.picHelp24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp24.Image = CType(resources.GetObject("picHelp24.Image"), System.Drawing.Image)
        Me.picHelp24.Location = New System.Drawing.Point(44, 233)
        Me.picHelp24.Name = "picHelp24"
        Me.picHelp24.Size = New System.Drawing.Size(18, 18)
        Me.picHelp24.TabIndex = 376
        Me.picHelp24.TabStop = False
        '
        'picHelp25
        '
        Me.picHelp25.BackColor = System.Drawing.Color.Transparent
        Me.picHelp25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp25.Image = CType(resources.GetObject("picHelp25.Image"), System.Drawing.Image)
        Me.picHelp25.Location = New System.Drawing.Point(382, 146)
        Me.picHelp25.Name = "picHelp25"
        Me.picHelp25.Size = New System.Drawing.Size(18, 18)
        Me.picHelp25.TabIndex = 377
        Me.picHelp25.TabStop = False
        '
        'chkModMix
        '
        Me.chkModMix.BackColor = System.Drawing.Color.Transparent
        Me.chkModMix.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkModMix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkModMix.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModMix.ForeColor = System.Drawing.Color.Black
        Me.chkModMix.Location = New System.Drawing.Point(405, 148)
        Me.chkModMix.Name = "chkModMix"
        Me.chkModMix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkModMix.Size = New System.Drawing.Size(254, 17)
        Me.chkModMix.TabIndex = 378
        Me.chkModMix.Text = "Enable Modified back-to-win shuffling"
        Me.chkModMix.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(67, 456)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.TabIndex = 379
        Me.Label7.Text = "Refer to the Calcutta as ;"
        '
        'picHelp26
        '
        Me.picHelp26.BackColor = System.Drawing.Color.Transparent
        Me.picHelp26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp26.Image = CType(resources.GetObject("picHelp26.Image"), System.Drawing.Image)
        Me.picHelp26.Location = New System.Drawing.Point(44, 453)
        Me.picHelp26.Name = "picHelp26"
        Me.picHelp26.Size = New System.Drawing.Size(18, 18)
        Me.picHelp26.TabIndex = 380
        Me.picHelp26.TabStop = False
        '
        'txtAuction
        '
        Me.txtAuction.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.txtAuction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAuction.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuction.Location = New System.Drawing.Point(203, 454)
        Me.txtAuction.MaxLength = 16
        Me.txtAuction.Name = "txtAuction"
        Me.txtAuction.Size = New System.Drawing.Size(114, 18)
        Me.txtAuction.TabIndex = 381
        Me.txtAuction.Text = "PLAYER AUCTION"
        Me.txtAuction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkWEBdat
        '
        Me.chkWEBdat.BackColor = System.Drawing.Color.Transparent
        Me.chkWEBdat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWEBdat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWEBdat.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWEBdat.ForeColor = System.Drawing.Color.Black
        Me.chkWEBdat.Location = New System.Drawing.Point(67, 257)
        Me.chkWEBdat.Name = "chkWEBdat"
        Me.chkWEBdat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWEBdat.Size = New System.Drawing.Size(219, 17)
        Me.chkWEBdat.TabIndex = 383
        Me.chkWEBdat.Text = "Enable Shared WEB Database feature"
        Me.chkWEBdat.UseVisualStyleBackColor = False
        '
        'picHelp27
        '
        Me.picHelp27.BackColor = System.Drawing.Color.Transparent
        Me.picHelp27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp27.Image = CType(resources.GetObject("picHelp27.Image"), System.Drawing.Image)
        Me.picHelp27.Location = New System.Drawing.Point(44, 255)
        Me.picHelp27.Name = "picHelp27"
        Me.picHelp27.Size = New System.Drawing.Size(18, 18)
        Me.picHelp27.TabIndex = 382
        Me.picHelp27.TabStop = False
        '
        'ckTable1
        '
        Me.ckTable1.BackColor = System.Drawing.Color.Transparent
        Me.ckTable1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ckTable1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckTable1.Image = CType(resources.GetObject("ckTable1.Image"), System.Drawing.Image)
        Me.ckTable1.Location = New System.Drawing.Point(9, 194)
        Me.ckTable1.Name = "ckTable1"
        Me.ckTable1.Size = New System.Drawing.Size(110, 69)
        Me.ckTable1.TabIndex = 387
        Me.ckTable1.UseVisualStyleBackColor = False
        '
        'ckTable2
        '
        Me.ckTable2.BackColor = System.Drawing.Color.Transparent
        Me.ckTable2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ckTable2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckTable2.Image = CType(resources.GetObject("ckTable2.Image"), System.Drawing.Image)
        Me.ckTable2.Location = New System.Drawing.Point(123, 194)
        Me.ckTable2.Name = "ckTable2"
        Me.ckTable2.Size = New System.Drawing.Size(110, 69)
        Me.ckTable2.TabIndex = 388
        Me.ckTable2.UseVisualStyleBackColor = False
        '
        'picHelp28
        '
        Me.picHelp28.BackColor = System.Drawing.Color.Transparent
        Me.picHelp28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp28.Image = CType(resources.GetObject("picHelp28.Image"), System.Drawing.Image)
        Me.picHelp28.Location = New System.Drawing.Point(382, 80)
        Me.picHelp28.Name = "picHelp28"
        Me.picHelp28.Size = New System.Drawing.Size(18, 18)
        Me.picHelp28.TabIndex = 389
        Me.picHelp28.TabStop = False
        '
        'chkResetDispatch
        '
        Me.chkResetDispatch.BackColor = System.Drawing.Color.Transparent
        Me.chkResetDispatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkResetDispatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkResetDispatch.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResetDispatch.ForeColor = System.Drawing.Color.Black
        Me.chkResetDispatch.Location = New System.Drawing.Point(405, 82)
        Me.chkResetDispatch.Name = "chkResetDispatch"
        Me.chkResetDispatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkResetDispatch.Size = New System.Drawing.Size(201, 17)
        Me.chkResetDispatch.TabIndex = 390
        Me.chkResetDispatch.Text = "Reset dispatch to initial position"
        Me.chkResetDispatch.UseVisualStyleBackColor = False
        '
        'picHelp29
        '
        Me.picHelp29.BackColor = System.Drawing.Color.Transparent
        Me.picHelp29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp29.Image = CType(resources.GetObject("picHelp29.Image"), System.Drawing.Image)
        Me.picHelp29.Location = New System.Drawing.Point(44, 499)
        Me.picHelp29.Name = "picHelp29"
        Me.picHelp29.Size = New System.Drawing.Size(18, 18)
        Me.picHelp29.TabIndex = 394
        Me.picHelp29.TabStop = False
        '
        'chkFRenable
        '
        Me.chkFRenable.BackColor = System.Drawing.Color.Transparent
        Me.chkFRenable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFRenable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFRenable.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFRenable.ForeColor = System.Drawing.Color.Black
        Me.chkFRenable.Location = New System.Drawing.Point(68, 501)
        Me.chkFRenable.Name = "chkFRenable"
        Me.chkFRenable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFRenable.Size = New System.Drawing.Size(174, 17)
        Me.chkFRenable.TabIndex = 393
        Me.chkFRenable.Text = "Enable FargoRate Functions"
        Me.chkFRenable.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 54)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 396
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picHelp30
        '
        Me.picHelp30.BackColor = System.Drawing.Color.Transparent
        Me.picHelp30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp30.Image = CType(resources.GetObject("picHelp30.Image"), System.Drawing.Image)
        Me.picHelp30.Location = New System.Drawing.Point(382, 362)
        Me.picHelp30.Name = "picHelp30"
        Me.picHelp30.Size = New System.Drawing.Size(18, 18)
        Me.picHelp30.TabIndex = 398
        Me.picHelp30.TabStop = False
        '
        'cmbODDS
        '
        Me.cmbODDS.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cmbODDS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbODDS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbODDS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbODDS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbODDS.ForeColor = System.Drawing.Color.Black
        Me.cmbODDS.Location = New System.Drawing.Point(504, 360)
        Me.cmbODDS.Name = "cmbODDS"
        Me.cmbODDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbODDS.Size = New System.Drawing.Size(95, SPI_SETDESKWALLPAPER)
        Me.cmbODDS.TabIndex = 399
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(404, 364)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 12)
        Me.Label13.TabIndex = 400
        Me.Label13.Text = "Equal-Match Odds"
        Me.Label13.UseMnemonic = False
        '
        'chkEloMonitorStop
        '
        Me.chkEloMonitorStop.BackColor = System.Drawing.Color.Transparent
        Me.chkEloMonitorStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEloMonitorStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkEloMonitorStop.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEloMonitorStop.ForeColor = System.Drawing.Color.Black
        Me.chkEloMonitorStop.Location = New System.Drawing.Point(405, 408)
        Me.chkEloMonitorStop.Name = "chkEloMonitorStop"
        Me.chkEloMonitorStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEloMonitorStop.Size = New System.Drawing.Size(204, 17)
        Me.chkEloMonitorStop.TabIndex = 401
        Me.chkEloMonitorStop.Text = "Stop Elo's Monitoring of Skill-A"
        Me.chkEloMonitorStop.UseVisualStyleBackColor = False
        '
        'picHelp31
        '
        Me.picHelp31.BackColor = System.Drawing.Color.Transparent
        Me.picHelp31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp31.Image = CType(resources.GetObject("picHelp31.Image"), System.Drawing.Image)
        Me.picHelp31.Location = New System.Drawing.Point(382, 406)
        Me.picHelp31.Name = "picHelp31"
        Me.picHelp31.Size = New System.Drawing.Size(18, 18)
        Me.picHelp31.TabIndex = 402
        Me.picHelp31.TabStop = False
        '
        'chkPacing
        '
        Me.chkPacing.BackColor = System.Drawing.Color.Transparent
        Me.chkPacing.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPacing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPacing.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPacing.ForeColor = System.Drawing.Color.Black
        Me.chkPacing.Location = New System.Drawing.Point(405, 386)
        Me.chkPacing.Name = "chkPacing"
        Me.chkPacing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPacing.Size = New System.Drawing.Size(204, 17)
        Me.chkPacing.TabIndex = 403
        Me.chkPacing.Text = "Apply Equal-Match Pacing Factor"
        Me.chkPacing.UseVisualStyleBackColor = False
        '
        'picHelp32
        '
        Me.picHelp32.BackColor = System.Drawing.Color.Transparent
        Me.picHelp32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp32.Image = CType(resources.GetObject("picHelp32.Image"), System.Drawing.Image)
        Me.picHelp32.Location = New System.Drawing.Point(382, 384)
        Me.picHelp32.Name = "picHelp32"
        Me.picHelp32.Size = New System.Drawing.Size(18, 18)
        Me.picHelp32.TabIndex = 404
        Me.picHelp32.TabStop = False
        '
        'picHelp33
        '
        Me.picHelp33.BackColor = System.Drawing.Color.Transparent
        Me.picHelp33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp33.Image = CType(resources.GetObject("picHelp33.Image"), System.Drawing.Image)
        Me.picHelp33.Location = New System.Drawing.Point(382, 102)
        Me.picHelp33.Name = "picHelp33"
        Me.picHelp33.Size = New System.Drawing.Size(18, 18)
        Me.picHelp33.TabIndex = 405
        Me.picHelp33.TabStop = False
        '
        'chkBuyBack
        '
        Me.chkBuyBack.AutoSize = True
        Me.chkBuyBack.BackColor = System.Drawing.Color.Transparent
        Me.chkBuyBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBuyBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBuyBack.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBuyBack.ForeColor = System.Drawing.Color.Black
        Me.chkBuyBack.Location = New System.Drawing.Point(405, 104)
        Me.chkBuyBack.Name = "chkBuyBack"
        Me.chkBuyBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBuyBack.Size = New System.Drawing.Size(212, 16)
        Me.chkBuyBack.TabIndex = 406
        Me.chkBuyBack.Text = "Hide Buy-Back Pot $ from main screen"
        Me.chkBuyBack.UseVisualStyleBackColor = False
        '
        'lblSetDesktop
        '
        Me.lblSetDesktop.BackColor = System.Drawing.Color.Transparent
        Me.lblSetDesktop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetDesktop.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetDesktop.ForeColor = System.Drawing.Color.Black
        Me.lblSetDesktop.Location = New System.Drawing.Point(464, 456)
        Me.lblSetDesktop.Name = "lblSetDesktop"
        Me.lblSetDesktop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetDesktop.Size = New System.Drawing.Size(101, 47)
        Me.lblSetDesktop.TabIndex = 507
        Me.lblSetDesktop.Text = "Set Desktop" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as per" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " SeldaTo " & "Logo"
        Me.lblSetDesktop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHelp34
        '
        Me.picHelp34.BackColor = System.Drawing.Color.Transparent
        Me.picHelp34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp34.Image = CType(resources.GetObject("picHelp34.Image"), System.Drawing.Image)
        Me.picHelp34.Location = New System.Drawing.Point(382, 429)
        Me.picHelp34.Name = "picHelp34"
        Me.picHelp34.Size = New System.Drawing.Size(18, 18)
        Me.picHelp34.TabIndex = 509
        Me.picHelp34.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(403, 431)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 12)
        Me.Label15.TabIndex = 510
        Me.Label15.Text = "Monitoring Volatility-Factor"
        '
        'cmbVolatility
        '
        Me.cmbVolatility.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmbVolatility.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbVolatility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVolatility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbVolatility.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVolatility.ForeColor = System.Drawing.Color.Black
        Me.cmbVolatility.Location = New System.Drawing.Point(557, 427)
        Me.cmbVolatility.Name = "cmbVolatility"
        Me.cmbVolatility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbVolatility.Size = New System.Drawing.Size(37, SPI_SETDESKWALLPAPER)
        Me.cmbVolatility.TabIndex = 511
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(438, 343)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 14)
        Me.Label14.TabIndex = 512
        Me.Label14.Text = "ELO-RATING"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkUploadFullName
        '
        Me.chkUploadFullName.BackColor = System.Drawing.Color.Transparent
        Me.chkUploadFullName.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUploadFullName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUploadFullName.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUploadFullName.ForeColor = System.Drawing.Color.Black
        Me.chkUploadFullName.Location = New System.Drawing.Point(405, 126)
        Me.chkUploadFullName.Name = "chkUploadFullName"
        Me.chkUploadFullName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUploadFullName.Size = New System.Drawing.Size(201, 16)
        Me.chkUploadFullName.TabIndex = 515
        Me.chkUploadFullName.Text = "Display aliases on online bracket"
        Me.chkUploadFullName.UseVisualStyleBackColor = False
        '
        'picHelp35
        '
        Me.picHelp35.BackColor = System.Drawing.Color.Transparent
        Me.picHelp35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp35.Image = CType(resources.GetObject("picHelp35.Image"), System.Drawing.Image)
        Me.picHelp35.Location = New System.Drawing.Point(382, 124)
        Me.picHelp35.Name = "picHelp35"
        Me.picHelp35.Size = New System.Drawing.Size(18, 18)
        Me.picHelp35.TabIndex = 514
        Me.picHelp35.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.picCol)
        Me.Panel2.Controls.Add(Me.ckTable2)
        Me.Panel2.Controls.Add(Me.ckTable1)
        Me.Panel2.Controls.Add(Me.ckTable3)
        Me.Panel2.Location = New System.Drawing.Point(665, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(350, 272)
        Me.Panel2.TabIndex = 642
        '
        'ckTable3
        '
        Me.ckTable3.BackColor = System.Drawing.Color.Transparent
        Me.ckTable3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ckTable3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckTable3.Image = CType(resources.GetObject("ckTable3.Image"), System.Drawing.Image)
        Me.ckTable3.Location = New System.Drawing.Point(236, 194)
        Me.ckTable3.Name = "ckTable3"
        Me.ckTable3.Size = New System.Drawing.Size(110, 69)
        Me.ckTable3.TabIndex = 653
        Me.ckTable3.UseVisualStyleBackColor = False
        '
        'panTV
        '
        Me.panTV.BackColor = System.Drawing.Color.Transparent
        Me.panTV.BackgroundImage = CType(resources.GetObject("panTV.BackgroundImage"), System.Drawing.Image)
        Me.panTV.Controls.Add(Me.PictureBox1)
        Me.panTV.Controls.Add(Me.PictureBox3)
        Me.panTV.Location = New System.Drawing.Point(463, 504)
        Me.panTV.Name = "panTV"
        Me.panTV.Size = New System.Drawing.Size(109, 90)
        Me.panTV.TabIndex = 643
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.Color.Transparent
        Me.cmdApply.Image = CType(resources.GetObject("cmdApply.Image"), System.Drawing.Image)
        Me.cmdApply.Location = New System.Drawing.Point(898, 9)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(102, 27)
        Me.cmdApply.TabIndex = 644
        '
        'chkShowBid
        '
        Me.chkShowBid.BackColor = System.Drawing.Color.Transparent
        Me.chkShowBid.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowBid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkShowBid.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowBid.ForeColor = System.Drawing.Color.Black
        Me.chkShowBid.Location = New System.Drawing.Point(67, 433)
        Me.chkShowBid.Name = "chkShowBid"
        Me.chkShowBid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowBid.Size = New System.Drawing.Size(213, 16)
        Me.chkShowBid.TabIndex = 645
        Me.chkShowBid.Text = "Show Calcutta bids in Roster listings"
        Me.chkShowBid.UseVisualStyleBackColor = False
        '
        'picHelp36
        '
        Me.picHelp36.BackColor = System.Drawing.Color.Transparent
        Me.picHelp36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp36.Image = CType(resources.GetObject("picHelp36.Image"), System.Drawing.Image)
        Me.picHelp36.Location = New System.Drawing.Point(44, 431)
        Me.picHelp36.Name = "picHelp36"
        Me.picHelp36.Size = New System.Drawing.Size(18, 18)
        Me.picHelp36.TabIndex = 646
        Me.picHelp36.TabStop = False
        '
        'labAutoScrollSpeed
        '
        Me.labAutoScrollSpeed.BackColor = System.Drawing.Color.Transparent
        Me.labAutoScrollSpeed.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAutoScrollSpeed.ForeColor = System.Drawing.Color.Black
        Me.labAutoScrollSpeed.Location = New System.Drawing.Point(404, 172)
        Me.labAutoScrollSpeed.Name = "labAutoScrollSpeed"
        Me.labAutoScrollSpeed.Size = New System.Drawing.Size(170, 16)
        Me.labAutoScrollSpeed.TabIndex = 647
        Me.labAutoScrollSpeed.Text = "Bracket Auto-Scroll "
        '
        'picHelp37
        '
        Me.picHelp37.BackColor = System.Drawing.Color.Transparent
        Me.picHelp37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp37.Image = CType(resources.GetObject("picHelp37.Image"), System.Drawing.Image)
        Me.picHelp37.Location = New System.Drawing.Point(382, 168)
        Me.picHelp37.Name = "picHelp37"
        Me.picHelp37.Size = New System.Drawing.Size(18, 18)
        Me.picHelp37.TabIndex = 648
        Me.picHelp37.TabStop = False
        '
        'TBspeed2
        '
        Me.TBspeed2.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.TBspeed2.Location = New System.Drawing.Point(570, 158)
        Me.TBspeed2.Maximum = 30
        Me.TBspeed2.Minimum = 5
        Me.TBspeed2.Name = "TBspeed2"
        Me.TBspeed2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBspeed2.Size = New System.Drawing.Size(81, 45)
        Me.TBspeed2.TabIndex = 649
        Me.TBspeed2.TickFrequency = 5
        Me.TBspeed2.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBspeed2.Value = 10
        '
        'picHelp38
        '
        Me.picHelp38.BackColor = System.Drawing.Color.Transparent
        Me.picHelp38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp38.Image = CType(resources.GetObject("picHelp38.Image"), System.Drawing.Image)
        Me.picHelp38.Location = New System.Drawing.Point(44, 476)
        Me.picHelp38.Name = "picHelp38"
        Me.picHelp38.Size = New System.Drawing.Size(18, 18)
        Me.picHelp38.TabIndex = 650
        Me.picHelp38.TabStop = False
        '
        'chkDatBack
        '
        Me.chkDatBack.BackColor = System.Drawing.Color.Transparent
        Me.chkDatBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDatBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDatBack.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDatBack.ForeColor = System.Drawing.Color.Black
        Me.chkDatBack.Location = New System.Drawing.Point(68, 478)
        Me.chkDatBack.Name = "chkDatBack"
        Me.chkDatBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDatBack.Size = New System.Drawing.Size(236, 17)
        Me.chkDatBack.TabIndex = 651
        Me.chkDatBack.Text = "Disable Database and ELO Auto-Backup"
        Me.chkDatBack.UseVisualStyleBackColor = False
        '
        'chkCHIPInaRow
        '
        Me.chkCHIPInaRow.BackColor = System.Drawing.Color.Transparent
        Me.chkCHIPInaRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCHIPInaRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCHIPInaRow.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHIPInaRow.ForeColor = System.Drawing.Color.Black
        Me.chkCHIPInaRow.Location = New System.Drawing.Point(405, 236)
        Me.chkCHIPInaRow.Name = "chkCHIPInaRow"
        Me.chkCHIPInaRow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCHIPInaRow.Size = New System.Drawing.Size(219, 16)
        Me.chkCHIPInaRow.TabIndex = 655
        Me.chkCHIPInaRow.Text = "CHIP Wins-in-a-row ON / Feat:"
        Me.chkCHIPInaRow.UseVisualStyleBackColor = False
        '
        'picHelp39
        '
        Me.picHelp39.BackColor = System.Drawing.Color.Transparent
        Me.picHelp39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp39.Image = CType(resources.GetObject("picHelp39.Image"), System.Drawing.Image)
        Me.picHelp39.Location = New System.Drawing.Point(382, 235)
        Me.picHelp39.Name = "picHelp39"
        Me.picHelp39.Size = New System.Drawing.Size(18, 18)
        Me.picHelp39.TabIndex = 654
        Me.picHelp39.TabStop = False
        '
        'cmbInRow
        '
        Me.cmbInRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmbInRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInRow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbInRow.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInRow.ForeColor = System.Drawing.Color.Black
        Me.cmbInRow.Location = New System.Drawing.Point(587, 233)
        Me.cmbInRow.Name = "cmbInRow"
        Me.cmbInRow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbInRow.Size = New System.Drawing.Size(37, SPI_SETDESKWALLPAPER)
        Me.cmbInRow.TabIndex = 656
        '
        'picHelp40
        '
        Me.picHelp40.BackColor = System.Drawing.Color.Transparent
        Me.picHelp40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp40.Image = CType(resources.GetObject("picHelp40.Image"), System.Drawing.Image)
        Me.picHelp40.Location = New System.Drawing.Point(382, 279)
        Me.picHelp40.Name = "picHelp40"
        Me.picHelp40.Size = New System.Drawing.Size(18, 18)
        Me.picHelp40.TabIndex = 657
        Me.picHelp40.TabStop = False
        '
        'chkCHIPbacktoback
        '
        Me.chkCHIPbacktoback.BackColor = System.Drawing.Color.Transparent
        Me.chkCHIPbacktoback.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCHIPbacktoback.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCHIPbacktoback.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHIPbacktoback.ForeColor = System.Drawing.Color.Black
        Me.chkCHIPbacktoback.Location = New System.Drawing.Point(405, 280)
        Me.chkCHIPbacktoback.Name = "chkCHIPbacktoback"
        Me.chkCHIPbacktoback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCHIPbacktoback.Size = New System.Drawing.Size(254, 17)
        Me.chkCHIPbacktoback.TabIndex = 658
        Me.chkCHIPbacktoback.Text = "CHIP Back-toBack monitoring ON"
        Me.chkCHIPbacktoback.UseVisualStyleBackColor = False
        '
        'chkMoveWinUp
        '
        Me.chkMoveWinUp.BackColor = System.Drawing.Color.Transparent
        Me.chkMoveWinUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMoveWinUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMoveWinUp.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMoveWinUp.ForeColor = System.Drawing.Color.Black
        Me.chkMoveWinUp.Location = New System.Drawing.Point(405, 258)
        Me.chkMoveWinUp.Name = "chkMoveWinUp"
        Me.chkMoveWinUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMoveWinUp.Size = New System.Drawing.Size(254, 17)
        Me.chkMoveWinUp.TabIndex = 659
        Me.chkMoveWinUp.Text = "CHIP Loser stays at the table"
        Me.chkMoveWinUp.UseVisualStyleBackColor = False
        Me.chkMoveWinUp.Visible = False
        '
        'picHelp41
        '
        Me.picHelp41.BackColor = System.Drawing.Color.Transparent
        Me.picHelp41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp41.Image = CType(resources.GetObject("picHelp41.Image"), System.Drawing.Image)
        Me.picHelp41.Location = New System.Drawing.Point(382, 257)
        Me.picHelp41.Name = "picHelp41"
        Me.picHelp41.Size = New System.Drawing.Size(18, 18)
        Me.picHelp41.TabIndex = 660
        Me.picHelp41.TabStop = False
        Me.picHelp41.Visible = False
        '
        'chkCHIPcount
        '
        Me.chkCHIPcount.BackColor = System.Drawing.Color.Transparent
        Me.chkCHIPcount.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCHIPcount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCHIPcount.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHIPcount.ForeColor = System.Drawing.Color.Black
        Me.chkCHIPcount.Location = New System.Drawing.Point(405, 302)
        Me.chkCHIPcount.Name = "chkCHIPcount"
        Me.chkCHIPcount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCHIPcount.Size = New System.Drawing.Size(254, 17)
        Me.chkCHIPcount.TabIndex = 661
        Me.chkCHIPcount.Text = "CHIP Display player's chip as text "
        Me.chkCHIPcount.UseVisualStyleBackColor = False
        '
        'picHelp42
        '
        Me.picHelp42.BackColor = System.Drawing.Color.Transparent
        Me.picHelp42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp42.Image = CType(resources.GetObject("picHelp42.Image"), System.Drawing.Image)
        Me.picHelp42.Location = New System.Drawing.Point(382, 301)
        Me.picHelp42.Name = "picHelp42"
        Me.picHelp42.Size = New System.Drawing.Size(18, 18)
        Me.picHelp42.TabIndex = 662
        Me.picHelp42.TabStop = False
        '
        'chkAutoText
        '
        Me.chkAutoText.AutoSize = True
        Me.chkAutoText.BackColor = System.Drawing.Color.Peru
        Me.chkAutoText.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoText.ForeColor = System.Drawing.Color.Black
        Me.chkAutoText.Location = New System.Drawing.Point(552, 38)
        Me.chkAutoText.Name = "chkAutoText"
        Me.chkAutoText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoText.Size = New System.Drawing.Size(72, 16)
        Me.chkAutoText.TabIndex = 663
        Me.chkAutoText.Text = "Auto Text"
        Me.chkAutoText.UseVisualStyleBackColor = False
        '
        'chkCHIPRoundUp
        '
        Me.chkCHIPRoundUp.BackColor = System.Drawing.Color.Transparent
        Me.chkCHIPRoundUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCHIPRoundUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCHIPRoundUp.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHIPRoundUp.ForeColor = System.Drawing.Color.Black
        Me.chkCHIPRoundUp.Location = New System.Drawing.Point(405, 323)
        Me.chkCHIPRoundUp.Name = "chkCHIPRoundUp"
        Me.chkCHIPRoundUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCHIPRoundUp.Size = New System.Drawing.Size(254, 17)
        Me.chkCHIPRoundUp.TabIndex = 666
        Me.chkCHIPRoundUp.Text = "CHIP Round UP 50% Buy-Back "
        Me.chkCHIPRoundUp.UseVisualStyleBackColor = False
        '
        'picHelp43
        '
        Me.picHelp43.BackColor = System.Drawing.Color.Transparent
        Me.picHelp43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp43.Image = CType(resources.GetObject("picHelp43.Image"), System.Drawing.Image)
        Me.picHelp43.Location = New System.Drawing.Point(382, 323)
        Me.picHelp43.Name = "picHelp43"
        Me.picHelp43.Size = New System.Drawing.Size(18, 18)
        Me.picHelp43.TabIndex = 667
        Me.picHelp43.TabStop = False
        '
        'picHelp45
        '
        Me.picHelp45.BackColor = System.Drawing.Color.Transparent
        Me.picHelp45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp45.Image = CType(resources.GetObject("picHelp45.Image"), System.Drawing.Image)
        Me.picHelp45.Location = New System.Drawing.Point(382, 191)
        Me.picHelp45.Name = "picHelp45"
        Me.picHelp45.Size = New System.Drawing.Size(18, 18)
        Me.picHelp45.TabIndex = 672
        Me.picHelp45.TabStop = False
        '
        'chkAVG
        '
        Me.chkAVG.BackColor = System.Drawing.Color.Transparent
        Me.chkAVG.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAVG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAVG.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAVG.ForeColor = System.Drawing.Color.Black
        Me.chkAVG.Location = New System.Drawing.Point(405, 193)
        Me.chkAVG.Name = "chkAVG"
        Me.chkAVG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAVG.Size = New System.Drawing.Size(255, 17)
        Me.chkAVG.TabIndex = 671
        Me.chkAVG.Text = "Display Game-time Averages"
        Me.chkAVG.UseMnemonic = False
        Me.chkAVG.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Purple
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(340, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 676
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1032, 605)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.cmbInRow)
        Me.Controls.Add(Me.labVidSMS)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.chkAutoText)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.panTV)
        Me.Controls.Add(Me.lblPrtScreen)
        Me.Controls.Add(Me.picHelp29)
        Me.Controls.Add(Me.picHelp27)
        Me.Controls.Add(Me.txtAuction)
        Me.Controls.Add(Me.picHelp26)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkModMix)
        Me.Controls.Add(Me.picHelp25)
        Me.Controls.Add(Me.picHelp24)
        Me.Controls.Add(Me.chkLetter)
        Me.Controls.Add(Me.chkDon)
        Me.Controls.Add(Me.picHelp23)
        Me.Controls.Add(Me.cmbSkill)
        Me.Controls.Add(Me.labReset)
        Me.Controls.Add(Me.lstTMN)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picHelp22)
        Me.Controls.Add(Me.picHelp21)
        Me.Controls.Add(Me.picHelp20)
        Me.Controls.Add(Me.picHelp19)
        Me.Controls.Add(Me.picHelp18)
        Me.Controls.Add(Me.picHelp17)
        Me.Controls.Add(Me.picHelp16)
        Me.Controls.Add(Me.picHelp15)
        Me.Controls.Add(Me.picHelp14)
        Me.Controls.Add(Me.picHelp12)
        Me.Controls.Add(Me.picHelp11)
        Me.Controls.Add(Me.picHelp10)
        Me.Controls.Add(Me.picHelp9)
        Me.Controls.Add(Me.picHelp8)
        Me.Controls.Add(Me.picHelp7)
        Me.Controls.Add(Me.picHelp6)
        Me.Controls.Add(Me.picHelp5)
        Me.Controls.Add(Me.picHelp4)
        Me.Controls.Add(Me.picHelp3)
        Me.Controls.Add(Me.picHelp2)
        Me.Controls.Add(Me.picHelp1)
        Me.Controls.Add(Me.chkInfo)
        Me.Controls.Add(Me.chkJoeFlag)
        Me.Controls.Add(Me.chkJoePic)
        Me.Controls.Add(Me.lblFeature)
        Me.Controls.Add(Me.chkFast)
        Me.Controls.Add(Me.TBspeed1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkPlaySound)
        Me.Controls.Add(Me.chkSbleepdispatch)
        Me.Controls.Add(Me.chkSbuzzexceed)
        Me.Controls.Add(Me.chkSapplause)
        Me.Controls.Add(Me.lblSoundOpt)
        Me.Controls.Add(Me.chkConfirm)
        Me.Controls.Add(Me.chkMDay)
        Me.Controls.Add(Me.chkTime)
        Me.Controls.Add(Me.chkLineUp)
        Me.Controls.Add(Me.chkTabScroll)
        Me.Controls.Add(Me.chkSched)
        Me.Controls.Add(Me.chkKO)
        Me.Controls.Add(Me.chkAutoAnnounce)
        Me.Controls.Add(Me.chkAlready)
        Me.Controls.Add(Me.cmbExceed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PayBack)
        Me.Controls.Add(Me.chkTB)
        Me.Controls.Add(Me.chkGotOff)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.chkWEBdat)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkFRenable)
        Me.Controls.Add(Me.chkEloMonitorStop)
        Me.Controls.Add(Me.picHelp31)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbODDS)
        Me.Controls.Add(Me.picHelp30)
        Me.Controls.Add(Me.picHelp32)
        Me.Controls.Add(Me.chkPacing)
        Me.Controls.Add(Me.lblSetDesktop)
        Me.Controls.Add(Me.cmbVolatility)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.picHelp34)
        Me.Controls.Add(Me.chkUploadFullName)
        Me.Controls.Add(Me.picHelp35)
        Me.Controls.Add(Me.picHelp13)
        Me.Controls.Add(Me.chkAlias)
        Me.Controls.Add(Me.chkResetDispatch)
        Me.Controls.Add(Me.picHelp28)
        Me.Controls.Add(Me.chkBuyBack)
        Me.Controls.Add(Me.picHelp33)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.picHelp36)
        Me.Controls.Add(Me.chkShowBid)
        Me.Controls.Add(Me.labAutoScrollSpeed)
        Me.Controls.Add(Me.picHelp37)
        Me.Controls.Add(Me.picHelp38)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.chkDatBack)
        Me.Controls.Add(Me.picHelp42)
        Me.Controls.Add(Me.chkCHIPcount)
        Me.Controls.Add(Me.picHelp41)
        Me.Controls.Add(Me.chkMoveWinUp)
        Me.Controls.Add(Me.chkCHIPbacktoback)
        Me.Controls.Add(Me.picHelp40)
        Me.Controls.Add(Me.picHelp39)
        Me.Controls.Add(Me.chkCHIPInaRow)
        Me.Controls.Add(Me.picHelp43)
        Me.Controls.Add(Me.chkCHIPRoundUp)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.picHelp45)
        Me.Controls.Add(Me.chkAVG)
        Me.Controls.Add(Me.TBspeed2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(252, 152)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Opacity = 0R
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "on Load"
        CType(Me.picHelp44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picCol.ResumeLayout(False)
        Me.panPlayTime.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.imHelp.SetIndex(Me.picHelp22, CType(1, Short))
        Me.imHelp.SetIndex(Me.picHelp12, CType(3, Short))
        Me.imHelp.SetIndex(Me.picHelp20, CType(4, Short))
        Me.imHelp.SetIndex(Me.picHelp8, CType(7, Short))
        CType(Me.imHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMyMess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PayBack.ResumeLayout(False)
        Me.fraSim.ResumeLayout(False)
        Me.fraSim.PerformLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPay.ResumeLayout(False)
        Me.panPay.PerformLayout()
        CType(Me.TBspeed1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.panTV.ResumeLayout(False)
        CType(Me.picHelp36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBspeed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
