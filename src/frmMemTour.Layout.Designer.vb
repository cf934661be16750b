Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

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

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtRename = New System.Windows.Forms.TextBox()
        Me.labPen = New System.Windows.Forms.Label()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picLock = New System.Windows.Forms.PictureBox()
        Me.picUnlock = New System.Windows.Forms.PictureBox()
        Me.labDual = New System.Windows.Forms.Label()
        Me.lblTeleMain = New System.Windows.Forms.Label()
        Me.picAdvise = New System.Windows.Forms.Label()
        Me.labPig = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTP = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbTime = New System.Windows.Forms.ComboBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.lblSched = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.panBattle = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.RBChip1 = New System.Windows.Forms.RadioButton()
        Me.NUDchip = New System.Windows.Forms.NumericUpDown()
        Me.RBChip2 = New System.Windows.Forms.RadioButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.RBChip3 = New System.Windows.Forms.RadioButton()
        Me.labOpenChip = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lblFlyerInfo = New System.Windows.Forms.Label()
        Me.lblSSchoice = New System.Windows.Forms.Label()
        Me.lblSpareOption = New System.Windows.Forms.Label()
        Me.panFlyerInfo = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.txtPublic = New System.Windows.Forms.TextBox()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.labOpenTxt = New System.Windows.Forms.Label()
        Me.panSSchoice = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.ckSSchoice1 = New System.Windows.Forms.CheckBox()
        Me.lblSS1print = New System.Windows.Forms.Label()
        Me.ckSSchoice2 = New System.Windows.Forms.CheckBox()
        Me.lblSS2print = New System.Windows.Forms.Label()
        Me.ckSSchoice3 = New System.Windows.Forms.CheckBox()
        Me.ckSSchoice4 = New System.Windows.Forms.CheckBox()
        Me.panSpareOption = New System.Windows.Forms.Panel()
        Me.lblOby = New System.Windows.Forms.Label()
        Me.lblEvLoc = New System.Windows.Forms.Label()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.optAltOFF = New System.Windows.Forms.RadioButton()
        Me.optAltON = New System.Windows.Forms.RadioButton()
        Me.labDefLoc = New System.Windows.Forms.Label()
        Me.labEdDef = New System.Windows.Forms.Label()
        Me.lblAltLoc = New System.Windows.Forms.Label()
        Me.txtAlt1 = New System.Windows.Forms.TextBox()
        Me.txtAlt2 = New System.Windows.Forms.TextBox()
        Me.txtAlt3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblPin = New System.Windows.Forms.Label()
        Me.lblPinW = New System.Windows.Forms.Label()
        Me.labPin = New System.Windows.Forms.Label()
        Me.labPinW = New System.Windows.Forms.Label()
        Me.lblUpWarning = New System.Windows.Forms.Label()
        Me.panTDblog = New System.Windows.Forms.Panel()
        Me.lblBlog = New System.Windows.Forms.Label()
        Me.labPerTwosome = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OptSD6 = New System.Windows.Forms.RadioButton()
        Me.OptSD7 = New System.Windows.Forms.RadioButton()
        Me.OptSD5 = New System.Windows.Forms.RadioButton()
        Me.OptSD4 = New System.Windows.Forms.RadioButton()
        Me.OptSD0 = New System.Windows.Forms.RadioButton()
        Me.OptSD1 = New System.Windows.Forms.RadioButton()
        Me.OptSD2 = New System.Windows.Forms.RadioButton()
        Me.OptSD3 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.OptType0 = New System.Windows.Forms.RadioButton()
        Me.OptType1 = New System.Windows.Forms.RadioButton()
        Me.OptType2 = New System.Windows.Forms.RadioButton()
        Me.OptType3 = New System.Windows.Forms.RadioButton()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkWho0 = New System.Windows.Forms.CheckBox()
        Me.chkWho1 = New System.Windows.Forms.CheckBox()
        Me.chkWho2 = New System.Windows.Forms.CheckBox()
        Me.chkWho3 = New System.Windows.Forms.CheckBox()
        Me.chkWho4 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbTeam = New System.Windows.Forms.ComboBox()
        Me.chkMaleUpCharge = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbMin = New System.Windows.Forms.ComboBox()
        Me.cmbEntry = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.labSelHandicap = New System.Windows.Forms.Label()
        Me.lblHandicap = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbTlevel = New System.Windows.Forms.ComboBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OptCalc0 = New System.Windows.Forms.RadioButton()
        Me.OptCalc1 = New System.Windows.Forms.RadioButton()
        Me.labManager = New System.Windows.Forms.Label()
        Me.lblCalcmgr = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.OptBreak0 = New System.Windows.Forms.RadioButton()
        Me.OptBreak1 = New System.Windows.Forms.RadioButton()
        Me.lblPAL = New System.Windows.Forms.Label()
        Me.picBreak = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBreakCost = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCurPot = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.labHouseCut = New System.Windows.Forms.Label()
        Me.cmbHouseCut = New System.Windows.Forms.ComboBox()
        Me.lblBPool = New System.Windows.Forms.Label()
        Me.txtBPot = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblBC = New System.Windows.Forms.Label()
        Me.cmbBreak = New System.Windows.Forms.ComboBox()
        Me.lblBreakWin = New System.Windows.Forms.Label()
        Me.LinkBPreport = New System.Windows.Forms.LinkLabel()
        Me.panNew = New System.Windows.Forms.Panel()
        Me.labPBdraw = New System.Windows.Forms.Label()
        Me.lblResetPB = New System.Windows.Forms.Label()
        Me.lblPBprint = New System.Windows.Forms.Label()
        Me.lblBPmanager = New System.Windows.Forms.Label()
        Me.chkBP = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblList = New System.Windows.Forms.Label()
        Me.OptRandom0 = New System.Windows.Forms.RadioButton()
        Me.OptRandom1 = New System.Windows.Forms.RadioButton()
        Me.OptRandom2 = New System.Windows.Forms.RadioButton()
        Me.OptRandom3 = New System.Windows.Forms.RadioButton()
        Me.labRR = New System.Windows.Forms.Label()
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtGreen = New System.Windows.Forms.TextBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtPro = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.labFeeVid = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtBBACK = New System.Windows.Forms.TextBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.lblBBPMT = New System.Windows.Forms.Label()
        Me.panBBopt = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.RB50 = New System.Windows.Forms.RadioButton()
        Me.RBOne = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.RBcomp = New System.Windows.Forms.RadioButton()
        Me.RBman = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblTtlReg = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPprize = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtAdded = New System.Windows.Forms.TextBox()
        Me.chkBar = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPurse = New System.Windows.Forms.Label()
        Me.lblPMpot = New System.Windows.Forms.Label()
        Me.labR5 = New System.Windows.Forms.Label()
        Me.LabREADME = New System.Windows.Forms.Label()
        Me.labCloseAdd = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.OPtDP8 = New System.Windows.Forms.Label()
        Me.OPtDP9 = New System.Windows.Forms.Label()
        Me.OPtDP10 = New System.Windows.Forms.Label()
        Me.OPtDP11 = New System.Windows.Forms.Label()
        Me.OPtDP12 = New System.Windows.Forms.Label()
        Me.txtPZ0 = New System.Windows.Forms.TextBox()
        Me.txtPZ1 = New System.Windows.Forms.TextBox()
        Me.txtPZ2 = New System.Windows.Forms.TextBox()
        Me.txtPZ3 = New System.Windows.Forms.TextBox()
        Me.txtPZ4 = New System.Windows.Forms.TextBox()
        Me.txtPZ5 = New System.Windows.Forms.TextBox()
        Me.txtPZ6 = New System.Windows.Forms.TextBox()
        Me.txtPZ7 = New System.Windows.Forms.TextBox()
        Me.txtPZ8 = New System.Windows.Forms.TextBox()
        Me.txtPZ9 = New System.Windows.Forms.TextBox()
        Me.txtPZ10 = New System.Windows.Forms.TextBox()
        Me.txtPZ11 = New System.Windows.Forms.TextBox()
        Me.txtPZ12 = New System.Windows.Forms.TextBox()
        Me.lblNoPrize = New System.Windows.Forms.Label()
        Me.panPayBot = New System.Windows.Forms.Panel()
        Me.btnEditPayout = New System.Windows.Forms.Label()
        Me.lblPayHtml = New System.Windows.Forms.Label()
        Me.picPayGuard = New System.Windows.Forms.PictureBox()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.txtAI1 = New System.Windows.Forms.TextBox()
        Me.txtAI2 = New System.Windows.Forms.TextBox()
        Me.txtAI3 = New System.Windows.Forms.TextBox()
        Me.txtAI4 = New System.Windows.Forms.TextBox()
        Me.txtAI5 = New System.Windows.Forms.TextBox()
        Me.lblHeadList = New System.Windows.Forms.Label()
        Me.chkRoster = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.panTtl = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTC = New System.Windows.Forms.Label()
        Me.lblCPot = New System.Windows.Forms.Label()
        Me.lblTB = New System.Windows.Forms.Label()
        Me.lblBD = New System.Windows.Forms.Label()
        Me.lblRosterHtml = New System.Windows.Forms.Label()
        Me.panMix = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.panMOD = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.RMB1 = New System.Windows.Forms.RadioButton()
        Me.RMB2 = New System.Windows.Forms.RadioButton()
        Me.RMB3 = New System.Windows.Forms.RadioButton()
        Me.RMB4 = New System.Windows.Forms.RadioButton()
        Me.CKX = New System.Windows.Forms.CheckBox()
        Me.lblRegist = New System.Windows.Forms.Label()
        Me.labWarnSkill = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblAttIn = New System.Windows.Forms.Label()
        Me.lblAttOut = New System.Windows.Forms.Label()
        Me.cmdAssign = New System.Windows.Forms.Label()
        Me.Command5 = New System.Windows.Forms.Label()
        Me.panSplit = New System.Windows.Forms.Panel()
        Me.labSplit = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.RBS2 = New System.Windows.Forms.RadioButton()
        Me.RBS4 = New System.Windows.Forms.RadioButton()
        Me.RBS8 = New System.Windows.Forms.RadioButton()
        Me.RBS16 = New System.Windows.Forms.RadioButton()
        Me.btnDatabase = New System.Windows.Forms.Label()
        Me.Command4 = New System.Windows.Forms.Label()
        Me.lblUpload = New System.Windows.Forms.Label()
        Me.PicStart = New System.Windows.Forms.Panel()
        Me.Frame8 = New System.Windows.Forms.Panel()
        Me.picPerCard = New System.Windows.Forms.PictureBox()
        Me.picPerson = New System.Windows.Forms.PictureBox()
        Me.lblED0 = New System.Windows.Forms.Label()
        Me.lblED1 = New System.Windows.Forms.Label()
        Me.lblED6 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblLea = New System.Windows.Forms.Label()
        Me.lblEloMe = New System.Windows.Forms.Label()
        Me.lblUnderRank = New System.Windows.Forms.Label()
        Me.labCheckedIn = New System.Windows.Forms.Label()
        Me.labCheckedOut = New System.Windows.Forms.Label()
        Me.lblBNR = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSeq = New System.Windows.Forms.Label()
        Me.lblED4 = New System.Windows.Forms.Label()
        Me.chkSeed = New System.Windows.Forms.CheckBox()
        Me.lblED11 = New System.Windows.Forms.Label()
        Me.lblMD = New System.Windows.Forms.Label()
        Me.lblED2 = New System.Windows.Forms.Label()
        Me.lblRating = New System.Windows.Forms.Label()
        Me.panMemFargo = New System.Windows.Forms.Panel()
        Me.lblMemFargo = New System.Windows.Forms.Label()
        Me.lblED9 = New System.Windows.Forms.Label()
        Me.lblED10 = New System.Windows.Forms.Label()
        Me.lblPfee = New System.Windows.Forms.Label()
        Me.lblED3 = New System.Windows.Forms.Label()
        Me.lblOwner0 = New System.Windows.Forms.Label()
        Me.lblOwner1 = New System.Windows.Forms.Label()
        Me.lblOwner2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblGreen = New System.Windows.Forms.Label()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.lblXtra = New System.Windows.Forms.Label()
        Me.txtXtra = New System.Windows.Forms.TextBox()
        Me.picXtra = New System.Windows.Forms.PictureBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblED5 = New System.Windows.Forms.Label()
        Me.txtED = New System.Windows.Forms.TextBox()
        Me.labBPinfo = New System.Windows.Forms.Label()
        Me.lblED7 = New System.Windows.Forms.Label()
        Me.lblTotalDue = New System.Windows.Forms.Label()
        Me.lblED8 = New System.Windows.Forms.Label()
        Me.txtPaid = New System.Windows.Forms.TextBox()
        Me.labBill = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Label()
        Me.panFlyer = New System.Windows.Forms.Panel()
        Me.lblTour = New System.Windows.Forms.Label()
        Me.lblHall = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblStaCount = New System.Windows.Forms.Label()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.lblHandi = New System.Windows.Forms.Label()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblFee = New System.Windows.Forms.Label()
        Me.lblXfee = New System.Windows.Forms.Label()
        Me.lblPrize = New System.Windows.Forms.Label()
        Me.lblBreak = New System.Windows.Forms.Label()
        Me.lblCalc = New System.Windows.Forms.Label()
        Me.lblEntry = New System.Windows.Forms.Label()
        Me.lblAssign = New System.Windows.Forms.Label()
        Me.lblInquiry = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.panWait = New System.Windows.Forms.Panel()
        Me.lblHID = New System.Windows.Forms.Label()
        Me.lblTID = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.NextMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextMonitorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToPayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeepAsSep = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel7.SuspendLayout()
        Me.panBattle.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.panFlyerInfo.SuspendLayout()
        Me.panSSchoice.SuspendLayout()
        Me.panSpareOption.SuspendLayout()
        Me.panTDblog.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.picBreak.SuspendLayout()
        Me.panNew.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.panBBopt.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.panPayBot.SuspendLayout()
        Me.panInfo.SuspendLayout()
        Me.panTtl.SuspendLayout()
        Me.panMix.SuspendLayout()
        Me.panMOD.SuspendLayout()
        Me.panSplit.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.picPerCard.SuspendLayout()
        Me.panMemFargo.SuspendLayout()
        Me.panFlyer.SuspendLayout()
        Me.panWait.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Context2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label32
        '
        Me.Label32.AutoSize = False
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(330, 20)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Tournament / Settings"
        '
        'txtRename
        '
        Me.txtRename.Location = New System.Drawing.Point(6, 26)
        Me.txtRename.Name = "txtRename"
        Me.txtRename.Size = New System.Drawing.Size(330, 20)
        Me.txtRename.TabIndex = 2
        Me.txtRename.Visible = False
        '
        'labPen
        '
        Me.labPen.AutoSize = False
        Me.labPen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPen.ForeColor = System.Drawing.Color.Navy
        Me.labPen.Location = New System.Drawing.Point(340, 28)
        Me.labPen.Name = "labPen"
        Me.labPen.Size = New System.Drawing.Size(48, 16)
        Me.labPen.TabIndex = 3
        Me.labPen.Text = "Rename"
        '
        'chkLock
        '
        Me.chkLock.Location = New System.Drawing.Point(392, 28)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.Size = New System.Drawing.Size(14, 14)
        Me.chkLock.TabIndex = 4
        Me.chkLock.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(410, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Padlock"
        '
        'picLock
        '
        Me.picLock.BackColor = System.Drawing.Color.IndianRed
        Me.picLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLock.Location = New System.Drawing.Point(472, 26)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(20, 20)
        Me.picLock.TabIndex = 6
        Me.picLock.Visible = False
        '
        'picUnlock
        '
        Me.picUnlock.BackColor = System.Drawing.Color.LightGreen
        Me.picUnlock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picUnlock.Location = New System.Drawing.Point(472, 26)
        Me.picUnlock.Name = "picUnlock"
        Me.picUnlock.Size = New System.Drawing.Size(20, 20)
        Me.picUnlock.TabIndex = 7
        '
        'labDual
        '
        Me.labDual.AutoSize = False
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.ForeColor = System.Drawing.Color.Navy
        Me.labDual.Location = New System.Drawing.Point(500, 28)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(90, 16)
        Me.labDual.TabIndex = 8
        Me.labDual.Text = "Next monitor"
        '
        'lblTeleMain
        '
        Me.lblTeleMain.AutoSize = False
        Me.lblTeleMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTeleMain.ForeColor = System.Drawing.Color.Navy
        Me.lblTeleMain.Location = New System.Drawing.Point(596, 28)
        Me.lblTeleMain.Name = "lblTeleMain"
        Me.lblTeleMain.Size = New System.Drawing.Size(30, 16)
        Me.lblTeleMain.TabIndex = 9
        Me.lblTeleMain.Text = "CHIP"
        Me.lblTeleMain.Visible = False
        '
        'picAdvise
        '
        Me.picAdvise.AutoSize = False
        Me.picAdvise.BackColor = System.Drawing.Color.Yellow
        Me.picAdvise.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picAdvise.Location = New System.Drawing.Point(130, 23)
        Me.picAdvise.Name = "picAdvise"
        Me.picAdvise.Size = New System.Drawing.Size(260, 18)
        Me.picAdvise.TabIndex = 10
        Me.picAdvise.Text = "Please advise the players of this change!"
        Me.picAdvise.Visible = False
        '
        'labPig
        '
        Me.labPig.AutoSize = False
        Me.labPig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPig.ForeColor = System.Drawing.Color.Navy
        Me.labPig.Location = New System.Drawing.Point(636, 28)
        Me.labPig.Name = "labPig"
        Me.labPig.Size = New System.Drawing.Size(54, 16)
        Me.labPig.TabIndex = 11
        Me.labPig.Text = "Pot $"
        Me.labPig.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.PictureBox2)
        Me.Panel7.Controls.Add(Me.lblSched)
        Me.Panel7.Controls.Add(Me.txtTime)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.PictureBox8)
        Me.Panel7.Controls.Add(Me.cmbTime)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Controls.Add(Me.PictureBox14)
        Me.Panel7.Controls.Add(Me.DTP)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(6, 54)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(156, 110)
        Me.Panel7.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 14)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "3) Date && Time"
        '
        'DTP
        '
        Me.DTP.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTP.Location = New System.Drawing.Point(4, 18)
        Me.DTP.Name = "DTP"
        Me.DTP.Size = New System.Drawing.Size(120, 20)
        Me.DTP.TabIndex = 14
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Location = New System.Drawing.Point(128, 18)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox14.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = False
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(4, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 14)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Reset"
        '
        'cmbTime
        '
        Me.cmbTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTime.Location = New System.Drawing.Point(4, 56)
        Me.cmbTime.Name = "cmbTime"
        Me.cmbTime.Size = New System.Drawing.Size(100, 21)
        Me.cmbTime.TabIndex = 17
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Location = New System.Drawing.Point(128, 56)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox8.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Location = New System.Drawing.Point(4, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 14)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Note:"
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(44, 78)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(106, 20)
        Me.txtTime.TabIndex = 20
        '
        'lblSched
        '
        Me.lblSched.AutoSize = False
        Me.lblSched.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSched.ForeColor = System.Drawing.Color.Navy
        Me.lblSched.Location = New System.Drawing.Point(58, 40)
        Me.lblSched.Name = "lblSched"
        Me.lblSched.Size = New System.Drawing.Size(66, 14)
        Me.lblSched.TabIndex = 21
        Me.lblSched.Text = "Schedule"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(128, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 16)
        Me.PictureBox2.TabIndex = 22
        '
        'panBattle
        '
        Me.panBattle.Controls.Add(Me.labOpenChip)
        Me.panBattle.Controls.Add(Me.RBChip3)
        Me.panBattle.Controls.Add(Me.Label49)
        Me.panBattle.Controls.Add(Me.RBChip2)
        Me.panBattle.Controls.Add(Me.NUDchip)
        Me.panBattle.Controls.Add(Me.RBChip1)
        Me.panBattle.Controls.Add(Me.PictureBox5)
        Me.panBattle.Controls.Add(Me.Label35)
        Me.panBattle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panBattle.Location = New System.Drawing.Point(6, 168)
        Me.panBattle.Name = "panBattle"
        Me.panBattle.Size = New System.Drawing.Size(156, 130)
        Me.panBattle.TabIndex = 23
        '
        'Label35
        '
        Me.Label35.AutoSize = False
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(2, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 14)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "11) CHIP Options"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(128, 2)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 16)
        Me.PictureBox5.TabIndex = 25
        '
        'RBChip1
        '
        Me.RBChip1.Location = New System.Drawing.Point(4, 18)
        Me.RBChip1.Name = "RBChip1"
        Me.RBChip1.Size = New System.Drawing.Size(90, 18)
        Me.RBChip1.TabIndex = 26
        Me.RBChip1.Text = "Fixed count:"
        '
        'NUDchip
        '
        Me.NUDchip.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDchip.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUDchip.Location = New System.Drawing.Point(98, 18)
        Me.NUDchip.Name = "NUDchip"
        Me.NUDchip.Size = New System.Drawing.Size(50, 20)
        Me.NUDchip.TabIndex = 27
        '
        'RBChip2
        '
        Me.RBChip2.Location = New System.Drawing.Point(4, 40)
        Me.RBChip2.Name = "RBChip2"
        Me.RBChip2.Size = New System.Drawing.Size(148, 30)
        Me.RBChip2.TabIndex = 28
        Me.RBChip2.Text = "Issue Chips based on Skill-A (1->10)"
        '
        'Label49
        '
        Me.Label49.AutoSize = False
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(138, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(14, 14)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "?"
        '
        'RBChip3
        '
        Me.RBChip3.Location = New System.Drawing.Point(4, 72)
        Me.RBChip3.Name = "RBChip3"
        Me.RBChip3.Size = New System.Drawing.Size(130, 30)
        Me.RBChip3.TabIndex = 30
        Me.RBChip3.Text = "Issue Chips based on Fargo"
        '
        'labOpenChip
        '
        Me.labOpenChip.AutoSize = False
        Me.labOpenChip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOpenChip.ForeColor = System.Drawing.Color.Navy
        Me.labOpenChip.Location = New System.Drawing.Point(4, 102)
        Me.labOpenChip.Name = "labOpenChip"
        Me.labOpenChip.Size = New System.Drawing.Size(148, 26)
        Me.labOpenChip.TabIndex = 31
        Me.labOpenChip.Text = "Open CHIP Distribution Table"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.panSpareOption)
        Me.Panel10.Controls.Add(Me.panSSchoice)
        Me.Panel10.Controls.Add(Me.panFlyerInfo)
        Me.Panel10.Controls.Add(Me.lblSpareOption)
        Me.Panel10.Controls.Add(Me.lblSSchoice)
        Me.Panel10.Controls.Add(Me.lblFlyerInfo)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(6, 302)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(156, 330)
        Me.Panel10.TabIndex = 32
        '
        'lblFlyerInfo
        '
        Me.lblFlyerInfo.AutoSize = False
        Me.lblFlyerInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFlyerInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblFlyerInfo.Location = New System.Drawing.Point(4, 4)
        Me.lblFlyerInfo.Name = "lblFlyerInfo"
        Me.lblFlyerInfo.Size = New System.Drawing.Size(46, 16)
        Me.lblFlyerInfo.TabIndex = 33
        Me.lblFlyerInfo.Text = "Flyer"
        '
        'lblSSchoice
        '
        Me.lblSSchoice.AutoSize = False
        Me.lblSSchoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSSchoice.ForeColor = System.Drawing.Color.Navy
        Me.lblSSchoice.Location = New System.Drawing.Point(52, 4)
        Me.lblSSchoice.Name = "lblSSchoice"
        Me.lblSSchoice.Size = New System.Drawing.Size(48, 16)
        Me.lblSSchoice.TabIndex = 34
        Me.lblSSchoice.Text = "Score"
        '
        'lblSpareOption
        '
        Me.lblSpareOption.AutoSize = False
        Me.lblSpareOption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSpareOption.ForeColor = System.Drawing.Color.Navy
        Me.lblSpareOption.Location = New System.Drawing.Point(102, 4)
        Me.lblSpareOption.Name = "lblSpareOption"
        Me.lblSpareOption.Size = New System.Drawing.Size(50, 16)
        Me.lblSpareOption.TabIndex = 35
        Me.lblSpareOption.Text = "Options"
        '
        'panFlyerInfo
        '
        Me.panFlyerInfo.Controls.Add(Me.labOpenTxt)
        Me.panFlyerInfo.Controls.Add(Me.lblChar)
        Me.panFlyerInfo.Controls.Add(Me.txtPublic)
        Me.panFlyerInfo.Controls.Add(Me.PictureBox9)
        Me.panFlyerInfo.Controls.Add(Me.PictureBox7)
        Me.panFlyerInfo.Controls.Add(Me.Label38)
        Me.panFlyerInfo.Location = New System.Drawing.Point(6, 26)
        Me.panFlyerInfo.Name = "panFlyerInfo"
        Me.panFlyerInfo.Size = New System.Drawing.Size(144, 298)
        Me.panFlyerInfo.TabIndex = 36
        '
        'Label38
        '
        Me.Label38.AutoSize = False
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 14)
        Me.Label38.TabIndex = 37
        Me.Label38.Text = "Public note:"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(104, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox7.TabIndex = 38
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Location = New System.Drawing.Point(124, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox9.TabIndex = 39
        '
        'txtPublic
        '
        Me.txtPublic.Multiline = True
        Me.txtPublic.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPublic.Location = New System.Drawing.Point(0, 16)
        Me.txtPublic.Name = "txtPublic"
        Me.txtPublic.Size = New System.Drawing.Size(144, 199)
        Me.txtPublic.TabIndex = 40
        '
        'lblChar
        '
        Me.lblChar.AutoSize = False
        Me.lblChar.Location = New System.Drawing.Point(0, 218)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(70, 14)
        Me.lblChar.TabIndex = 41
        Me.lblChar.Text = "(0/2000)"
        '
        'labOpenTxt
        '
        Me.labOpenTxt.AutoSize = False
        Me.labOpenTxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOpenTxt.ForeColor = System.Drawing.Color.Navy
        Me.labOpenTxt.Location = New System.Drawing.Point(74, 218)
        Me.labOpenTxt.Name = "labOpenTxt"
        Me.labOpenTxt.Size = New System.Drawing.Size(70, 14)
        Me.labOpenTxt.TabIndex = 42
        Me.labOpenTxt.Text = "Insert .txt"
        '
        'panSSchoice
        '
        Me.panSSchoice.Controls.Add(Me.ckSSchoice4)
        Me.panSSchoice.Controls.Add(Me.ckSSchoice3)
        Me.panSSchoice.Controls.Add(Me.lblSS2print)
        Me.panSSchoice.Controls.Add(Me.ckSSchoice2)
        Me.panSSchoice.Controls.Add(Me.lblSS1print)
        Me.panSSchoice.Controls.Add(Me.ckSSchoice1)
        Me.panSSchoice.Controls.Add(Me.PictureBox15)
        Me.panSSchoice.Controls.Add(Me.Label39)
        Me.panSSchoice.Location = New System.Drawing.Point(6, 26)
        Me.panSSchoice.Name = "panSSchoice"
        Me.panSSchoice.Size = New System.Drawing.Size(144, 298)
        Me.panSSchoice.TabIndex = 43
        Me.panSSchoice.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = False
        Me.Label39.Location = New System.Drawing.Point(0, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 14)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "Optional scorecard:"
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox15.Location = New System.Drawing.Point(124, 0)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox15.TabIndex = 45
        '
        'ckSSchoice1
        '
        Me.ckSSchoice1.Location = New System.Drawing.Point(0, 18)
        Me.ckSSchoice1.Name = "ckSSchoice1"
        Me.ckSSchoice1.Size = New System.Drawing.Size(120, 18)
        Me.ckSSchoice1.TabIndex = 46
        Me.ckSSchoice1.Text = "Team double"
        '
        'lblSS1print
        '
        Me.lblSS1print.AutoSize = False
        Me.lblSS1print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSS1print.ForeColor = System.Drawing.Color.Navy
        Me.lblSS1print.Location = New System.Drawing.Point(122, 18)
        Me.lblSS1print.Name = "lblSS1print"
        Me.lblSS1print.Size = New System.Drawing.Size(22, 16)
        Me.lblSS1print.TabIndex = 47
        Me.lblSS1print.Text = "Prt"
        '
        'ckSSchoice2
        '
        Me.ckSSchoice2.Location = New System.Drawing.Point(0, 38)
        Me.ckSSchoice2.Name = "ckSSchoice2"
        Me.ckSSchoice2.Size = New System.Drawing.Size(120, 18)
        Me.ckSSchoice2.TabIndex = 48
        Me.ckSSchoice2.Text = "Team double/single"
        '
        'lblSS2print
        '
        Me.lblSS2print.AutoSize = False
        Me.lblSS2print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSS2print.ForeColor = System.Drawing.Color.Navy
        Me.lblSS2print.Location = New System.Drawing.Point(122, 38)
        Me.lblSS2print.Name = "lblSS2print"
        Me.lblSS2print.Size = New System.Drawing.Size(22, 16)
        Me.lblSS2print.TabIndex = 49
        Me.lblSS2print.Text = "Prt"
        '
        'ckSSchoice3
        '
        Me.ckSSchoice3.Location = New System.Drawing.Point(0, 58)
        Me.ckSSchoice3.Name = "ckSSchoice3"
        Me.ckSSchoice3.Size = New System.Drawing.Size(140, 18)
        Me.ckSSchoice3.TabIndex = 50
        Me.ckSSchoice3.Text = "Double team and singles"
        '
        'ckSSchoice4
        '
        Me.ckSSchoice4.Location = New System.Drawing.Point(0, 78)
        Me.ckSSchoice4.Name = "ckSSchoice4"
        Me.ckSSchoice4.Size = New System.Drawing.Size(140, 18)
        Me.ckSSchoice4.TabIndex = 51
        Me.ckSSchoice4.Text = "Singles scorecard"
        '
        'panSpareOption
        '
        Me.panSpareOption.Controls.Add(Me.panTDblog)
        Me.panSpareOption.Controls.Add(Me.lblUpWarning)
        Me.panSpareOption.Controls.Add(Me.labPinW)
        Me.panSpareOption.Controls.Add(Me.labPin)
        Me.panSpareOption.Controls.Add(Me.lblPinW)
        Me.panSpareOption.Controls.Add(Me.lblPin)
        Me.panSpareOption.Controls.Add(Me.Label44)
        Me.panSpareOption.Controls.Add(Me.txtAlt3)
        Me.panSpareOption.Controls.Add(Me.txtAlt2)
        Me.panSpareOption.Controls.Add(Me.txtAlt1)
        Me.panSpareOption.Controls.Add(Me.lblAltLoc)
        Me.panSpareOption.Controls.Add(Me.labEdDef)
        Me.panSpareOption.Controls.Add(Me.labDefLoc)
        Me.panSpareOption.Controls.Add(Me.optAltON)
        Me.panSpareOption.Controls.Add(Me.optAltOFF)
        Me.panSpareOption.Controls.Add(Me.PictureBox16)
        Me.panSpareOption.Controls.Add(Me.lblEvLoc)
        Me.panSpareOption.Controls.Add(Me.lblOby)
        Me.panSpareOption.Location = New System.Drawing.Point(6, 26)
        Me.panSpareOption.Name = "panSpareOption"
        Me.panSpareOption.Size = New System.Drawing.Size(144, 298)
        Me.panSpareOption.TabIndex = 52
        Me.panSpareOption.Visible = False
        '
        'lblOby
        '
        Me.lblOby.AutoSize = False
        Me.lblOby.Location = New System.Drawing.Point(0, 0)
        Me.lblOby.Name = "lblOby"
        Me.lblOby.Size = New System.Drawing.Size(140, 14)
        Me.lblOby.TabIndex = 53
        Me.lblOby.Text = "Organized by the hall"
        '
        'lblEvLoc
        '
        Me.lblEvLoc.AutoSize = False
        Me.lblEvLoc.Location = New System.Drawing.Point(0, 16)
        Me.lblEvLoc.Name = "lblEvLoc"
        Me.lblEvLoc.Size = New System.Drawing.Size(100, 14)
        Me.lblEvLoc.TabIndex = 54
        Me.lblEvLoc.Text = "Event location:"
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Location = New System.Drawing.Point(124, 16)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox16.TabIndex = 55
        '
        'optAltOFF
        '
        Me.optAltOFF.Location = New System.Drawing.Point(0, 32)
        Me.optAltOFF.Name = "optAltOFF"
        Me.optAltOFF.Size = New System.Drawing.Size(70, 18)
        Me.optAltOFF.TabIndex = 56
        Me.optAltOFF.Text = "Default"
        '
        'optAltON
        '
        Me.optAltON.Location = New System.Drawing.Point(72, 32)
        Me.optAltON.Name = "optAltON"
        Me.optAltON.Size = New System.Drawing.Size(70, 18)
        Me.optAltON.TabIndex = 57
        Me.optAltON.Text = "Alternate"
        '
        'labDefLoc
        '
        Me.labDefLoc.AutoSize = False
        Me.labDefLoc.Location = New System.Drawing.Point(0, 52)
        Me.labDefLoc.Name = "labDefLoc"
        Me.labDefLoc.Size = New System.Drawing.Size(144, 28)
        Me.labDefLoc.TabIndex = 58
        Me.labDefLoc.Text = ""
        '
        'labEdDef
        '
        Me.labEdDef.AutoSize = False
        Me.labEdDef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labEdDef.ForeColor = System.Drawing.Color.Navy
        Me.labEdDef.Location = New System.Drawing.Point(0, 80)
        Me.labEdDef.Name = "labEdDef"
        Me.labEdDef.Size = New System.Drawing.Size(100, 14)
        Me.labEdDef.TabIndex = 59
        Me.labEdDef.Text = "Edit default"
        '
        'lblAltLoc
        '
        Me.lblAltLoc.AutoSize = False
        Me.lblAltLoc.Location = New System.Drawing.Point(0, 96)
        Me.lblAltLoc.Name = "lblAltLoc"
        Me.lblAltLoc.Size = New System.Drawing.Size(140, 14)
        Me.lblAltLoc.TabIndex = 60
        Me.lblAltLoc.Text = "Alternate location:"
        '
        'txtAlt1
        '
        Me.txtAlt1.Location = New System.Drawing.Point(0, 112)
        Me.txtAlt1.Name = "txtAlt1"
        Me.txtAlt1.Size = New System.Drawing.Size(144, 20)
        Me.txtAlt1.TabIndex = 61
        '
        'txtAlt2
        '
        Me.txtAlt2.Location = New System.Drawing.Point(0, 134)
        Me.txtAlt2.Name = "txtAlt2"
        Me.txtAlt2.Size = New System.Drawing.Size(144, 20)
        Me.txtAlt2.TabIndex = 62
        '
        'txtAlt3
        '
        Me.txtAlt3.Location = New System.Drawing.Point(0, 156)
        Me.txtAlt3.Name = "txtAlt3"
        Me.txtAlt3.Size = New System.Drawing.Size(144, 20)
        Me.txtAlt3.TabIndex = 63
        '
        'Label44
        '
        Me.Label44.AutoSize = False
        Me.Label44.Location = New System.Drawing.Point(0, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 14)
        Me.Label44.TabIndex = 64
        Me.Label44.Text = "Location pin:"
        '
        'lblPin
        '
        Me.lblPin.AutoSize = False
        Me.lblPin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPin.ForeColor = System.Drawing.Color.Navy
        Me.lblPin.Location = New System.Drawing.Point(0, 196)
        Me.lblPin.Name = "lblPin"
        Me.lblPin.Size = New System.Drawing.Size(70, 14)
        Me.lblPin.TabIndex = 65
        Me.lblPin.Text = "Hall"
        '
        'lblPinW
        '
        Me.lblPinW.AutoSize = False
        Me.lblPinW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPinW.ForeColor = System.Drawing.Color.Navy
        Me.lblPinW.Location = New System.Drawing.Point(72, 196)
        Me.lblPinW.Name = "lblPinW"
        Me.lblPinW.Size = New System.Drawing.Size(70, 14)
        Me.lblPinW.TabIndex = 66
        Me.lblPinW.Text = "Web"
        '
        'labPin
        '
        Me.labPin.AutoSize = False
        Me.labPin.Location = New System.Drawing.Point(0, 212)
        Me.labPin.Name = "labPin"
        Me.labPin.Size = New System.Drawing.Size(70, 14)
        Me.labPin.TabIndex = 67
        Me.labPin.Text = ""
        '
        'labPinW
        '
        Me.labPinW.AutoSize = False
        Me.labPinW.Location = New System.Drawing.Point(72, 212)
        Me.labPinW.Name = "labPinW"
        Me.labPinW.Size = New System.Drawing.Size(70, 14)
        Me.labPinW.TabIndex = 68
        Me.labPinW.Text = ""
        '
        'lblUpWarning
        '
        Me.lblUpWarning.AutoSize = False
        Me.lblUpWarning.Location = New System.Drawing.Point(0, 230)
        Me.lblUpWarning.Name = "lblUpWarning"
        Me.lblUpWarning.Size = New System.Drawing.Size(144, 28)
        Me.lblUpWarning.TabIndex = 69
        Me.lblUpWarning.Text = "Re-upload the event to publish this change."
        Me.lblUpWarning.Visible = False
        '
        'panTDblog
        '
        Me.panTDblog.Controls.Add(Me.labPerTwosome)
        Me.panTDblog.Controls.Add(Me.lblBlog)
        Me.panTDblog.Location = New System.Drawing.Point(0, 260)
        Me.panTDblog.Name = "panTDblog"
        Me.panTDblog.Size = New System.Drawing.Size(144, 36)
        Me.panTDblog.TabIndex = 70
        '
        'lblBlog
        '
        Me.lblBlog.AutoSize = False
        Me.lblBlog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBlog.ForeColor = System.Drawing.Color.Navy
        Me.lblBlog.Location = New System.Drawing.Point(0, 0)
        Me.lblBlog.Name = "lblBlog"
        Me.lblBlog.Size = New System.Drawing.Size(100, 14)
        Me.lblBlog.TabIndex = 71
        Me.lblBlog.Text = "TD blog"
        '
        'labPerTwosome
        '
        Me.labPerTwosome.AutoSize = False
        Me.labPerTwosome.Location = New System.Drawing.Point(0, 18)
        Me.labPerTwosome.Name = "labPerTwosome"
        Me.labPerTwosome.Size = New System.Drawing.Size(144, 14)
        Me.labPerTwosome.TabIndex = 72
        Me.labPerTwosome.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptSD3)
        Me.Panel1.Controls.Add(Me.OptSD2)
        Me.Panel1.Controls.Add(Me.OptSD1)
        Me.Panel1.Controls.Add(Me.OptSD0)
        Me.Panel1.Controls.Add(Me.OptSD4)
        Me.Panel1.Controls.Add(Me.OptSD5)
        Me.Panel1.Controls.Add(Me.OptSD7)
        Me.Panel1.Controls.Add(Me.OptSD6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(168, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 90)
        Me.Panel1.TabIndex = 73
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "1) Format"
        '
        'OptSD6
        '
        Me.OptSD6.Location = New System.Drawing.Point(6, 16)
        Me.OptSD6.Name = "OptSD6"
        Me.OptSD6.Size = New System.Drawing.Size(80, 18)
        Me.OptSD6.TabIndex = 75
        Me.OptSD6.Text = "CHIP"
        '
        'OptSD7
        '
        Me.OptSD7.Location = New System.Drawing.Point(88, 16)
        Me.OptSD7.Name = "OptSD7"
        Me.OptSD7.Size = New System.Drawing.Size(86, 18)
        Me.OptSD7.TabIndex = 76
        Me.OptSD7.Text = "CHIP 2.0"
        '
        'OptSD5
        '
        Me.OptSD5.Location = New System.Drawing.Point(6, 34)
        Me.OptSD5.Name = "OptSD5"
        Me.OptSD5.Size = New System.Drawing.Size(110, 18)
        Me.OptSD5.TabIndex = 77
        Me.OptSD5.Text = "Open Session"
        '
        'OptSD4
        '
        Me.OptSD4.Location = New System.Drawing.Point(120, 34)
        Me.OptSD4.Name = "OptSD4"
        Me.OptSD4.Size = New System.Drawing.Size(116, 18)
        Me.OptSD4.TabIndex = 78
        Me.OptSD4.Text = "Round-Robin"
        '
        'OptSD0
        '
        Me.OptSD0.Location = New System.Drawing.Point(6, 52)
        Me.OptSD0.Name = "OptSD0"
        Me.OptSD0.Size = New System.Drawing.Size(70, 18)
        Me.OptSD0.TabIndex = 79
        Me.OptSD0.Text = "Single"
        '
        'OptSD1
        '
        Me.OptSD1.Location = New System.Drawing.Point(80, 52)
        Me.OptSD1.Name = "OptSD1"
        Me.OptSD1.Size = New System.Drawing.Size(70, 18)
        Me.OptSD1.TabIndex = 80
        Me.OptSD1.Text = "Double"
        '
        'OptSD2
        '
        Me.OptSD2.Location = New System.Drawing.Point(150, 52)
        Me.OptSD2.Name = "OptSD2"
        Me.OptSD2.Size = New System.Drawing.Size(86, 18)
        Me.OptSD2.TabIndex = 81
        Me.OptSD2.Text = "Mixed KO"
        '
        'OptSD3
        '
        Me.OptSD3.Location = New System.Drawing.Point(6, 70)
        Me.OptSD3.Name = "OptSD3"
        Me.OptSD3.Size = New System.Drawing.Size(200, 18)
        Me.OptSD3.TabIndex = 82
        Me.OptSD3.Text = "Modified"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtOther)
        Me.Panel2.Controls.Add(Me.OptType3)
        Me.Panel2.Controls.Add(Me.OptType2)
        Me.Panel2.Controls.Add(Me.OptType1)
        Me.Panel2.Controls.Add(Me.OptType0)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(168, 146)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 42)
        Me.Panel2.TabIndex = 83
        '
        'Label13
        '
        Me.Label13.AutoSize = False
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 14)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "2) Game"
        '
        'OptType0
        '
        Me.OptType0.Location = New System.Drawing.Point(4, 16)
        Me.OptType0.Name = "OptType0"
        Me.OptType0.Size = New System.Drawing.Size(60, 18)
        Me.OptType0.TabIndex = 85
        Me.OptType0.Text = "8 Ball"
        '
        'OptType1
        '
        Me.OptType1.Location = New System.Drawing.Point(64, 16)
        Me.OptType1.Name = "OptType1"
        Me.OptType1.Size = New System.Drawing.Size(60, 18)
        Me.OptType1.TabIndex = 86
        Me.OptType1.Text = "9 Ball"
        '
        'OptType2
        '
        Me.OptType2.Location = New System.Drawing.Point(124, 16)
        Me.OptType2.Name = "OptType2"
        Me.OptType2.Size = New System.Drawing.Size(64, 18)
        Me.OptType2.TabIndex = 87
        Me.OptType2.Text = "10 Ball"
        '
        'OptType3
        '
        Me.OptType3.Location = New System.Drawing.Point(188, 16)
        Me.OptType3.Name = "OptType3"
        Me.OptType3.Size = New System.Drawing.Size(50, 18)
        Me.OptType3.TabIndex = 88
        Me.OptType3.Text = "Other"
        '
        'txtOther
        '
        Me.txtOther.AutoSize = False
        Me.txtOther.Location = New System.Drawing.Point(110, 0)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(126, 18)
        Me.txtOther.TabIndex = 89
        Me.txtOther.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkMaleUpCharge)
        Me.Panel3.Controls.Add(Me.cmbTeam)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.chkWho4)
        Me.Panel3.Controls.Add(Me.chkWho3)
        Me.Panel3.Controls.Add(Me.chkWho2)
        Me.Panel3.Controls.Add(Me.chkWho1)
        Me.Panel3.Controls.Add(Me.chkWho0)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(168, 190)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(240, 58)
        Me.Panel3.TabIndex = 90
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 14)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "4) Competitors"
        '
        'chkWho0
        '
        Me.chkWho0.Location = New System.Drawing.Point(6, 16)
        Me.chkWho0.Name = "chkWho0"
        Me.chkWho0.Size = New System.Drawing.Size(50, 18)
        Me.chkWho0.TabIndex = 92
        Me.chkWho0.Text = "Men"
        '
        'chkWho1
        '
        Me.chkWho1.Location = New System.Drawing.Point(58, 16)
        Me.chkWho1.Name = "chkWho1"
        Me.chkWho1.Size = New System.Drawing.Size(64, 18)
        Me.chkWho1.TabIndex = 93
        Me.chkWho1.Text = "Women"
        '
        'chkWho2
        '
        Me.chkWho2.Location = New System.Drawing.Point(124, 16)
        Me.chkWho2.Name = "chkWho2"
        Me.chkWho2.Size = New System.Drawing.Size(46, 18)
        Me.chkWho2.TabIndex = 94
        Me.chkWho2.Text = "Pro"
        '
        'chkWho3
        '
        Me.chkWho3.Location = New System.Drawing.Point(172, 16)
        Me.chkWho3.Name = "chkWho3"
        Me.chkWho3.Size = New System.Drawing.Size(66, 18)
        Me.chkWho3.TabIndex = 95
        Me.chkWho3.Text = "Amateur"
        '
        'chkWho4
        '
        Me.chkWho4.Location = New System.Drawing.Point(6, 36)
        Me.chkWho4.Name = "chkWho4"
        Me.chkWho4.Size = New System.Drawing.Size(56, 18)
        Me.chkWho4.TabIndex = 96
        Me.chkWho4.Text = "Team"
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Location = New System.Drawing.Point(64, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 14)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = "of"
        '
        'cmbTeam
        '
        Me.cmbTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeam.Location = New System.Drawing.Point(86, 35)
        Me.cmbTeam.Name = "cmbTeam"
        Me.cmbTeam.Size = New System.Drawing.Size(46, 21)
        Me.cmbTeam.TabIndex = 98
        Me.cmbTeam.Enabled = False
        '
        'chkMaleUpCharge
        '
        Me.chkMaleUpCharge.Location = New System.Drawing.Point(136, 36)
        Me.chkMaleUpCharge.Name = "chkMaleUpCharge"
        Me.chkMaleUpCharge.Size = New System.Drawing.Size(100, 18)
        Me.chkMaleUpCharge.TabIndex = 99
        Me.chkMaleUpCharge.Text = "Male up-charge"
        Me.chkMaleUpCharge.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmbEntry)
        Me.Panel4.Controls.Add(Me.cmbMin)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(168, 250)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(240, 26)
        Me.Panel4.TabIndex = 100
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(2, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 14)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "5) Min / Max"
        '
        'cmbMin
        '
        Me.cmbMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMin.Location = New System.Drawing.Point(96, 2)
        Me.cmbMin.Name = "cmbMin"
        Me.cmbMin.Size = New System.Drawing.Size(56, 21)
        Me.cmbMin.TabIndex = 102
        '
        'cmbEntry
        '
        Me.cmbEntry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEntry.Location = New System.Drawing.Point(158, 2)
        Me.cmbEntry.Name = "cmbEntry"
        Me.cmbEntry.Size = New System.Drawing.Size(56, 21)
        Me.cmbEntry.TabIndex = 103
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cmbTlevel)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.lblHandicap)
        Me.Panel5.Controls.Add(Me.labSelHandicap)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(168, 278)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(240, 40)
        Me.Panel5.TabIndex = 104
        '
        'Label19
        '
        Me.Label19.AutoSize = False
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 14)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "6) Handicap"
        '
        'labSelHandicap
        '
        Me.labSelHandicap.AutoSize = False
        Me.labSelHandicap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSelHandicap.ForeColor = System.Drawing.Color.Navy
        Me.labSelHandicap.Location = New System.Drawing.Point(104, 0)
        Me.labSelHandicap.Name = "labSelHandicap"
        Me.labSelHandicap.Size = New System.Drawing.Size(130, 14)
        Me.labSelHandicap.TabIndex = 106
        Me.labSelHandicap.Text = "Select handicap / skill"
        '
        'lblHandicap
        '
        Me.lblHandicap.AutoSize = False
        Me.lblHandicap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHandicap.ForeColor = System.Drawing.Color.Navy
        Me.lblHandicap.Location = New System.Drawing.Point(6, 18)
        Me.lblHandicap.Name = "lblHandicap"
        Me.lblHandicap.Size = New System.Drawing.Size(170, 16)
        Me.lblHandicap.TabIndex = 107
        Me.lblHandicap.Text = "Handicap:"
        '
        'Label21
        '
        Me.Label21.AutoSize = False
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(180, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 16)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Pro level"
        '
        'cmbTlevel
        '
        Me.cmbTlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTlevel.Location = New System.Drawing.Point(180, 16)
        Me.cmbTlevel.Name = "cmbTlevel"
        Me.cmbTlevel.Size = New System.Drawing.Size(56, 21)
        Me.cmbTlevel.TabIndex = 109
        Me.cmbTlevel.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblCalcmgr)
        Me.Panel6.Controls.Add(Me.labManager)
        Me.Panel6.Controls.Add(Me.OptCalc1)
        Me.Panel6.Controls.Add(Me.OptCalc0)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(168, 320)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(240, 24)
        Me.Panel6.TabIndex = 110
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 14)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "7) Calcutta"
        '
        'OptCalc0
        '
        Me.OptCalc0.Location = New System.Drawing.Point(92, 2)
        Me.OptCalc0.Name = "OptCalc0"
        Me.OptCalc0.Size = New System.Drawing.Size(44, 18)
        Me.OptCalc0.TabIndex = 112
        Me.OptCalc0.Text = "Yes"
        '
        'OptCalc1
        '
        Me.OptCalc1.Location = New System.Drawing.Point(136, 2)
        Me.OptCalc1.Name = "OptCalc1"
        Me.OptCalc1.Size = New System.Drawing.Size(40, 18)
        Me.OptCalc1.TabIndex = 113
        Me.OptCalc1.Text = "No"
        '
        'labManager
        '
        Me.labManager.AutoSize = False
        Me.labManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labManager.ForeColor = System.Drawing.Color.Navy
        Me.labManager.Location = New System.Drawing.Point(176, 4)
        Me.labManager.Name = "labManager"
        Me.labManager.Size = New System.Drawing.Size(62, 14)
        Me.labManager.TabIndex = 114
        Me.labManager.Text = "Mgr"
        Me.labManager.Visible = False
        '
        'lblCalcmgr
        '
        Me.lblCalcmgr.AutoSize = False
        Me.lblCalcmgr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCalcmgr.ForeColor = System.Drawing.Color.Navy
        Me.lblCalcmgr.Location = New System.Drawing.Point(176, 4)
        Me.lblCalcmgr.Name = "lblCalcmgr"
        Me.lblCalcmgr.Size = New System.Drawing.Size(62, 14)
        Me.lblCalcmgr.TabIndex = 115
        Me.lblCalcmgr.Text = ""
        Me.lblCalcmgr.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.picBreak)
        Me.Panel9.Controls.Add(Me.lblPAL)
        Me.Panel9.Controls.Add(Me.OptBreak1)
        Me.Panel9.Controls.Add(Me.OptBreak0)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(168, 346)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(240, 116)
        Me.Panel9.TabIndex = 116
        '
        'Label20
        '
        Me.Label20.AutoSize = False
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(2, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 14)
        Me.Label20.TabIndex = 117
        Me.Label20.Text = "8) Break-Pool"
        '
        'OptBreak0
        '
        Me.OptBreak0.Location = New System.Drawing.Point(92, 2)
        Me.OptBreak0.Name = "OptBreak0"
        Me.OptBreak0.Size = New System.Drawing.Size(44, 18)
        Me.OptBreak0.TabIndex = 118
        Me.OptBreak0.Text = "Yes"
        '
        'OptBreak1
        '
        Me.OptBreak1.Location = New System.Drawing.Point(136, 2)
        Me.OptBreak1.Name = "OptBreak1"
        Me.OptBreak1.Size = New System.Drawing.Size(40, 18)
        Me.OptBreak1.TabIndex = 119
        Me.OptBreak1.Text = "No"
        '
        'lblPAL
        '
        Me.lblPAL.AutoSize = False
        Me.lblPAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPAL.ForeColor = System.Drawing.Color.Navy
        Me.lblPAL.Location = New System.Drawing.Point(178, 4)
        Me.lblPAL.Name = "lblPAL"
        Me.lblPAL.Size = New System.Drawing.Size(26, 14)
        Me.lblPAL.TabIndex = 120
        Me.lblPAL.Text = "PAL"
        Me.lblPAL.Visible = False
        '
        'picBreak
        '
        Me.picBreak.Controls.Add(Me.panNew)
        Me.picBreak.Controls.Add(Me.LinkBPreport)
        Me.picBreak.Controls.Add(Me.lblBreakWin)
        Me.picBreak.Controls.Add(Me.cmbBreak)
        Me.picBreak.Controls.Add(Me.lblBC)
        Me.picBreak.Controls.Add(Me.Label24)
        Me.picBreak.Controls.Add(Me.txtBPot)
        Me.picBreak.Controls.Add(Me.lblBPool)
        Me.picBreak.Controls.Add(Me.cmbHouseCut)
        Me.picBreak.Controls.Add(Me.labHouseCut)
        Me.picBreak.Controls.Add(Me.Text1)
        Me.picBreak.Controls.Add(Me.Label22)
        Me.picBreak.Controls.Add(Me.txtCurPot)
        Me.picBreak.Controls.Add(Me.Label15)
        Me.picBreak.Controls.Add(Me.txtBreakCost)
        Me.picBreak.Controls.Add(Me.Label5)
        Me.picBreak.Location = New System.Drawing.Point(0, 20)
        Me.picBreak.Name = "picBreak"
        Me.picBreak.Size = New System.Drawing.Size(238, 94)
        Me.picBreak.TabIndex = 121
        Me.picBreak.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 14)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Ticket $"
        '
        'txtBreakCost
        '
        Me.txtBreakCost.Location = New System.Drawing.Point(62, 0)
        Me.txtBreakCost.Name = "txtBreakCost"
        Me.txtBreakCost.Size = New System.Drawing.Size(50, 20)
        Me.txtBreakCost.TabIndex = 123
        '
        'Label15
        '
        Me.Label15.AutoSize = False
        Me.Label15.Location = New System.Drawing.Point(118, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 14)
        Me.Label15.TabIndex = 124
        Me.Label15.Text = "Start pot"
        '
        'txtCurPot
        '
        Me.txtCurPot.Location = New System.Drawing.Point(178, 0)
        Me.txtCurPot.Name = "txtCurPot"
        Me.txtCurPot.Size = New System.Drawing.Size(56, 20)
        Me.txtCurPot.TabIndex = 125
        '
        'Label22
        '
        Me.Label22.AutoSize = False
        Me.Label22.Location = New System.Drawing.Point(2, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 14)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "Draw #"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(62, 22)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(50, 20)
        Me.Text1.TabIndex = 127
        '
        'labHouseCut
        '
        Me.labHouseCut.AutoSize = False
        Me.labHouseCut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labHouseCut.ForeColor = System.Drawing.Color.Navy
        Me.labHouseCut.Location = New System.Drawing.Point(118, 24)
        Me.labHouseCut.Name = "labHouseCut"
        Me.labHouseCut.Size = New System.Drawing.Size(60, 14)
        Me.labHouseCut.TabIndex = 128
        Me.labHouseCut.Text = "House 0%"
        '
        'cmbHouseCut
        '
        Me.cmbHouseCut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHouseCut.Items.AddRange(New Object() {"0%", "5%", "10%", "15%", "20%", "25%", "50%"})
        Me.cmbHouseCut.Location = New System.Drawing.Point(118, 22)
        Me.cmbHouseCut.Name = "cmbHouseCut"
        Me.cmbHouseCut.Size = New System.Drawing.Size(60, 21)
        Me.cmbHouseCut.TabIndex = 129
        Me.cmbHouseCut.Visible = False
        '
        'lblBPool
        '
        Me.lblBPool.AutoSize = False
        Me.lblBPool.Location = New System.Drawing.Point(178, 24)
        Me.lblBPool.Name = "lblBPool"
        Me.lblBPool.Size = New System.Drawing.Size(58, 14)
        Me.lblBPool.TabIndex = 130
        Me.lblBPool.Text = ""
        '
        'txtBPot
        '
        Me.txtBPot.AutoSize = False
        Me.txtBPot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBPot.Location = New System.Drawing.Point(2, 46)
        Me.txtBPot.Name = "txtBPot"
        Me.txtBPot.Size = New System.Drawing.Size(70, 14)
        Me.txtBPot.TabIndex = 131
        Me.txtBPot.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = False
        Me.Label24.Location = New System.Drawing.Point(76, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 14)
        Me.Label24.TabIndex = 132
        Me.Label24.Text = "Draws:"
        '
        'lblBC
        '
        Me.lblBC.AutoSize = False
        Me.lblBC.Location = New System.Drawing.Point(116, 46)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(24, 14)
        Me.lblBC.TabIndex = 133
        Me.lblBC.Text = "0"
        '
        'cmbBreak
        '
        Me.cmbBreak.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBreak.Items.AddRange(New Object() {"   Shoot-Out", "   <Not Won>"})
        Me.cmbBreak.Location = New System.Drawing.Point(142, 44)
        Me.cmbBreak.Name = "cmbBreak"
        Me.cmbBreak.Size = New System.Drawing.Size(94, 21)
        Me.cmbBreak.TabIndex = 134
        Me.cmbBreak.Visible = False
        '
        'lblBreakWin
        '
        Me.lblBreakWin.AutoSize = False
        Me.lblBreakWin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBreakWin.ForeColor = System.Drawing.Color.Navy
        Me.lblBreakWin.Location = New System.Drawing.Point(142, 46)
        Me.lblBreakWin.Name = "lblBreakWin"
        Me.lblBreakWin.Size = New System.Drawing.Size(94, 14)
        Me.lblBreakWin.TabIndex = 135
        Me.lblBreakWin.Text = ""
        '
        'LinkBPreport
        '
        Me.LinkBPreport.Location = New System.Drawing.Point(2, 64)
        Me.LinkBPreport.Name = "LinkBPreport"
        Me.LinkBPreport.Size = New System.Drawing.Size(80, 14)
        Me.LinkBPreport.TabIndex = 136
        Me.LinkBPreport.Text = "Pool report"
        '
        'panNew
        '
        Me.panNew.Controls.Add(Me.chkBP)
        Me.panNew.Controls.Add(Me.lblBPmanager)
        Me.panNew.Controls.Add(Me.lblPBprint)
        Me.panNew.Controls.Add(Me.lblResetPB)
        Me.panNew.Controls.Add(Me.labPBdraw)
        Me.panNew.Location = New System.Drawing.Point(84, 62)
        Me.panNew.Name = "panNew"
        Me.panNew.Size = New System.Drawing.Size(154, 30)
        Me.panNew.TabIndex = 137
        Me.panNew.Visible = False
        '
        'labPBdraw
        '
        Me.labPBdraw.AutoSize = False
        Me.labPBdraw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPBdraw.ForeColor = System.Drawing.Color.Navy
        Me.labPBdraw.Location = New System.Drawing.Point(0, 0)
        Me.labPBdraw.Name = "labPBdraw"
        Me.labPBdraw.Size = New System.Drawing.Size(36, 14)
        Me.labPBdraw.TabIndex = 138
        Me.labPBdraw.Text = "Draw"
        '
        'lblResetPB
        '
        Me.lblResetPB.AutoSize = False
        Me.lblResetPB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResetPB.ForeColor = System.Drawing.Color.Navy
        Me.lblResetPB.Location = New System.Drawing.Point(38, 0)
        Me.lblResetPB.Name = "lblResetPB"
        Me.lblResetPB.Size = New System.Drawing.Size(38, 14)
        Me.lblResetPB.TabIndex = 139
        Me.lblResetPB.Text = "Reset"
        '
        'lblPBprint
        '
        Me.lblPBprint.AutoSize = False
        Me.lblPBprint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPBprint.ForeColor = System.Drawing.Color.Navy
        Me.lblPBprint.Location = New System.Drawing.Point(78, 0)
        Me.lblPBprint.Name = "lblPBprint"
        Me.lblPBprint.Size = New System.Drawing.Size(36, 14)
        Me.lblPBprint.TabIndex = 140
        Me.lblPBprint.Text = "Print"
        '
        'lblBPmanager
        '
        Me.lblBPmanager.AutoSize = False
        Me.lblBPmanager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBPmanager.ForeColor = System.Drawing.Color.Navy
        Me.lblBPmanager.Location = New System.Drawing.Point(0, 16)
        Me.lblBPmanager.Name = "lblBPmanager"
        Me.lblBPmanager.Size = New System.Drawing.Size(60, 14)
        Me.lblBPmanager.TabIndex = 141
        Me.lblBPmanager.Text = "Show"
        '
        'chkBP
        '
        Me.chkBP.Location = New System.Drawing.Point(62, 14)
        Me.chkBP.Name = "chkBP"
        Me.chkBP.Size = New System.Drawing.Size(90, 16)
        Me.chkBP.TabIndex = 142
        Me.chkBP.Text = "On screen"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.labRR)
        Me.Panel8.Controls.Add(Me.OptRandom3)
        Me.Panel8.Controls.Add(Me.OptRandom2)
        Me.Panel8.Controls.Add(Me.OptRandom1)
        Me.Panel8.Controls.Add(Me.OptRandom0)
        Me.Panel8.Controls.Add(Me.lblList)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(168, 464)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(240, 58)
        Me.Panel8.TabIndex = 143
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 14)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = "9) Assignment"
        '
        'lblList
        '
        Me.lblList.AutoSize = False
        Me.lblList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblList.ForeColor = System.Drawing.Color.Navy
        Me.lblList.Location = New System.Drawing.Point(100, 0)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(136, 14)
        Me.lblList.TabIndex = 145
        Me.lblList.Text = "Order by Skill-Level"
        '
        'OptRandom0
        '
        Me.OptRandom0.Location = New System.Drawing.Point(4, 16)
        Me.OptRandom0.Name = "OptRandom0"
        Me.OptRandom0.Size = New System.Drawing.Size(80, 18)
        Me.OptRandom0.TabIndex = 146
        Me.OptRandom0.Text = "Random"
        '
        'OptRandom1
        '
        Me.OptRandom1.Location = New System.Drawing.Point(90, 16)
        Me.OptRandom1.Name = "OptRandom1"
        Me.OptRandom1.Size = New System.Drawing.Size(80, 18)
        Me.OptRandom1.TabIndex = 147
        Me.OptRandom1.Text = "Manual"
        '
        'OptRandom2
        '
        Me.OptRandom2.Location = New System.Drawing.Point(4, 34)
        Me.OptRandom2.Name = "OptRandom2"
        Me.OptRandom2.Size = New System.Drawing.Size(80, 18)
        Me.OptRandom2.TabIndex = 148
        Me.OptRandom2.Text = "Split"
        '
        'OptRandom3
        '
        Me.OptRandom3.Location = New System.Drawing.Point(90, 34)
        Me.OptRandom3.Name = "OptRandom3"
        Me.OptRandom3.Size = New System.Drawing.Size(146, 18)
        Me.OptRandom3.TabIndex = 149
        Me.OptRandom3.Text = "Scotch"
        '
        'labRR
        '
        Me.labRR.AutoSize = False
        Me.labRR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRR.ForeColor = System.Drawing.Color.Navy
        Me.labRR.Location = New System.Drawing.Point(200, 0)
        Me.labRR.Name = "labRR"
        Me.labRR.Size = New System.Drawing.Size(36, 14)
        Me.labRR.TabIndex = 150
        Me.labRR.Text = "RR?"
        Me.labRR.Visible = False
        '
        'picGuard
        '
        Me.picGuard.Location = New System.Drawing.Point(0, 0)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(1, 1)
        Me.picGuard.TabIndex = 151
        '
        'Label25
        '
        Me.Label25.AutoSize = False
        Me.Label25.Location = New System.Drawing.Point(413, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 14)
        Me.Label25.TabIndex = 152
        Me.Label25.Text = "Entry fee"
        '
        'txtFee
        '
        Me.txtFee.Location = New System.Drawing.Point(474, 54)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(60, 20)
        Me.txtFee.TabIndex = 153
        '
        'Label27
        '
        Me.Label27.AutoSize = False
        Me.Label27.Location = New System.Drawing.Point(540, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 14)
        Me.Label27.TabIndex = 154
        Me.Label27.Text = "Green fee"
        '
        'txtGreen
        '
        Me.txtGreen.Location = New System.Drawing.Point(604, 54)
        Me.txtGreen.Name = "txtGreen"
        Me.txtGreen.Size = New System.Drawing.Size(60, 20)
        Me.txtGreen.TabIndex = 155
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Location = New System.Drawing.Point(668, 56)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox13.TabIndex = 156
        '
        'Label29
        '
        Me.Label29.AutoSize = False
        Me.Label29.Location = New System.Drawing.Point(413, 78)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 14)
        Me.Label29.TabIndex = 157
        Me.Label29.Text = "Pro up-chg"
        '
        'txtPro
        '
        Me.txtPro.Location = New System.Drawing.Point(474, 76)
        Me.txtPro.Name = "txtPro"
        Me.txtPro.Size = New System.Drawing.Size(60, 20)
        Me.txtPro.TabIndex = 158
        '
        'Label41
        '
        Me.Label41.AutoSize = False
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(540, 78)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(16, 14)
        Me.Label41.TabIndex = 159
        Me.Label41.Text = "?"
        '
        'labFeeVid
        '
        Me.labFeeVid.AutoSize = False
        Me.labFeeVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFeeVid.ForeColor = System.Drawing.Color.Navy
        Me.labFeeVid.Location = New System.Drawing.Point(560, 78)
        Me.labFeeVid.Name = "labFeeVid"
        Me.labFeeVid.Size = New System.Drawing.Size(40, 14)
        Me.labFeeVid.TabIndex = 160
        Me.labFeeVid.Text = "Video"
        '
        'Label40
        '
        Me.Label40.AutoSize = False
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(413, 100)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(60, 14)
        Me.Label40.TabIndex = 161
        Me.Label40.Text = "Buy-Back"
        '
        'txtBBACK
        '
        Me.txtBBACK.Location = New System.Drawing.Point(474, 98)
        Me.txtBBACK.Name = "txtBBACK"
        Me.txtBBACK.Size = New System.Drawing.Size(60, 20)
        Me.txtBBACK.TabIndex = 162
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox17.Location = New System.Drawing.Point(538, 100)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox17.TabIndex = 163
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(560, 100)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox11.TabIndex = 164
        '
        'lblBBPMT
        '
        Me.lblBBPMT.AutoSize = False
        Me.lblBBPMT.Location = New System.Drawing.Point(413, 120)
        Me.lblBBPMT.Name = "lblBBPMT"
        Me.lblBBPMT.Size = New System.Drawing.Size(277, 14)
        Me.lblBBPMT.TabIndex = 165
        Me.lblBBPMT.Text = ""
        Me.lblBBPMT.Visible = False
        '
        'panBBopt
        '
        Me.panBBopt.Controls.Add(Me.RBOne)
        Me.panBBopt.Controls.Add(Me.RB50)
        Me.panBBopt.Controls.Add(Me.Label45)
        Me.panBBopt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panBBopt.Location = New System.Drawing.Point(413, 142)
        Me.panBBopt.Name = "panBBopt"
        Me.panBBopt.Size = New System.Drawing.Size(277, 80)
        Me.panBBopt.TabIndex = 166
        Me.panBBopt.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = False
        Me.Label45.Location = New System.Drawing.Point(2, 2)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(270, 14)
        Me.Label45.TabIndex = 167
        Me.Label45.Text = "Buy-Back option:"
        '
        'RB50
        '
        Me.RB50.Location = New System.Drawing.Point(6, 20)
        Me.RB50.Name = "RB50"
        Me.RB50.Size = New System.Drawing.Size(260, 18)
        Me.RB50.TabIndex = 168
        Me.RB50.Text = "50% more CHIP"
        '
        'RBOne
        '
        Me.RBOne.Location = New System.Drawing.Point(6, 40)
        Me.RBOne.Name = "RBOne"
        Me.RBOne.Size = New System.Drawing.Size(260, 18)
        Me.RBOne.TabIndex = 169
        Me.RBOne.Text = "1 final Do-or-Die CHIP"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.panPayBot)
        Me.Panel11.Controls.Add(Me.lblNoPrize)
        Me.Panel11.Controls.Add(Me.txtPZ12)
        Me.Panel11.Controls.Add(Me.txtPZ11)
        Me.Panel11.Controls.Add(Me.txtPZ10)
        Me.Panel11.Controls.Add(Me.txtPZ9)
        Me.Panel11.Controls.Add(Me.txtPZ8)
        Me.Panel11.Controls.Add(Me.txtPZ7)
        Me.Panel11.Controls.Add(Me.txtPZ6)
        Me.Panel11.Controls.Add(Me.txtPZ5)
        Me.Panel11.Controls.Add(Me.txtPZ4)
        Me.Panel11.Controls.Add(Me.txtPZ3)
        Me.Panel11.Controls.Add(Me.txtPZ2)
        Me.Panel11.Controls.Add(Me.txtPZ1)
        Me.Panel11.Controls.Add(Me.txtPZ0)
        Me.Panel11.Controls.Add(Me.OPtDP12)
        Me.Panel11.Controls.Add(Me.OPtDP11)
        Me.Panel11.Controls.Add(Me.OPtDP10)
        Me.Panel11.Controls.Add(Me.OPtDP9)
        Me.Panel11.Controls.Add(Me.OPtDP8)
        Me.Panel11.Controls.Add(Me.Label43)
        Me.Panel11.Controls.Add(Me.labCloseAdd)
        Me.Panel11.Controls.Add(Me.LabREADME)
        Me.Panel11.Controls.Add(Me.labR5)
        Me.Panel11.Controls.Add(Me.lblPMpot)
        Me.Panel11.Controls.Add(Me.txtPurse)
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Controls.Add(Me.chkBar)
        Me.Panel11.Controls.Add(Me.txtAdded)
        Me.Panel11.Controls.Add(Me.Label30)
        Me.Panel11.Controls.Add(Me.txtPprize)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Controls.Add(Me.lblTtlReg)
        Me.Panel11.Controls.Add(Me.Label23)
        Me.Panel11.Controls.Add(Me.Label31)
        Me.Panel11.Controls.Add(Me.RBman)
        Me.Panel11.Controls.Add(Me.RBcomp)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(413, 142)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(277, 346)
        Me.Panel11.TabIndex = 170
        '
        'Label26
        '
        Me.Label26.AutoSize = False
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(2, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 14)
        Me.Label26.TabIndex = 171
        Me.Label26.Text = "Payouts"
        '
        'RBcomp
        '
        Me.RBcomp.Location = New System.Drawing.Point(64, 0)
        Me.RBcomp.Name = "RBcomp"
        Me.RBcomp.Size = New System.Drawing.Size(80, 18)
        Me.RBcomp.TabIndex = 172
        Me.RBcomp.Text = "Computed"
        '
        'RBman
        '
        Me.RBman.Location = New System.Drawing.Point(146, 0)
        Me.RBman.Name = "RBman"
        Me.RBman.Size = New System.Drawing.Size(70, 18)
        Me.RBman.TabIndex = 173
        Me.RBman.Text = "Manual"
        '
        'Label31
        '
        Me.Label31.AutoSize = False
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(222, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 14)
        Me.Label31.TabIndex = 174
        Me.Label31.Text = "Help"
        '
        'Label23
        '
        Me.Label23.AutoSize = False
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(2, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 14)
        Me.Label23.TabIndex = 175
        Me.Label23.Text = "Total-Fee:"
        '
        'lblTtlReg
        '
        Me.lblTtlReg.AutoSize = False
        Me.lblTtlReg.Location = New System.Drawing.Point(64, 20)
        Me.lblTtlReg.Name = "lblTtlReg"
        Me.lblTtlReg.Size = New System.Drawing.Size(60, 14)
        Me.lblTtlReg.TabIndex = 176
        Me.lblTtlReg.Text = "0.00"
        '
        'Label28
        '
        Me.Label28.AutoSize = False
        Me.Label28.Location = New System.Drawing.Point(130, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 14)
        Me.Label28.TabIndex = 177
        Me.Label28.Text = "% to prize:"
        '
        'txtPprize
        '
        Me.txtPprize.Location = New System.Drawing.Point(206, 18)
        Me.txtPprize.Name = "txtPprize"
        Me.txtPprize.Size = New System.Drawing.Size(50, 20)
        Me.txtPprize.TabIndex = 178
        '
        'Label30
        '
        Me.Label30.AutoSize = False
        Me.Label30.Location = New System.Drawing.Point(2, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 14)
        Me.Label30.TabIndex = 179
        Me.Label30.Text = "Added:"
        '
        'txtAdded
        '
        Me.txtAdded.Location = New System.Drawing.Point(64, 40)
        Me.txtAdded.Name = "txtAdded"
        Me.txtAdded.Size = New System.Drawing.Size(60, 20)
        Me.txtAdded.TabIndex = 180
        '
        'chkBar
        '
        Me.chkBar.Location = New System.Drawing.Point(130, 40)
        Me.chkBar.Name = "chkBar"
        Me.chkBar.Size = New System.Drawing.Size(120, 18)
        Me.chkBar.TabIndex = 181
        Me.chkBar.Text = "Bar matched"
        '
        'Label34
        '
        Me.Label34.AutoSize = False
        Me.Label34.Location = New System.Drawing.Point(2, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 14)
        Me.Label34.TabIndex = 182
        Me.Label34.Text = "Purse:"
        '
        'txtPurse
        '
        Me.txtPurse.AutoSize = False
        Me.txtPurse.Location = New System.Drawing.Point(64, 64)
        Me.txtPurse.Name = "txtPurse"
        Me.txtPurse.Size = New System.Drawing.Size(60, 14)
        Me.txtPurse.TabIndex = 183
        Me.txtPurse.Text = "0.00"
        '
        'lblPMpot
        '
        Me.lblPMpot.AutoSize = False
        Me.lblPMpot.Location = New System.Drawing.Point(130, 64)
        Me.lblPMpot.Name = "lblPMpot"
        Me.lblPMpot.Size = New System.Drawing.Size(140, 14)
        Me.lblPMpot.TabIndex = 184
        Me.lblPMpot.Text = ""
        Me.lblPMpot.Visible = False
        '
        'labR5
        '
        Me.labR5.AutoSize = False
        Me.labR5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labR5.ForeColor = System.Drawing.Color.Navy
        Me.labR5.Location = New System.Drawing.Point(96, 82)
        Me.labR5.Name = "labR5"
        Me.labR5.Size = New System.Drawing.Size(24, 14)
        Me.labR5.TabIndex = 185
        Me.labR5.Text = "n5"
        '
        'LabREADME
        '
        Me.LabREADME.AutoSize = False
        Me.LabREADME.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabREADME.ForeColor = System.Drawing.Color.Navy
        Me.LabREADME.Location = New System.Drawing.Point(124, 82)
        Me.LabREADME.Name = "LabREADME"
        Me.LabREADME.Size = New System.Drawing.Size(50, 14)
        Me.LabREADME.TabIndex = 186
        Me.LabREADME.Text = "Readme"
        Me.LabREADME.Visible = False
        '
        'labCloseAdd
        '
        Me.labCloseAdd.AutoSize = False
        Me.labCloseAdd.Location = New System.Drawing.Point(178, 82)
        Me.labCloseAdd.Name = "labCloseAdd"
        Me.labCloseAdd.Size = New System.Drawing.Size(90, 14)
        Me.labCloseAdd.TabIndex = 187
        Me.labCloseAdd.Text = ""
        '
        'Label43
        '
        Me.Label43.AutoSize = False
        Me.Label43.Location = New System.Drawing.Point(150, 92)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 12)
        Me.Label43.TabIndex = 188
        Me.Label43.Text = "Manual"
        '
        'OPtDP8
        '
        Me.OPtDP8.AutoSize = False
        Me.OPtDP8.Location = New System.Drawing.Point(8, 225)
        Me.OPtDP8.Name = "OPtDP8"
        Me.OPtDP8.Size = New System.Drawing.Size(102, 14)
        Me.OPtDP8.TabIndex = 189
        Me.OPtDP8.Text = "17th to 24th"
        '
        'OPtDP9
        '
        Me.OPtDP9.AutoSize = False
        Me.OPtDP9.Location = New System.Drawing.Point(8, 240)
        Me.OPtDP9.Name = "OPtDP9"
        Me.OPtDP9.Size = New System.Drawing.Size(102, 14)
        Me.OPtDP9.TabIndex = 190
        Me.OPtDP9.Text = "25th to 32nd"
        '
        'OPtDP10
        '
        Me.OPtDP10.AutoSize = False
        Me.OPtDP10.Location = New System.Drawing.Point(8, 255)
        Me.OPtDP10.Name = "OPtDP10"
        Me.OPtDP10.Size = New System.Drawing.Size(102, 14)
        Me.OPtDP10.TabIndex = 191
        Me.OPtDP10.Text = "33rd to 48th"
        '
        'OPtDP11
        '
        Me.OPtDP11.AutoSize = False
        Me.OPtDP11.Location = New System.Drawing.Point(8, 270)
        Me.OPtDP11.Name = "OPtDP11"
        Me.OPtDP11.Size = New System.Drawing.Size(102, 14)
        Me.OPtDP11.TabIndex = 192
        Me.OPtDP11.Text = "49th to 64th"
        '
        'OPtDP12
        '
        Me.OPtDP12.AutoSize = False
        Me.OPtDP12.Location = New System.Drawing.Point(8, 285)
        Me.OPtDP12.Name = "OPtDP12"
        Me.OPtDP12.Size = New System.Drawing.Size(102, 14)
        Me.OPtDP12.TabIndex = 193
        Me.OPtDP12.Text = "65th to 96th"
        '
        'txtPZ0
        '
        Me.txtPZ0.AutoSize = False
        Me.txtPZ0.Location = New System.Drawing.Point(150, 105)
        Me.txtPZ0.Name = "txtPZ0"
        Me.txtPZ0.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ0.TabIndex = 194
        '
        'txtPZ1
        '
        Me.txtPZ1.AutoSize = False
        Me.txtPZ1.Location = New System.Drawing.Point(150, 120)
        Me.txtPZ1.Name = "txtPZ1"
        Me.txtPZ1.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ1.TabIndex = 195
        '
        'txtPZ2
        '
        Me.txtPZ2.AutoSize = False
        Me.txtPZ2.Location = New System.Drawing.Point(150, 135)
        Me.txtPZ2.Name = "txtPZ2"
        Me.txtPZ2.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ2.TabIndex = 196
        '
        'txtPZ3
        '
        Me.txtPZ3.AutoSize = False
        Me.txtPZ3.Location = New System.Drawing.Point(150, 150)
        Me.txtPZ3.Name = "txtPZ3"
        Me.txtPZ3.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ3.TabIndex = 197
        '
        'txtPZ4
        '
        Me.txtPZ4.AutoSize = False
        Me.txtPZ4.Location = New System.Drawing.Point(150, 165)
        Me.txtPZ4.Name = "txtPZ4"
        Me.txtPZ4.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ4.TabIndex = 198
        '
        'txtPZ5
        '
        Me.txtPZ5.AutoSize = False
        Me.txtPZ5.Location = New System.Drawing.Point(150, 180)
        Me.txtPZ5.Name = "txtPZ5"
        Me.txtPZ5.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ5.TabIndex = 199
        '
        'txtPZ6
        '
        Me.txtPZ6.AutoSize = False
        Me.txtPZ6.Location = New System.Drawing.Point(150, 195)
        Me.txtPZ6.Name = "txtPZ6"
        Me.txtPZ6.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ6.TabIndex = 200
        '
        'txtPZ7
        '
        Me.txtPZ7.AutoSize = False
        Me.txtPZ7.Location = New System.Drawing.Point(150, 210)
        Me.txtPZ7.Name = "txtPZ7"
        Me.txtPZ7.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ7.TabIndex = 201
        '
        'txtPZ8
        '
        Me.txtPZ8.AutoSize = False
        Me.txtPZ8.Location = New System.Drawing.Point(150, 225)
        Me.txtPZ8.Name = "txtPZ8"
        Me.txtPZ8.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ8.TabIndex = 202
        '
        'txtPZ9
        '
        Me.txtPZ9.AutoSize = False
        Me.txtPZ9.Location = New System.Drawing.Point(150, 240)
        Me.txtPZ9.Name = "txtPZ9"
        Me.txtPZ9.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ9.TabIndex = 203
        '
        'txtPZ10
        '
        Me.txtPZ10.AutoSize = False
        Me.txtPZ10.Location = New System.Drawing.Point(150, 255)
        Me.txtPZ10.Name = "txtPZ10"
        Me.txtPZ10.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ10.TabIndex = 204
        '
        'txtPZ11
        '
        Me.txtPZ11.AutoSize = False
        Me.txtPZ11.Location = New System.Drawing.Point(150, 270)
        Me.txtPZ11.Name = "txtPZ11"
        Me.txtPZ11.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ11.TabIndex = 205
        '
        'txtPZ12
        '
        Me.txtPZ12.AutoSize = False
        Me.txtPZ12.Location = New System.Drawing.Point(150, 285)
        Me.txtPZ12.Name = "txtPZ12"
        Me.txtPZ12.Size = New System.Drawing.Size(60, 14)
        Me.txtPZ12.TabIndex = 206
        '
        'lblNoPrize
        '
        Me.lblNoPrize.AutoSize = False
        Me.lblNoPrize.Location = New System.Drawing.Point(6, 104)
        Me.lblNoPrize.Name = "lblNoPrize"
        Me.lblNoPrize.Size = New System.Drawing.Size(260, 100)
        Me.lblNoPrize.TabIndex = 207
        Me.lblNoPrize.Text = "No prize can be computed for this registration count."
        Me.lblNoPrize.Visible = False
        '
        'panPayBot
        '
        Me.panPayBot.Controls.Add(Me.picPayGuard)
        Me.panPayBot.Controls.Add(Me.lblPayHtml)
        Me.panPayBot.Controls.Add(Me.btnEditPayout)
        Me.panPayBot.Location = New System.Drawing.Point(0, 303)
        Me.panPayBot.Name = "panPayBot"
        Me.panPayBot.Size = New System.Drawing.Size(275, 42)
        Me.panPayBot.TabIndex = 208
        '
        'btnEditPayout
        '
        Me.btnEditPayout.AutoSize = False
        Me.btnEditPayout.BackColor = System.Drawing.Color.Gainsboro
        Me.btnEditPayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnEditPayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditPayout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEditPayout.Location = New System.Drawing.Point(4, 4)
        Me.btnEditPayout.Name = "btnEditPayout"
        Me.btnEditPayout.Size = New System.Drawing.Size(120, 18)
        Me.btnEditPayout.TabIndex = 209
        Me.btnEditPayout.Text = "Edit payout table"
        '
        'lblPayHtml
        '
        Me.lblPayHtml.AutoSize = False
        Me.lblPayHtml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPayHtml.ForeColor = System.Drawing.Color.Navy
        Me.lblPayHtml.Location = New System.Drawing.Point(130, 4)
        Me.lblPayHtml.Name = "lblPayHtml"
        Me.lblPayHtml.Size = New System.Drawing.Size(80, 18)
        Me.lblPayHtml.TabIndex = 210
        Me.lblPayHtml.Text = "Payout HTML"
        '
        'picPayGuard
        '
        Me.picPayGuard.Location = New System.Drawing.Point(260, 4)
        Me.picPayGuard.Name = "picPayGuard"
        Me.picPayGuard.Size = New System.Drawing.Size(1, 1)
        Me.picPayGuard.TabIndex = 211
        '
        'panInfo
        '
        Me.panInfo.Controls.Add(Me.Label42)
        Me.panInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panInfo.Location = New System.Drawing.Point(413, 138)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(277, 350)
        Me.panInfo.TabIndex = 212
        Me.panInfo.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = False
        Me.Label42.Location = New System.Drawing.Point(4, 4)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(266, 120)
        Me.Label42.TabIndex = 213
        Me.Label42.Text = "Computed payouts are not available for this format.  Enter the prizes detail in the public note."
        '
        'Label11
        '
        Me.Label11.AutoSize = False
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(413, 492)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 14)
        Me.Label11.TabIndex = 214
        Me.Label11.Text = "Rules / info lines (5)"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Location = New System.Drawing.Point(668, 492)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox6.TabIndex = 215
        '
        'txtAI1
        '
        Me.txtAI1.Location = New System.Drawing.Point(413, 508)
        Me.txtAI1.Name = "txtAI1"
        Me.txtAI1.Size = New System.Drawing.Size(277, 20)
        Me.txtAI1.TabIndex = 216
        '
        'txtAI2
        '
        Me.txtAI2.Location = New System.Drawing.Point(413, 530)
        Me.txtAI2.Name = "txtAI2"
        Me.txtAI2.Size = New System.Drawing.Size(277, 20)
        Me.txtAI2.TabIndex = 217
        '
        'txtAI3
        '
        Me.txtAI3.Location = New System.Drawing.Point(413, 552)
        Me.txtAI3.Name = "txtAI3"
        Me.txtAI3.Size = New System.Drawing.Size(277, 20)
        Me.txtAI3.TabIndex = 218
        '
        'txtAI4
        '
        Me.txtAI4.Location = New System.Drawing.Point(413, 574)
        Me.txtAI4.Name = "txtAI4"
        Me.txtAI4.Size = New System.Drawing.Size(277, 20)
        Me.txtAI4.TabIndex = 219
        '
        'txtAI5
        '
        Me.txtAI5.Location = New System.Drawing.Point(413, 596)
        Me.txtAI5.Name = "txtAI5"
        Me.txtAI5.Size = New System.Drawing.Size(277, 20)
        Me.txtAI5.TabIndex = 220
        '
        'lblHeadList
        '
        Me.lblHeadList.AutoSize = False
        Me.lblHeadList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHeadList.ForeColor = System.Drawing.Color.Navy
        Me.lblHeadList.Location = New System.Drawing.Point(696, 40)
        Me.lblHeadList.Name = "lblHeadList"
        Me.lblHeadList.Size = New System.Drawing.Size(200, 14)
        Me.lblHeadList.TabIndex = 221
        Me.lblHeadList.Text = "Ordered by Registration"
        '
        'chkRoster
        '
        Me.chkRoster.Location = New System.Drawing.Point(900, 38)
        Me.chkRoster.Name = "chkRoster"
        Me.chkRoster.Size = New System.Drawing.Size(100, 16)
        Me.chkRoster.TabIndex = 222
        Me.chkRoster.Text = "Roster on main"
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(696, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(304, 16)
        Me.Label14.TabIndex = 223
        Me.Label14.Text = "Pos.    Player SK  Leag  BP    Due   G"
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.AllowDrop = True
        Me.List2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.List2.IntegralHeight = False
        Me.List2.Location = New System.Drawing.Point(696, 76)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(304, 268)
        Me.List2.TabIndex = 224
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.DarkGreen
        Me.Image1.Location = New System.Drawing.Point(696, 76)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(304, 268)
        Me.Image1.TabIndex = 225
        Me.Image1.Visible = False
        '
        'panTtl
        '
        Me.panTtl.Controls.Add(Me.lblRosterHtml)
        Me.panTtl.Controls.Add(Me.lblBD)
        Me.panTtl.Controls.Add(Me.lblTB)
        Me.panTtl.Controls.Add(Me.lblTC)
        Me.panTtl.Controls.Add(Me.lblCPot)
        Me.panTtl.Controls.Add(Me.Label3)
        Me.panTtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTtl.Location = New System.Drawing.Point(696, 346)
        Me.panTtl.Name = "panTtl"
        Me.panTtl.Size = New System.Drawing.Size(304, 42)
        Me.panTtl.TabIndex = 226
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(2, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 14)
        Me.Label3.TabIndex = 227
        Me.Label3.Text = "Totals"
        '
        'lblTC
        '
        Me.lblTC.AutoSize = False
        Me.lblTC.Location = New System.Drawing.Point(44, 6)
        Me.lblTC.Name = "lblTC"
        Me.lblTC.Size = New System.Drawing.Size(60, 14)
        Me.lblTC.TabIndex = 228
        Me.lblTC.Text = "0.00"
        '
        'lblCPot
        '
        Me.lblCPot.AutoSize = False
        Me.lblCPot.Location = New System.Drawing.Point(44, 24)
        Me.lblCPot.Name = "lblCPot"
        Me.lblCPot.Size = New System.Drawing.Size(60, 14)
        Me.lblCPot.TabIndex = 232
        Me.lblCPot.Text = "0.00"
        '
        'lblTB
        '
        Me.lblTB.AutoSize = False
        Me.lblTB.Location = New System.Drawing.Point(108, 6)
        Me.lblTB.Name = "lblTB"
        Me.lblTB.Size = New System.Drawing.Size(40, 14)
        Me.lblTB.TabIndex = 229
        Me.lblTB.Text = "0"
        '
        'lblBD
        '
        Me.lblBD.AutoSize = False
        Me.lblBD.Location = New System.Drawing.Point(152, 6)
        Me.lblBD.Name = "lblBD"
        Me.lblBD.Size = New System.Drawing.Size(70, 14)
        Me.lblBD.TabIndex = 230
        Me.lblBD.Text = "0.00"
        '
        'lblRosterHtml
        '
        Me.lblRosterHtml.AutoSize = False
        Me.lblRosterHtml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRosterHtml.ForeColor = System.Drawing.Color.Navy
        Me.lblRosterHtml.Location = New System.Drawing.Point(228, 6)
        Me.lblRosterHtml.Name = "lblRosterHtml"
        Me.lblRosterHtml.Size = New System.Drawing.Size(72, 14)
        Me.lblRosterHtml.TabIndex = 231
        Me.lblRosterHtml.Text = "Roster HTML"
        '
        'panMix
        '
        Me.panMix.Controls.Add(Me.rb6)
        Me.panMix.Controls.Add(Me.rb5)
        Me.panMix.Controls.Add(Me.rb4)
        Me.panMix.Controls.Add(Me.rb3)
        Me.panMix.Controls.Add(Me.rb2)
        Me.panMix.Controls.Add(Me.rb1)
        Me.panMix.Controls.Add(Me.PictureBox3)
        Me.panMix.Controls.Add(Me.Label33)
        Me.panMix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMix.Location = New System.Drawing.Point(696, 342)
        Me.panMix.Name = "panMix"
        Me.panMix.Size = New System.Drawing.Size(304, 50)
        Me.panMix.TabIndex = 232
        Me.panMix.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = False
        Me.Label33.Location = New System.Drawing.Point(2, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(200, 14)
        Me.Label33.TabIndex = 233
        Me.Label33.Text = "Switch to single at:"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(280, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox3.TabIndex = 234
        '
        'rb1
        '
        Me.rb1.Location = New System.Drawing.Point(2, 20)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(48, 18)
        Me.rb1.TabIndex = 235
        Me.rb1.Text = "32nd"
        '
        'rb2
        '
        Me.rb2.Location = New System.Drawing.Point(52, 20)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(48, 18)
        Me.rb2.TabIndex = 236
        Me.rb2.Text = "16th"
        '
        'rb3
        '
        Me.rb3.Location = New System.Drawing.Point(102, 20)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(46, 18)
        Me.rb3.TabIndex = 237
        Me.rb3.Text = "8th"
        '
        'rb4
        '
        Me.rb4.Location = New System.Drawing.Point(150, 20)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(46, 18)
        Me.rb4.TabIndex = 238
        Me.rb4.Text = "4th"
        '
        'rb5
        '
        Me.rb5.Location = New System.Drawing.Point(198, 20)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(50, 18)
        Me.rb5.TabIndex = 239
        Me.rb5.Text = "Semi"
        '
        'rb6
        '
        Me.rb6.Location = New System.Drawing.Point(250, 20)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(50, 18)
        Me.rb6.TabIndex = 240
        Me.rb6.Text = "Final"
        '
        'panMOD
        '
        Me.panMOD.Controls.Add(Me.CKX)
        Me.panMOD.Controls.Add(Me.RMB4)
        Me.panMOD.Controls.Add(Me.RMB3)
        Me.panMOD.Controls.Add(Me.RMB2)
        Me.panMOD.Controls.Add(Me.RMB1)
        Me.panMOD.Controls.Add(Me.PictureBox10)
        Me.panMOD.Controls.Add(Me.Label37)
        Me.panMOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMOD.Location = New System.Drawing.Point(696, 342)
        Me.panMOD.Name = "panMOD"
        Me.panMOD.Size = New System.Drawing.Size(304, 50)
        Me.panMOD.TabIndex = 241
        Me.panMOD.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = False
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(2, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(160, 14)
        Me.Label37.TabIndex = 242
        Me.Label37.Text = "Missed bracket:"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Location = New System.Drawing.Point(280, 2)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(18, 14)
        Me.PictureBox10.TabIndex = 243
        '
        'RMB1
        '
        Me.RMB1.Location = New System.Drawing.Point(2, 20)
        Me.RMB1.Name = "RMB1"
        Me.RMB1.Size = New System.Drawing.Size(50, 18)
        Me.RMB1.TabIndex = 244
        Me.RMB1.Text = "/16L"
        '
        'RMB2
        '
        Me.RMB2.Location = New System.Drawing.Point(54, 20)
        Me.RMB2.Name = "RMB2"
        Me.RMB2.Size = New System.Drawing.Size(46, 18)
        Me.RMB2.TabIndex = 245
        Me.RMB2.Text = "/8L"
        '
        'RMB3
        '
        Me.RMB3.Location = New System.Drawing.Point(102, 20)
        Me.RMB3.Name = "RMB3"
        Me.RMB3.Size = New System.Drawing.Size(46, 18)
        Me.RMB3.TabIndex = 246
        Me.RMB3.Text = "/4L"
        '
        'RMB4
        '
        Me.RMB4.Location = New System.Drawing.Point(150, 20)
        Me.RMB4.Name = "RMB4"
        Me.RMB4.Size = New System.Drawing.Size(46, 18)
        Me.RMB4.TabIndex = 247
        Me.RMB4.Text = "/2L"
        '
        'CKX
        '
        Me.CKX.Location = New System.Drawing.Point(200, 20)
        Me.CKX.Name = "CKX"
        Me.CKX.Size = New System.Drawing.Size(90, 18)
        Me.CKX.TabIndex = 248
        Me.CKX.Text = "Extended"
        '
        'lblRegist
        '
        Me.lblRegist.AutoSize = False
        Me.lblRegist.Location = New System.Drawing.Point(696, 396)
        Me.lblRegist.Name = "lblRegist"
        Me.lblRegist.Size = New System.Drawing.Size(304, 14)
        Me.lblRegist.TabIndex = 249
        Me.lblRegist.Text = ""
        '
        'labWarnSkill
        '
        Me.labWarnSkill.AutoSize = False
        Me.labWarnSkill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labWarnSkill.ForeColor = System.Drawing.Color.Navy
        Me.labWarnSkill.Location = New System.Drawing.Point(696, 380)
        Me.labWarnSkill.Name = "labWarnSkill"
        Me.labWarnSkill.Size = New System.Drawing.Size(304, 14)
        Me.labWarnSkill.TabIndex = 250
        Me.labWarnSkill.Text = "Some players have no skill rating (click)"
        Me.labWarnSkill.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = False
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(696, 412)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 14)
        Me.Label48.TabIndex = 251
        Me.Label48.Text = "10) Draw"
        '
        'lblAttIn
        '
        Me.lblAttIn.AutoSize = False
        Me.lblAttIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAttIn.ForeColor = System.Drawing.Color.Navy
        Me.lblAttIn.Location = New System.Drawing.Point(940, 412)
        Me.lblAttIn.Name = "lblAttIn"
        Me.lblAttIn.Size = New System.Drawing.Size(28, 14)
        Me.lblAttIn.TabIndex = 252
        Me.lblAttIn.Text = "All in"
        Me.lblAttIn.Visible = False
        '
        'lblAttOut
        '
        Me.lblAttOut.AutoSize = False
        Me.lblAttOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAttOut.ForeColor = System.Drawing.Color.Navy
        Me.lblAttOut.Location = New System.Drawing.Point(970, 412)
        Me.lblAttOut.Name = "lblAttOut"
        Me.lblAttOut.Size = New System.Drawing.Size(30, 14)
        Me.lblAttOut.TabIndex = 253
        Me.lblAttOut.Text = "Out"
        Me.lblAttOut.Visible = False
        '
        'cmdAssign
        '
        Me.cmdAssign.AutoSize = False
        Me.cmdAssign.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdAssign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdAssign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAssign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAssign.Location = New System.Drawing.Point(696, 430)
        Me.cmdAssign.Name = "cmdAssign"
        Me.cmdAssign.Size = New System.Drawing.Size(150, 24)
        Me.cmdAssign.TabIndex = 254
        Me.cmdAssign.Text = "Draw Tour Bracket"
        '
        'Command5
        '
        Me.Command5.AutoSize = False
        Me.Command5.BackColor = System.Drawing.Color.Gainsboro
        Me.Command5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command5.Location = New System.Drawing.Point(850, 430)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(150, 24)
        Me.Command5.TabIndex = 255
        Me.Command5.Text = "Randomize Roster (0)"
        '
        'panSplit
        '
        Me.panSplit.Controls.Add(Me.RBS16)
        Me.panSplit.Controls.Add(Me.RBS8)
        Me.panSplit.Controls.Add(Me.RBS4)
        Me.panSplit.Controls.Add(Me.RBS2)
        Me.panSplit.Controls.Add(Me.Label47)
        Me.panSplit.Controls.Add(Me.labSplit)
        Me.panSplit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSplit.Location = New System.Drawing.Point(850, 430)
        Me.panSplit.Name = "panSplit"
        Me.panSplit.Size = New System.Drawing.Size(150, 40)
        Me.panSplit.TabIndex = 256
        Me.panSplit.Visible = False
        '
        'labSplit
        '
        Me.labSplit.AutoSize = False
        Me.labSplit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSplit.ForeColor = System.Drawing.Color.Navy
        Me.labSplit.Location = New System.Drawing.Point(2, 2)
        Me.labSplit.Name = "labSplit"
        Me.labSplit.Size = New System.Drawing.Size(60, 14)
        Me.labSplit.TabIndex = 257
        Me.labSplit.Text = "Split:"
        '
        'Label47
        '
        Me.Label47.AutoSize = False
        Me.Label47.Location = New System.Drawing.Point(64, 2)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 14)
        Me.Label47.TabIndex = 258
        Me.Label47.Text = "sections"
        '
        'RBS2
        '
        Me.RBS2.Location = New System.Drawing.Point(2, 20)
        Me.RBS2.Name = "RBS2"
        Me.RBS2.Size = New System.Drawing.Size(34, 18)
        Me.RBS2.TabIndex = 259
        Me.RBS2.Text = "2"
        '
        'RBS4
        '
        Me.RBS4.Location = New System.Drawing.Point(38, 20)
        Me.RBS4.Name = "RBS4"
        Me.RBS4.Size = New System.Drawing.Size(34, 18)
        Me.RBS4.TabIndex = 260
        Me.RBS4.Text = "4"
        '
        'RBS8
        '
        Me.RBS8.Location = New System.Drawing.Point(74, 20)
        Me.RBS8.Name = "RBS8"
        Me.RBS8.Size = New System.Drawing.Size(34, 18)
        Me.RBS8.TabIndex = 261
        Me.RBS8.Text = "8"
        '
        'RBS16
        '
        Me.RBS16.Location = New System.Drawing.Point(110, 20)
        Me.RBS16.Name = "RBS16"
        Me.RBS16.Size = New System.Drawing.Size(38, 18)
        Me.RBS16.TabIndex = 262
        Me.RBS16.Text = "16"
        '
        'btnDatabase
        '
        Me.btnDatabase.AutoSize = False
        Me.btnDatabase.BackColor = System.Drawing.Color.Gainsboro
        Me.btnDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDatabase.Location = New System.Drawing.Point(696, 474)
        Me.btnDatabase.Name = "btnDatabase"
        Me.btnDatabase.Size = New System.Drawing.Size(150, 24)
        Me.btnDatabase.TabIndex = 263
        Me.btnDatabase.Text = "Register from Database"
        '
        'Command4
        '
        Me.Command4.AutoSize = False
        Me.Command4.BackColor = System.Drawing.Color.Gainsboro
        Me.Command4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command4.Location = New System.Drawing.Point(850, 474)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(150, 24)
        Me.Command4.TabIndex = 264
        Me.Command4.Text = "Print Roster"
        '
        'lblUpload
        '
        Me.lblUpload.AutoSize = False
        Me.lblUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpload.ForeColor = System.Drawing.Color.Navy
        Me.lblUpload.Location = New System.Drawing.Point(696, 504)
        Me.lblUpload.Name = "lblUpload"
        Me.lblUpload.Size = New System.Drawing.Size(100, 14)
        Me.lblUpload.TabIndex = 265
        Me.lblUpload.Text = "Upload"
        '
        'PicStart
        '
        Me.PicStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicStart.AutoScroll = True
        Me.PicStart.Location = New System.Drawing.Point(696, 522)
        Me.PicStart.Name = "PicStart"
        Me.PicStart.Size = New System.Drawing.Size(304, 110)
        Me.PicStart.TabIndex = 266
        Me.PicStart.Visible = False
        '
        'Frame8
        '
        Me.Frame8.Controls.Add(Me.Command1)
        Me.Frame8.Controls.Add(Me.labBill)
        Me.Frame8.Controls.Add(Me.txtPaid)
        Me.Frame8.Controls.Add(Me.lblED8)
        Me.Frame8.Controls.Add(Me.lblTotalDue)
        Me.Frame8.Controls.Add(Me.lblED7)
        Me.Frame8.Controls.Add(Me.labBPinfo)
        Me.Frame8.Controls.Add(Me.txtED)
        Me.Frame8.Controls.Add(Me.lblED5)
        Me.Frame8.Controls.Add(Me.Label46)
        Me.Frame8.Controls.Add(Me.picXtra)
        Me.Frame8.Controls.Add(Me.txtXtra)
        Me.Frame8.Controls.Add(Me.lblXtra)
        Me.Frame8.Controls.Add(Me.lblPro)
        Me.Frame8.Controls.Add(Me.lblGreen)
        Me.Frame8.Controls.Add(Me.Label4)
        Me.Frame8.Controls.Add(Me.lblOwner2)
        Me.Frame8.Controls.Add(Me.lblOwner1)
        Me.Frame8.Controls.Add(Me.lblOwner0)
        Me.Frame8.Controls.Add(Me.lblED3)
        Me.Frame8.Controls.Add(Me.lblPfee)
        Me.Frame8.Controls.Add(Me.lblED10)
        Me.Frame8.Controls.Add(Me.panMemFargo)
        Me.Frame8.Controls.Add(Me.lblRating)
        Me.Frame8.Controls.Add(Me.lblED2)
        Me.Frame8.Controls.Add(Me.lblMD)
        Me.Frame8.Controls.Add(Me.lblED11)
        Me.Frame8.Controls.Add(Me.chkSeed)
        Me.Frame8.Controls.Add(Me.lblED4)
        Me.Frame8.Controls.Add(Me.lblSeq)
        Me.Frame8.Controls.Add(Me.Label8)
        Me.Frame8.Controls.Add(Me.lblBNR)
        Me.Frame8.Controls.Add(Me.labCheckedOut)
        Me.Frame8.Controls.Add(Me.labCheckedIn)
        Me.Frame8.Controls.Add(Me.lblUnderRank)
        Me.Frame8.Controls.Add(Me.lblEloMe)
        Me.Frame8.Controls.Add(Me.lblLea)
        Me.Frame8.Controls.Add(Me.Label36)
        Me.Frame8.Controls.Add(Me.lblED6)
        Me.Frame8.Controls.Add(Me.lblED1)
        Me.Frame8.Controls.Add(Me.lblED0)
        Me.Frame8.Controls.Add(Me.picPerCard)
        Me.Frame8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frame8.Location = New System.Drawing.Point(1005, 40)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(230, 592)
        Me.Frame8.TabIndex = 267
        Me.Frame8.Visible = False
        '
        'picPerCard
        '
        Me.picPerCard.Controls.Add(Me.picPerson)
        Me.picPerCard.BackColor = System.Drawing.Color.Gainsboro
        Me.picPerCard.Location = New System.Drawing.Point(4, 4)
        Me.picPerCard.Name = "picPerCard"
        Me.picPerCard.Size = New System.Drawing.Size(96, 120)
        Me.picPerCard.TabIndex = 268
        '
        'picPerson
        '
        Me.picPerson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPerson.Location = New System.Drawing.Point(0, 0)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.Size = New System.Drawing.Size(96, 120)
        Me.picPerson.TabIndex = 269
        '
        'lblED0
        '
        Me.lblED0.AutoSize = False
        Me.lblED0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED0.Location = New System.Drawing.Point(104, 4)
        Me.lblED0.Name = "lblED0"
        Me.lblED0.Size = New System.Drawing.Size(122, 16)
        Me.lblED0.TabIndex = 270
        Me.lblED0.Text = ""
        '
        'lblED1
        '
        Me.lblED1.AutoSize = False
        Me.lblED1.Location = New System.Drawing.Point(104, 22)
        Me.lblED1.Name = "lblED1"
        Me.lblED1.Size = New System.Drawing.Size(60, 14)
        Me.lblED1.TabIndex = 271
        Me.lblED1.Text = "POS#"
        '
        'lblED6
        '
        Me.lblED6.AutoSize = False
        Me.lblED6.Location = New System.Drawing.Point(166, 22)
        Me.lblED6.Name = "lblED6"
        Me.lblED6.Size = New System.Drawing.Size(60, 14)
        Me.lblED6.TabIndex = 272
        Me.lblED6.Text = "D#"
        '
        'Label36
        '
        Me.Label36.AutoSize = False
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(104, 38)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(122, 14)
        Me.Label36.TabIndex = 273
        Me.Label36.Text = "Edit database record"
        '
        'lblLea
        '
        Me.lblLea.AutoSize = False
        Me.lblLea.Location = New System.Drawing.Point(104, 54)
        Me.lblLea.Name = "lblLea"
        Me.lblLea.Size = New System.Drawing.Size(60, 14)
        Me.lblLea.TabIndex = 274
        Me.lblLea.Text = ""
        '
        'lblEloMe
        '
        Me.lblEloMe.AutoSize = False
        Me.lblEloMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEloMe.ForeColor = System.Drawing.Color.Navy
        Me.lblEloMe.Location = New System.Drawing.Point(166, 54)
        Me.lblEloMe.Name = "lblEloMe"
        Me.lblEloMe.Size = New System.Drawing.Size(60, 14)
        Me.lblEloMe.TabIndex = 275
        Me.lblEloMe.Text = ""
        '
        'lblUnderRank
        '
        Me.lblUnderRank.AutoSize = False
        Me.lblUnderRank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUnderRank.ForeColor = System.Drawing.Color.Navy
        Me.lblUnderRank.Location = New System.Drawing.Point(104, 70)
        Me.lblUnderRank.Name = "lblUnderRank"
        Me.lblUnderRank.Size = New System.Drawing.Size(122, 14)
        Me.lblUnderRank.TabIndex = 276
        Me.lblUnderRank.Text = "Under-ranked!"
        Me.lblUnderRank.Visible = False
        '
        'labCheckedIn
        '
        Me.labCheckedIn.AutoSize = False
        Me.labCheckedIn.Location = New System.Drawing.Point(104, 86)
        Me.labCheckedIn.Name = "labCheckedIn"
        Me.labCheckedIn.Size = New System.Drawing.Size(60, 14)
        Me.labCheckedIn.TabIndex = 277
        Me.labCheckedIn.Text = "Checked in"
        Me.labCheckedIn.Visible = False
        '
        'labCheckedOut
        '
        Me.labCheckedOut.AutoSize = False
        Me.labCheckedOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCheckedOut.ForeColor = System.Drawing.Color.Navy
        Me.labCheckedOut.Location = New System.Drawing.Point(104, 86)
        Me.labCheckedOut.Name = "labCheckedOut"
        Me.labCheckedOut.Size = New System.Drawing.Size(60, 14)
        Me.labCheckedOut.TabIndex = 278
        Me.labCheckedOut.Text = "Not in"
        '
        'lblBNR
        '
        Me.lblBNR.AutoSize = False
        Me.lblBNR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBNR.ForeColor = System.Drawing.Color.Navy
        Me.lblBNR.Location = New System.Drawing.Point(166, 86)
        Me.lblBNR.Name = "lblBNR"
        Me.lblBNR.Size = New System.Drawing.Size(60, 14)
        Me.lblBNR.TabIndex = 279
        Me.lblBNR.Text = ""
        Me.lblBNR.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Location = New System.Drawing.Point(104, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 14)
        Me.Label8.TabIndex = 280
        Me.Label8.Text = "Seq:"
        '
        'lblSeq
        '
        Me.lblSeq.AutoSize = False
        Me.lblSeq.Location = New System.Drawing.Point(146, 104)
        Me.lblSeq.Name = "lblSeq"
        Me.lblSeq.Size = New System.Drawing.Size(40, 14)
        Me.lblSeq.TabIndex = 281
        Me.lblSeq.Text = ""
        '
        'lblED4
        '
        Me.lblED4.AutoSize = False
        Me.lblED4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblED4.ForeColor = System.Drawing.Color.Navy
        Me.lblED4.Location = New System.Drawing.Point(4, 130)
        Me.lblED4.Name = "lblED4"
        Me.lblED4.Size = New System.Drawing.Size(50, 14)
        Me.lblED4.TabIndex = 282
        Me.lblED4.Text = "Seeded"
        '
        'chkSeed
        '
        Me.chkSeed.Location = New System.Drawing.Point(56, 128)
        Me.chkSeed.Name = "chkSeed"
        Me.chkSeed.Size = New System.Drawing.Size(16, 16)
        Me.chkSeed.TabIndex = 283
        '
        'lblED11
        '
        Me.lblED11.AutoSize = False
        Me.lblED11.Location = New System.Drawing.Point(80, 130)
        Me.lblED11.Name = "lblED11"
        Me.lblED11.Size = New System.Drawing.Size(40, 14)
        Me.lblED11.TabIndex = 284
        Me.lblED11.Text = "Draw:"
        '
        'lblMD
        '
        Me.lblMD.AutoSize = False
        Me.lblMD.Location = New System.Drawing.Point(122, 130)
        Me.lblMD.Name = "lblMD"
        Me.lblMD.Size = New System.Drawing.Size(50, 14)
        Me.lblMD.TabIndex = 285
        Me.lblMD.Text = ""
        '
        'lblED2
        '
        Me.lblED2.AutoSize = False
        Me.lblED2.Location = New System.Drawing.Point(4, 150)
        Me.lblED2.Name = "lblED2"
        Me.lblED2.Size = New System.Drawing.Size(60, 14)
        Me.lblED2.TabIndex = 286
        Me.lblED2.Text = "Rating:"
        '
        'lblRating
        '
        Me.lblRating.AutoSize = False
        Me.lblRating.Location = New System.Drawing.Point(66, 150)
        Me.lblRating.Name = "lblRating"
        Me.lblRating.Size = New System.Drawing.Size(160, 14)
        Me.lblRating.TabIndex = 287
        Me.lblRating.Text = ""
        '
        'panMemFargo
        '
        Me.panMemFargo.Controls.Add(Me.lblED9)
        Me.panMemFargo.Controls.Add(Me.lblMemFargo)
        Me.panMemFargo.Location = New System.Drawing.Point(4, 166)
        Me.panMemFargo.Name = "panMemFargo"
        Me.panMemFargo.Size = New System.Drawing.Size(222, 18)
        Me.panMemFargo.TabIndex = 288
        '
        'lblMemFargo
        '
        Me.lblMemFargo.AutoSize = False
        Me.lblMemFargo.Location = New System.Drawing.Point(62, 2)
        Me.lblMemFargo.Name = "lblMemFargo"
        Me.lblMemFargo.Size = New System.Drawing.Size(156, 14)
        Me.lblMemFargo.TabIndex = 289
        Me.lblMemFargo.Text = ""
        '
        'lblED9
        '
        Me.lblED9.AutoSize = False
        Me.lblED9.Location = New System.Drawing.Point(0, 2)
        Me.lblED9.Name = "lblED9"
        Me.lblED9.Size = New System.Drawing.Size(60, 14)
        Me.lblED9.TabIndex = 290
        Me.lblED9.Text = "Fargo:"
        '
        'lblED10
        '
        Me.lblED10.AutoSize = False
        Me.lblED10.Location = New System.Drawing.Point(4, 190)
        Me.lblED10.Name = "lblED10"
        Me.lblED10.Size = New System.Drawing.Size(60, 14)
        Me.lblED10.TabIndex = 291
        Me.lblED10.Text = "Entry:"
        '
        'lblPfee
        '
        Me.lblPfee.AutoSize = False
        Me.lblPfee.Location = New System.Drawing.Point(66, 190)
        Me.lblPfee.Name = "lblPfee"
        Me.lblPfee.Size = New System.Drawing.Size(60, 14)
        Me.lblPfee.TabIndex = 292
        Me.lblPfee.Text = "0.00"
        '
        'lblED3
        '
        Me.lblED3.AutoSize = False
        Me.lblED3.Location = New System.Drawing.Point(130, 190)
        Me.lblED3.Name = "lblED3"
        Me.lblED3.Size = New System.Drawing.Size(50, 14)
        Me.lblED3.TabIndex = 293
        Me.lblED3.Text = "Auction:"
        '
        'lblOwner0
        '
        Me.lblOwner0.AutoSize = False
        Me.lblOwner0.Location = New System.Drawing.Point(4, 206)
        Me.lblOwner0.Name = "lblOwner0"
        Me.lblOwner0.Size = New System.Drawing.Size(60, 14)
        Me.lblOwner0.TabIndex = 294
        Me.lblOwner0.Text = "Owner:"
        '
        'lblOwner1
        '
        Me.lblOwner1.AutoSize = False
        Me.lblOwner1.Location = New System.Drawing.Point(66, 206)
        Me.lblOwner1.Name = "lblOwner1"
        Me.lblOwner1.Size = New System.Drawing.Size(100, 14)
        Me.lblOwner1.TabIndex = 295
        Me.lblOwner1.Text = ""
        '
        'lblOwner2
        '
        Me.lblOwner2.AutoSize = False
        Me.lblOwner2.Location = New System.Drawing.Point(170, 206)
        Me.lblOwner2.Name = "lblOwner2"
        Me.lblOwner2.Size = New System.Drawing.Size(56, 14)
        Me.lblOwner2.TabIndex = 296
        Me.lblOwner2.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(4, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 14)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Green:"
        '
        'lblGreen
        '
        Me.lblGreen.AutoSize = False
        Me.lblGreen.Location = New System.Drawing.Point(66, 222)
        Me.lblGreen.Name = "lblGreen"
        Me.lblGreen.Size = New System.Drawing.Size(60, 14)
        Me.lblGreen.TabIndex = 298
        Me.lblGreen.Text = "0.00"
        '
        'lblPro
        '
        Me.lblPro.AutoSize = False
        Me.lblPro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPro.ForeColor = System.Drawing.Color.Navy
        Me.lblPro.Location = New System.Drawing.Point(4, 238)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.Size = New System.Drawing.Size(122, 14)
        Me.lblPro.TabIndex = 299
        Me.lblPro.Text = "0.00"
        '
        'lblXtra
        '
        Me.lblXtra.AutoSize = False
        Me.lblXtra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblXtra.ForeColor = System.Drawing.Color.Navy
        Me.lblXtra.ContextMenuStrip = Me.Context2
        Me.lblXtra.Location = New System.Drawing.Point(4, 256)
        Me.lblXtra.Name = "lblXtra"
        Me.lblXtra.Size = New System.Drawing.Size(60, 14)
        Me.lblXtra.TabIndex = 300
        Me.lblXtra.Text = "Extra +/-"
        '
        'txtXtra
        '
        Me.txtXtra.Location = New System.Drawing.Point(66, 254)
        Me.txtXtra.Name = "txtXtra"
        Me.txtXtra.Size = New System.Drawing.Size(60, 20)
        Me.txtXtra.TabIndex = 301
        '
        'picXtra
        '
        Me.picXtra.BackColor = System.Drawing.Color.LightSteelBlue
        Me.picXtra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picXtra.Location = New System.Drawing.Point(130, 256)
        Me.picXtra.Name = "picXtra"
        Me.picXtra.Size = New System.Drawing.Size(18, 14)
        Me.picXtra.TabIndex = 302
        '
        'Label46
        '
        Me.Label46.AutoSize = False
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(152, 256)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 14)
        Me.Label46.TabIndex = 303
        Me.Label46.Text = "Video"
        '
        'lblED5
        '
        Me.lblED5.AutoSize = False
        Me.lblED5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblED5.ForeColor = System.Drawing.Color.Navy
        Me.lblED5.Location = New System.Drawing.Point(4, 278)
        Me.lblED5.Name = "lblED5"
        Me.lblED5.Size = New System.Drawing.Size(60, 14)
        Me.lblED5.TabIndex = 304
        Me.lblED5.Text = "Break-Pool:"
        '
        'txtED
        '
        Me.txtED.Location = New System.Drawing.Point(66, 276)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(40, 20)
        Me.txtED.TabIndex = 305
        '
        'labBPinfo
        '
        Me.labBPinfo.AutoSize = False
        Me.labBPinfo.Location = New System.Drawing.Point(4, 300)
        Me.labBPinfo.Name = "labBPinfo"
        Me.labBPinfo.Size = New System.Drawing.Size(222, 28)
        Me.labBPinfo.TabIndex = 306
        Me.labBPinfo.Text = ""
        '
        'lblED7
        '
        Me.lblED7.AutoSize = False
        Me.lblED7.Location = New System.Drawing.Point(4, 332)
        Me.lblED7.Name = "lblED7"
        Me.lblED7.Size = New System.Drawing.Size(60, 14)
        Me.lblED7.TabIndex = 307
        Me.lblED7.Text = "Ttl Fee:"
        '
        'lblTotalDue
        '
        Me.lblTotalDue.AutoSize = False
        Me.lblTotalDue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDue.Location = New System.Drawing.Point(66, 332)
        Me.lblTotalDue.Name = "lblTotalDue"
        Me.lblTotalDue.Size = New System.Drawing.Size(60, 14)
        Me.lblTotalDue.TabIndex = 308
        Me.lblTotalDue.Text = "0.00"
        '
        'lblED8
        '
        Me.lblED8.AutoSize = False
        Me.lblED8.Location = New System.Drawing.Point(4, 352)
        Me.lblED8.Name = "lblED8"
        Me.lblED8.Size = New System.Drawing.Size(60, 14)
        Me.lblED8.TabIndex = 309
        Me.lblED8.Text = "Paid:"
        '
        'txtPaid
        '
        Me.txtPaid.Location = New System.Drawing.Point(66, 350)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(60, 20)
        Me.txtPaid.TabIndex = 310
        '
        'labBill
        '
        Me.labBill.AutoSize = False
        Me.labBill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBill.ForeColor = System.Drawing.Color.Navy
        Me.labBill.Location = New System.Drawing.Point(130, 352)
        Me.labBill.Name = "labBill"
        Me.labBill.Size = New System.Drawing.Size(40, 14)
        Me.labBill.TabIndex = 311
        Me.labBill.Text = "Bill"
        '
        'Command1
        '
        Me.Command1.AutoSize = False
        Me.Command1.BackColor = System.Drawing.Color.Gainsboro
        Me.Command1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command1.Location = New System.Drawing.Point(4, 380)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(150, 22)
        Me.Command1.TabIndex = 312
        Me.Command1.Text = "Remove Player"
        '
        'panFlyer
        '
        Me.panFlyer.Controls.Add(Me.lblEmail)
        Me.panFlyer.Controls.Add(Me.lblWebsite)
        Me.panFlyer.Controls.Add(Me.lblPhone)
        Me.panFlyer.Controls.Add(Me.lblInquiry)
        Me.panFlyer.Controls.Add(Me.lblAssign)
        Me.panFlyer.Controls.Add(Me.lblEntry)
        Me.panFlyer.Controls.Add(Me.lblCalc)
        Me.panFlyer.Controls.Add(Me.lblBreak)
        Me.panFlyer.Controls.Add(Me.lblPrize)
        Me.panFlyer.Controls.Add(Me.lblXfee)
        Me.panFlyer.Controls.Add(Me.lblFee)
        Me.panFlyer.Controls.Add(Me.lblDate)
        Me.panFlyer.Controls.Add(Me.lblOpen)
        Me.panFlyer.Controls.Add(Me.lblHandi)
        Me.panFlyer.Controls.Add(Me.lblFormat)
        Me.panFlyer.Controls.Add(Me.lblStaCount)
        Me.panFlyer.Controls.Add(Me.lblAddress)
        Me.panFlyer.Controls.Add(Me.lblHall)
        Me.panFlyer.Controls.Add(Me.lblTour)
        Me.panFlyer.BackColor = System.Drawing.Color.White
        Me.panFlyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFlyer.Location = New System.Drawing.Point(168, 54)
        Me.panFlyer.Name = "panFlyer"
        Me.panFlyer.Size = New System.Drawing.Size(240, 468)
        Me.panFlyer.TabIndex = 313
        Me.panFlyer.Visible = False
        '
        'lblTour
        '
        Me.lblTour.AutoSize = False
        Me.lblTour.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTour.Location = New System.Drawing.Point(4, 6)
        Me.lblTour.Name = "lblTour"
        Me.lblTour.Size = New System.Drawing.Size(230, 20)
        Me.lblTour.TabIndex = 314
        Me.lblTour.Text = ""
        '
        'lblHall
        '
        Me.lblHall.AutoSize = False
        Me.lblHall.Location = New System.Drawing.Point(4, 28)
        Me.lblHall.Name = "lblHall"
        Me.lblHall.Size = New System.Drawing.Size(230, 20)
        Me.lblHall.TabIndex = 315
        Me.lblHall.Text = ""
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = False
        Me.lblAddress.Location = New System.Drawing.Point(4, 50)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(230, 20)
        Me.lblAddress.TabIndex = 316
        Me.lblAddress.Text = ""
        '
        'lblStaCount
        '
        Me.lblStaCount.AutoSize = False
        Me.lblStaCount.Location = New System.Drawing.Point(4, 72)
        Me.lblStaCount.Name = "lblStaCount"
        Me.lblStaCount.Size = New System.Drawing.Size(230, 20)
        Me.lblStaCount.TabIndex = 317
        Me.lblStaCount.Text = ""
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = False
        Me.lblFormat.Location = New System.Drawing.Point(4, 94)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(230, 20)
        Me.lblFormat.TabIndex = 318
        Me.lblFormat.Text = ""
        '
        'lblHandi
        '
        Me.lblHandi.AutoSize = False
        Me.lblHandi.Location = New System.Drawing.Point(4, 116)
        Me.lblHandi.Name = "lblHandi"
        Me.lblHandi.Size = New System.Drawing.Size(230, 20)
        Me.lblHandi.TabIndex = 319
        Me.lblHandi.Text = ""
        '
        'lblOpen
        '
        Me.lblOpen.AutoSize = False
        Me.lblOpen.Location = New System.Drawing.Point(4, 138)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(230, 20)
        Me.lblOpen.TabIndex = 320
        Me.lblOpen.Text = ""
        '
        'lblDate
        '
        Me.lblDate.AutoSize = False
        Me.lblDate.Location = New System.Drawing.Point(4, 160)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(230, 20)
        Me.lblDate.TabIndex = 321
        Me.lblDate.Text = ""
        '
        'lblFee
        '
        Me.lblFee.AutoSize = False
        Me.lblFee.Location = New System.Drawing.Point(4, 182)
        Me.lblFee.Name = "lblFee"
        Me.lblFee.Size = New System.Drawing.Size(230, 20)
        Me.lblFee.TabIndex = 322
        Me.lblFee.Text = ""
        '
        'lblXfee
        '
        Me.lblXfee.AutoSize = False
        Me.lblXfee.Location = New System.Drawing.Point(4, 204)
        Me.lblXfee.Name = "lblXfee"
        Me.lblXfee.Size = New System.Drawing.Size(230, 20)
        Me.lblXfee.TabIndex = 323
        Me.lblXfee.Text = ""
        '
        'lblPrize
        '
        Me.lblPrize.AutoSize = False
        Me.lblPrize.Location = New System.Drawing.Point(4, 226)
        Me.lblPrize.Name = "lblPrize"
        Me.lblPrize.Size = New System.Drawing.Size(230, 20)
        Me.lblPrize.TabIndex = 324
        Me.lblPrize.Text = ""
        '
        'lblBreak
        '
        Me.lblBreak.AutoSize = False
        Me.lblBreak.Location = New System.Drawing.Point(4, 248)
        Me.lblBreak.Name = "lblBreak"
        Me.lblBreak.Size = New System.Drawing.Size(230, 20)
        Me.lblBreak.TabIndex = 325
        Me.lblBreak.Text = ""
        '
        'lblCalc
        '
        Me.lblCalc.AutoSize = False
        Me.lblCalc.Location = New System.Drawing.Point(4, 270)
        Me.lblCalc.Name = "lblCalc"
        Me.lblCalc.Size = New System.Drawing.Size(230, 20)
        Me.lblCalc.TabIndex = 326
        Me.lblCalc.Text = ""
        '
        'lblEntry
        '
        Me.lblEntry.AutoSize = False
        Me.lblEntry.Location = New System.Drawing.Point(4, 292)
        Me.lblEntry.Name = "lblEntry"
        Me.lblEntry.Size = New System.Drawing.Size(230, 20)
        Me.lblEntry.TabIndex = 327
        Me.lblEntry.Text = ""
        '
        'lblAssign
        '
        Me.lblAssign.AutoSize = False
        Me.lblAssign.Location = New System.Drawing.Point(4, 314)
        Me.lblAssign.Name = "lblAssign"
        Me.lblAssign.Size = New System.Drawing.Size(230, 20)
        Me.lblAssign.TabIndex = 328
        Me.lblAssign.Text = ""
        '
        'lblInquiry
        '
        Me.lblInquiry.AutoSize = False
        Me.lblInquiry.Location = New System.Drawing.Point(4, 336)
        Me.lblInquiry.Name = "lblInquiry"
        Me.lblInquiry.Size = New System.Drawing.Size(230, 20)
        Me.lblInquiry.TabIndex = 329
        Me.lblInquiry.Text = ""
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = False
        Me.lblPhone.Location = New System.Drawing.Point(4, 358)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(230, 20)
        Me.lblPhone.TabIndex = 330
        Me.lblPhone.Text = ""
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = False
        Me.lblWebsite.Location = New System.Drawing.Point(4, 380)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(230, 20)
        Me.lblWebsite.TabIndex = 331
        Me.lblWebsite.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = False
        Me.lblEmail.Location = New System.Drawing.Point(4, 402)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(230, 20)
        Me.lblEmail.TabIndex = 332
        Me.lblEmail.Text = ""
        '
        'panWait
        '
        Me.panWait.Controls.Add(Me.lblTID)
        Me.panWait.Controls.Add(Me.lblHID)
        Me.panWait.BackColor = System.Drawing.Color.Khaki
        Me.panWait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWait.Location = New System.Drawing.Point(310, 280)
        Me.panWait.Name = "panWait"
        Me.panWait.Size = New System.Drawing.Size(400, 80)
        Me.panWait.TabIndex = 333
        Me.panWait.Visible = False
        '
        'lblHID
        '
        Me.lblHID.AutoSize = False
        Me.lblHID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID.Location = New System.Drawing.Point(8, 12)
        Me.lblHID.Name = "lblHID"
        Me.lblHID.Size = New System.Drawing.Size(384, 20)
        Me.lblHID.TabIndex = 334
        Me.lblHID.Text = ""
        '
        'lblTID
        '
        Me.lblTID.AutoSize = False
        Me.lblTID.Location = New System.Drawing.Point(8, 42)
        Me.lblTID.Name = "lblTID"
        Me.lblTID.Size = New System.Drawing.Size(384, 20)
        Me.lblTID.TabIndex = 335
        Me.lblTID.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NextMonitorToolStripMenuItem, Me.NextMonitorToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1240, 24)
        Me.MenuStrip1.TabIndex = 336
        '
        'NextMonitorToolStripMenuItem
        '
        Me.NextMonitorToolStripMenuItem.Name = "NextMonitorToolStripMenuItem"
        Me.NextMonitorToolStripMenuItem.Text = "Next monitor"
        '
        'NextMonitorToolStripMenuItem1
        '
        Me.NextMonitorToolStripMenuItem1.Name = "NextMonitorToolStripMenuItem1"
        Me.NextMonitorToolStripMenuItem1.Text = "Start Calcutta"
        '
        'Context2
        '
        Me.Context2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToPayout, Me.mnuKeepAsSep})
        Me.Context2.Name = "Context2"
        '
        'mnuAddToPayout
        '
        Me.mnuAddToPayout.Name = "mnuAddToPayout"
        Me.mnuAddToPayout.Text = """Add-on to Payout"""
        Me.mnuAddToPayout.Checked = True
        '
        'mnuKeepAsSep
        '
        Me.mnuKeepAsSep.Name = "mnuKeepAsSep"
        Me.mnuKeepAsSep.Text = "Keep as ""Separate Pot"""
        '
        'Timer1
        '
        Me.Timer1.Interval = 600
        '
        'Timer5
        '
        Me.Timer5.Interval = 700
        '
        'Timer6
        '
        Me.Timer6.Interval = 2000
        '
        'ToolTip1
        '
        '
        'OpenFileDialog1
        '
        '
        'frmMemTour
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1240, 640)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.panWait)
        Me.Controls.Add(Me.panFlyer)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.PicStart)
        Me.Controls.Add(Me.lblUpload)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.btnDatabase)
        Me.Controls.Add(Me.panSplit)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.cmdAssign)
        Me.Controls.Add(Me.lblAttOut)
        Me.Controls.Add(Me.lblAttIn)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.labWarnSkill)
        Me.Controls.Add(Me.lblRegist)
        Me.Controls.Add(Me.panMOD)
        Me.Controls.Add(Me.panMix)
        Me.Controls.Add(Me.panTtl)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkRoster)
        Me.Controls.Add(Me.lblHeadList)
        Me.Controls.Add(Me.txtAI5)
        Me.Controls.Add(Me.txtAI4)
        Me.Controls.Add(Me.txtAI3)
        Me.Controls.Add(Me.txtAI2)
        Me.Controls.Add(Me.txtAI1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.panBBopt)
        Me.Controls.Add(Me.lblBBPMT)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox17)
        Me.Controls.Add(Me.txtBBACK)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.labFeeVid)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtPro)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.txtGreen)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtFee)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.panBattle)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.labPig)
        Me.Controls.Add(Me.picAdvise)
        Me.Controls.Add(Me.lblTeleMain)
        Me.Controls.Add(Me.labDual)
        Me.Controls.Add(Me.picUnlock)
        Me.Controls.Add(Me.picLock)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chkLock)
        Me.Controls.Add(Me.labPen)
        Me.Controls.Add(Me.txtRename)
        Me.Controls.Add(Me.Label32)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMemTour"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tourney Setup"
        Me.Context2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.panWait.ResumeLayout(False)
        Me.panFlyer.ResumeLayout(False)
        Me.panMemFargo.ResumeLayout(False)
        Me.picPerCard.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.panSplit.ResumeLayout(False)
        Me.panMOD.ResumeLayout(False)
        Me.panMix.ResumeLayout(False)
        Me.panTtl.ResumeLayout(False)
        Me.panInfo.ResumeLayout(False)
        Me.panPayBot.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.panBBopt.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.panNew.ResumeLayout(False)
        Me.picBreak.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panTDblog.ResumeLayout(False)
        Me.panSpareOption.ResumeLayout(False)
        Me.panSSchoice.ResumeLayout(False)
        Me.panFlyerInfo.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.panBattle.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
