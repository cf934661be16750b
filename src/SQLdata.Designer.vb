Partial Class SQLdata
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SQLdata))
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.SDGV = New System.Windows.Forms.DataGridView()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.NameLable = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtNickName = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPostal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtWorkN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtWorkExtN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHomeN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAddInfo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.butLogin = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnGetPic = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnCrop = New System.Windows.Forms.Button()
        Me.CropBitmap = New System.Windows.Forms.PictureBox()
        Me.picPLay = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radMix = New System.Windows.Forms.RadioButton()
        Me.radFemale = New System.Windows.Forms.RadioButton()
        Me.radMale = New System.Windows.Forms.RadioButton()
        Me.lblIDgrid = New System.Windows.Forms.Label()
        Me.butClear = New System.Windows.Forms.Button()
        Me.cmdRegister = New System.Windows.Forms.Button()
        Me.cmdLate = New System.Windows.Forms.Button()
        Me.chkEmail = New System.Windows.Forms.CheckBox()
        Me.lblPicSize = New System.Windows.Forms.Label()
        Me.cmbProvince = New System.Windows.Forms.ComboBox()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.txtStateProv = New System.Windows.Forms.TextBox()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.cmbSkill = New System.Windows.Forms.ComboBox()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.picEmail = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.picGuard = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.radAlias = New System.Windows.Forms.RadioButton()
        Me.radName = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSQLhead = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLast = New System.Windows.Forms.Label()
        Me.lblHtmlSQL = New System.Windows.Forms.Label()
        Me.lblAliasH = New System.Windows.Forms.Label()
        Me.lblDelete = New System.Windows.Forms.Label()
        Me.lblDel = New System.Windows.Forms.Label()
        Me.lblRecall = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.lblRem = New System.Windows.Forms.Label()
        Me.lblAdd = New System.Windows.Forms.Label()
        Me.lblrefreshMem = New System.Windows.Forms.Label()
        Me.lblGetTeam = New System.Windows.Forms.Label()
        Me.lblLoadMrec = New System.Windows.Forms.Label()
        Me.labRefresh = New System.Windows.Forms.Label()
        Me.picCard = New System.Windows.Forms.PictureBox()
        Me.lblRating = New System.Windows.Forms.Label()
        Me.picSettings = New System.Windows.Forms.PictureBox()
        Me.labSet1 = New System.Windows.Forms.Label()
        Me.chkUnder = New System.Windows.Forms.CheckBox()
        Me.lblUnder = New System.Windows.Forms.Label()
        Me.lblUnderRank = New System.Windows.Forms.Label()
        Me.labDual = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.labCarrier = New System.Windows.Forms.Label()
        Me.lblVH = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.LabVid = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblOffSQLdate = New System.Windows.Forms.Label()
        Me.labVideoMaster = New System.Windows.Forms.Label()
        Me.labSet1Icon = New System.Windows.Forms.Label()
        Me.labMCdelIcon = New System.Windows.Forms.Label()
        Me.labMCdel = New System.Windows.Forms.Label()
        Me.labRating = New System.Windows.Forms.Label()
        Me.labReport1 = New System.Windows.Forms.Label()
        Me.labRedFlag = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblFargoBase = New System.Windows.Forms.Label()
        Me.panFargoEdit = New System.Windows.Forms.Panel()
        Me.labCheckedOut = New System.Windows.Forms.Label()
        Me.labCheckedIn = New System.Windows.Forms.Label()
        Me.labCarGreen = New System.Windows.Forms.Label()
        Me.labCarRed = New System.Windows.Forms.Label()
        Me.labCarGrey = New System.Windows.Forms.Label()
        Me.labRetrievePic = New System.Windows.Forms.Label()
        Me.labRetrieve = New System.Windows.Forms.Label()
        Me.labSkillRank = New System.Windows.Forms.Label()
        Me.labSkillRankIcon = New System.Windows.Forms.Label()
        Me.labHC = New System.Windows.Forms.Label()
        Me.lblScissor = New System.Windows.Forms.Label()
        Me.lblSciBurn = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblSplitInfo = New System.Windows.Forms.Label()
        Me.labBill = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.picLine = New System.Windows.Forms.Label()
        Me.labSet3 = New System.Windows.Forms.Label()
        Me.labSet3Icon = New System.Windows.Forms.Label()
        Me.lblLea = New System.Windows.Forms.Label()
        Me.labGetDatabase = New System.Windows.Forms.Label()
        Me.labSearch = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lstTMN = New System.Windows.Forms.ListBox()
        Me.chkDelete = New System.Windows.Forms.CheckBox()
        Me.picMember = New System.Windows.Forms.Panel()
        Me.lblTeamEdit = New System.Windows.Forms.Label()
        Me.list4 = New System.Windows.Forms.ListBox()
        Me.lblSexy = New System.Windows.Forms.Label()
        Me.lblAlias = New System.Windows.Forms.Label()
        Me.lblMemberCount = New System.Windows.Forms.Label()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.chkTeam = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtGroup = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.picFile = New System.Windows.Forms.PictureBox()
        Me.picNot = New System.Windows.Forms.PictureBox()
        Me.PanCard = New System.Windows.Forms.Panel()
        Me.picXtra = New System.Windows.Forms.PictureBox()
        Me.txtXtra = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.lblSeq = New System.Windows.Forms.Label()
        Me.lblOwner2 = New System.Windows.Forms.Label()
        Me.lblOwner0 = New System.Windows.Forms.Label()
        Me.lblOwner1 = New System.Windows.Forms.Label()
        Me.lblED0 = New System.Windows.Forms.Label()
        Me.lblED1 = New System.Windows.Forms.Label()
        Me.txtPaid = New System.Windows.Forms.TextBox()
        Me.txtED = New System.Windows.Forms.TextBox()
        Me.chkSeed = New System.Windows.Forms.CheckBox()
        Me.lblMD = New System.Windows.Forms.Label()
        Me.lblED11 = New System.Windows.Forms.Label()
        Me.lblGreen = New System.Windows.Forms.Label()
        Me.lblED10 = New System.Windows.Forms.Label()
        Me.lblED9 = New System.Windows.Forms.Label()
        Me.lblED4 = New System.Windows.Forms.Label()
        Me.lblED8 = New System.Windows.Forms.Label()
        Me.lblED7 = New System.Windows.Forms.Label()
        Me.lblED3 = New System.Windows.Forms.Label()
        Me.lblED5 = New System.Windows.Forms.Label()
        Me.lblTotalDue = New System.Windows.Forms.Label()
        Me.lblPfee = New System.Windows.Forms.Label()
        Me.lblBNR = New System.Windows.Forms.Label()
        Me.lblXtra = New System.Windows.Forms.Label()
        Me.lblED2 = New System.Windows.Forms.Label()
        Me.panSet = New System.Windows.Forms.Panel()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.chkTemp = New System.Windows.Forms.CheckBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.txtGRating = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.labTeam = New System.Windows.Forms.Label()
        Me.ContextCP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PicFlagHold = New System.Windows.Forms.PictureBox()
        Me.labWhite = New System.Windows.Forms.Label()
        Me.cmdReplace = New System.Windows.Forms.Button()
        Me.labGoodRegister = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.lstTeamRec = New System.Windows.Forms.ListBox()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.labDat = New System.Windows.Forms.Label()
        Me.panWEB = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbSkillB = New System.Windows.Forms.ComboBox()
        Me.txtNewRating = New System.Windows.Forms.TextBox()
        Me.lblMembership = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtFargoID = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.labELO = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.txtElo = New System.Windows.Forms.TextBox()
        Me.panElo = New System.Windows.Forms.Panel()
        Me.labEloGames = New System.Windows.Forms.Label()
        Me.labRed = New System.Windows.Forms.Label()
        Me.labYel = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblNAPA = New System.Windows.Forms.Label()
        Me.labFargoGray = New System.Windows.Forms.Label()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.labFennerenImport = New System.Windows.Forms.Label()
        Me.txtGivenName = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.lblOldTopName = New System.Windows.Forms.Label()
        Me.labSingle = New System.Windows.Forms.Label()
        Me.labGrey = New System.Windows.Forms.Label()
        Me.ContextPP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PasteInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.labStamp = New System.Windows.Forms.Label()
        CType(Me.SDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CropBitmap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picGuard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFargoEdit.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picMember.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanCard.SuspendLayout()
        CType(Me.picXtra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSet.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextCP.SuspendLayout()
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panWEB.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panElo.SuspendLayout()
        Me.ContextPP.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUser
        '
        Me.txtUser.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(383, 591)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(102, 20)
        Me.txtUser.TabIndex = 1
        Me.txtUser.Text = "JoeBlo"
        Me.txtUser.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(488, 591)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(113, 20)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.Text = "IdontHaveone"
        Me.txtPassword.Visible = False
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Silver
        Me.lblCount.Location = New System.Drawing.Point(692, 7)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(72, 15)
        Me.lblCount.TabIndex = 26
        Me.lblCount.Text = "Record(s)"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SDGV
        '
        Me.SDGV.BackgroundColor = System.Drawing.Color.White
        Me.SDGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SDGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SDGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.SDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SDGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.SDGV.Location = New System.Drawing.Point(-42, 0)
        Me.SDGV.Name = "SDGV"
        Me.SDGV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SDGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SDGV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.SDGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SDGV.Size = New System.Drawing.Size(679, 214)
        Me.SDGV.TabIndex = 22
        Me.SDGV.TabStop = False
        '
        'TextBoxName
        '
        Me.TextBoxName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxName.Location = New System.Drawing.Point(350, 301)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(77, 20)
        Me.TextBoxName.TabIndex = 20
        Me.TextBoxName.TabStop = False
        '
        'NameLable
        '
        Me.NameLable.BackColor = System.Drawing.Color.Transparent
        Me.NameLable.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.NameLable.Location = New System.Drawing.Point(89, 4)
        Me.NameLable.Name = "NameLable"
        Me.NameLable.Size = New System.Drawing.Size(54, 15)
        Me.NameLable.TabIndex = 25
        Me.NameLable.Text = "containing..."
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtName.Location = New System.Drawing.Point(166, 375)
        Me.txtName.MaxLength = 25
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(157, 20)
        Me.txtName.TabIndex = 2
        '
        'txtNickName
        '
        Me.txtNickName.BackColor = System.Drawing.Color.White
        Me.txtNickName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNickName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNickName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtNickName.Location = New System.Drawing.Point(166, 397)
        Me.txtNickName.MaxLength = 12
        Me.txtNickName.Name = "txtNickName"
        Me.txtNickName.Size = New System.Drawing.Size(88, 20)
        Me.txtNickName.TabIndex = 3
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblID.Location = New System.Drawing.Point(146, 27)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(33, 18)
        Me.lblID.TabIndex = 31
        Me.lblID.Text = "0"
        Me.lblID.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(102, 377)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Last Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(110, 400)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 14)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Alias"
        '
        'txtStreet
        '
        Me.txtStreet.BackColor = System.Drawing.Color.White
        Me.txtStreet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStreet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtStreet.Location = New System.Drawing.Point(166, 419)
        Me.txtStreet.MaxLength = 40
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(157, 20)
        Me.txtStreet.TabIndex = 4
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCity.Location = New System.Drawing.Point(166, 441)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(157, 20)
        Me.txtCity.TabIndex = 5
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(785, 378)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(160, 20)
        Me.txtState.TabIndex = 8
        Me.txtState.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(110, 421)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 14)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Street"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(110, 442)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 14)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "City"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(110, 490)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 14)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "State"
        '
        'txtPostal
        '
        Me.txtPostal.BackColor = System.Drawing.Color.White
        Me.txtPostal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtPostal.Location = New System.Drawing.Point(166, 509)
        Me.txtPostal.MaxLength = 12
        Me.txtPostal.Name = "txtPostal"
        Me.txtPostal.Size = New System.Drawing.Size(157, 20)
        Me.txtPostal.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(110, 513)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 14)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Zip"
        '
        'txtWorkN
        '
        Me.txtWorkN.BackColor = System.Drawing.Color.White
        Me.txtWorkN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWorkN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtWorkN.Location = New System.Drawing.Point(390, 357)
        Me.txtWorkN.MaxLength = 15
        Me.txtWorkN.Name = "txtWorkN"
        Me.txtWorkN.Size = New System.Drawing.Size(87, 20)
        Me.txtWorkN.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(331, 359)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 14)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Daytime  #"
        '
        'txtWorkExtN
        '
        Me.txtWorkExtN.BackColor = System.Drawing.Color.White
        Me.txtWorkExtN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWorkExtN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkExtN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtWorkExtN.Location = New System.Drawing.Point(508, 357)
        Me.txtWorkExtN.MaxLength = 6
        Me.txtWorkExtN.Name = "txtWorkExtN"
        Me.txtWorkExtN.Size = New System.Drawing.Size(39, 20)
        Me.txtWorkExtN.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(478, 359)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 14)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Ext."
        '
        'txtHomeN
        '
        Me.txtHomeN.BackColor = System.Drawing.Color.White
        Me.txtHomeN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHomeN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomeN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtHomeN.Location = New System.Drawing.Point(390, 379)
        Me.txtHomeN.MaxLength = 15
        Me.txtHomeN.Name = "txtHomeN"
        Me.txtHomeN.Size = New System.Drawing.Size(87, 20)
        Me.txtHomeN.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(331, 381)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 14)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Cell #"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(390, 423)
        Me.txtEmail.MaxLength = 75
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(157, 20)
        Me.txtEmail.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(332, 425)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 14)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Email"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(333, 500)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 12)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Skill A:"
        '
        'txtAddInfo
        '
        Me.txtAddInfo.BackColor = System.Drawing.Color.White
        Me.txtAddInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddInfo.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtAddInfo.Location = New System.Drawing.Point(390, 467)
        Me.txtAddInfo.MaxLength = 70
        Me.txtAddInfo.Multiline = True
        Me.txtAddInfo.Name = "txtAddInfo"
        Me.txtAddInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddInfo.Size = New System.Drawing.Size(159, 28)
        Me.txtAddInfo.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(332, 469)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 14)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Other Info:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Enabled = False
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(105, 529)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 27)
        Me.Label14.TabIndex = 55
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnUpdate.FlatAppearance.BorderSize = 3
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnUpdate.Location = New System.Drawing.Point(654, 414)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(77, 25)
        Me.btnUpdate.TabIndex = 51
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'butLogin
        '
        Me.butLogin.BackColor = System.Drawing.Color.Silver
        Me.butLogin.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLogin.Location = New System.Drawing.Point(333, 590)
        Me.butLogin.Name = "butLogin"
        Me.butLogin.Size = New System.Drawing.Size(46, 21)
        Me.butLogin.TabIndex = 57
        Me.butLogin.TabStop = False
        Me.butLogin.Text = "Login"
        Me.butLogin.UseVisualStyleBackColor = False
        Me.butLogin.Visible = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnNew.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNew.FlatAppearance.BorderSize = 3
        Me.btnNew.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Location = New System.Drawing.Point(654, 386)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(77, 25)
        Me.btnNew.TabIndex = 58
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "New Record"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnGetPic
        '
        Me.btnGetPic.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnGetPic.Enabled = False
        Me.btnGetPic.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetPic.ForeColor = System.Drawing.Color.Black
        Me.btnGetPic.Location = New System.Drawing.Point(555, 480)
        Me.btnGetPic.Name = "btnGetPic"
        Me.btnGetPic.Size = New System.Drawing.Size(72, 21)
        Me.btnGetPic.TabIndex = 59
        Me.btnGetPic.TabStop = False
        Me.btnGetPic.Text = "Get Picture"
        Me.btnGetPic.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnCrop
        '
        Me.btnCrop.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCrop.Enabled = False
        Me.btnCrop.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCrop.ForeColor = System.Drawing.Color.Black
        Me.btnCrop.Location = New System.Drawing.Point(555, 503)
        Me.btnCrop.Name = "btnCrop"
        Me.btnCrop.Size = New System.Drawing.Size(91, 21)
        Me.btnCrop.TabIndex = 63
        Me.btnCrop.TabStop = False
        Me.btnCrop.Text = "Crop Selection"
        Me.btnCrop.UseVisualStyleBackColor = False
        '
        'CropBitmap
        '
        Me.CropBitmap.Location = New System.Drawing.Point(756, 318)
        Me.CropBitmap.Name = "CropBitmap"
        Me.CropBitmap.Size = New System.Drawing.Size(147, 153)
        Me.CropBitmap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CropBitmap.TabIndex = 62
        Me.CropBitmap.TabStop = False
        Me.CropBitmap.Visible = False
        '
        'picPLay
        '
        Me.picPLay.BackColor = System.Drawing.Color.LightGray
        Me.picPLay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPLay.Location = New System.Drawing.Point(556, 358)
        Me.picPLay.Name = "picPLay"
        Me.picPLay.Size = New System.Drawing.Size(90, 120)
        Me.picPLay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPLay.TabIndex = 0
        Me.picPLay.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.radMix)
        Me.Panel1.Controls.Add(Me.radFemale)
        Me.Panel1.Controls.Add(Me.radMale)
        Me.Panel1.Location = New System.Drawing.Point(165, 530)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(159, 22)
        Me.Panel1.TabIndex = 11
        Me.Panel1.TabStop = True
        '
        'radMix
        '
        Me.radMix.AutoSize = True
        Me.radMix.BackColor = System.Drawing.Color.Transparent
        Me.radMix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radMix.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radMix.ForeColor = System.Drawing.Color.Navy
        Me.radMix.Location = New System.Drawing.Point(110, 3)
        Me.radMix.Name = "radMix"
        Me.radMix.Size = New System.Drawing.Size(46, 16)
        Me.radMix.TabIndex = 13
        Me.radMix.TabStop = True
        Me.radMix.Text = "Mixed"
        Me.radMix.UseVisualStyleBackColor = False
        '
        'radFemale
        '
        Me.radFemale.AutoSize = True
        Me.radFemale.BackColor = System.Drawing.Color.White
        Me.radFemale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radFemale.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radFemale.ForeColor = System.Drawing.Color.Navy
        Me.radFemale.Location = New System.Drawing.Point(52, 3)
        Me.radFemale.Name = "radFemale"
        Me.radFemale.Size = New System.Drawing.Size(53, 16)
        Me.radFemale.TabIndex = 12
        Me.radFemale.TabStop = True
        Me.radFemale.Text = "Female"
        Me.radFemale.UseVisualStyleBackColor = False
        '
        'radMale
        '
        Me.radMale.AutoSize = True
        Me.radMale.BackColor = System.Drawing.Color.White
        Me.radMale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radMale.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radMale.ForeColor = System.Drawing.Color.Navy
        Me.radMale.Location = New System.Drawing.Point(2, 3)
        Me.radMale.Name = "radMale"
        Me.radMale.Size = New System.Drawing.Size(41, 16)
        Me.radMale.TabIndex = 11
        Me.radMale.TabStop = True
        Me.radMale.Text = "Male"
        Me.radMale.UseVisualStyleBackColor = False
        '
        'lblIDgrid
        '
        Me.lblIDgrid.BackColor = System.Drawing.Color.White
        Me.lblIDgrid.Location = New System.Drawing.Point(110, 27)
        Me.lblIDgrid.Name = "lblIDgrid"
        Me.lblIDgrid.Size = New System.Drawing.Size(33, 18)
        Me.lblIDgrid.TabIndex = 65
        Me.lblIDgrid.Text = "-1"
        Me.lblIDgrid.Visible = False
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butClear.Enabled = False
        Me.butClear.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.butClear.FlatAppearance.BorderSize = 3
        Me.butClear.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClear.ForeColor = System.Drawing.Color.Black
        Me.butClear.Location = New System.Drawing.Point(654, 358)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(77, 25)
        Me.butClear.TabIndex = 66
        Me.butClear.TabStop = False
        Me.butClear.Text = "Clear Fields"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'cmdRegister
        '
        Me.cmdRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdRegister.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRegister.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.ForeColor = System.Drawing.Color.Black
        Me.cmdRegister.Location = New System.Drawing.Point(654, 498)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(77, 25)
        Me.cmdRegister.TabIndex = 67
        Me.cmdRegister.TabStop = False
        Me.cmdRegister.Text = "Register Player"
        Me.cmdRegister.UseVisualStyleBackColor = False
        '
        'cmdLate
        '
        Me.cmdLate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdLate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLate.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLate.ForeColor = System.Drawing.Color.Black
        Me.cmdLate.Location = New System.Drawing.Point(654, 498)
        Me.cmdLate.Name = "cmdLate"
        Me.cmdLate.Size = New System.Drawing.Size(77, 25)
        Me.cmdLate.TabIndex = 68
        Me.cmdLate.TabStop = False
        Me.cmdLate.Text = "Late Entry"
        Me.cmdLate.UseVisualStyleBackColor = False
        Me.cmdLate.Visible = False
        '
        'chkEmail
        '
        Me.chkEmail.BackColor = System.Drawing.Color.White
        Me.chkEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkEmail.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmail.ForeColor = System.Drawing.Color.Navy
        Me.chkEmail.Location = New System.Drawing.Point(480, 374)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(58, 32)
        Me.chkEmail.TabIndex = 17
        Me.chkEmail.TabStop = False
        Me.chkEmail.Text = "Opt-In SMS"
        Me.chkEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkEmail, "Player agrees to received tourney notification by Text/Email")
        Me.chkEmail.UseMnemonic = False
        Me.chkEmail.UseVisualStyleBackColor = False
        '
        'lblPicSize
        '
        Me.lblPicSize.BackColor = System.Drawing.Color.Transparent
        Me.lblPicSize.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPicSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPicSize.Location = New System.Drawing.Point(588, 347)
        Me.lblPicSize.Name = "lblPicSize"
        Me.lblPicSize.Size = New System.Drawing.Size(37, 11)
        Me.lblPicSize.TabIndex = 70
        Me.lblPicSize.Visible = False
        '
        'cmbProvince
        '
        Me.cmbProvince.BackColor = System.Drawing.Color.White
        Me.cmbProvince.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbProvince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvince.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProvince.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbProvince.Location = New System.Drawing.Point(166, 486)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbProvince.Size = New System.Drawing.Size(157, 21)
        Me.cmbProvince.Sorted = True
        Me.cmbProvince.TabIndex = 7
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.Color.White
        Me.cmbState.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbState.Location = New System.Drawing.Point(166, 486)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbState.Size = New System.Drawing.Size(157, 21)
        Me.cmbState.TabIndex = 7
        '
        'cmbCountry
        '
        Me.cmbCountry.BackColor = System.Drawing.Color.White
        Me.cmbCountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbCountry.Location = New System.Drawing.Point(166, 463)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCountry.Size = New System.Drawing.Size(157, 21)
        Me.cmbCountry.Sorted = True
        Me.cmbCountry.TabIndex = 6
        '
        'txtStateProv
        '
        Me.txtStateProv.AcceptsReturn = True
        Me.txtStateProv.BackColor = System.Drawing.Color.White
        Me.txtStateProv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateProv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStateProv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateProv.ForeColor = System.Drawing.Color.Black
        Me.txtStateProv.Location = New System.Drawing.Point(166, 487)
        Me.txtStateProv.MaxLength = 20
        Me.txtStateProv.Name = "txtStateProv"
        Me.txtStateProv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStateProv.Size = New System.Drawing.Size(157, 20)
        Me.txtStateProv.TabIndex = 8
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(783, 355)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(160, 20)
        Me.txtCountry.TabIndex = 36
        Me.txtCountry.TabStop = False
        Me.txtCountry.Visible = False
        '
        'cmbSkill
        '
        Me.cmbSkill.BackColor = System.Drawing.Color.White
        Me.cmbSkill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSkill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkill.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbSkill.Location = New System.Drawing.Point(390, 497)
        Me.cmbSkill.Name = "cmbSkill"
        Me.cmbSkill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSkill.Size = New System.Drawing.Size(63, 20)
        Me.cmbSkill.Sorted = True
        Me.cmbSkill.TabIndex = 21
        '
        'lblChar
        '
        Me.lblChar.BackColor = System.Drawing.Color.White
        Me.lblChar.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChar.Location = New System.Drawing.Point(335, 483)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(46, 13)
        Me.lblChar.TabIndex = 94
        '
        'picEmail
        '
        Me.picEmail.BackColor = System.Drawing.Color.Transparent
        Me.picEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmail.Image = CType(resources.GetObject("picEmail.Image"), System.Drawing.Image)
        Me.picEmail.Location = New System.Drawing.Point(370, 419)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(20, 20)
        Me.picEmail.TabIndex = 287
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "Start Local Email...")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Controls.Add(Me.lblWait)
        Me.Panel2.Controls.Add(Me.SDGV)
        Me.Panel2.Location = New System.Drawing.Point(109, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(637, 214)
        Me.Panel2.TabIndex = 288
        '
        'lblWait
        '
        Me.lblWait.AutoSize = True
        Me.lblWait.BackColor = System.Drawing.Color.White
        Me.lblWait.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblWait.Location = New System.Drawing.Point(248, 71)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(118, 22)
        Me.lblWait.TabIndex = 23
        Me.lblWait.Text = "Please Wait..."
        Me.lblWait.Visible = False
        '
        'picGuard
        '
        Me.picGuard.BackColor = System.Drawing.Color.Transparent
        Me.picGuard.Location = New System.Drawing.Point(567, 296)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(10, 10)
        Me.picGuard.TabIndex = 289
        Me.picGuard.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.radAlias)
        Me.Panel3.Controls.Add(Me.radName)
        Me.Panel3.Controls.Add(Me.NameLable)
        Me.Panel3.Location = New System.Drawing.Point(203, 301)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(144, 20)
        Me.Panel3.TabIndex = 290
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(63, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 15)
        Me.Label17.TabIndex = 299
        Me.Label17.Text = "Alias"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(16, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 15)
        Me.Label16.TabIndex = 298
        Me.Label16.Text = "Name"
        '
        'radAlias
        '
        Me.radAlias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radAlias.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAlias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.radAlias.Location = New System.Drawing.Point(49, 2)
        Me.radAlias.Name = "radAlias"
        Me.radAlias.Size = New System.Drawing.Size(14, 16)
        Me.radAlias.TabIndex = 1
        Me.radAlias.UseVisualStyleBackColor = True
        '
        'radName
        '
        Me.radName.Checked = True
        Me.radName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radName.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.radName.Location = New System.Drawing.Point(2, 2)
        Me.radName.Name = "radName"
        Me.radName.Size = New System.Drawing.Size(14, 16)
        Me.radName.TabIndex = 0
        Me.radName.TabStop = True
        Me.radName.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(168, 305)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "Search"
        '
        'lblSQLhead
        '
        Me.lblSQLhead.BackColor = System.Drawing.Color.Transparent
        Me.lblSQLhead.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQLhead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblSQLhead.Location = New System.Drawing.Point(156, 9)
        Me.lblSQLhead.Name = "lblSQLhead"
        Me.lblSQLhead.Size = New System.Drawing.Size(540, 22)
        Me.lblSQLhead.TabIndex = 293
        Me.lblSQLhead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(62, 305)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 297
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblLast
        '
        Me.lblLast.BackColor = System.Drawing.Color.Transparent
        Me.lblLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLast.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLast.Location = New System.Drawing.Point(388, 334)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(151, 12)
        Me.lblLast.TabIndex = 303
        Me.ToolTip1.SetToolTip(Me.lblLast, "Weblink ""Who's this?""")
        '
        'lblHtmlSQL
        '
        Me.lblHtmlSQL.AutoSize = True
        Me.lblHtmlSQL.BackColor = System.Drawing.Color.Transparent
        Me.lblHtmlSQL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtmlSQL.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHtmlSQL.ForeColor = System.Drawing.Color.Silver
        Me.lblHtmlSQL.Location = New System.Drawing.Point(698, 23)
        Me.lblHtmlSQL.Name = "lblHtmlSQL"
        Me.lblHtmlSQL.Size = New System.Drawing.Size(70, 12)
        Me.lblHtmlSQL.TabIndex = 310
        Me.lblHtmlSQL.Text = "Export to HTML"
        Me.ToolTip1.SetToolTip(Me.lblHtmlSQL, "Export Listing to HTML")
        '
        'lblAliasH
        '
        Me.lblAliasH.BackColor = System.Drawing.Color.Transparent
        Me.lblAliasH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAliasH.Image = CType(resources.GetObject("lblAliasH.Image"), System.Drawing.Image)
        Me.lblAliasH.Location = New System.Drawing.Point(145, 397)
        Me.lblAliasH.Name = "lblAliasH"
        Me.lblAliasH.Size = New System.Drawing.Size(17, 20)
        Me.lblAliasH.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.lblAliasH, "Check if Alias exist")
        Me.lblAliasH.Visible = False
        '
        'lblDelete
        '
        Me.lblDelete.BackColor = System.Drawing.Color.Transparent
        Me.lblDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelete.ForeColor = System.Drawing.Color.Black
        Me.lblDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDelete.Location = New System.Drawing.Point(692, 539)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(37, 28)
        Me.lblDelete.TabIndex = 569
        Me.lblDelete.Text = "Delete Record"
        Me.lblDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblDelete, "Delete Player")
        Me.lblDelete.Visible = False
        '
        'lblDel
        '
        Me.lblDel.BackColor = System.Drawing.Color.Transparent
        Me.lblDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDel.Image = CType(resources.GetObject("lblDel.Image"), System.Drawing.Image)
        Me.lblDel.Location = New System.Drawing.Point(670, 541)
        Me.lblDel.Name = "lblDel"
        Me.lblDel.Size = New System.Drawing.Size(20, 20)
        Me.lblDel.TabIndex = 572
        Me.ToolTip1.SetToolTip(Me.lblDel, "Delete Player")
        Me.lblDel.Visible = False
        '
        'lblRecall
        '
        Me.lblRecall.BackColor = System.Drawing.Color.Transparent
        Me.lblRecall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecall.Image = CType(resources.GetObject("lblRecall.Image"), System.Drawing.Image)
        Me.lblRecall.Location = New System.Drawing.Point(12, 8)
        Me.lblRecall.Name = "lblRecall"
        Me.lblRecall.Size = New System.Drawing.Size(13, 13)
        Me.lblRecall.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.lblRecall, "Reload Team Record")
        Me.lblRecall.Visible = False
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Image = CType(resources.GetObject("lblExit.Image"), System.Drawing.Image)
        Me.lblExit.Location = New System.Drawing.Point(379, 6)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(15, 15)
        Me.lblExit.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.lblExit, "Close Member Window")
        '
        'lblRem
        '
        Me.lblRem.BackColor = System.Drawing.Color.Transparent
        Me.lblRem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRem.Image = CType(resources.GetObject("lblRem.Image"), System.Drawing.Image)
        Me.lblRem.Location = New System.Drawing.Point(373, 123)
        Me.lblRem.Name = "lblRem"
        Me.lblRem.Size = New System.Drawing.Size(17, 19)
        Me.lblRem.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.lblRem, "Remove Selected Member")
        Me.lblRem.Visible = False
        '
        'lblAdd
        '
        Me.lblAdd.BackColor = System.Drawing.Color.Transparent
        Me.lblAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAdd.Image = CType(resources.GetObject("lblAdd.Image"), System.Drawing.Image)
        Me.lblAdd.Location = New System.Drawing.Point(374, 101)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(15, 15)
        Me.lblAdd.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.lblAdd, "Add Member")
        Me.lblAdd.Visible = False
        '
        'lblrefreshMem
        '
        Me.lblrefreshMem.BackColor = System.Drawing.Color.Transparent
        Me.lblrefreshMem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblrefreshMem.Image = CType(resources.GetObject("lblrefreshMem.Image"), System.Drawing.Image)
        Me.lblrefreshMem.Location = New System.Drawing.Point(374, 149)
        Me.lblrefreshMem.Name = "lblrefreshMem"
        Me.lblrefreshMem.Size = New System.Drawing.Size(15, 15)
        Me.lblrefreshMem.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.lblrefreshMem, "Refresh Member Listing")
        '
        'lblGetTeam
        '
        Me.lblGetTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblGetTeam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGetTeam.Image = CType(resources.GetObject("lblGetTeam.Image"), System.Drawing.Image)
        Me.lblGetTeam.Location = New System.Drawing.Point(583, 296)
        Me.lblGetTeam.Name = "lblGetTeam"
        Me.lblGetTeam.Size = New System.Drawing.Size(35, 35)
        Me.lblGetTeam.TabIndex = 579
        Me.ToolTip1.SetToolTip(Me.lblGetTeam, "List my Teams")
        '
        'lblLoadMrec
        '
        Me.lblLoadMrec.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadMrec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLoadMrec.Image = CType(resources.GetObject("lblLoadMrec.Image"), System.Drawing.Image)
        Me.lblLoadMrec.Location = New System.Drawing.Point(375, 175)
        Me.lblLoadMrec.Name = "lblLoadMrec"
        Me.lblLoadMrec.Size = New System.Drawing.Size(13, 13)
        Me.lblLoadMrec.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.lblLoadMrec, "Load Selected Member Record")
        Me.lblLoadMrec.Visible = False
        '
        'labRefresh
        '
        Me.labRefresh.BackColor = System.Drawing.Color.Transparent
        Me.labRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRefresh.Image = CType(resources.GetObject("labRefresh.Image"), System.Drawing.Image)
        Me.labRefresh.Location = New System.Drawing.Point(526, 296)
        Me.labRefresh.Name = "labRefresh"
        Me.labRefresh.Size = New System.Drawing.Size(35, 35)
        Me.labRefresh.TabIndex = 585
        Me.ToolTip1.SetToolTip(Me.labRefresh, "List Individual Player")
        '
        'picCard
        '
        Me.picCard.BackColor = System.Drawing.Color.White
        Me.picCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard.Image = CType(resources.GetObject("picCard.Image"), System.Drawing.Image)
        Me.picCard.Location = New System.Drawing.Point(656, 463)
        Me.picCard.Name = "picCard"
        Me.picCard.Size = New System.Drawing.Size(74, 32)
        Me.picCard.TabIndex = 590
        Me.picCard.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCard, "Open Player's Roster Card")
        Me.picCard.Visible = False
        '
        'lblRating
        '
        Me.lblRating.BackColor = System.Drawing.Color.Transparent
        Me.lblRating.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRating.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRating.ForeColor = System.Drawing.Color.Lime
        Me.lblRating.Location = New System.Drawing.Point(166, 2)
        Me.lblRating.Name = "lblRating"
        Me.lblRating.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRating.Size = New System.Drawing.Size(76, 28)
        Me.lblRating.TabIndex = 269
        Me.lblRating.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblRating, "Player rating in use, as selected in section 6) of Tour Setup")
        '
        'picSettings
        '
        Me.picSettings.BackColor = System.Drawing.Color.Transparent
        Me.picSettings.BackgroundImage = CType(resources.GetObject("picSettings.BackgroundImage"), System.Drawing.Image)
        Me.picSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSettings.Location = New System.Drawing.Point(103, 297)
        Me.picSettings.Name = "picSettings"
        Me.picSettings.Size = New System.Drawing.Size(22, 22)
        Me.picSettings.TabIndex = 594
        Me.picSettings.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSettings, "Database Utility")
        '
        'labSet1
        '
        Me.labSet1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSet1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSet1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSet1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSet1.Location = New System.Drawing.Point(38, 3)
        Me.labSet1.Name = "labSet1"
        Me.labSet1.Size = New System.Drawing.Size(57, 28)
        Me.labSet1.TabIndex = 287
        Me.labSet1.Text = "Create Email List"
        Me.labSet1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labSet1, "Generates a text list of emails from your records, online and local, for newslett" &
        "er purposes.")
        '
        'chkUnder
        '
        Me.chkUnder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkUnder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUnder.Location = New System.Drawing.Point(259, 402)
        Me.chkUnder.Name = "chkUnder"
        Me.chkUnder.Size = New System.Drawing.Size(11, 11)
        Me.chkUnder.TabIndex = 20
        Me.chkUnder.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkUnder, "Rank-Alert.  Provides an alert to watch a possibly under-ranked player.  A ""Rank" &
        "-Alert"" will popup prior to start of match. ")
        Me.chkUnder.UseVisualStyleBackColor = True
        '
        'lblUnder
        '
        Me.lblUnder.BackColor = System.Drawing.Color.Transparent
        Me.lblUnder.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblUnder.Image = CType(resources.GetObject("lblUnder.Image"), System.Drawing.Image)
        Me.lblUnder.Location = New System.Drawing.Point(271, 396)
        Me.lblUnder.Name = "lblUnder"
        Me.lblUnder.Size = New System.Drawing.Size(19, 20)
        Me.lblUnder.TabIndex = 599
        Me.ToolTip1.SetToolTip(Me.lblUnder, "Rank-Alert.  Provides an alert to watch a possibly under-ranked player.  A ""Rank" &
        "-Alert"" will popup prior to start of match. ")
        '
        'lblUnderRank
        '
        Me.lblUnderRank.BackColor = System.Drawing.Color.Transparent
        Me.lblUnderRank.Image = CType(resources.GetObject("lblUnderRank.Image"), System.Drawing.Image)
        Me.lblUnderRank.Location = New System.Drawing.Point(5, 97)
        Me.lblUnderRank.Name = "lblUnderRank"
        Me.lblUnderRank.Size = New System.Drawing.Size(19, 19)
        Me.lblUnderRank.TabIndex = 284
        Me.ToolTip1.SetToolTip(Me.lblUnderRank, "An Under-Ranked Alert currently exist for this player")
        Me.lblUnderRank.Visible = False
        '
        'labDual
        '
        Me.labDual.BackColor = System.Drawing.Color.Silver
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.Image = CType(resources.GetObject("labDual.Image"), System.Drawing.Image)
        Me.labDual.Location = New System.Drawing.Point(768, 7)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(12, 12)
        Me.labDual.TabIndex = 605
        Me.ToolTip1.SetToolTip(Me.labDual, "Move to Next Monitor")
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(242, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 28)
        Me.Label23.TabIndex = 582
        Me.Label23.Text = "Unlock Record"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label23, "Click here to unlock a jammed record")
        '
        'Label24
        '
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(217, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(22, 17)
        Me.Label24.TabIndex = 591
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label24, "Click here to unlock a jammed record")
        '
        'labCarrier
        '
        Me.labCarrier.BackColor = System.Drawing.Color.Transparent
        Me.labCarrier.Image = CType(resources.GetObject("labCarrier.Image"), System.Drawing.Image)
        Me.labCarrier.Location = New System.Drawing.Point(369, 400)
        Me.labCarrier.Name = "labCarrier"
        Me.labCarrier.Size = New System.Drawing.Size(20, 20)
        Me.labCarrier.TabIndex = 608
        Me.ToolTip1.SetToolTip(Me.labCarrier, "Text Message")
        Me.labCarrier.UseCompatibleTextRendering = True
        '
        'lblVH
        '
        Me.lblVH.BackColor = System.Drawing.Color.White
        Me.lblVH.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVH.ForeColor = System.Drawing.Color.Navy
        Me.lblVH.Image = CType(resources.GetObject("lblVH.Image"), System.Drawing.Image)
        Me.lblVH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVH.Location = New System.Drawing.Point(298, 396)
        Me.lblVH.Name = "lblVH"
        Me.lblVH.Size = New System.Drawing.Size(22, 22)
        Me.lblVH.TabIndex = 592
        Me.lblVH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblVH, "Player's Points History")
        '
        'picFlag
        '
        Me.picFlag.BackColor = System.Drawing.Color.Transparent
        Me.picFlag.Location = New System.Drawing.Point(114, 461)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(40, 25)
        Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFlag.TabIndex = 613
        Me.picFlag.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFlag, "Click to return to Local Country ")
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.Location = New System.Drawing.Point(740, 335)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(21, 21)
        Me.LabVid.TabIndex = 617
        Me.ToolTip1.SetToolTip(Me.LabVid, "Player Database / Online Video")
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.Location = New System.Drawing.Point(373, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 21)
        Me.Label15.TabIndex = 618
        Me.ToolTip1.SetToolTip(Me.Label15, "Managing Team Record / Online Video")
        '
        'lblOffSQLdate
        '
        Me.lblOffSQLdate.BackColor = System.Drawing.Color.Transparent
        Me.lblOffSQLdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffSQLdate.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOffSQLdate.Image = CType(resources.GetObject("lblOffSQLdate.Image"), System.Drawing.Image)
        Me.lblOffSQLdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOffSQLdate.Location = New System.Drawing.Point(180, 5)
        Me.lblOffSQLdate.Name = "lblOffSQLdate"
        Me.lblOffSQLdate.Size = New System.Drawing.Size(334, 13)
        Me.lblOffSQLdate.TabIndex = 320
        Me.lblOffSQLdate.Text = "MASTER-COPY  STATUS ERROR / CLICK TO RETRY"
        Me.lblOffSQLdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblOffSQLdate, "Refresh current database status...")
        '
        'labVideoMaster
        '
        Me.labVideoMaster.BackColor = System.Drawing.Color.Transparent
        Me.labVideoMaster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labVideoMaster.Image = CType(resources.GetObject("labVideoMaster.Image"), System.Drawing.Image)
        Me.labVideoMaster.Location = New System.Drawing.Point(1, 0)
        Me.labVideoMaster.Name = "labVideoMaster"
        Me.labVideoMaster.Size = New System.Drawing.Size(21, 21)
        Me.labVideoMaster.TabIndex = 630
        Me.ToolTip1.SetToolTip(Me.labVideoMaster, "Shared Database / Online Video")
        '
        'labSet1Icon
        '
        Me.labSet1Icon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSet1Icon.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSet1Icon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSet1Icon.Image = CType(resources.GetObject("labSet1Icon.Image"), System.Drawing.Image)
        Me.labSet1Icon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSet1Icon.Location = New System.Drawing.Point(9, 3)
        Me.labSet1Icon.Name = "labSet1Icon"
        Me.labSet1Icon.Size = New System.Drawing.Size(27, 28)
        Me.labSet1Icon.TabIndex = 595
        Me.labSet1Icon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labSet1Icon, "Generates a text list of emails from your records, online and local, for newslett" &
        "er purposes.")
        '
        'labMCdelIcon
        '
        Me.labMCdelIcon.BackColor = System.Drawing.Color.Transparent
        Me.labMCdelIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labMCdelIcon.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMCdelIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labMCdelIcon.Image = CType(resources.GetObject("labMCdelIcon.Image"), System.Drawing.Image)
        Me.labMCdelIcon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labMCdelIcon.Location = New System.Drawing.Point(297, 8)
        Me.labMCdelIcon.Name = "labMCdelIcon"
        Me.labMCdelIcon.Size = New System.Drawing.Size(27, 21)
        Me.labMCdelIcon.TabIndex = 596
        Me.labMCdelIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labMCdelIcon, "Delete Master-Copy")
        '
        'labMCdel
        '
        Me.labMCdel.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.labMCdel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labMCdel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMCdel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labMCdel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labMCdel.Location = New System.Drawing.Point(329, 3)
        Me.labMCdel.Name = "labMCdel"
        Me.labMCdel.Size = New System.Drawing.Size(72, 30)
        Me.labMCdel.TabIndex = 597
        Me.labMCdel.Text = "Delete Master-Copy"
        Me.labMCdel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labMCdel, "Delete Master-Copy")
        '
        'labRating
        '
        Me.labRating.BackColor = System.Drawing.Color.Transparent
        Me.labRating.Cursor = System.Windows.Forms.Cursors.Help
        Me.labRating.Image = CType(resources.GetObject("labRating.Image"), System.Drawing.Image)
        Me.labRating.Location = New System.Drawing.Point(82, 1)
        Me.labRating.Name = "labRating"
        Me.labRating.Size = New System.Drawing.Size(20, 20)
        Me.labRating.TabIndex = 647
        Me.ToolTip1.SetToolTip(Me.labRating, "Elo Rating Info and Conversion")
        '
        'labReport1
        '
        Me.labReport1.BackColor = System.Drawing.Color.Transparent
        Me.labReport1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labReport1.Image = CType(resources.GetObject("labReport1.Image"), System.Drawing.Image)
        Me.labReport1.Location = New System.Drawing.Point(58, 1)
        Me.labReport1.Name = "labReport1"
        Me.labReport1.Size = New System.Drawing.Size(20, 20)
        Me.labReport1.TabIndex = 648
        Me.ToolTip1.SetToolTip(Me.labReport1, "All player's match")
        '
        'labRedFlag
        '
        Me.labRedFlag.BackColor = System.Drawing.Color.Transparent
        Me.labRedFlag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRedFlag.Image = CType(resources.GetObject("labRedFlag.Image"), System.Drawing.Image)
        Me.labRedFlag.Location = New System.Drawing.Point(105, 1)
        Me.labRedFlag.Name = "labRedFlag"
        Me.labRedFlag.Size = New System.Drawing.Size(20, 20)
        Me.labRedFlag.TabIndex = 649
        Me.ToolTip1.SetToolTip(Me.labRedFlag, "Player's skill is evolving. Click for detail...")
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"), System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(128, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 24)
        Me.Label29.TabIndex = 650
        Me.ToolTip1.SetToolTip(Me.Label29, "Elo-Rating / Online Video")
        '
        'lblFargoBase
        '
        Me.lblFargoBase.BackColor = System.Drawing.Color.Transparent
        Me.lblFargoBase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFargoBase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFargoBase.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblFargoBase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFargoBase.Location = New System.Drawing.Point(63, -3)
        Me.lblFargoBase.Name = "lblFargoBase"
        Me.lblFargoBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFargoBase.Size = New System.Drawing.Size(27, 20)
        Me.lblFargoBase.TabIndex = 651
        Me.lblFargoBase.Text = "N/A"
        Me.lblFargoBase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblFargoBase, "Click to edit Player's current Fargo-rating for this tournament")
        '
        'panFargoEdit
        '
        Me.panFargoEdit.BackgroundImage = CType(resources.GetObject("panFargoEdit.BackgroundImage"), System.Drawing.Image)
        Me.panFargoEdit.Controls.Add(Me.lblFargoBase)
        Me.panFargoEdit.Location = New System.Drawing.Point(557, 543)
        Me.panFargoEdit.Name = "panFargoEdit"
        Me.panFargoEdit.Size = New System.Drawing.Size(89, 17)
        Me.panFargoEdit.TabIndex = 652
        Me.ToolTip1.SetToolTip(Me.panFargoEdit, "Click to edit Player's current Fargo-rating for this tournament")
        '
        'labCheckedOut
        '
        Me.labCheckedOut.BackColor = System.Drawing.Color.Transparent
        Me.labCheckedOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCheckedOut.Image = CType(resources.GetObject("labCheckedOut.Image"), System.Drawing.Image)
        Me.labCheckedOut.Location = New System.Drawing.Point(3, 2)
        Me.labCheckedOut.Name = "labCheckedOut"
        Me.labCheckedOut.Size = New System.Drawing.Size(14, 20)
        Me.labCheckedOut.TabIndex = 657
        Me.ToolTip1.SetToolTip(Me.labCheckedOut, "Check-In Player")
        Me.labCheckedOut.Visible = False
        '
        'labCheckedIn
        '
        Me.labCheckedIn.BackColor = System.Drawing.Color.Transparent
        Me.labCheckedIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCheckedIn.Image = CType(resources.GetObject("labCheckedIn.Image"), System.Drawing.Image)
        Me.labCheckedIn.Location = New System.Drawing.Point(3, 2)
        Me.labCheckedIn.Name = "labCheckedIn"
        Me.labCheckedIn.Size = New System.Drawing.Size(14, 20)
        Me.labCheckedIn.TabIndex = 656
        Me.ToolTip1.SetToolTip(Me.labCheckedIn, "Check-In Player")
        Me.labCheckedIn.Visible = False
        '
        'labCarGreen
        '
        Me.labCarGreen.BackColor = System.Drawing.Color.Transparent
        Me.labCarGreen.Image = CType(resources.GetObject("labCarGreen.Image"), System.Drawing.Image)
        Me.labCarGreen.Location = New System.Drawing.Point(12, 550)
        Me.labCarGreen.Name = "labCarGreen"
        Me.labCarGreen.Size = New System.Drawing.Size(20, 20)
        Me.labCarGreen.TabIndex = 657
        Me.ToolTip1.SetToolTip(Me.labCarGreen, "Text Message")
        Me.labCarGreen.Visible = False
        '
        'labCarRed
        '
        Me.labCarRed.BackColor = System.Drawing.Color.Transparent
        Me.labCarRed.Image = CType(resources.GetObject("labCarRed.Image"), System.Drawing.Image)
        Me.labCarRed.Location = New System.Drawing.Point(38, 550)
        Me.labCarRed.Name = "labCarRed"
        Me.labCarRed.Size = New System.Drawing.Size(20, 20)
        Me.labCarRed.TabIndex = 658
        Me.ToolTip1.SetToolTip(Me.labCarRed, "Text Message")
        Me.labCarRed.Visible = False
        '
        'labCarGrey
        '
        Me.labCarGrey.BackColor = System.Drawing.Color.Transparent
        Me.labCarGrey.Image = CType(resources.GetObject("labCarGrey.Image"), System.Drawing.Image)
        Me.labCarGrey.Location = New System.Drawing.Point(64, 551)
        Me.labCarGrey.Name = "labCarGrey"
        Me.labCarGrey.Size = New System.Drawing.Size(20, 20)
        Me.labCarGrey.TabIndex = 659
        Me.ToolTip1.SetToolTip(Me.labCarGrey, "Text Message")
        Me.labCarGrey.Visible = False
        '
        'labRetrievePic
        '
        Me.labRetrievePic.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labRetrievePic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRetrievePic.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRetrievePic.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labRetrievePic.Image = CType(resources.GetObject("labRetrievePic.Image"), System.Drawing.Image)
        Me.labRetrievePic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labRetrievePic.Location = New System.Drawing.Point(556, 5)
        Me.labRetrievePic.Name = "labRetrievePic"
        Me.labRetrievePic.Size = New System.Drawing.Size(27, 28)
        Me.labRetrievePic.TabIndex = 604
        Me.labRetrievePic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labRetrievePic, "Retrieve your online database backup")
        '
        'labRetrieve
        '
        Me.labRetrieve.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.labRetrieve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRetrieve.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRetrieve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labRetrieve.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labRetrieve.Location = New System.Drawing.Point(584, 4)
        Me.labRetrieve.Name = "labRetrieve"
        Me.labRetrieve.Size = New System.Drawing.Size(64, 30)
        Me.labRetrieve.TabIndex = 603
        Me.labRetrieve.Text = "Retrieve Backup"
        Me.labRetrieve.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labRetrieve, "Retrieve your online database backup")
        '
        'labSkillRank
        '
        Me.labSkillRank.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.labSkillRank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSkillRank.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSkillRank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSkillRank.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSkillRank.Location = New System.Drawing.Point(505, 4)
        Me.labSkillRank.Name = "labSkillRank"
        Me.labSkillRank.Size = New System.Drawing.Size(45, 30)
        Me.labSkillRank.TabIndex = 592
        Me.labSkillRank.Text = "Backup Database"
        Me.labSkillRank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.labSkillRank, "Backup your player database")
        '
        'labSkillRankIcon
        '
        Me.labSkillRankIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSkillRankIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSkillRankIcon.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSkillRankIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSkillRankIcon.Image = CType(resources.GetObject("labSkillRankIcon.Image"), System.Drawing.Image)
        Me.labSkillRankIcon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSkillRankIcon.Location = New System.Drawing.Point(477, 5)
        Me.labSkillRankIcon.Name = "labSkillRankIcon"
        Me.labSkillRankIcon.Size = New System.Drawing.Size(27, 28)
        Me.labSkillRankIcon.TabIndex = 593
        Me.labSkillRankIcon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labSkillRankIcon, "Backup your player database")
        '
        'labHC
        '
        Me.labHC.BackColor = System.Drawing.Color.Transparent
        Me.labHC.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHC.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labHC.Location = New System.Drawing.Point(210, 557)
        Me.labHC.Name = "labHC"
        Me.labHC.Size = New System.Drawing.Size(116, 12)
        Me.labHC.TabIndex = 616
        Me.labHC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labHC, "Open Team Members")
        '
        'lblScissor
        '
        Me.lblScissor.BackColor = System.Drawing.Color.Transparent
        Me.lblScissor.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblScissor.Image = CType(resources.GetObject("lblScissor.Image"), System.Drawing.Image)
        Me.lblScissor.Location = New System.Drawing.Point(298, 350)
        Me.lblScissor.Name = "lblScissor"
        Me.lblScissor.Size = New System.Drawing.Size(24, 24)
        Me.lblScissor.TabIndex = 663
        Me.ToolTip1.SetToolTip(Me.lblScissor, "Extended Name Field / Click for detail")
        Me.lblScissor.UseCompatibleTextRendering = True
        '
        'lblSciBurn
        '
        Me.lblSciBurn.BackColor = System.Drawing.Color.Transparent
        Me.lblSciBurn.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblSciBurn.Image = CType(resources.GetObject("lblSciBurn.Image"), System.Drawing.Image)
        Me.lblSciBurn.Location = New System.Drawing.Point(21, 407)
        Me.lblSciBurn.Name = "lblSciBurn"
        Me.lblSciBurn.Size = New System.Drawing.Size(20, 22)
        Me.lblSciBurn.TabIndex = 666
        Me.ToolTip1.SetToolTip(Me.lblSciBurn, "Text Message")
        Me.lblSciBurn.UseCompatibleTextRendering = True
        Me.lblSciBurn.Visible = False
        '
        'lblTarget
        '
        Me.lblTarget.BackColor = System.Drawing.Color.Transparent
        Me.lblTarget.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblTarget.Image = CType(resources.GetObject("lblTarget.Image"), System.Drawing.Image)
        Me.lblTarget.Location = New System.Drawing.Point(21, 445)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(24, 24)
        Me.lblTarget.TabIndex = 667
        Me.ToolTip1.SetToolTip(Me.lblTarget, "Text Message")
        Me.lblTarget.UseCompatibleTextRendering = True
        Me.lblTarget.Visible = False
        '
        'lblSplitInfo
        '
        Me.lblSplitInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblSplitInfo.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblSplitInfo.Image = CType(resources.GetObject("lblSplitInfo.Image"), System.Drawing.Image)
        Me.lblSplitInfo.Location = New System.Drawing.Point(21, 483)
        Me.lblSplitInfo.Name = "lblSplitInfo"
        Me.lblSplitInfo.Size = New System.Drawing.Size(20, 22)
        Me.lblSplitInfo.TabIndex = 670
        Me.ToolTip1.SetToolTip(Me.lblSplitInfo, "Text Message")
        Me.lblSplitInfo.UseCompatibleTextRendering = True
        Me.lblSplitInfo.Visible = False
        '
        'labBill
        '
        Me.labBill.BackColor = System.Drawing.Color.Transparent
        Me.labBill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBill.Image = CType(resources.GetObject("labBill.Image"), System.Drawing.Image)
        Me.labBill.Location = New System.Drawing.Point(268, 81)
        Me.labBill.Name = "labBill"
        Me.labBill.Size = New System.Drawing.Size(22, 22)
        Me.labBill.TabIndex = 665
        Me.ToolTip1.SetToolTip(Me.labBill, "Fee Detail...")
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(209, 554)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 21)
        Me.Label19.TabIndex = 671
        Me.ToolTip1.SetToolTip(Me.Label19, "Managing Team Record / Online Video")
        '
        'picLine
        '
        Me.picLine.BackColor = System.Drawing.Color.Transparent
        Me.picLine.Cursor = System.Windows.Forms.Cursors.Help
        Me.picLine.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picLine.ForeColor = System.Drawing.Color.Purple
        Me.picLine.Image = CType(resources.GetObject("picLine.Image"), System.Drawing.Image)
        Me.picLine.Location = New System.Drawing.Point(710, 296)
        Me.picLine.Name = "picLine"
        Me.picLine.Size = New System.Drawing.Size(24, 24)
        Me.picLine.TabIndex = 655
        Me.picLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSet3
        '
        Me.labSet3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSet3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSet3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSet3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSet3.Location = New System.Drawing.Point(136, 3)
        Me.labSet3.Name = "labSet3"
        Me.labSet3.Size = New System.Drawing.Size(45, 28)
        Me.labSet3.TabIndex = 581
        Me.labSet3.Text = "Cleanup Records"
        Me.labSet3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSet3Icon
        '
        Me.labSet3Icon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSet3Icon.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSet3Icon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labSet3Icon.Image = CType(resources.GetObject("labSet3Icon.Image"), System.Drawing.Image)
        Me.labSet3Icon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSet3Icon.Location = New System.Drawing.Point(112, 3)
        Me.labSet3Icon.Name = "labSet3Icon"
        Me.labSet3Icon.Size = New System.Drawing.Size(25, 28)
        Me.labSet3Icon.TabIndex = 594
        Me.labSet3Icon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLea
        '
        Me.lblLea.BackColor = System.Drawing.Color.Transparent
        Me.lblLea.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLea.ForeColor = System.Drawing.Color.Gold
        Me.lblLea.Location = New System.Drawing.Point(242, 2)
        Me.lblLea.Name = "lblLea"
        Me.lblLea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLea.Size = New System.Drawing.Size(32, 16)
        Me.lblLea.TabIndex = 281
        '
        'labGetDatabase
        '
        Me.labGetDatabase.AutoSize = True
        Me.labGetDatabase.BackColor = System.Drawing.Color.Transparent
        Me.labGetDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labGetDatabase.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGetDatabase.ForeColor = System.Drawing.Color.MediumBlue
        Me.labGetDatabase.Location = New System.Drawing.Point(27, 4)
        Me.labGetDatabase.Name = "labGetDatabase"
        Me.labGetDatabase.Size = New System.Drawing.Size(125, 14)
        Me.labGetDatabase.TabIndex = 624
        Me.labGetDatabase.Text = "Release Master-Copy"
        '
        'labSearch
        '
        Me.labSearch.BackColor = System.Drawing.Color.Transparent
        Me.labSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSearch.Image = CType(resources.GetObject("labSearch.Image"), System.Drawing.Image)
        Me.labSearch.Location = New System.Drawing.Point(430, 298)
        Me.labSearch.Name = "labSearch"
        Me.labSearch.Size = New System.Drawing.Size(25, 25)
        Me.labSearch.TabIndex = 586
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(615, 337)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 19)
        Me.PictureBox2.TabIndex = 306
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'lstTMN
        '
        Me.lstTMN.FormattingEnabled = True
        Me.lstTMN.Location = New System.Drawing.Point(718, 579)
        Me.lstTMN.Name = "lstTMN"
        Me.lstTMN.Size = New System.Drawing.Size(545, 82)
        Me.lstTMN.TabIndex = 573
        Me.lstTMN.Visible = False
        '
        'chkDelete
        '
        Me.chkDelete.AutoSize = True
        Me.chkDelete.BackColor = System.Drawing.Color.Transparent
        Me.chkDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDelete.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelete.ForeColor = System.Drawing.Color.Black
        Me.chkDelete.Location = New System.Drawing.Point(558, 526)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(80, 16)
        Me.chkDelete.TabIndex = 575
        Me.chkDelete.Text = "Delete Picture"
        Me.chkDelete.UseVisualStyleBackColor = False
        Me.chkDelete.Visible = False
        '
        'picMember
        '
        Me.picMember.BackgroundImage = CType(resources.GetObject("picMember.BackgroundImage"), System.Drawing.Image)
        Me.picMember.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMember.Controls.Add(Me.Label15)
        Me.picMember.Controls.Add(Me.lblLoadMrec)
        Me.picMember.Controls.Add(Me.lblRecall)
        Me.picMember.Controls.Add(Me.lblExit)
        Me.picMember.Controls.Add(Me.lblRem)
        Me.picMember.Controls.Add(Me.lblAdd)
        Me.picMember.Controls.Add(Me.lblTeamEdit)
        Me.picMember.Controls.Add(Me.lblrefreshMem)
        Me.picMember.Controls.Add(Me.list4)
        Me.picMember.Controls.Add(Me.lblSexy)
        Me.picMember.Controls.Add(Me.lblAlias)
        Me.picMember.Controls.Add(Me.lblMemberCount)
        Me.picMember.Controls.Add(Me.lblTeam)
        Me.picMember.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMember.ForeColor = System.Drawing.Color.Black
        Me.picMember.Location = New System.Drawing.Point(330, 40)
        Me.picMember.Name = "picMember"
        Me.picMember.Size = New System.Drawing.Size(398, 243)
        Me.picMember.TabIndex = 576
        Me.picMember.Visible = False
        '
        'lblTeamEdit
        '
        Me.lblTeamEdit.BackColor = System.Drawing.Color.Red
        Me.lblTeamEdit.Location = New System.Drawing.Point(-1, 3)
        Me.lblTeamEdit.Name = "lblTeamEdit"
        Me.lblTeamEdit.Size = New System.Drawing.Size(10, 15)
        Me.lblTeamEdit.TabIndex = 10
        Me.lblTeamEdit.Visible = False
        '
        'list4
        '
        Me.list4.AllowDrop = True
        Me.list4.BackColor = System.Drawing.Color.White
        Me.list4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.list4.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list4.ForeColor = System.Drawing.Color.Navy
        Me.list4.FormattingEnabled = True
        Me.list4.Location = New System.Drawing.Point(68, 57)
        Me.list4.Name = "list4"
        Me.list4.Size = New System.Drawing.Size(281, 143)
        Me.list4.TabIndex = 8
        '
        'lblSexy
        '
        Me.lblSexy.BackColor = System.Drawing.Color.Transparent
        Me.lblSexy.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSexy.ForeColor = System.Drawing.Color.White
        Me.lblSexy.Location = New System.Drawing.Point(221, 23)
        Me.lblSexy.Name = "lblSexy"
        Me.lblSexy.Size = New System.Drawing.Size(67, 11)
        Me.lblSexy.TabIndex = 3
        Me.lblSexy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAlias
        '
        Me.lblAlias.BackColor = System.Drawing.Color.Transparent
        Me.lblAlias.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias.Location = New System.Drawing.Point(98, 23)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(119, 11)
        Me.lblAlias.TabIndex = 2
        Me.lblAlias.Text = "Label21"
        Me.lblAlias.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMemberCount
        '
        Me.lblMemberCount.BackColor = System.Drawing.Color.Transparent
        Me.lblMemberCount.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberCount.ForeColor = System.Drawing.Color.White
        Me.lblMemberCount.Location = New System.Drawing.Point(192, 226)
        Me.lblMemberCount.Name = "lblMemberCount"
        Me.lblMemberCount.Size = New System.Drawing.Size(64, 11)
        Me.lblMemberCount.TabIndex = 1
        '
        'lblTeam
        '
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.lblTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblTeam.Location = New System.Drawing.Point(80, 6)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(264, 14)
        Me.lblTeam.TabIndex = 0
        Me.lblTeam.Text = "Label21"
        Me.lblTeam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTeam
        '
        Me.chkTeam.AutoSize = True
        Me.chkTeam.BackColor = System.Drawing.Color.Transparent
        Me.chkTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTeam.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTeam.ForeColor = System.Drawing.Color.Navy
        Me.chkTeam.Location = New System.Drawing.Point(167, 555)
        Me.chkTeam.Name = "chkTeam"
        Me.chkTeam.Size = New System.Drawing.Size(43, 16)
        Me.chkTeam.TabIndex = 10
        Me.chkTeam.Text = "Team"
        Me.chkTeam.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(332, 447)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 14)
        Me.Label21.TabIndex = 581
        Me.Label21.Text = "League ID: "
        '
        'txtGroup
        '
        Me.txtGroup.BackColor = System.Drawing.Color.White
        Me.txtGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtGroup.Location = New System.Drawing.Point(390, 445)
        Me.txtGroup.MaxLength = 3
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(35, 20)
        Me.txtGroup.TabIndex = 19
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(629, 483)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox4.TabIndex = 583
        Me.PictureBox4.TabStop = False
        '
        'picFile
        '
        Me.picFile.Image = CType(resources.GetObject("picFile.Image"), System.Drawing.Image)
        Me.picFile.Location = New System.Drawing.Point(77, 581)
        Me.picFile.Name = "picFile"
        Me.picFile.Size = New System.Drawing.Size(25, 35)
        Me.picFile.TabIndex = 584
        Me.picFile.TabStop = False
        Me.picFile.Visible = False
        '
        'picNot
        '
        Me.picNot.Image = CType(resources.GetObject("picNot.Image"), System.Drawing.Image)
        Me.picNot.Location = New System.Drawing.Point(739, 365)
        Me.picNot.Name = "picNot"
        Me.picNot.Size = New System.Drawing.Size(16, 43)
        Me.picNot.TabIndex = 587
        Me.picNot.TabStop = False
        Me.picNot.Visible = False
        '
        'PanCard
        '
        Me.PanCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanCard.BackgroundImage = CType(resources.GetObject("PanCard.BackgroundImage"), System.Drawing.Image)
        Me.PanCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanCard.Controls.Add(Me.labBill)
        Me.PanCard.Controls.Add(Me.picXtra)
        Me.PanCard.Controls.Add(Me.txtXtra)
        Me.PanCard.Controls.Add(Me.labCheckedOut)
        Me.PanCard.Controls.Add(Me.labCheckedIn)
        Me.PanCard.Controls.Add(Me.Label30)
        Me.PanCard.Controls.Add(Me.lblClose)
        Me.PanCard.Controls.Add(Me.lblPro)
        Me.PanCard.Controls.Add(Me.lblUnderRank)
        Me.PanCard.Controls.Add(Me.lblSeq)
        Me.PanCard.Controls.Add(Me.lblOwner2)
        Me.PanCard.Controls.Add(Me.lblOwner0)
        Me.PanCard.Controls.Add(Me.lblOwner1)
        Me.PanCard.Controls.Add(Me.lblED0)
        Me.PanCard.Controls.Add(Me.lblED1)
        Me.PanCard.Controls.Add(Me.txtPaid)
        Me.PanCard.Controls.Add(Me.txtED)
        Me.PanCard.Controls.Add(Me.chkSeed)
        Me.PanCard.Controls.Add(Me.lblRating)
        Me.PanCard.Controls.Add(Me.lblMD)
        Me.PanCard.Controls.Add(Me.lblED11)
        Me.PanCard.Controls.Add(Me.lblGreen)
        Me.PanCard.Controls.Add(Me.lblED10)
        Me.PanCard.Controls.Add(Me.lblED9)
        Me.PanCard.Controls.Add(Me.lblED4)
        Me.PanCard.Controls.Add(Me.lblED8)
        Me.PanCard.Controls.Add(Me.lblED7)
        Me.PanCard.Controls.Add(Me.lblED3)
        Me.PanCard.Controls.Add(Me.lblED5)
        Me.PanCard.Controls.Add(Me.lblTotalDue)
        Me.PanCard.Controls.Add(Me.lblPfee)
        Me.PanCard.Controls.Add(Me.lblLea)
        Me.PanCard.Controls.Add(Me.lblBNR)
        Me.PanCard.Controls.Add(Me.lblXtra)
        Me.PanCard.Controls.Add(Me.lblED2)
        Me.PanCard.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanCard.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanCard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PanCard.Location = New System.Drawing.Point(700, 370)
        Me.PanCard.Name = "PanCard"
        Me.PanCard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanCard.Size = New System.Drawing.Size(293, 136)
        Me.PanCard.TabIndex = 591
        Me.PanCard.TabStop = True
        Me.PanCard.Visible = False
        '
        'picXtra
        '
        Me.picXtra.BackColor = System.Drawing.Color.Transparent
        Me.picXtra.Cursor = System.Windows.Forms.Cursors.Help
        Me.picXtra.Image = CType(resources.GetObject("picXtra.Image"), System.Drawing.Image)
        Me.picXtra.Location = New System.Drawing.Point(173, 35)
        Me.picXtra.Name = "picXtra"
        Me.picXtra.Size = New System.Drawing.Size(14, 14)
        Me.picXtra.TabIndex = 660
        Me.picXtra.TabStop = False
        '
        'txtXtra
        '
        Me.txtXtra.AcceptsReturn = True
        Me.txtXtra.BackColor = System.Drawing.Color.Gainsboro
        Me.txtXtra.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtXtra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXtra.ForeColor = System.Drawing.Color.DarkRed
        Me.txtXtra.Location = New System.Drawing.Point(134, 35)
        Me.txtXtra.MaxLength = 0
        Me.txtXtra.Name = "txtXtra"
        Me.txtXtra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXtra.Size = New System.Drawing.Size(37, 13)
        Me.txtXtra.TabIndex = 658
        Me.txtXtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(10, 122)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(61, 7)
        Me.Label30.TabIndex = 288
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.Transparent
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Image = CType(resources.GetObject("lblClose.Image"), System.Drawing.Image)
        Me.lblClose.Location = New System.Drawing.Point(274, 5)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(15, 15)
        Me.lblClose.TabIndex = 282
        '
        'lblPro
        '
        Me.lblPro.BackColor = System.Drawing.Color.Transparent
        Me.lblPro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPro.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPro.ForeColor = System.Drawing.Color.Black
        Me.lblPro.Location = New System.Drawing.Point(101, 65)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPro.Size = New System.Drawing.Size(44, 14)
        Me.lblPro.TabIndex = 253
        Me.lblPro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblSeq
        '
        Me.lblSeq.BackColor = System.Drawing.Color.Transparent
        Me.lblSeq.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeq.ForeColor = System.Drawing.Color.Gray
        Me.lblSeq.Location = New System.Drawing.Point(12, 64)
        Me.lblSeq.Name = "lblSeq"
        Me.lblSeq.Size = New System.Drawing.Size(17, 13)
        Me.lblSeq.TabIndex = 278
        Me.lblSeq.Visible = False
        '
        'lblOwner2
        '
        Me.lblOwner2.BackColor = System.Drawing.Color.Transparent
        Me.lblOwner2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblOwner2.Location = New System.Drawing.Point(225, 103)
        Me.lblOwner2.Name = "lblOwner2"
        Me.lblOwner2.Size = New System.Drawing.Size(41, 16)
        Me.lblOwner2.TabIndex = 276
        '
        'lblOwner0
        '
        Me.lblOwner0.BackColor = System.Drawing.Color.Transparent
        Me.lblOwner0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblOwner0.Location = New System.Drawing.Point(196, 103)
        Me.lblOwner0.Name = "lblOwner0"
        Me.lblOwner0.Size = New System.Drawing.Size(26, 16)
        Me.lblOwner0.TabIndex = 275
        Me.lblOwner0.Visible = False
        '
        'lblOwner1
        '
        Me.lblOwner1.BackColor = System.Drawing.Color.Transparent
        Me.lblOwner1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblOwner1.Location = New System.Drawing.Point(63, 103)
        Me.lblOwner1.Name = "lblOwner1"
        Me.lblOwner1.Size = New System.Drawing.Size(133, 18)
        Me.lblOwner1.TabIndex = 274
        '
        'lblED0
        '
        Me.lblED0.BackColor = System.Drawing.Color.Transparent
        Me.lblED0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED0.ForeColor = System.Drawing.Color.Gold
        Me.lblED0.Location = New System.Drawing.Point(36, 2)
        Me.lblED0.Name = "lblED0"
        Me.lblED0.Size = New System.Drawing.Size(130, 28)
        Me.lblED0.TabIndex = 273
        Me.lblED0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblED1
        '
        Me.lblED1.BackColor = System.Drawing.Color.Transparent
        Me.lblED1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED1.ForeColor = System.Drawing.Color.Black
        Me.lblED1.Location = New System.Drawing.Point(186, 36)
        Me.lblED1.Name = "lblED1"
        Me.lblED1.Size = New System.Drawing.Size(41, 14)
        Me.lblED1.TabIndex = 272
        Me.lblED1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPaid
        '
        Me.txtPaid.AcceptsReturn = True
        Me.txtPaid.BackColor = System.Drawing.Color.Gainsboro
        Me.txtPaid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPaid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.ForeColor = System.Drawing.Color.Black
        Me.txtPaid.Location = New System.Drawing.Point(220, 81)
        Me.txtPaid.MaxLength = 0
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPaid.Size = New System.Drawing.Size(44, 13)
        Me.txtPaid.TabIndex = 141
        Me.txtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtED
        '
        Me.txtED.AcceptsReturn = True
        Me.txtED.BackColor = System.Drawing.Color.Gainsboro
        Me.txtED.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtED.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtED.ForeColor = System.Drawing.Color.Black
        Me.txtED.Location = New System.Drawing.Point(136, 81)
        Me.txtED.MaxLength = 2
        Me.txtED.Name = "txtED"
        Me.txtED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtED.Size = New System.Drawing.Size(19, 13)
        Me.txtED.TabIndex = 140
        Me.txtED.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSeed
        '
        Me.chkSeed.BackColor = System.Drawing.Color.Transparent
        Me.chkSeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSeed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSeed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeed.ForeColor = System.Drawing.Color.Black
        Me.chkSeed.Location = New System.Drawing.Point(229, 35)
        Me.chkSeed.Name = "chkSeed"
        Me.chkSeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSeed.Size = New System.Drawing.Size(13, 13)
        Me.chkSeed.TabIndex = 139
        Me.chkSeed.UseVisualStyleBackColor = False
        '
        'lblMD
        '
        Me.lblMD.BackColor = System.Drawing.Color.Transparent
        Me.lblMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMD.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMD.ForeColor = System.Drawing.Color.Black
        Me.lblMD.Location = New System.Drawing.Point(236, 50)
        Me.lblMD.Name = "lblMD"
        Me.lblMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMD.Size = New System.Drawing.Size(30, 14)
        Me.lblMD.TabIndex = 261
        '
        'lblED11
        '
        Me.lblED11.BackColor = System.Drawing.Color.Transparent
        Me.lblED11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED11.ForeColor = System.Drawing.Color.Black
        Me.lblED11.Location = New System.Drawing.Point(176, 51)
        Me.lblED11.Name = "lblED11"
        Me.lblED11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED11.Size = New System.Drawing.Size(62, 14)
        Me.lblED11.TabIndex = 256
        Me.lblED11.Text = "Manual draw:"
        '
        'lblGreen
        '
        Me.lblGreen.BackColor = System.Drawing.Color.Transparent
        Me.lblGreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGreen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreen.ForeColor = System.Drawing.Color.Black
        Me.lblGreen.Location = New System.Drawing.Point(80, 51)
        Me.lblGreen.Name = "lblGreen"
        Me.lblGreen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGreen.Size = New System.Drawing.Size(44, 14)
        Me.lblGreen.TabIndex = 252
        Me.lblGreen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblED10
        '
        Me.lblED10.BackColor = System.Drawing.Color.Transparent
        Me.lblED10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED10.ForeColor = System.Drawing.Color.Black
        Me.lblED10.Location = New System.Drawing.Point(48, 67)
        Me.lblED10.Name = "lblED10"
        Me.lblED10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED10.Size = New System.Drawing.Size(60, 14)
        Me.lblED10.TabIndex = 251
        Me.lblED10.Text = "Up-Charge :"
        '
        'lblED9
        '
        Me.lblED9.BackColor = System.Drawing.Color.Transparent
        Me.lblED9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED9.ForeColor = System.Drawing.Color.Black
        Me.lblED9.Location = New System.Drawing.Point(48, 51)
        Me.lblED9.Name = "lblED9"
        Me.lblED9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED9.Size = New System.Drawing.Size(35, 15)
        Me.lblED9.TabIndex = 250
        Me.lblED9.Text = "Green:"
        '
        'lblED4
        '
        Me.lblED4.BackColor = System.Drawing.Color.Transparent
        Me.lblED4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED4.ForeColor = System.Drawing.Color.Black
        Me.lblED4.Location = New System.Drawing.Point(242, 36)
        Me.lblED4.Name = "lblED4"
        Me.lblED4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED4.Size = New System.Drawing.Size(38, 13)
        Me.lblED4.TabIndex = 155
        Me.lblED4.Text = "Seeded"
        '
        'lblED8
        '
        Me.lblED8.BackColor = System.Drawing.Color.Transparent
        Me.lblED8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED8.ForeColor = System.Drawing.Color.Black
        Me.lblED8.Location = New System.Drawing.Point(229, 65)
        Me.lblED8.Name = "lblED8"
        Me.lblED8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED8.Size = New System.Drawing.Size(36, 13)
        Me.lblED8.TabIndex = 151
        Me.lblED8.Text = "Paid:"
        '
        'lblED7
        '
        Me.lblED7.BackColor = System.Drawing.Color.Transparent
        Me.lblED7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED7.ForeColor = System.Drawing.Color.Black
        Me.lblED7.Location = New System.Drawing.Point(150, 66)
        Me.lblED7.Name = "lblED7"
        Me.lblED7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED7.Size = New System.Drawing.Size(72, 14)
        Me.lblED7.TabIndex = 150
        Me.lblED7.Text = "Ttl Fee:"
        Me.lblED7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblED3
        '
        Me.lblED3.BackColor = System.Drawing.Color.Transparent
        Me.lblED3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblED3.Location = New System.Drawing.Point(37, 103)
        Me.lblED3.Name = "lblED3"
        Me.lblED3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED3.Size = New System.Drawing.Size(28, 16)
        Me.lblED3.TabIndex = 146
        Me.lblED3.Text = "Calc.:"
        Me.lblED3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblED5
        '
        Me.lblED5.BackColor = System.Drawing.Color.Transparent
        Me.lblED5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED5.ForeColor = System.Drawing.Color.Black
        Me.lblED5.Location = New System.Drawing.Point(48, 83)
        Me.lblED5.Name = "lblED5"
        Me.lblED5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED5.Size = New System.Drawing.Size(91, 16)
        Me.lblED5.TabIndex = 145
        Me.lblED5.Text = "Break & Run ticket:"
        Me.lblED5.UseMnemonic = False
        '
        'lblTotalDue
        '
        Me.lblTotalDue.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalDue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDue.ForeColor = System.Drawing.Color.Black
        Me.lblTotalDue.Location = New System.Drawing.Point(160, 82)
        Me.lblTotalDue.Name = "lblTotalDue"
        Me.lblTotalDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalDue.Size = New System.Drawing.Size(49, 16)
        Me.lblTotalDue.TabIndex = 143
        Me.lblTotalDue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPfee
        '
        Me.lblPfee.BackColor = System.Drawing.Color.Transparent
        Me.lblPfee.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPfee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPfee.ForeColor = System.Drawing.Color.Black
        Me.lblPfee.Location = New System.Drawing.Point(78, 35)
        Me.lblPfee.Name = "lblPfee"
        Me.lblPfee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPfee.Size = New System.Drawing.Size(41, 14)
        Me.lblPfee.TabIndex = 142
        Me.lblPfee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBNR
        '
        Me.lblBNR.BackColor = System.Drawing.Color.Transparent
        Me.lblBNR.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblBNR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBNR.ForeColor = System.Drawing.Color.Black
        Me.lblBNR.Image = CType(resources.GetObject("lblBNR.Image"), System.Drawing.Image)
        Me.lblBNR.Location = New System.Drawing.Point(2, 80)
        Me.lblBNR.Name = "lblBNR"
        Me.lblBNR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBNR.Size = New System.Drawing.Size(43, 13)
        Me.lblBNR.TabIndex = 285
        Me.lblBNR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBNR.Visible = False
        '
        'lblXtra
        '
        Me.lblXtra.BackColor = System.Drawing.Color.Transparent
        Me.lblXtra.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXtra.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXtra.ForeColor = System.Drawing.Color.Black
        Me.lblXtra.Image = CType(resources.GetObject("lblXtra.Image"), System.Drawing.Image)
        Me.lblXtra.Location = New System.Drawing.Point(121, 35)
        Me.lblXtra.Name = "lblXtra"
        Me.lblXtra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXtra.Size = New System.Drawing.Size(10, 15)
        Me.lblXtra.TabIndex = 659
        '
        'lblED2
        '
        Me.lblED2.BackColor = System.Drawing.Color.Transparent
        Me.lblED2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblED2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED2.ForeColor = System.Drawing.Color.Black
        Me.lblED2.Location = New System.Drawing.Point(48, 36)
        Me.lblED2.Name = "lblED2"
        Me.lblED2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblED2.Size = New System.Drawing.Size(35, 15)
        Me.lblED2.TabIndex = 147
        Me.lblED2.Text = "Entry :"
        '
        'panSet
        '
        Me.panSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.panSet.Controls.Add(Me.PictureBox13)
        Me.panSet.Controls.Add(Me.PictureBox11)
        Me.panSet.Controls.Add(Me.labMCdel)
        Me.panSet.Controls.Add(Me.labMCdelIcon)
        Me.panSet.Controls.Add(Me.labSet1Icon)
        Me.panSet.Controls.Add(Me.labSet3Icon)
        Me.panSet.Controls.Add(Me.Label24)
        Me.panSet.Controls.Add(Me.PictureBox8)
        Me.panSet.Controls.Add(Me.Label23)
        Me.panSet.Controls.Add(Me.labSet3)
        Me.panSet.Controls.Add(Me.labSet1)
        Me.panSet.Controls.Add(Me.labRetrievePic)
        Me.panSet.Controls.Add(Me.labRetrieve)
        Me.panSet.Controls.Add(Me.labSkillRank)
        Me.panSet.Controls.Add(Me.labSkillRankIcon)
        Me.panSet.Location = New System.Drawing.Point(126, 293)
        Me.panSet.Name = "panSet"
        Me.panSet.Size = New System.Drawing.Size(654, 38)
        Me.panSet.TabIndex = 595
        Me.panSet.Visible = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(100, 17)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox13.TabIndex = 602
        Me.PictureBox13.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(300, 17)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox11.TabIndex = 598
        Me.PictureBox11.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(203, 17)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox8.TabIndex = 590
        Me.PictureBox8.TabStop = False
        '
        'chkTemp
        '
        Me.chkTemp.BackColor = System.Drawing.Color.White
        Me.chkTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTemp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTemp.ForeColor = System.Drawing.Color.Navy
        Me.chkTemp.Location = New System.Drawing.Point(662, 441)
        Me.chkTemp.Name = "chkTemp"
        Me.chkTemp.Size = New System.Drawing.Size(48, 23)
        Me.chkTemp.TabIndex = 596
        Me.chkTemp.TabStop = False
        Me.chkTemp.Text = "Temp"
        Me.chkTemp.UseVisualStyleBackColor = False
        Me.chkTemp.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(709, 444)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox6.TabIndex = 597
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'txtGRating
        '
        Me.txtGRating.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.txtGRating.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGRating.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGRating.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtGRating.Location = New System.Drawing.Point(488, 497)
        Me.txtGRating.MaxLength = 5
        Me.txtGRating.Name = "txtGRating"
        Me.txtGRating.Size = New System.Drawing.Size(43, 20)
        Me.txtGRating.TabIndex = 635
        Me.txtGRating.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(453, 500)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 12)
        Me.Label20.TabIndex = 601
        Me.Label20.Text = "8BAVG:"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(534, 497)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox7.TabIndex = 602
        Me.PictureBox7.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Enabled = False
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.Location = New System.Drawing.Point(133, 529)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 27)
        Me.Label22.TabIndex = 603
        '
        'labTeam
        '
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.ContextMenuStrip = Me.ContextCP
        Me.labTeam.Image = CType(resources.GetObject("labTeam.Image"), System.Drawing.Image)
        Me.labTeam.Location = New System.Drawing.Point(55, 370)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(31, 31)
        Me.labTeam.TabIndex = 604
        Me.labTeam.Visible = False
        '
        'ContextCP
        '
        Me.ContextCP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyInfoToolStripMenuItem})
        Me.ContextCP.Name = "ContextCP"
        Me.ContextCP.Size = New System.Drawing.Size(127, 26)
        '
        'CopyInfoToolStripMenuItem
        '
        Me.CopyInfoToolStripMenuItem.Name = "CopyInfoToolStripMenuItem"
        Me.CopyInfoToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.CopyInfoToolStripMenuItem.Text = "Copy Info"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(331, 403)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 14)
        Me.Label25.TabIndex = 610
        Me.Label25.Text = "Carrier"
        '
        'PicFlagHold
        '
        Me.PicFlagHold.BackColor = System.Drawing.Color.DimGray
        Me.PicFlagHold.Location = New System.Drawing.Point(532, 331)
        Me.PicFlagHold.Name = "PicFlagHold"
        Me.PicFlagHold.Size = New System.Drawing.Size(24, 18)
        Me.PicFlagHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicFlagHold.TabIndex = 614
        Me.PicFlagHold.TabStop = False
        Me.PicFlagHold.Visible = False
        '
        'labWhite
        '
        Me.labWhite.Image = CType(resources.GetObject("labWhite.Image"), System.Drawing.Image)
        Me.labWhite.Location = New System.Drawing.Point(72, 489)
        Me.labWhite.Name = "labWhite"
        Me.labWhite.Size = New System.Drawing.Size(38, 27)
        Me.labWhite.TabIndex = 615
        Me.labWhite.Visible = False
        '
        'cmdReplace
        '
        Me.cmdReplace.BackColor = System.Drawing.Color.RoyalBlue
        Me.cmdReplace.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdReplace.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReplace.ForeColor = System.Drawing.Color.White
        Me.cmdReplace.Location = New System.Drawing.Point(692, 501)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(77, 25)
        Me.cmdReplace.TabIndex = 619
        Me.cmdReplace.TabStop = False
        Me.cmdReplace.Text = "Replacement"
        Me.cmdReplace.UseVisualStyleBackColor = False
        Me.cmdReplace.Visible = False
        '
        'labGoodRegister
        '
        Me.labGoodRegister.BackColor = System.Drawing.Color.Transparent
        Me.labGoodRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoodRegister.ForeColor = System.Drawing.Color.Orange
        Me.labGoodRegister.Image = CType(resources.GetObject("labGoodRegister.Image"), System.Drawing.Image)
        Me.labGoodRegister.Location = New System.Drawing.Point(376, 272)
        Me.labGoodRegister.Name = "labGoodRegister"
        Me.labGoodRegister.Size = New System.Drawing.Size(111, 22)
        Me.labGoodRegister.TabIndex = 620
        Me.labGoodRegister.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGoodRegister.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(533, 379)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox10.TabIndex = 622
        Me.PictureBox10.TabStop = False
        '
        'lstTeamRec
        '
        Me.lstTeamRec.FormattingEnabled = True
        Me.lstTeamRec.Location = New System.Drawing.Point(95, 597)
        Me.lstTeamRec.Name = "lstTeamRec"
        Me.lstTeamRec.Size = New System.Drawing.Size(524, 238)
        Me.lstTeamRec.TabIndex = 623
        Me.lstTeamRec.Visible = False
        '
        'PB
        '
        Me.PB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PB.Location = New System.Drawing.Point(539, 5)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(124, 12)
        Me.PB.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PB.TabIndex = 627
        Me.PB.Visible = False
        '
        'labDat
        '
        Me.labDat.BackColor = System.Drawing.Color.Transparent
        Me.labDat.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDat.ForeColor = System.Drawing.Color.DarkOrange
        Me.labDat.Image = CType(resources.GetObject("labDat.Image"), System.Drawing.Image)
        Me.labDat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labDat.Location = New System.Drawing.Point(108, 586)
        Me.labDat.Name = "labDat"
        Me.labDat.Size = New System.Drawing.Size(120, 20)
        Me.labDat.TabIndex = 629
        Me.labDat.Text = "MASTER-COPY"
        Me.labDat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labDat.Visible = False
        '
        'panWEB
        '
        Me.panWEB.BackColor = System.Drawing.Color.Transparent
        Me.panWEB.Controls.Add(Me.lblOffSQLdate)
        Me.panWEB.Controls.Add(Me.labVideoMaster)
        Me.panWEB.Controls.Add(Me.labGetDatabase)
        Me.panWEB.Controls.Add(Me.PB)
        Me.panWEB.Location = New System.Drawing.Point(89, 38)
        Me.panWEB.Name = "panWEB"
        Me.panWEB.Size = New System.Drawing.Size(669, 18)
        Me.panWEB.TabIndex = 631
        Me.panWEB.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(453, 527)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 632
        Me.Label18.Text = "RTG:"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(333, 522)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 14)
        Me.Label26.TabIndex = 633
        Me.Label26.Text = "Skill B:"
        '
        'cmbSkillB
        '
        Me.cmbSkillB.BackColor = System.Drawing.Color.White
        Me.cmbSkillB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSkillB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkillB.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkillB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbSkillB.Location = New System.Drawing.Point(390, 519)
        Me.cmbSkillB.Name = "cmbSkillB"
        Me.cmbSkillB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSkillB.Size = New System.Drawing.Size(63, 20)
        Me.cmbSkillB.Sorted = True
        Me.cmbSkillB.TabIndex = 22
        '
        'txtNewRating
        '
        Me.txtNewRating.BackColor = System.Drawing.Color.White
        Me.txtNewRating.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewRating.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewRating.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtNewRating.Location = New System.Drawing.Point(488, 519)
        Me.txtNewRating.MaxLength = 4
        Me.txtNewRating.Name = "txtNewRating"
        Me.txtNewRating.Size = New System.Drawing.Size(43, 20)
        Me.txtNewRating.TabIndex = 23
        '
        'lblMembership
        '
        Me.lblMembership.BackColor = System.Drawing.Color.Transparent
        Me.lblMembership.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMembership.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMembership.ForeColor = System.Drawing.Color.Navy
        Me.lblMembership.Location = New System.Drawing.Point(240, 556)
        Me.lblMembership.Name = "lblMembership"
        Me.lblMembership.Size = New System.Drawing.Size(93, 12)
        Me.lblMembership.TabIndex = 636
        Me.lblMembership.Text = "Team Membership"
        Me.lblMembership.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMembership.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToggle})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(693, 24)
        Me.MenuStrip1.TabIndex = 638
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'mnuToggle
        '
        Me.mnuToggle.Name = "mnuToggle"
        Me.mnuToggle.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuToggle.Size = New System.Drawing.Size(127, 20)
        Me.mnuToggle.Text = "ToolStripMenuItem1"
        Me.mnuToggle.Visible = False
        '
        'txtFargoID
        '
        Me.txtFargoID.BackColor = System.Drawing.Color.White
        Me.txtFargoID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFargoID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFargoID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFargoID.Location = New System.Drawing.Point(457, 445)
        Me.txtFargoID.MaxLength = 20
        Me.txtFargoID.Name = "txtFargoID"
        Me.txtFargoID.Size = New System.Drawing.Size(90, 20)
        Me.txtFargoID.TabIndex = 639
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(423, 442)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 26)
        Me.Label27.TabIndex = 640
        Me.Label27.Text = "Fargo ID#:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(2, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 14)
        Me.Label28.TabIndex = 642
        Me.Label28.Text = "Elo-Rating:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labELO
        '
        Me.labELO.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.labELO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labELO.Cursor = System.Windows.Forms.Cursors.Default
        Me.labELO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labELO.ForeColor = System.Drawing.Color.Navy
        Me.labELO.Location = New System.Drawing.Point(156, 0)
        Me.labELO.Name = "labELO"
        Me.labELO.Size = New System.Drawing.Size(43, 20)
        Me.labELO.TabIndex = 643
        Me.labELO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(202, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox12.TabIndex = 644
        Me.PictureBox12.TabStop = False
        '
        'txtElo
        '
        Me.txtElo.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.txtElo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElo.ForeColor = System.Drawing.Color.Black
        Me.txtElo.Location = New System.Drawing.Point(159, 3)
        Me.txtElo.MaxLength = 4
        Me.txtElo.Name = "txtElo"
        Me.txtElo.Size = New System.Drawing.Size(40, 13)
        Me.txtElo.TabIndex = 645
        Me.txtElo.Visible = False
        '
        'panElo
        '
        Me.panElo.BackColor = System.Drawing.Color.Transparent
        Me.panElo.Controls.Add(Me.Label29)
        Me.panElo.Controls.Add(Me.labRedFlag)
        Me.panElo.Controls.Add(Me.labReport1)
        Me.panElo.Controls.Add(Me.txtElo)
        Me.panElo.Controls.Add(Me.labRating)
        Me.panElo.Controls.Add(Me.Label28)
        Me.panElo.Controls.Add(Me.labELO)
        Me.panElo.Controls.Add(Me.PictureBox12)
        Me.panElo.Controls.Add(Me.labEloGames)
        Me.panElo.Location = New System.Drawing.Point(332, 541)
        Me.panElo.Name = "panElo"
        Me.panElo.Size = New System.Drawing.Size(220, 29)
        Me.panElo.TabIndex = 648
        '
        'labEloGames
        '
        Me.labEloGames.BackColor = System.Drawing.Color.Transparent
        Me.labEloGames.Cursor = System.Windows.Forms.Cursors.Help
        Me.labEloGames.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEloGames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labEloGames.Location = New System.Drawing.Point(2, 15)
        Me.labEloGames.Name = "labEloGames"
        Me.labEloGames.Size = New System.Drawing.Size(72, 14)
        Me.labEloGames.TabIndex = 651
        Me.labEloGames.Text = "Log:"
        Me.labEloGames.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRed
        '
        Me.labRed.Image = CType(resources.GetObject("labRed.Image"), System.Drawing.Image)
        Me.labRed.Location = New System.Drawing.Point(646, 592)
        Me.labRed.Name = "labRed"
        Me.labRed.Size = New System.Drawing.Size(20, 20)
        Me.labRed.TabIndex = 649
        Me.labRed.Visible = False
        '
        'labYel
        '
        Me.labYel.Image = CType(resources.GetObject("labYel.Image"), System.Drawing.Image)
        Me.labYel.Location = New System.Drawing.Point(674, 592)
        Me.labYel.Name = "labYel"
        Me.labYel.Size = New System.Drawing.Size(20, 20)
        Me.labYel.TabIndex = 650
        Me.labYel.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'lblNAPA
        '
        Me.lblNAPA.BackColor = System.Drawing.Color.White
        Me.lblNAPA.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNAPA.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNAPA.ForeColor = System.Drawing.Color.Navy
        Me.lblNAPA.Image = CType(resources.GetObject("lblNAPA.Image"), System.Drawing.Image)
        Me.lblNAPA.Location = New System.Drawing.Point(454, 520)
        Me.lblNAPA.Name = "lblNAPA"
        Me.lblNAPA.Size = New System.Drawing.Size(26, 7)
        Me.lblNAPA.TabIndex = 653
        '
        'labFargoGray
        '
        Me.labFargoGray.BackColor = System.Drawing.Color.White
        Me.labFargoGray.Cursor = System.Windows.Forms.Cursors.Help
        Me.labFargoGray.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFargoGray.ForeColor = System.Drawing.Color.Navy
        Me.labFargoGray.Image = CType(resources.GetObject("labFargoGray.Image"), System.Drawing.Image)
        Me.labFargoGray.Location = New System.Drawing.Point(557, 543)
        Me.labFargoGray.Name = "labFargoGray"
        Me.labFargoGray.Size = New System.Drawing.Size(89, 17)
        Me.labFargoGray.TabIndex = 654
        Me.labFargoGray.Visible = False
        '
        'lblGateway
        '
        Me.lblGateway.BackColor = System.Drawing.Color.Transparent
        Me.lblGateway.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGateway.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGateway.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblGateway.Image = CType(resources.GetObject("lblGateway.Image"), System.Drawing.Image)
        Me.lblGateway.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGateway.Location = New System.Drawing.Point(388, 399)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(159, 22)
        Me.lblGateway.TabIndex = 656
        Me.lblGateway.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'labFennerenImport
        '
        Me.labFennerenImport.BackColor = System.Drawing.Color.Transparent
        Me.labFennerenImport.Location = New System.Drawing.Point(18, 165)
        Me.labFennerenImport.Name = "labFennerenImport"
        Me.labFennerenImport.Size = New System.Drawing.Size(14, 17)
        Me.labFennerenImport.TabIndex = 660
        '
        'txtGivenName
        '
        Me.txtGivenName.BackColor = System.Drawing.Color.White
        Me.txtGivenName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGivenName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGivenName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtGivenName.Location = New System.Drawing.Point(166, 353)
        Me.txtGivenName.MaxLength = 20
        Me.txtGivenName.Name = "txtGivenName"
        Me.txtGivenName.Size = New System.Drawing.Size(131, 20)
        Me.txtGivenName.TabIndex = 1
        Me.txtGivenName.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(102, 355)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(58, 14)
        Me.Label31.TabIndex = 662
        Me.Label31.Text = "First Name"
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'lblOldTopName
        '
        Me.lblOldTopName.BackColor = System.Drawing.Color.White
        Me.lblOldTopName.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTopName.ForeColor = System.Drawing.Color.DimGray
        Me.lblOldTopName.Location = New System.Drawing.Point(176, 362)
        Me.lblOldTopName.Name = "lblOldTopName"
        Me.lblOldTopName.Size = New System.Drawing.Size(131, 14)
        Me.lblOldTopName.TabIndex = 668
        Me.lblOldTopName.Text = "(First Name  Last Name)"
        Me.lblOldTopName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOldTopName.Visible = False
        '
        'labSingle
        '
        Me.labSingle.BackColor = System.Drawing.Color.Transparent
        Me.labSingle.ContextMenuStrip = Me.ContextCP
        Me.labSingle.Image = CType(resources.GetObject("labSingle.Image"), System.Drawing.Image)
        Me.labSingle.Location = New System.Drawing.Point(55, 347)
        Me.labSingle.Name = "labSingle"
        Me.labSingle.Size = New System.Drawing.Size(31, 31)
        Me.labSingle.TabIndex = 669
        Me.labSingle.Visible = False
        '
        'labGrey
        '
        Me.labGrey.BackColor = System.Drawing.Color.Transparent
        Me.labGrey.ContextMenuStrip = Me.ContextPP
        Me.labGrey.Image = CType(resources.GetObject("labGrey.Image"), System.Drawing.Image)
        Me.labGrey.Location = New System.Drawing.Point(55, 400)
        Me.labGrey.Name = "labGrey"
        Me.labGrey.Size = New System.Drawing.Size(31, 31)
        Me.labGrey.TabIndex = 672
        Me.labGrey.Visible = False
        '
        'ContextPP
        '
        Me.ContextPP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasteInfoToolStripMenuItem})
        Me.ContextPP.Name = "ContextPP"
        Me.ContextPP.Size = New System.Drawing.Size(172, 26)
        '
        'PasteInfoToolStripMenuItem
        '
        Me.PasteInfoToolStripMenuItem.Name = "PasteInfoToolStripMenuItem"
        Me.PasteInfoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PasteInfoToolStripMenuItem.Text = "Paste Contact Info"
        '
        'labStamp
        '
        Me.labStamp.BackColor = System.Drawing.Color.Transparent
        Me.labStamp.Image = CType(resources.GetObject("labStamp.Image"), System.Drawing.Image)
        Me.labStamp.Location = New System.Drawing.Point(545, 333)
        Me.labStamp.Name = "labStamp"
        Me.labStamp.Size = New System.Drawing.Size(110, 25)
        Me.labStamp.TabIndex = 673
        Me.labStamp.Visible = False
        '
        'SQLdata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(783, 602)
        Me.Controls.Add(Me.labStamp)
        Me.Controls.Add(Me.labGrey)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblSplitInfo)
        Me.Controls.Add(Me.labSingle)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.lblSciBurn)
        Me.Controls.Add(Me.PanCard)
        Me.Controls.Add(Me.picMember)
        Me.Controls.Add(Me.labFennerenImport)
        Me.Controls.Add(Me.panSet)
        Me.Controls.Add(Me.labCarGrey)
        Me.Controls.Add(Me.labCarRed)
        Me.Controls.Add(Me.labCarGreen)
        Me.Controls.Add(Me.picLine)
        Me.Controls.Add(Me.lblNAPA)
        Me.Controls.Add(Me.panFargoEdit)
        Me.Controls.Add(Me.labYel)
        Me.Controls.Add(Me.labRed)
        Me.Controls.Add(Me.panElo)
        Me.Controls.Add(Me.lblMembership)
        Me.Controls.Add(Me.panWEB)
        Me.Controls.Add(Me.labDat)
        Me.Controls.Add(Me.lstTeamRec)
        Me.Controls.Add(Me.labGoodRegister)
        Me.Controls.Add(Me.cmdReplace)
        Me.Controls.Add(Me.labWhite)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.labDual)
        Me.Controls.Add(Me.picCard)
        Me.Controls.Add(Me.picNot)
        Me.Controls.Add(Me.picFile)
        Me.Controls.Add(Me.lblGetTeam)
        Me.Controls.Add(Me.chkDelete)
        Me.Controls.Add(Me.lstTMN)
        Me.Controls.Add(Me.lblDel)
        Me.Controls.Add(Me.lblAliasH)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblLast)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblSQLhead)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.CropBitmap)
        Me.Controls.Add(Me.picEmail)
        Me.Controls.Add(Me.lblChar)
        Me.Controls.Add(Me.cmbSkill)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.cmbProvince)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.cmbCountry)
        Me.Controls.Add(Me.txtStateProv)
        Me.Controls.Add(Me.lblPicSize)
        Me.Controls.Add(Me.cmdLate)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.butClear)
        Me.Controls.Add(Me.lblIDgrid)
        Me.Controls.Add(Me.btnCrop)
        Me.Controls.Add(Me.picPLay)
        Me.Controls.Add(Me.btnGetPic)
        Me.Controls.Add(Me.butLogin)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtAddInfo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtHomeN)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtWorkExtN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtWorkN)
        Me.Controls.Add(Me.txtPostal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNickName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHtmlSQL)
        Me.Controls.Add(Me.labSearch)
        Me.Controls.Add(Me.labRefresh)
        Me.Controls.Add(Me.chkTeam)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblUnder)
        Me.Controls.Add(Me.chkUnder)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.chkTemp)
        Me.Controls.Add(Me.lblVH)
        Me.Controls.Add(Me.txtGRating)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.picSettings)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labCarrier)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.LabVid)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PicFlagHold)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtFargoID)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtNewRating)
        Me.Controls.Add(Me.cmbSkillB)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.labFargoGray)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.chkEmail)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.labHC)
        Me.Controls.Add(Me.txtGivenName)
        Me.Controls.Add(Me.lblOldTopName)
        Me.Controls.Add(Me.lblScissor)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SQLdata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SQL"
        CType(Me.SDGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CropBitmap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picGuard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFargoEdit.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picMember.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanCard.ResumeLayout(False)
        Me.PanCard.PerformLayout()
        CType(Me.picXtra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSet.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextCP.ResumeLayout(False)
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panWEB.ResumeLayout(False)
        Me.panWEB.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panElo.ResumeLayout(False)
        Me.panElo.PerformLayout()
        Me.ContextPP.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
