<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Pool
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

    'The image stores and the control arrays are made in code (no .resx for Pool): blank placeholder
    'images, and the bracket, table-strip and icon arrays built by MakeArrays.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuBracket = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanScreen = New System.Windows.Forms.Panel()
        Me.panTable = New System.Windows.Forms.Panel()
        Me.panStatus = New System.Windows.Forms.Panel()
        Me.panHead = New System.Windows.Forms.Panel()
        Me.panStore = New System.Windows.Forms.Panel()
        Me.picNew = New System.Windows.Forms.PictureBox()
        Me.imaLogo = New System.Windows.Forms.PictureBox()
        Me.lblHID0 = New System.Windows.Forms.Label()
        Me.lblHID1 = New System.Windows.Forms.Label()
        Me.lblHID2 = New System.Windows.Forms.Label()
        Me.lblHID3 = New System.Windows.Forms.Label()
        Me.lblTourID = New System.Windows.Forms.Label()
        Me.lblWAIT = New System.Windows.Forms.Label()
        Me.lblMessExp = New System.Windows.Forms.Label()
        Me.picLine = New System.Windows.Forms.PictureBox()
        Me.picDial = New System.Windows.Forms.PictureBox()
        Me.imaBCA = New System.Windows.Forms.PictureBox()
        Me.labTwit = New System.Windows.Forms.Label()
        Me.lblEloMini = New System.Windows.Forms.Label()
        Me.labFBullet = New System.Windows.Forms.Label()
        Me.LabFstamp = New System.Windows.Forms.Label()
        Me.labRedFlag = New System.Windows.Forms.Label()
        Me.LabTruck = New System.Windows.Forms.Label()
        Me.imaPay = New System.Windows.Forms.PictureBox()
        Me.PicSim = New System.Windows.Forms.PictureBox()
        Me.picQRcode = New System.Windows.Forms.PictureBox()
        Me.picUp3 = New System.Windows.Forms.PictureBox()
        Me.labCHorn = New System.Windows.Forms.Label()
        Me.labCWait = New System.Windows.Forms.Label()
        Me.labMC = New System.Windows.Forms.Label()
        Me.LblTourTid = New System.Windows.Forms.Label()
        Me.lblLastUploaded = New System.Windows.Forms.Label()
        Me.lblSubmitted = New System.Windows.Forms.Label()
        Me.labClock = New System.Windows.Forms.Label()
        Me.lblMark = New System.Windows.Forms.Label()
        Me.imaTroph = New System.Windows.Forms.PictureBox()
        Me.chkKO = New System.Windows.Forms.CheckBox()
        Me.OptAR = New System.Windows.Forms.RadioButton()
        Me.OptBW = New System.Windows.Forms.RadioButton()
        Me.OptStat = New System.Windows.Forms.RadioButton()
        Me.lblBBP = New System.Windows.Forms.Label()
        Me.lblCommitCHIP = New System.Windows.Forms.Label()
        Me.lblProgressCHIP = New System.Windows.Forms.Label()
        Me.lblWaitingCHIP = New System.Windows.Forms.Label()
        Me.lblGuyLate = New System.Windows.Forms.Label()
        Me.lblKillLate = New System.Windows.Forms.Label()
        Me.cmbRound = New System.Windows.Forms.ComboBox()
        Me.labRaceHead = New System.Windows.Forms.Label()
        Me.labSession = New System.Windows.Forms.Label()
        Me.labMiddleRobInfo = New System.Windows.Forms.Label()
        Me.labLockStat = New System.Windows.Forms.Label()
        Me.picFieldLock = New System.Windows.Forms.PictureBox()
        Me.panFlyer = New System.Windows.Forms.Panel()
        Me.lblPoolHall = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblStaCount = New System.Windows.Forms.Label()
        Me.lblTour = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.lblEarly = New System.Windows.Forms.Label()
        Me.lblFee = New System.Windows.Forms.Label()
        Me.labUpcharge = New System.Windows.Forms.Label()
        Me.lblPrize = New System.Windows.Forms.Label()
        Me.lblAssign = New System.Windows.Forms.Label()
        Me.lblBreak = New System.Windows.Forms.Label()
        Me.labRuling1 = New System.Windows.Forms.Label()
        Me.labRuling2 = New System.Windows.Forms.Label()
        Me.labMore = New System.Windows.Forms.Label()
        Me.lblInquiry = New System.Windows.Forms.Label()
        Me.lblInquiry2 = New System.Windows.Forms.Label()
        Me.lblRegist = New System.Windows.Forms.Label()
        Me.PanBreak = New System.Windows.Forms.Panel()
        Me.labPBreak = New System.Windows.Forms.Label()
        Me.txtBPComment = New System.Windows.Forms.TextBox()
        Me.panPic = New System.Windows.Forms.Panel()
        Me.picTiny = New System.Windows.Forms.PictureBox()
        Me.lblPicPerson = New System.Windows.Forms.Label()
        Me.lblLeague = New System.Windows.Forms.Label()
        Me.lblEloMe = New System.Windows.Forms.Label()
        Me.labCheckInOut = New System.Windows.Forms.Label()
        Me.panRace = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.labSS = New System.Windows.Forms.Label()
        Me.labSSS = New System.Windows.Forms.Label()
        Me.chkOpenRace = New System.Windows.Forms.CheckBox()
        Me.labOP = New System.Windows.Forms.Label()
        Me.lblAll = New System.Windows.Forms.Label()
        Me.lblPlayList = New System.Windows.Forms.ListBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.JoePicHidden = New System.Windows.Forms.Label()
        Me.LabSkull = New System.Windows.Forms.Label()
        Me.labCheckedIn = New System.Windows.Forms.Label()
        Me.labCheckedOut = New System.Windows.Forms.Label()
        Me.labEloOFF = New System.Windows.Forms.Label()
        Me.labEloON = New System.Windows.Forms.Label()
        Me.labExclamation = New System.Windows.Forms.Label()
        Me.labFish = New System.Windows.Forms.Label()
        Me.labLockStatOFF = New System.Windows.Forms.Label()
        Me.labSMSGray = New System.Windows.Forms.Label()
        Me.labSMSgreen = New System.Windows.Forms.Label()
        Me.labSMSon = New System.Windows.Forms.Label()
        Me.labSMSplus = New System.Windows.Forms.Label()
        Me.labStripWhite = New System.Windows.Forms.Label()
        Me.labStripYel = New System.Windows.Forms.Label()
        Me.labSword = New System.Windows.Forms.Label()
        Me.labSwordY = New System.Windows.Forms.Label()
        Me.labTrueMem = New System.Windows.Forms.Label()
        Me.labTrueReg = New System.Windows.Forms.Label()
        Me.labWhite = New System.Windows.Forms.Label()
        Me.labWing = New System.Windows.Forms.Label()
        Me.lblBLFlag = New System.Windows.Forms.Label()
        Me.lblFBGG = New System.Windows.Forms.Label()
        Me.lblFBbad = New System.Windows.Forms.Label()
        Me.lblFBgray = New System.Windows.Forms.Label()
        Me.lblFBgreen = New System.Windows.Forms.Label()
        Me.lblFBpurple = New System.Windows.Forms.Label()
        Me.lblFBred = New System.Windows.Forms.Label()
        Me.lblFGoff = New System.Windows.Forms.Label()
        Me.lblGuySamp = New System.Windows.Forms.Label()
        Me.lblImaHorn = New System.Windows.Forms.Label()
        Me.lblNotPublished = New System.Windows.Forms.Label()
        Me.lblQRdisabled = New System.Windows.Forms.Label()
        Me.lblQRerror = New System.Windows.Forms.Label()
        Me.imaDatLocal = New System.Windows.Forms.PictureBox()
        Me.imaDatMaster = New System.Windows.Forms.PictureBox()
        Me.invalid = New System.Windows.Forms.PictureBox()
        Me.PicSimGame = New System.Windows.Forms.PictureBox()
        Me.picBoardOn = New System.Windows.Forms.PictureBox()
        Me.picCon = New System.Windows.Forms.PictureBox()
        Me.picDis = New System.Windows.Forms.PictureBox()
        Me.picDouble = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picBack0 = New System.Windows.Forms.PictureBox()
        Me.picBack1 = New System.Windows.Forms.PictureBox()
        Me.picBack2 = New System.Windows.Forms.PictureBox()
        Me.picBack3 = New System.Windows.Forms.PictureBox()
        Me.picBack4 = New System.Windows.Forms.PictureBox()
        Me.picBack5 = New System.Windows.Forms.PictureBox()
        Me.picBack6 = New System.Windows.Forms.PictureBox()
        Me.picBack7 = New System.Windows.Forms.PictureBox()
        Me.picBack8 = New System.Windows.Forms.PictureBox()
        Me.picBack9 = New System.Windows.Forms.PictureBox()
        Me.picBack10 = New System.Windows.Forms.PictureBox()
        Me.picBack11 = New System.Windows.Forms.PictureBox()
        Me.picBack12 = New System.Windows.Forms.PictureBox()
        Me.picBack13 = New System.Windows.Forms.PictureBox()
        Me.picBack14 = New System.Windows.Forms.PictureBox()
        Me.picBack15 = New System.Windows.Forms.PictureBox()
        Me.picHold = New System.Windows.Forms.PictureBox()
        Me.picWEB = New System.Windows.Forms.PictureBox()
        Me.picPerson = New System.Windows.Forms.PictureBox()
        Me.mnuSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTourSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrefer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrgInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRRSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreDraw = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenTour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraphics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDataDir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlayerDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAttend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.HardCopyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebPub = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTDblog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompiler = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWheel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRoundRobin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDoCall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuElo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEloConv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEloStanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEloMaint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupElo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRetrieveElo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEloControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpTopics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetTips = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWhatsNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWarning = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMyMembership = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMember = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuyBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditElo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditFargo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToProgress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSwithPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseTour = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer21 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAutoScroll = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUp = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MainMenu.SuspendLayout()
        Me.mnuBracket.SuspendLayout()
        Me.PanScreen.SuspendLayout()
        Me.panTable.SuspendLayout()
        Me.panStatus.SuspendLayout()
        Me.panHead.SuspendLayout()
        Me.panStore.SuspendLayout()
        Me.panFlyer.SuspendLayout()
        Me.PanBreak.SuspendLayout()
        Me.panPic.SuspendLayout()
        Me.panRace.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetup, Me.mnuTool, Me.mnuElo, Me.mnuSMS, Me.mnuHelp, Me.mnuTour})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1280, 24)
        Me.MainMenu.TabIndex = 0
        '
        'mnuSetup
        '
        Me.mnuSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTourSetup, Me.mnuOpenTour, Me.mnuPrefer, Me.mnuOrgInfo, Me.mnuRRSettings, Me.mnuPreDraw, Me.mnuGraphics})
        Me.mnuSetup.Name = "mnuSetup"
        Me.mnuSetup.Text = "Setup"
        '
        'mnuTourSetup
        '
        Me.mnuTourSetup.Name = "mnuTourSetup"
        Me.mnuTourSetup.Text = "Tourney Setup"
        '
        'mnuPrefer
        '
        Me.mnuPrefer.Name = "mnuPrefer"
        Me.mnuPrefer.Text = "Settings and Defaults"
        '
        'mnuOrgInfo
        '
        Me.mnuOrgInfo.Name = "mnuOrgInfo"
        Me.mnuOrgInfo.Text = "Organization Info..."
        '
        'mnuRRSettings
        '
        Me.mnuRRSettings.Name = "mnuRRSettings"
        Me.mnuRRSettings.Text = "Round-Robin Settings"
        '
        'mnuOpenTour
        '
        Me.mnuOpenTour.Name = "mnuOpenTour"
        Me.mnuOpenTour.Text = "Open Tournament..."
        '
        'mnuPreDraw
        '
        Me.mnuPreDraw.Name = "mnuPreDraw"
        Me.mnuPreDraw.Text = "Return Tourney to Pre-draw Status"
        Me.mnuPreDraw.Enabled = False
        '
        'mnuGraphics
        '
        Me.mnuGraphics.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBil})
        Me.mnuGraphics.Name = "mnuGraphics"
        Me.mnuGraphics.Text = "Select Alternate Graphics"
        '
        'mnuBil
        '
        Me.mnuBil.Name = "mnuBil"
        Me.mnuBil.Text = "Billiard"
        Me.mnuBil.Checked = True
        Me.mnuBil.CheckOnClick = False
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDataDir, Me.mnuPlayerDB, Me.mnuFindPlayer, Me.mnuAttend, Me.mnuPrint, Me.HardCopyReportToolStripMenuItem, Me.mnuWebPub, Me.mnuUpload, Me.mnuAdvert, Me.mnuTDblog, Me.mnuPoints, Me.mnuHistory, Me.mnuCompiler, Me.mnuImport, Me.mnuWheel, Me.mnuRoundRobin, Me.mnuDoCall})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Text = "Tool"
        '
        'mnuDataDir
        '
        Me.mnuDataDir.Name = "mnuDataDir"
        Me.mnuDataDir.Text = "Open Data Directory..."
        '
        'mnuPlayerDB
        '
        Me.mnuPlayerDB.Name = "mnuPlayerDB"
        Me.mnuPlayerDB.Text = "Player Database"
        '
        'mnuFindPlayer
        '
        Me.mnuFindPlayer.Name = "mnuFindPlayer"
        Me.mnuFindPlayer.Text = "Find Player"
        '
        'mnuAttend
        '
        Me.mnuAttend.Name = "mnuAttend"
        Me.mnuAttend.Text = "Attendance Check-In Log"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Text = "Hard Copy Reports"
        '
        'HardCopyReportToolStripMenuItem
        '
        Me.HardCopyReportToolStripMenuItem.Name = "HardCopyReportToolStripMenuItem"
        Me.HardCopyReportToolStripMenuItem.Text = "Round-Robin Hard Copy Report"
        '
        'mnuWebPub
        '
        Me.mnuWebPub.Name = "mnuWebPub"
        Me.mnuWebPub.Text = "Web Publishing Tools"
        '
        'mnuUpload
        '
        Me.mnuUpload.Name = "mnuUpload"
        Me.mnuUpload.Text = "Upload Tournament"
        '
        'mnuAdvert
        '
        Me.mnuAdvert.Name = "mnuAdvert"
        Me.mnuAdvert.Text = "Advertising / Edit Ad."
        '
        'mnuTDblog
        '
        Me.mnuTDblog.Name = "mnuTDblog"
        Me.mnuTDblog.Text = "TD's Event Summary"
        '
        'mnuPoints
        '
        Me.mnuPoints.Name = "mnuPoints"
        Me.mnuPoints.Text = "Points Compilation"
        '
        'mnuHistory
        '
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Text = "Player's History"
        '
        'mnuCompiler
        '
        Me.mnuCompiler.Name = "mnuCompiler"
        Me.mnuCompiler.Text = "Tour Stat Compiler"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Text = "Import Player Data"
        '
        'mnuWheel
        '
        Me.mnuWheel.Name = "mnuWheel"
        Me.mnuWheel.Text = "Spinning Wheel"
        '
        'mnuRoundRobin
        '
        Me.mnuRoundRobin.Name = "mnuRoundRobin"
        Me.mnuRoundRobin.Text = "Spinning Wheel (Testing)"
        '
        'mnuDoCall
        '
        Me.mnuDoCall.Name = "mnuDoCall"
        Me.mnuDoCall.Text = "Get ready to roll !"
        '
        'mnuElo
        '
        Me.mnuElo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEloConv, Me.mnuEloStanding, Me.mnuEloMaint})
        Me.mnuElo.Name = "mnuElo"
        Me.mnuElo.Text = "Elo"
        '
        'mnuEloConv
        '
        Me.mnuEloConv.Name = "mnuEloConv"
        Me.mnuEloConv.Text = "Elo-Rating Conversion Table..."
        '
        'mnuEloStanding
        '
        Me.mnuEloStanding.Name = "mnuEloStanding"
        Me.mnuEloStanding.Text = "ELO Standing"
        '
        'mnuEloMaint
        '
        Me.mnuEloMaint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackupElo, Me.mnuRetrieveElo, Me.mnuEloControl})
        Me.mnuEloMaint.Name = "mnuEloMaint"
        Me.mnuEloMaint.Text = "ELO Rating Maintenance"
        '
        'mnuBackupElo
        '
        Me.mnuBackupElo.Name = "mnuBackupElo"
        Me.mnuBackupElo.Text = "Backup ELO"
        '
        'mnuRetrieveElo
        '
        Me.mnuRetrieveElo.Name = "mnuRetrieveElo"
        Me.mnuRetrieveElo.Text = "Retrieve ELO Backup"
        '
        'mnuEloControl
        '
        Me.mnuEloControl.Name = "mnuEloControl"
        Me.mnuEloControl.Text = "Elo Control Panel"
        '
        'mnuSMS
        '
        Me.mnuSMS.Name = "mnuSMS"
        Me.mnuSMS.Text = "Texting"
        Me.mnuSMS.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpTopics, Me.mnuResetTips, Me.mnuWhatsNew, Me.mnuContact, Me.mnuReview, Me.mnuWarning})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpTopics
        '
        Me.mnuHelpTopics.Name = "mnuHelpTopics"
        Me.mnuHelpTopics.Text = "Help"
        '
        'mnuResetTips
        '
        Me.mnuResetTips.Name = "mnuResetTips"
        Me.mnuResetTips.Text = "Reset all tips"
        '
        'mnuWhatsNew
        '
        Me.mnuWhatsNew.Name = "mnuWhatsNew"
        Me.mnuWhatsNew.Text = "What's New in this Version"
        '
        'mnuContact
        '
        Me.mnuContact.Name = "mnuContact"
        Me.mnuContact.Text = "Contact us"
        '
        'mnuReview
        '
        Me.mnuReview.Name = "mnuReview"
        Me.mnuReview.Text = "Submit a Review"
        '
        'mnuWarning
        '
        Me.mnuWarning.Name = "mnuWarning"
        Me.mnuWarning.Text = "BETA Release"
        '
        'mnuTour
        '
        Me.mnuTour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMyMembership, Me.mnuMember})
        Me.mnuTour.Name = "mnuTour"
        Me.mnuTour.Text = "CREDIT:"
        Me.mnuTour.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        '
        'mnuMyMembership
        '
        Me.mnuMyMembership.Name = "mnuMyMembership"
        Me.mnuMyMembership.Text = "My Membership"
        '
        'mnuMember
        '
        Me.mnuMember.Name = "mnuMember"
        Me.mnuMember.Text = "Membership Code Entry"
        '
        'mnuRecord
        '
        Me.mnuRecord.Name = "mnuRecord"
        Me.mnuRecord.Text = "Record Result / Click for Elo"
        '
        'mnuBuyBack
        '
        Me.mnuBuyBack.Name = "mnuBuyBack"
        Me.mnuBuyBack.Text = "Buy-Back Options..."
        '
        'mnuEditElo
        '
        Me.mnuEditElo.Name = "mnuEditElo"
        Me.mnuEditElo.Text = "Edit Current Elo Rating"
        '
        'mnuEditFargo
        '
        Me.mnuEditFargo.Name = "mnuEditFargo"
        Me.mnuEditFargo.Text = "Edit FargoRate Info..."
        '
        'mnuComment
        '
        Me.mnuComment.Name = "mnuComment"
        Me.mnuComment.Text = "Enter Match Comment"
        '
        'mnuToProgress
        '
        Me.mnuToProgress.Name = "mnuToProgress"
        Me.mnuToProgress.Text = "Return to In-Progress"
        '
        'mnuSwithPlayer
        '
        Me.mnuSwithPlayer.Name = "mnuSwithPlayer"
        Me.mnuSwithPlayer.Text = "Switch Player"
        Me.mnuSwithPlayer.Tag = 0
        '
        'mnuCloseTour
        '
        Me.mnuCloseTour.Name = "mnuCloseTour"
        Me.mnuCloseTour.Text = "Confirm Winner && Close Tournament"
        '
        'mnuBracket
        '
        Me.mnuBracket.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRecord, Me.mnuBuyBack, Me.mnuEditElo, Me.mnuEditFargo, Me.mnuComment, Me.mnuToProgress, Me.mnuSwithPlayer, Me.mnuCloseTour})
        Me.mnuBracket.Name = "mnuBracket"
        '
        'PanScreen
        '
        Me.PanScreen.Controls.Add(Me.imaTroph)
        Me.PanScreen.Controls.Add(Me.chkKO)
        Me.PanScreen.Controls.Add(Me.OptAR)
        Me.PanScreen.Controls.Add(Me.OptBW)
        Me.PanScreen.Controls.Add(Me.OptStat)
        Me.PanScreen.Controls.Add(Me.lblBBP)
        Me.PanScreen.Controls.Add(Me.lblCommitCHIP)
        Me.PanScreen.Controls.Add(Me.lblProgressCHIP)
        Me.PanScreen.Controls.Add(Me.lblWaitingCHIP)
        Me.PanScreen.Controls.Add(Me.lblGuyLate)
        Me.PanScreen.Controls.Add(Me.lblKillLate)
        Me.PanScreen.Controls.Add(Me.cmbRound)
        Me.PanScreen.Controls.Add(Me.labRaceHead)
        Me.PanScreen.Controls.Add(Me.labSession)
        Me.PanScreen.Controls.Add(Me.labMiddleRobInfo)
        Me.PanScreen.Controls.Add(Me.labLockStat)
        Me.PanScreen.Controls.Add(Me.picFieldLock)
        Me.PanScreen.Controls.Add(Me.panFlyer)
        Me.PanScreen.Controls.Add(Me.PanBreak)
        Me.PanScreen.Controls.Add(Me.panPic)
        Me.PanScreen.Controls.Add(Me.panRace)
        Me.PanScreen.Controls.Add(Me.Panel7)
        Me.PanScreen.AutoScroll = True
        Me.PanScreen.BackColor = System.Drawing.Color.Black
        Me.PanScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanScreen.Name = "PanScreen"
        Me.PanScreen.TabIndex = 1
        '
        'panTable
        '
        Me.panTable.Controls.Add(Me.labClock)
        Me.panTable.Controls.Add(Me.lblMark)
        Me.panTable.AutoScroll = True
        Me.panTable.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.panTable.Dock = System.Windows.Forms.DockStyle.Left
        Me.panTable.Width = 234
        Me.panTable.Name = "panTable"
        Me.panTable.TabIndex = 2
        '
        'panStatus
        '
        Me.panStatus.Controls.Add(Me.lblMessExp)
        Me.panStatus.Controls.Add(Me.picLine)
        Me.panStatus.Controls.Add(Me.picDial)
        Me.panStatus.Controls.Add(Me.imaBCA)
        Me.panStatus.Controls.Add(Me.labTwit)
        Me.panStatus.Controls.Add(Me.lblEloMini)
        Me.panStatus.Controls.Add(Me.labFBullet)
        Me.panStatus.Controls.Add(Me.LabFstamp)
        Me.panStatus.Controls.Add(Me.labRedFlag)
        Me.panStatus.Controls.Add(Me.LabTruck)
        Me.panStatus.Controls.Add(Me.imaPay)
        Me.panStatus.Controls.Add(Me.PicSim)
        Me.panStatus.Controls.Add(Me.picQRcode)
        Me.panStatus.Controls.Add(Me.picUp3)
        Me.panStatus.Controls.Add(Me.labCHorn)
        Me.panStatus.Controls.Add(Me.labCWait)
        Me.panStatus.Controls.Add(Me.labMC)
        Me.panStatus.Controls.Add(Me.LblTourTid)
        Me.panStatus.Controls.Add(Me.lblLastUploaded)
        Me.panStatus.Controls.Add(Me.lblSubmitted)
        Me.panStatus.BackColor = System.Drawing.Color.Gainsboro
        Me.panStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panStatus.Height = 28
        Me.panStatus.Name = "panStatus"
        Me.panStatus.TabIndex = 3
        '
        'panHead
        '
        Me.panHead.Controls.Add(Me.picNew)
        Me.panHead.Controls.Add(Me.imaLogo)
        Me.panHead.Controls.Add(Me.lblHID0)
        Me.panHead.Controls.Add(Me.lblHID1)
        Me.panHead.Controls.Add(Me.lblHID2)
        Me.panHead.Controls.Add(Me.lblHID3)
        Me.panHead.Controls.Add(Me.lblTourID)
        Me.panHead.Controls.Add(Me.lblWAIT)
        Me.panHead.BackColor = System.Drawing.Color.Black
        Me.panHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHead.Height = 64
        Me.panHead.Name = "panHead"
        Me.panHead.TabIndex = 4
        '
        'panStore
        '
        Me.panStore.Controls.Add(Me.JoePicHidden)
        Me.panStore.Controls.Add(Me.LabSkull)
        Me.panStore.Controls.Add(Me.labCheckedIn)
        Me.panStore.Controls.Add(Me.labCheckedOut)
        Me.panStore.Controls.Add(Me.labEloOFF)
        Me.panStore.Controls.Add(Me.labEloON)
        Me.panStore.Controls.Add(Me.labExclamation)
        Me.panStore.Controls.Add(Me.labFish)
        Me.panStore.Controls.Add(Me.labLockStatOFF)
        Me.panStore.Controls.Add(Me.labSMSGray)
        Me.panStore.Controls.Add(Me.labSMSgreen)
        Me.panStore.Controls.Add(Me.labSMSon)
        Me.panStore.Controls.Add(Me.labSMSplus)
        Me.panStore.Controls.Add(Me.labStripWhite)
        Me.panStore.Controls.Add(Me.labStripYel)
        Me.panStore.Controls.Add(Me.labSword)
        Me.panStore.Controls.Add(Me.labSwordY)
        Me.panStore.Controls.Add(Me.labTrueMem)
        Me.panStore.Controls.Add(Me.labTrueReg)
        Me.panStore.Controls.Add(Me.labWhite)
        Me.panStore.Controls.Add(Me.labWing)
        Me.panStore.Controls.Add(Me.lblBLFlag)
        Me.panStore.Controls.Add(Me.lblFBGG)
        Me.panStore.Controls.Add(Me.lblFBbad)
        Me.panStore.Controls.Add(Me.lblFBgray)
        Me.panStore.Controls.Add(Me.lblFBgreen)
        Me.panStore.Controls.Add(Me.lblFBpurple)
        Me.panStore.Controls.Add(Me.lblFBred)
        Me.panStore.Controls.Add(Me.lblFGoff)
        Me.panStore.Controls.Add(Me.lblGuySamp)
        Me.panStore.Controls.Add(Me.lblImaHorn)
        Me.panStore.Controls.Add(Me.lblNotPublished)
        Me.panStore.Controls.Add(Me.lblQRdisabled)
        Me.panStore.Controls.Add(Me.lblQRerror)
        Me.panStore.Controls.Add(Me.imaDatLocal)
        Me.panStore.Controls.Add(Me.imaDatMaster)
        Me.panStore.Controls.Add(Me.invalid)
        Me.panStore.Controls.Add(Me.PicSimGame)
        Me.panStore.Controls.Add(Me.picBoardOn)
        Me.panStore.Controls.Add(Me.picCon)
        Me.panStore.Controls.Add(Me.picDis)
        Me.panStore.Controls.Add(Me.picDouble)
        Me.panStore.Controls.Add(Me.picLogo)
        Me.panStore.Controls.Add(Me.picBack0)
        Me.panStore.Controls.Add(Me.picBack1)
        Me.panStore.Controls.Add(Me.picBack2)
        Me.panStore.Controls.Add(Me.picBack3)
        Me.panStore.Controls.Add(Me.picBack4)
        Me.panStore.Controls.Add(Me.picBack5)
        Me.panStore.Controls.Add(Me.picBack6)
        Me.panStore.Controls.Add(Me.picBack7)
        Me.panStore.Controls.Add(Me.picBack8)
        Me.panStore.Controls.Add(Me.picBack9)
        Me.panStore.Controls.Add(Me.picBack10)
        Me.panStore.Controls.Add(Me.picBack11)
        Me.panStore.Controls.Add(Me.picBack12)
        Me.panStore.Controls.Add(Me.picBack13)
        Me.panStore.Controls.Add(Me.picBack14)
        Me.panStore.Controls.Add(Me.picBack15)
        Me.panStore.Controls.Add(Me.picHold)
        Me.panStore.Controls.Add(Me.picWEB)
        Me.panStore.Controls.Add(Me.picPerson)
        Me.panStore.Visible = False
        Me.panStore.Location = New System.Drawing.Point(0, 0)
        Me.panStore.Size = New System.Drawing.Size(20, 20)
        Me.panStore.Name = "panStore"
        Me.panStore.TabIndex = 5
        '
        'picNew
        '
        Me.picNew.BackColor = System.Drawing.Color.Black
        Me.picNew.Location = New System.Drawing.Point(0, 0)
        Me.picNew.Size = New System.Drawing.Size(234, 60)
        Me.picNew.Name = "picNew"
        Me.picNew.TabIndex = 1
        '
        'imaLogo
        '
        Me.imaLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imaLogo.Location = New System.Drawing.Point(0, 0)
        Me.imaLogo.Size = New System.Drawing.Size(234, 60)
        Me.imaLogo.Name = "imaLogo"
        Me.imaLogo.TabIndex = 2
        '
        'lblHID0
        '
        Me.lblHID0.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID0.ForeColor = System.Drawing.Color.Gold
        Me.lblHID0.BackColor = System.Drawing.Color.Transparent
        Me.lblHID0.Location = New System.Drawing.Point(240, 2)
        Me.lblHID0.Size = New System.Drawing.Size(520, 26)
        Me.lblHID0.UseMnemonic = False
        Me.lblHID0.Name = "lblHID0"
        Me.lblHID0.TabIndex = 3
        '
        'lblHID1
        '
        Me.lblHID1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID1.ForeColor = System.Drawing.Color.White
        Me.lblHID1.BackColor = System.Drawing.Color.Transparent
        Me.lblHID1.Location = New System.Drawing.Point(240, 30)
        Me.lblHID1.Size = New System.Drawing.Size(260, 15)
        Me.lblHID1.UseMnemonic = False
        Me.lblHID1.Name = "lblHID1"
        Me.lblHID1.TabIndex = 4
        '
        'lblHID2
        '
        Me.lblHID2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID2.ForeColor = System.Drawing.Color.White
        Me.lblHID2.BackColor = System.Drawing.Color.Transparent
        Me.lblHID2.Location = New System.Drawing.Point(240, 46)
        Me.lblHID2.Size = New System.Drawing.Size(260, 15)
        Me.lblHID2.UseMnemonic = False
        Me.lblHID2.Name = "lblHID2"
        Me.lblHID2.TabIndex = 5
        '
        'lblHID3
        '
        Me.lblHID3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID3.ForeColor = System.Drawing.Color.White
        Me.lblHID3.BackColor = System.Drawing.Color.Transparent
        Me.lblHID3.Location = New System.Drawing.Point(504, 30)
        Me.lblHID3.Size = New System.Drawing.Size(260, 15)
        Me.lblHID3.UseMnemonic = False
        Me.lblHID3.Name = "lblHID3"
        Me.lblHID3.TabIndex = 6
        '
        'lblTourID
        '
        Me.lblTourID.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTourID.ForeColor = System.Drawing.Color.White
        Me.lblTourID.BackColor = System.Drawing.Color.Transparent
        Me.lblTourID.Location = New System.Drawing.Point(770, 4)
        Me.lblTourID.Size = New System.Drawing.Size(500, 22)
        Me.lblTourID.UseMnemonic = False
        Me.lblTourID.Name = "lblTourID"
        Me.lblTourID.TabIndex = 7
        '
        'lblWAIT
        '
        Me.lblWAIT.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWAIT.ForeColor = System.Drawing.Color.Red
        Me.lblWAIT.BackColor = System.Drawing.Color.Transparent
        Me.lblWAIT.Location = New System.Drawing.Point(770, 32)
        Me.lblWAIT.Size = New System.Drawing.Size(300, 24)
        Me.lblWAIT.Text = "Please Wait..."
        Me.lblWAIT.Visible = False
        Me.lblWAIT.Name = "lblWAIT"
        Me.lblWAIT.TabIndex = 8
        '
        'lblMessExp
        '
        Me.lblMessExp.Location = New System.Drawing.Point(4, 3)
        Me.lblMessExp.Size = New System.Drawing.Size(330, 20)
        Me.lblMessExp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessExp.ForeColor = System.Drawing.Color.Black
        Me.lblMessExp.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessExp.Name = "lblMessExp"
        Me.lblMessExp.TabIndex = 1
        '
        'picLine
        '
        Me.picLine.Location = New System.Drawing.Point(338, 3)
        Me.picLine.Size = New System.Drawing.Size(20, 20)
        Me.picLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLine.Name = "picLine"
        Me.picLine.TabIndex = 2
        '
        'picDial
        '
        Me.picDial.Location = New System.Drawing.Point(362, 3)
        Me.picDial.Size = New System.Drawing.Size(20, 20)
        Me.picDial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDial.Name = "picDial"
        Me.picDial.TabIndex = 3
        '
        'imaBCA
        '
        Me.imaBCA.Location = New System.Drawing.Point(386, 3)
        Me.imaBCA.Size = New System.Drawing.Size(20, 20)
        Me.imaBCA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imaBCA.Name = "imaBCA"
        Me.imaBCA.TabIndex = 4
        '
        'labTwit
        '
        Me.labTwit.Location = New System.Drawing.Point(410, 3)
        Me.labTwit.Size = New System.Drawing.Size(20, 20)
        Me.labTwit.Visible = False
        Me.labTwit.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labTwit.Name = "labTwit"
        Me.labTwit.TabIndex = 5
        '
        'lblEloMini
        '
        Me.lblEloMini.Location = New System.Drawing.Point(434, 3)
        Me.lblEloMini.Size = New System.Drawing.Size(20, 20)
        Me.lblEloMini.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEloMini.Name = "lblEloMini"
        Me.lblEloMini.TabIndex = 6
        '
        'labFBullet
        '
        Me.labFBullet.Location = New System.Drawing.Point(458, 3)
        Me.labFBullet.Size = New System.Drawing.Size(20, 20)
        Me.labFBullet.Tag = 0
        Me.labFBullet.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFBullet.Name = "labFBullet"
        Me.labFBullet.TabIndex = 7
        '
        'LabFstamp
        '
        Me.LabFstamp.Location = New System.Drawing.Point(482, 3)
        Me.LabFstamp.Size = New System.Drawing.Size(20, 20)
        Me.LabFstamp.Visible = False
        Me.LabFstamp.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabFstamp.Name = "LabFstamp"
        Me.LabFstamp.TabIndex = 8
        '
        'labRedFlag
        '
        Me.labRedFlag.Location = New System.Drawing.Point(506, 3)
        Me.labRedFlag.Size = New System.Drawing.Size(20, 20)
        Me.labRedFlag.Visible = False
        Me.labRedFlag.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labRedFlag.Name = "labRedFlag"
        Me.labRedFlag.TabIndex = 9
        '
        'LabTruck
        '
        Me.LabTruck.Location = New System.Drawing.Point(530, 3)
        Me.LabTruck.Size = New System.Drawing.Size(20, 20)
        Me.LabTruck.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabTruck.Name = "LabTruck"
        Me.LabTruck.TabIndex = 10
        '
        'imaPay
        '
        Me.imaPay.Location = New System.Drawing.Point(554, 3)
        Me.imaPay.Size = New System.Drawing.Size(20, 20)
        Me.imaPay.Visible = False
        Me.imaPay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imaPay.Name = "imaPay"
        Me.imaPay.TabIndex = 11
        '
        'PicSim
        '
        Me.PicSim.Location = New System.Drawing.Point(578, 3)
        Me.PicSim.Size = New System.Drawing.Size(20, 20)
        Me.PicSim.Visible = False
        Me.PicSim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicSim.Name = "PicSim"
        Me.PicSim.TabIndex = 12
        '
        'picQRcode
        '
        Me.picQRcode.Location = New System.Drawing.Point(602, 3)
        Me.picQRcode.Size = New System.Drawing.Size(20, 20)
        Me.picQRcode.Tag = 0
        Me.picQRcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picQRcode.Name = "picQRcode"
        Me.picQRcode.TabIndex = 13
        '
        'picUp3
        '
        Me.picUp3.Location = New System.Drawing.Point(626, 3)
        Me.picUp3.Size = New System.Drawing.Size(20, 20)
        Me.picUp3.Visible = False
        Me.picUp3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUp3.Name = "picUp3"
        Me.picUp3.TabIndex = 14
        '
        'labCHorn
        '
        Me.labCHorn.Location = New System.Drawing.Point(650, 3)
        Me.labCHorn.Size = New System.Drawing.Size(60, 20)
        Me.labCHorn.Text = "Calling"
        Me.labCHorn.ForeColor = System.Drawing.Color.DarkRed
        Me.labCHorn.Visible = False
        Me.labCHorn.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labCHorn.Name = "labCHorn"
        Me.labCHorn.TabIndex = 15
        '
        'labCWait
        '
        Me.labCWait.Location = New System.Drawing.Point(714, 3)
        Me.labCWait.Size = New System.Drawing.Size(90, 20)
        Me.labCWait.ForeColor = System.Drawing.Color.DarkRed
        Me.labCWait.Visible = False
        Me.labCWait.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labCWait.Name = "labCWait"
        Me.labCWait.TabIndex = 16
        '
        'labMC
        '
        Me.labMC.Location = New System.Drawing.Point(808, 3)
        Me.labMC.Size = New System.Drawing.Size(110, 20)
        Me.labMC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labMC.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMC.Name = "labMC"
        Me.labMC.TabIndex = 17
        '
        'LblTourTid
        '
        Me.LblTourTid.Location = New System.Drawing.Point(922, 0)
        Me.LblTourTid.Size = New System.Drawing.Size(354, 14)
        Me.LblTourTid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTourTid.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblTourTid.Name = "LblTourTid"
        Me.LblTourTid.TabIndex = 18
        '
        'lblLastUploaded
        '
        Me.lblLastUploaded.Location = New System.Drawing.Point(922, 14)
        Me.lblLastUploaded.Size = New System.Drawing.Size(354, 14)
        Me.lblLastUploaded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastUploaded.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLastUploaded.Name = "lblLastUploaded"
        Me.lblLastUploaded.TabIndex = 19
        '
        'lblSubmitted
        '
        Me.lblSubmitted.Location = New System.Drawing.Point(1280, 3)
        Me.lblSubmitted.Size = New System.Drawing.Size(240, 20)
        Me.lblSubmitted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSubmitted.Visible = False
        Me.lblSubmitted.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSubmitted.Name = "lblSubmitted"
        Me.lblSubmitted.TabIndex = 20
        '
        'labClock
        '
        Me.labClock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labClock.ForeColor = System.Drawing.Color.Red
        Me.labClock.BackColor = System.Drawing.Color.Transparent
        Me.labClock.Location = New System.Drawing.Point(2, 2)
        Me.labClock.Size = New System.Drawing.Size(60, 20)
        Me.labClock.Text = "TIMERS"
        Me.labClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labClock.Name = "labClock"
        Me.labClock.TabIndex = 1
        '
        'lblMark
        '
        Me.lblMark.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMark.ForeColor = System.Drawing.Color.White
        Me.lblMark.BackColor = System.Drawing.Color.Transparent
        Me.lblMark.Location = New System.Drawing.Point(64, 2)
        Me.lblMark.Size = New System.Drawing.Size(20, 20)
        Me.lblMark.Tag = 0
        Me.lblMark.Visible = False
        Me.lblMark.Name = "lblMark"
        Me.lblMark.TabIndex = 2
        '
        'imaTroph
        '
        Me.imaTroph.Visible = False
        Me.imaTroph.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imaTroph.Location = New System.Drawing.Point(0, 0)
        Me.imaTroph.Size = New System.Drawing.Size(40, 40)
        Me.imaTroph.Name = "imaTroph"
        Me.imaTroph.TabIndex = 1
        '
        'chkKO
        '
        Me.chkKO.Text = "Knock-Out"
        Me.chkKO.ForeColor = System.Drawing.Color.White
        Me.chkKO.Visible = False
        Me.chkKO.Location = New System.Drawing.Point(4, 4)
        Me.chkKO.Size = New System.Drawing.Size(100, 18)
        Me.chkKO.Name = "chkKO"
        Me.chkKO.TabIndex = 2
        '
        'OptAR
        '
        Me.OptAR.Text = "A/R"
        Me.OptAR.ForeColor = System.Drawing.Color.White
        Me.OptAR.Visible = False
        Me.OptAR.Location = New System.Drawing.Point(110, 4)
        Me.OptAR.Size = New System.Drawing.Size(60, 18)
        Me.OptAR.Name = "OptAR"
        Me.OptAR.TabIndex = 3
        '
        'OptBW
        '
        Me.OptBW.Text = "Battle"
        Me.OptBW.ForeColor = System.Drawing.Color.White
        Me.OptBW.Visible = False
        Me.OptBW.Location = New System.Drawing.Point(172, 4)
        Me.OptBW.Size = New System.Drawing.Size(70, 18)
        Me.OptBW.Name = "OptBW"
        Me.OptBW.TabIndex = 4
        '
        'OptStat
        '
        Me.OptStat.Text = "Statistics"
        Me.OptStat.ForeColor = System.Drawing.Color.White
        Me.OptStat.Visible = False
        Me.OptStat.Location = New System.Drawing.Point(244, 4)
        Me.OptStat.Size = New System.Drawing.Size(90, 18)
        Me.OptStat.Name = "OptStat"
        Me.OptStat.TabIndex = 5
        '
        'lblBBP
        '
        Me.lblBBP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBBP.ForeColor = System.Drawing.Color.White
        Me.lblBBP.BackColor = System.Drawing.Color.Transparent
        Me.lblBBP.Location = New System.Drawing.Point(340, 4)
        Me.lblBBP.Size = New System.Drawing.Size(60, 18)
        Me.lblBBP.Text = "BB Pot"
        Me.lblBBP.Visible = False
        Me.lblBBP.Name = "lblBBP"
        Me.lblBBP.TabIndex = 6
        '
        'lblCommitCHIP
        '
        Me.lblCommitCHIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommitCHIP.ForeColor = System.Drawing.Color.Black
        Me.lblCommitCHIP.BackColor = System.Drawing.Color.Transparent
        Me.lblCommitCHIP.Location = New System.Drawing.Point(404, 4)
        Me.lblCommitCHIP.Size = New System.Drawing.Size(80, 18)
        Me.lblCommitCHIP.Text = "Committed"
        Me.lblCommitCHIP.Visible = False
        Me.lblCommitCHIP.Name = "lblCommitCHIP"
        Me.lblCommitCHIP.TabIndex = 7
        '
        'lblProgressCHIP
        '
        Me.lblProgressCHIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressCHIP.ForeColor = System.Drawing.Color.Black
        Me.lblProgressCHIP.BackColor = System.Drawing.Color.Transparent
        Me.lblProgressCHIP.Location = New System.Drawing.Point(488, 4)
        Me.lblProgressCHIP.Size = New System.Drawing.Size(80, 18)
        Me.lblProgressCHIP.Text = "In Progress"
        Me.lblProgressCHIP.Visible = False
        Me.lblProgressCHIP.Name = "lblProgressCHIP"
        Me.lblProgressCHIP.TabIndex = 8
        '
        'lblWaitingCHIP
        '
        Me.lblWaitingCHIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaitingCHIP.ForeColor = System.Drawing.Color.Black
        Me.lblWaitingCHIP.BackColor = System.Drawing.Color.Transparent
        Me.lblWaitingCHIP.Location = New System.Drawing.Point(572, 4)
        Me.lblWaitingCHIP.Size = New System.Drawing.Size(80, 18)
        Me.lblWaitingCHIP.Text = "Waiting"
        Me.lblWaitingCHIP.Visible = False
        Me.lblWaitingCHIP.Name = "lblWaitingCHIP"
        Me.lblWaitingCHIP.TabIndex = 9
        '
        'lblGuyLate
        '
        Me.lblGuyLate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuyLate.ForeColor = System.Drawing.Color.White
        Me.lblGuyLate.BackColor = System.Drawing.Color.Transparent
        Me.lblGuyLate.Location = New System.Drawing.Point(656, 4)
        Me.lblGuyLate.Size = New System.Drawing.Size(120, 18)
        Me.lblGuyLate.Text = "Select Player..."
        Me.lblGuyLate.Tag = 0
        Me.lblGuyLate.Visible = False
        Me.lblGuyLate.Name = "lblGuyLate"
        Me.lblGuyLate.TabIndex = 10
        '
        'lblKillLate
        '
        Me.lblKillLate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKillLate.ForeColor = System.Drawing.Color.White
        Me.lblKillLate.BackColor = System.Drawing.Color.Transparent
        Me.lblKillLate.Location = New System.Drawing.Point(778, 4)
        Me.lblKillLate.Size = New System.Drawing.Size(18, 18)
        Me.lblKillLate.Text = "X"
        Me.lblKillLate.Visible = False
        Me.lblKillLate.Name = "lblKillLate"
        Me.lblKillLate.TabIndex = 11
        '
        'cmbRound
        '
        Me.cmbRound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRound.Visible = False
        Me.cmbRound.Location = New System.Drawing.Point(4, 26)
        Me.cmbRound.Size = New System.Drawing.Size(100, 21)
        Me.cmbRound.Name = "cmbRound"
        Me.cmbRound.TabIndex = 12
        '
        'labRaceHead
        '
        Me.labRaceHead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRaceHead.ForeColor = System.Drawing.Color.White
        Me.labRaceHead.BackColor = System.Drawing.Color.Transparent
        Me.labRaceHead.Location = New System.Drawing.Point(110, 26)
        Me.labRaceHead.Size = New System.Drawing.Size(300, 18)
        Me.labRaceHead.Visible = False
        Me.labRaceHead.Name = "labRaceHead"
        Me.labRaceHead.TabIndex = 13
        '
        'labSession
        '
        Me.labSession.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSession.ForeColor = System.Drawing.Color.White
        Me.labSession.BackColor = System.Drawing.Color.Transparent
        Me.labSession.Location = New System.Drawing.Point(414, 26)
        Me.labSession.Size = New System.Drawing.Size(100, 18)
        Me.labSession.Visible = False
        Me.labSession.Name = "labSession"
        Me.labSession.TabIndex = 14
        '
        'labMiddleRobInfo
        '
        Me.labMiddleRobInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMiddleRobInfo.ForeColor = System.Drawing.Color.White
        Me.labMiddleRobInfo.BackColor = System.Drawing.Color.Transparent
        Me.labMiddleRobInfo.Location = New System.Drawing.Point(518, 26)
        Me.labMiddleRobInfo.Size = New System.Drawing.Size(300, 18)
        Me.labMiddleRobInfo.Visible = False
        Me.labMiddleRobInfo.Name = "labMiddleRobInfo"
        Me.labMiddleRobInfo.TabIndex = 15
        '
        'labLockStat
        '
        Me.labLockStat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLockStat.ForeColor = System.Drawing.Color.White
        Me.labLockStat.BackColor = System.Drawing.Color.Transparent
        Me.labLockStat.Location = New System.Drawing.Point(822, 26)
        Me.labLockStat.Size = New System.Drawing.Size(20, 20)
        Me.labLockStat.Visible = False
        Me.labLockStat.Name = "labLockStat"
        Me.labLockStat.TabIndex = 16
        '
        'picFieldLock
        '
        Me.picFieldLock.Visible = False
        Me.picFieldLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFieldLock.Location = New System.Drawing.Point(846, 26)
        Me.picFieldLock.Size = New System.Drawing.Size(20, 20)
        Me.picFieldLock.Name = "picFieldLock"
        Me.picFieldLock.TabIndex = 17
        '
        'panFlyer
        '
        Me.panFlyer.Controls.Add(Me.lblPoolHall)
        Me.panFlyer.Controls.Add(Me.lblAddress)
        Me.panFlyer.Controls.Add(Me.lblStaCount)
        Me.panFlyer.Controls.Add(Me.lblTour)
        Me.panFlyer.Controls.Add(Me.lblDate)
        Me.panFlyer.Controls.Add(Me.lblFormat)
        Me.panFlyer.Controls.Add(Me.lblOpen)
        Me.panFlyer.Controls.Add(Me.lblEarly)
        Me.panFlyer.Controls.Add(Me.lblFee)
        Me.panFlyer.Controls.Add(Me.labUpcharge)
        Me.panFlyer.Controls.Add(Me.lblPrize)
        Me.panFlyer.Controls.Add(Me.lblAssign)
        Me.panFlyer.Controls.Add(Me.lblBreak)
        Me.panFlyer.Controls.Add(Me.labRuling1)
        Me.panFlyer.Controls.Add(Me.labRuling2)
        Me.panFlyer.Controls.Add(Me.labMore)
        Me.panFlyer.Controls.Add(Me.lblInquiry)
        Me.panFlyer.Controls.Add(Me.lblInquiry2)
        Me.panFlyer.Controls.Add(Me.lblRegist)
        Me.panFlyer.BackColor = System.Drawing.Color.White
        Me.panFlyer.Visible = False
        Me.panFlyer.Location = New System.Drawing.Point(20, 50)
        Me.panFlyer.Size = New System.Drawing.Size(700, 430)
        Me.panFlyer.Name = "panFlyer"
        Me.panFlyer.TabIndex = 18
        '
        'lblPoolHall
        '
        Me.lblPoolHall.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoolHall.ForeColor = System.Drawing.Color.Black
        Me.lblPoolHall.BackColor = System.Drawing.Color.Transparent
        Me.lblPoolHall.Location = New System.Drawing.Point(10, 8)
        Me.lblPoolHall.Size = New System.Drawing.Size(680, 26)
        Me.lblPoolHall.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPoolHall.UseMnemonic = False
        Me.lblPoolHall.Name = "lblPoolHall"
        Me.lblPoolHall.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(10, 35)
        Me.lblAddress.Size = New System.Drawing.Size(680, 20)
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAddress.UseMnemonic = False
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.TabIndex = 2
        '
        'lblStaCount
        '
        Me.lblStaCount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaCount.ForeColor = System.Drawing.Color.Black
        Me.lblStaCount.BackColor = System.Drawing.Color.Transparent
        Me.lblStaCount.Location = New System.Drawing.Point(10, 56)
        Me.lblStaCount.Size = New System.Drawing.Size(680, 20)
        Me.lblStaCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStaCount.UseMnemonic = False
        Me.lblStaCount.Name = "lblStaCount"
        Me.lblStaCount.TabIndex = 3
        '
        'lblTour
        '
        Me.lblTour.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTour.ForeColor = System.Drawing.Color.Black
        Me.lblTour.BackColor = System.Drawing.Color.Transparent
        Me.lblTour.Location = New System.Drawing.Point(10, 77)
        Me.lblTour.Size = New System.Drawing.Size(680, 26)
        Me.lblTour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTour.UseMnemonic = False
        Me.lblTour.Name = "lblTour"
        Me.lblTour.TabIndex = 4
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Location = New System.Drawing.Point(10, 104)
        Me.lblDate.Size = New System.Drawing.Size(680, 20)
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDate.UseMnemonic = False
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TabIndex = 5
        '
        'lblFormat
        '
        Me.lblFormat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormat.ForeColor = System.Drawing.Color.Black
        Me.lblFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblFormat.Location = New System.Drawing.Point(10, 125)
        Me.lblFormat.Size = New System.Drawing.Size(680, 20)
        Me.lblFormat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFormat.UseMnemonic = False
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.TabIndex = 6
        '
        'lblOpen
        '
        Me.lblOpen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen.ForeColor = System.Drawing.Color.Black
        Me.lblOpen.BackColor = System.Drawing.Color.Transparent
        Me.lblOpen.Location = New System.Drawing.Point(10, 146)
        Me.lblOpen.Size = New System.Drawing.Size(680, 20)
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOpen.UseMnemonic = False
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.TabIndex = 7
        '
        'lblEarly
        '
        Me.lblEarly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEarly.ForeColor = System.Drawing.Color.Black
        Me.lblEarly.BackColor = System.Drawing.Color.Transparent
        Me.lblEarly.Location = New System.Drawing.Point(10, 167)
        Me.lblEarly.Size = New System.Drawing.Size(680, 20)
        Me.lblEarly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEarly.UseMnemonic = False
        Me.lblEarly.Name = "lblEarly"
        Me.lblEarly.TabIndex = 8
        '
        'lblFee
        '
        Me.lblFee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFee.ForeColor = System.Drawing.Color.Black
        Me.lblFee.BackColor = System.Drawing.Color.Transparent
        Me.lblFee.Location = New System.Drawing.Point(10, 188)
        Me.lblFee.Size = New System.Drawing.Size(680, 20)
        Me.lblFee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFee.UseMnemonic = False
        Me.lblFee.Name = "lblFee"
        Me.lblFee.TabIndex = 9
        '
        'labUpcharge
        '
        Me.labUpcharge.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUpcharge.ForeColor = System.Drawing.Color.Black
        Me.labUpcharge.BackColor = System.Drawing.Color.Transparent
        Me.labUpcharge.Location = New System.Drawing.Point(10, 209)
        Me.labUpcharge.Size = New System.Drawing.Size(680, 20)
        Me.labUpcharge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labUpcharge.UseMnemonic = False
        Me.labUpcharge.Name = "labUpcharge"
        Me.labUpcharge.TabIndex = 10
        '
        'lblPrize
        '
        Me.lblPrize.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrize.ForeColor = System.Drawing.Color.Black
        Me.lblPrize.BackColor = System.Drawing.Color.Transparent
        Me.lblPrize.Location = New System.Drawing.Point(10, 230)
        Me.lblPrize.Size = New System.Drawing.Size(680, 20)
        Me.lblPrize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPrize.UseMnemonic = False
        Me.lblPrize.Name = "lblPrize"
        Me.lblPrize.TabIndex = 11
        '
        'lblAssign
        '
        Me.lblAssign.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssign.ForeColor = System.Drawing.Color.Black
        Me.lblAssign.BackColor = System.Drawing.Color.Transparent
        Me.lblAssign.Location = New System.Drawing.Point(10, 251)
        Me.lblAssign.Size = New System.Drawing.Size(680, 20)
        Me.lblAssign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAssign.UseMnemonic = False
        Me.lblAssign.Name = "lblAssign"
        Me.lblAssign.TabIndex = 12
        '
        'lblBreak
        '
        Me.lblBreak.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBreak.ForeColor = System.Drawing.Color.Black
        Me.lblBreak.BackColor = System.Drawing.Color.Transparent
        Me.lblBreak.Location = New System.Drawing.Point(10, 272)
        Me.lblBreak.Size = New System.Drawing.Size(680, 20)
        Me.lblBreak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBreak.UseMnemonic = False
        Me.lblBreak.Name = "lblBreak"
        Me.lblBreak.TabIndex = 13
        '
        'labRuling1
        '
        Me.labRuling1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRuling1.ForeColor = System.Drawing.Color.Black
        Me.labRuling1.BackColor = System.Drawing.Color.Transparent
        Me.labRuling1.Location = New System.Drawing.Point(10, 293)
        Me.labRuling1.Size = New System.Drawing.Size(680, 20)
        Me.labRuling1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labRuling1.UseMnemonic = False
        Me.labRuling1.Name = "labRuling1"
        Me.labRuling1.TabIndex = 14
        '
        'labRuling2
        '
        Me.labRuling2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRuling2.ForeColor = System.Drawing.Color.Black
        Me.labRuling2.BackColor = System.Drawing.Color.Transparent
        Me.labRuling2.Location = New System.Drawing.Point(10, 314)
        Me.labRuling2.Size = New System.Drawing.Size(680, 20)
        Me.labRuling2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labRuling2.UseMnemonic = False
        Me.labRuling2.Name = "labRuling2"
        Me.labRuling2.TabIndex = 15
        '
        'labMore
        '
        Me.labMore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMore.ForeColor = System.Drawing.Color.Black
        Me.labMore.BackColor = System.Drawing.Color.Transparent
        Me.labMore.Location = New System.Drawing.Point(10, 335)
        Me.labMore.Size = New System.Drawing.Size(680, 20)
        Me.labMore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMore.UseMnemonic = False
        Me.labMore.Name = "labMore"
        Me.labMore.TabIndex = 16
        '
        'lblInquiry
        '
        Me.lblInquiry.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInquiry.ForeColor = System.Drawing.Color.Black
        Me.lblInquiry.BackColor = System.Drawing.Color.Transparent
        Me.lblInquiry.Location = New System.Drawing.Point(10, 356)
        Me.lblInquiry.Size = New System.Drawing.Size(680, 20)
        Me.lblInquiry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInquiry.UseMnemonic = False
        Me.lblInquiry.Name = "lblInquiry"
        Me.lblInquiry.TabIndex = 17
        '
        'lblInquiry2
        '
        Me.lblInquiry2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInquiry2.ForeColor = System.Drawing.Color.Black
        Me.lblInquiry2.BackColor = System.Drawing.Color.Transparent
        Me.lblInquiry2.Location = New System.Drawing.Point(10, 377)
        Me.lblInquiry2.Size = New System.Drawing.Size(680, 20)
        Me.lblInquiry2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInquiry2.UseMnemonic = False
        Me.lblInquiry2.Name = "lblInquiry2"
        Me.lblInquiry2.TabIndex = 18
        '
        'lblRegist
        '
        Me.lblRegist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegist.ForeColor = System.Drawing.Color.Black
        Me.lblRegist.BackColor = System.Drawing.Color.Transparent
        Me.lblRegist.Location = New System.Drawing.Point(10, 398)
        Me.lblRegist.Size = New System.Drawing.Size(680, 20)
        Me.lblRegist.Text = "Registration open"
        Me.lblRegist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRegist.Visible = False
        Me.lblRegist.UseMnemonic = False
        Me.lblRegist.Name = "lblRegist"
        Me.lblRegist.TabIndex = 19
        '
        'PanBreak
        '
        Me.PanBreak.Controls.Add(Me.labPBreak)
        Me.PanBreak.Controls.Add(Me.txtBPComment)
        Me.PanBreak.BackColor = System.Drawing.Color.White
        Me.PanBreak.Visible = False
        Me.PanBreak.Location = New System.Drawing.Point(740, 50)
        Me.PanBreak.Size = New System.Drawing.Size(300, 210)
        Me.PanBreak.Name = "PanBreak"
        Me.PanBreak.TabIndex = 19
        '
        'labPBreak
        '
        Me.labPBreak.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPBreak.ForeColor = System.Drawing.Color.Black
        Me.labPBreak.BackColor = System.Drawing.Color.Transparent
        Me.labPBreak.Location = New System.Drawing.Point(4, 4)
        Me.labPBreak.Size = New System.Drawing.Size(292, 170)
        Me.labPBreak.Name = "labPBreak"
        Me.labPBreak.TabIndex = 1
        '
        'txtBPComment
        '
        Me.txtBPComment.Location = New System.Drawing.Point(4, 180)
        Me.txtBPComment.Size = New System.Drawing.Size(292, 20)
        Me.txtBPComment.Name = "txtBPComment"
        Me.txtBPComment.TabIndex = 2
        '
        'panPic
        '
        Me.panPic.Controls.Add(Me.picTiny)
        Me.panPic.Controls.Add(Me.lblPicPerson)
        Me.panPic.Controls.Add(Me.lblLeague)
        Me.panPic.Controls.Add(Me.lblEloMe)
        Me.panPic.Controls.Add(Me.labCheckInOut)
        Me.panPic.BackColor = System.Drawing.Color.DimGray
        Me.panPic.Visible = False
        Me.panPic.Location = New System.Drawing.Point(20, 500)
        Me.panPic.Size = New System.Drawing.Size(270, 112)
        Me.panPic.Name = "panPic"
        Me.panPic.TabIndex = 20
        '
        'picTiny
        '
        Me.picTiny.Tag = 0
        Me.picTiny.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTiny.Location = New System.Drawing.Point(4, 4)
        Me.picTiny.Size = New System.Drawing.Size(84, 104)
        Me.picTiny.Name = "picTiny"
        Me.picTiny.TabIndex = 1
        '
        'lblPicPerson
        '
        Me.lblPicPerson.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPicPerson.ForeColor = System.Drawing.Color.White
        Me.lblPicPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblPicPerson.Location = New System.Drawing.Point(92, 4)
        Me.lblPicPerson.Size = New System.Drawing.Size(174, 18)
        Me.lblPicPerson.Name = "lblPicPerson"
        Me.lblPicPerson.TabIndex = 2
        '
        'lblLeague
        '
        Me.lblLeague.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeague.ForeColor = System.Drawing.Color.White
        Me.lblLeague.BackColor = System.Drawing.Color.Transparent
        Me.lblLeague.Location = New System.Drawing.Point(92, 24)
        Me.lblLeague.Size = New System.Drawing.Size(174, 16)
        Me.lblLeague.Name = "lblLeague"
        Me.lblLeague.TabIndex = 3
        '
        'lblEloMe
        '
        Me.lblEloMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEloMe.ForeColor = System.Drawing.Color.White
        Me.lblEloMe.BackColor = System.Drawing.Color.Transparent
        Me.lblEloMe.Location = New System.Drawing.Point(92, 42)
        Me.lblEloMe.Size = New System.Drawing.Size(100, 16)
        Me.lblEloMe.Name = "lblEloMe"
        Me.lblEloMe.TabIndex = 4
        '
        'labCheckInOut
        '
        Me.labCheckInOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCheckInOut.ForeColor = System.Drawing.Color.White
        Me.labCheckInOut.BackColor = System.Drawing.Color.Transparent
        Me.labCheckInOut.Location = New System.Drawing.Point(92, 62)
        Me.labCheckInOut.Size = New System.Drawing.Size(24, 24)
        Me.labCheckInOut.Name = "labCheckInOut"
        Me.labCheckInOut.TabIndex = 5
        '
        'panRace
        '
        Me.panRace.Controls.Add(Me.Label16)
        Me.panRace.Controls.Add(Me.labSS)
        Me.panRace.Controls.Add(Me.labSSS)
        Me.panRace.Controls.Add(Me.chkOpenRace)
        Me.panRace.Controls.Add(Me.labOP)
        Me.panRace.Controls.Add(Me.lblAll)
        Me.panRace.Controls.Add(Me.lblPlayList)
        Me.panRace.BackColor = System.Drawing.Color.DimGray
        Me.panRace.Visible = False
        Me.panRace.Location = New System.Drawing.Point(300, 500)
        Me.panRace.Size = New System.Drawing.Size(420, 220)
        Me.panRace.Name = "panRace"
        Me.panRace.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(4, 4)
        Me.Label16.Size = New System.Drawing.Size(120, 18)
        Me.Label16.Text = "Skill"
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 1
        '
        'labSS
        '
        Me.labSS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSS.ForeColor = System.Drawing.Color.White
        Me.labSS.BackColor = System.Drawing.Color.Transparent
        Me.labSS.Location = New System.Drawing.Point(128, 4)
        Me.labSS.Size = New System.Drawing.Size(22, 18)
        Me.labSS.Text = "ON"
        Me.labSS.Visible = False
        Me.labSS.Name = "labSS"
        Me.labSS.TabIndex = 2
        '
        'labSSS
        '
        Me.labSSS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSSS.ForeColor = System.Drawing.Color.White
        Me.labSSS.BackColor = System.Drawing.Color.Transparent
        Me.labSSS.Location = New System.Drawing.Point(150, 4)
        Me.labSSS.Size = New System.Drawing.Size(24, 18)
        Me.labSSS.Text = "OFF"
        Me.labSSS.Name = "labSSS"
        Me.labSSS.TabIndex = 3
        '
        'chkOpenRace
        '
        Me.chkOpenRace.ForeColor = System.Drawing.Color.White
        Me.chkOpenRace.Visible = False
        Me.chkOpenRace.Location = New System.Drawing.Point(177, 4)
        Me.chkOpenRace.Size = New System.Drawing.Size(80, 18)
        Me.chkOpenRace.Name = "chkOpenRace"
        Me.chkOpenRace.TabIndex = 4
        '
        'labOP
        '
        Me.labOP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOP.ForeColor = System.Drawing.Color.White
        Me.labOP.BackColor = System.Drawing.Color.Transparent
        Me.labOP.Location = New System.Drawing.Point(259, 4)
        Me.labOP.Size = New System.Drawing.Size(150, 18)
        Me.labOP.Text = "Open Race"
        Me.labOP.Visible = False
        Me.labOP.Name = "labOP"
        Me.labOP.TabIndex = 5
        '
        'lblAll
        '
        Me.lblAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAll.ForeColor = System.Drawing.Color.White
        Me.lblAll.BackColor = System.Drawing.Color.Transparent
        Me.lblAll.Location = New System.Drawing.Point(4, 26)
        Me.lblAll.Size = New System.Drawing.Size(412, 18)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.TabIndex = 6
        '
        'lblPlayList
        '
        Me.lblPlayList.Location = New System.Drawing.Point(4, 46)
        Me.lblPlayList.Size = New System.Drawing.Size(412, 166)
        Me.lblPlayList.Name = "lblPlayList"
        Me.lblPlayList.TabIndex = 7
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.DimGray
        Me.Panel7.Visible = False
        Me.Panel7.Location = New System.Drawing.Point(740, 270)
        Me.Panel7.Size = New System.Drawing.Size(300, 100)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.TabIndex = 22
        '
        'JoePicHidden
        '
        Me.JoePicHidden.Location = New System.Drawing.Point(0, 0)
        Me.JoePicHidden.Size = New System.Drawing.Size(16, 16)
        Me.JoePicHidden.Name = "JoePicHidden"
        Me.JoePicHidden.Image = Blank(16, 16, System.Drawing.Color.DarkGray)
        Me.JoePicHidden.TabIndex = 1
        '
        'LabSkull
        '
        Me.LabSkull.Location = New System.Drawing.Point(0, 0)
        Me.LabSkull.Size = New System.Drawing.Size(16, 16)
        Me.LabSkull.Name = "LabSkull"
        Me.LabSkull.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.LabSkull.TabIndex = 2
        '
        'labCheckedIn
        '
        Me.labCheckedIn.Location = New System.Drawing.Point(0, 0)
        Me.labCheckedIn.Size = New System.Drawing.Size(16, 16)
        Me.labCheckedIn.Name = "labCheckedIn"
        Me.labCheckedIn.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labCheckedIn.TabIndex = 3
        '
        'labCheckedOut
        '
        Me.labCheckedOut.Location = New System.Drawing.Point(0, 0)
        Me.labCheckedOut.Size = New System.Drawing.Size(16, 16)
        Me.labCheckedOut.Name = "labCheckedOut"
        Me.labCheckedOut.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labCheckedOut.TabIndex = 4
        '
        'labEloOFF
        '
        Me.labEloOFF.Location = New System.Drawing.Point(0, 0)
        Me.labEloOFF.Size = New System.Drawing.Size(16, 16)
        Me.labEloOFF.Name = "labEloOFF"
        Me.labEloOFF.Image = Blank(16, 16, System.Drawing.Color.Silver)
        Me.labEloOFF.TabIndex = 5
        '
        'labEloON
        '
        Me.labEloON.Location = New System.Drawing.Point(0, 0)
        Me.labEloON.Size = New System.Drawing.Size(16, 16)
        Me.labEloON.Name = "labEloON"
        Me.labEloON.Image = Blank(16, 16, System.Drawing.Color.LimeGreen)
        Me.labEloON.TabIndex = 6
        '
        'labExclamation
        '
        Me.labExclamation.Location = New System.Drawing.Point(0, 0)
        Me.labExclamation.Size = New System.Drawing.Size(16, 16)
        Me.labExclamation.Name = "labExclamation"
        Me.labExclamation.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labExclamation.TabIndex = 7
        '
        'labFish
        '
        Me.labFish.Location = New System.Drawing.Point(0, 0)
        Me.labFish.Size = New System.Drawing.Size(16, 16)
        Me.labFish.Name = "labFish"
        Me.labFish.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labFish.TabIndex = 8
        '
        'labLockStatOFF
        '
        Me.labLockStatOFF.Location = New System.Drawing.Point(0, 0)
        Me.labLockStatOFF.Size = New System.Drawing.Size(16, 16)
        Me.labLockStatOFF.Name = "labLockStatOFF"
        Me.labLockStatOFF.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labLockStatOFF.TabIndex = 9
        '
        'labSMSGray
        '
        Me.labSMSGray.Location = New System.Drawing.Point(0, 0)
        Me.labSMSGray.Size = New System.Drawing.Size(16, 16)
        Me.labSMSGray.Name = "labSMSGray"
        Me.labSMSGray.Image = Blank(16, 16, System.Drawing.Color.Silver)
        Me.labSMSGray.TabIndex = 10
        '
        'labSMSgreen
        '
        Me.labSMSgreen.Location = New System.Drawing.Point(0, 0)
        Me.labSMSgreen.Size = New System.Drawing.Size(16, 16)
        Me.labSMSgreen.Name = "labSMSgreen"
        Me.labSMSgreen.Image = Blank(16, 16, System.Drawing.Color.LimeGreen)
        Me.labSMSgreen.TabIndex = 11
        '
        'labSMSon
        '
        Me.labSMSon.Location = New System.Drawing.Point(0, 0)
        Me.labSMSon.Size = New System.Drawing.Size(16, 16)
        Me.labSMSon.Name = "labSMSon"
        Me.labSMSon.Image = Blank(16, 16, System.Drawing.Color.SteelBlue)
        Me.labSMSon.TabIndex = 12
        '
        'labSMSplus
        '
        Me.labSMSplus.Location = New System.Drawing.Point(0, 0)
        Me.labSMSplus.Size = New System.Drawing.Size(16, 16)
        Me.labSMSplus.Name = "labSMSplus"
        Me.labSMSplus.Image = Blank(16, 16, System.Drawing.Color.RoyalBlue)
        Me.labSMSplus.TabIndex = 13
        '
        'labStripWhite
        '
        Me.labStripWhite.Location = New System.Drawing.Point(0, 0)
        Me.labStripWhite.Size = New System.Drawing.Size(16, 16)
        Me.labStripWhite.Name = "labStripWhite"
        Me.labStripWhite.Image = Blank(330, 20, System.Drawing.Color.White)
        Me.labStripWhite.TabIndex = 14
        '
        'labStripYel
        '
        Me.labStripYel.Location = New System.Drawing.Point(0, 0)
        Me.labStripYel.Size = New System.Drawing.Size(16, 16)
        Me.labStripYel.Name = "labStripYel"
        Me.labStripYel.Image = Blank(330, 20, System.Drawing.Color.Yellow)
        Me.labStripYel.TabIndex = 15
        '
        'labSword
        '
        Me.labSword.Location = New System.Drawing.Point(0, 0)
        Me.labSword.Size = New System.Drawing.Size(16, 16)
        Me.labSword.Name = "labSword"
        Me.labSword.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labSword.TabIndex = 16
        '
        'labSwordY
        '
        Me.labSwordY.Location = New System.Drawing.Point(0, 0)
        Me.labSwordY.Size = New System.Drawing.Size(16, 16)
        Me.labSwordY.Name = "labSwordY"
        Me.labSwordY.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labSwordY.TabIndex = 17
        '
        'labTrueMem
        '
        Me.labTrueMem.Location = New System.Drawing.Point(0, 0)
        Me.labTrueMem.Size = New System.Drawing.Size(16, 16)
        Me.labTrueMem.Name = "labTrueMem"
        Me.labTrueMem.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labTrueMem.TabIndex = 18
        '
        'labTrueReg
        '
        Me.labTrueReg.Location = New System.Drawing.Point(0, 0)
        Me.labTrueReg.Size = New System.Drawing.Size(16, 16)
        Me.labTrueReg.Name = "labTrueReg"
        Me.labTrueReg.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labTrueReg.TabIndex = 19
        '
        'labWhite
        '
        Me.labWhite.Location = New System.Drawing.Point(0, 0)
        Me.labWhite.Size = New System.Drawing.Size(16, 16)
        Me.labWhite.Name = "labWhite"
        Me.labWhite.Image = Blank(48, 48, System.Drawing.Color.White)
        Me.labWhite.TabIndex = 20
        '
        'labWing
        '
        Me.labWing.Location = New System.Drawing.Point(0, 0)
        Me.labWing.Size = New System.Drawing.Size(16, 16)
        Me.labWing.Name = "labWing"
        Me.labWing.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.labWing.TabIndex = 21
        '
        'lblBLFlag
        '
        Me.lblBLFlag.Location = New System.Drawing.Point(0, 0)
        Me.lblBLFlag.Size = New System.Drawing.Size(16, 16)
        Me.lblBLFlag.Name = "lblBLFlag"
        Me.lblBLFlag.Image = Blank(24, 16, System.Drawing.Color.White)
        Me.lblBLFlag.TabIndex = 22
        '
        'lblFBGG
        '
        Me.lblFBGG.Location = New System.Drawing.Point(0, 0)
        Me.lblFBGG.Size = New System.Drawing.Size(16, 16)
        Me.lblFBGG.Name = "lblFBGG"
        Me.lblFBGG.Image = Blank(16, 16, System.Drawing.Color.DarkGreen)
        Me.lblFBGG.TabIndex = 23
        '
        'lblFBbad
        '
        Me.lblFBbad.Location = New System.Drawing.Point(0, 0)
        Me.lblFBbad.Size = New System.Drawing.Size(16, 16)
        Me.lblFBbad.Name = "lblFBbad"
        Me.lblFBbad.Image = Blank(16, 16, System.Drawing.Color.DarkRed)
        Me.lblFBbad.TabIndex = 24
        '
        'lblFBgray
        '
        Me.lblFBgray.Location = New System.Drawing.Point(0, 0)
        Me.lblFBgray.Size = New System.Drawing.Size(16, 16)
        Me.lblFBgray.Name = "lblFBgray"
        Me.lblFBgray.Image = Blank(16, 16, System.Drawing.Color.Silver)
        Me.lblFBgray.TabIndex = 25
        '
        'lblFBgreen
        '
        Me.lblFBgreen.Location = New System.Drawing.Point(0, 0)
        Me.lblFBgreen.Size = New System.Drawing.Size(16, 16)
        Me.lblFBgreen.Name = "lblFBgreen"
        Me.lblFBgreen.Image = Blank(16, 16, System.Drawing.Color.LimeGreen)
        Me.lblFBgreen.TabIndex = 26
        '
        'lblFBpurple
        '
        Me.lblFBpurple.Location = New System.Drawing.Point(0, 0)
        Me.lblFBpurple.Size = New System.Drawing.Size(16, 16)
        Me.lblFBpurple.Name = "lblFBpurple"
        Me.lblFBpurple.Image = Blank(16, 16, System.Drawing.Color.Purple)
        Me.lblFBpurple.TabIndex = 27
        '
        'lblFBred
        '
        Me.lblFBred.Location = New System.Drawing.Point(0, 0)
        Me.lblFBred.Size = New System.Drawing.Size(16, 16)
        Me.lblFBred.Name = "lblFBred"
        Me.lblFBred.Image = Blank(16, 16, System.Drawing.Color.Red)
        Me.lblFBred.TabIndex = 28
        '
        'lblFGoff
        '
        Me.lblFGoff.Location = New System.Drawing.Point(0, 0)
        Me.lblFGoff.Size = New System.Drawing.Size(16, 16)
        Me.lblFGoff.Name = "lblFGoff"
        Me.lblFGoff.Image = Blank(16, 16, System.Drawing.Color.DimGray)
        Me.lblFGoff.TabIndex = 29
        '
        'lblGuySamp
        '
        Me.lblGuySamp.Location = New System.Drawing.Point(0, 0)
        Me.lblGuySamp.Size = New System.Drawing.Size(16, 16)
        Me.lblGuySamp.Name = "lblGuySamp"
        Me.lblGuySamp.Image = Blank(16, 16, System.Drawing.Color.Yellow)
        Me.lblGuySamp.TabIndex = 30
        '
        'lblImaHorn
        '
        Me.lblImaHorn.Location = New System.Drawing.Point(0, 0)
        Me.lblImaHorn.Size = New System.Drawing.Size(16, 16)
        Me.lblImaHorn.Name = "lblImaHorn"
        Me.lblImaHorn.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.lblImaHorn.TabIndex = 31
        '
        'lblNotPublished
        '
        Me.lblNotPublished.Location = New System.Drawing.Point(0, 0)
        Me.lblNotPublished.Size = New System.Drawing.Size(16, 16)
        Me.lblNotPublished.Name = "lblNotPublished"
        Me.lblNotPublished.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.lblNotPublished.TabIndex = 32
        '
        'lblQRdisabled
        '
        Me.lblQRdisabled.Location = New System.Drawing.Point(0, 0)
        Me.lblQRdisabled.Size = New System.Drawing.Size(16, 16)
        Me.lblQRdisabled.Name = "lblQRdisabled"
        Me.lblQRdisabled.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.lblQRdisabled.TabIndex = 33
        '
        'lblQRerror
        '
        Me.lblQRerror.Location = New System.Drawing.Point(0, 0)
        Me.lblQRerror.Size = New System.Drawing.Size(16, 16)
        Me.lblQRerror.Name = "lblQRerror"
        Me.lblQRerror.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.lblQRerror.TabIndex = 34
        '
        'imaDatLocal
        '
        Me.imaDatLocal.Location = New System.Drawing.Point(0, 0)
        Me.imaDatLocal.Size = New System.Drawing.Size(16, 16)
        Me.imaDatLocal.Name = "imaDatLocal"
        Me.imaDatLocal.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.imaDatLocal.TabIndex = 35
        '
        'imaDatMaster
        '
        Me.imaDatMaster.Location = New System.Drawing.Point(0, 0)
        Me.imaDatMaster.Size = New System.Drawing.Size(16, 16)
        Me.imaDatMaster.Name = "imaDatMaster"
        Me.imaDatMaster.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.imaDatMaster.TabIndex = 36
        '
        'invalid
        '
        Me.invalid.Location = New System.Drawing.Point(0, 0)
        Me.invalid.Size = New System.Drawing.Size(16, 16)
        Me.invalid.Name = "invalid"
        Me.invalid.Image = Blank(48, 48, System.Drawing.Color.LightGray)
        Me.invalid.TabIndex = 37
        '
        'PicSimGame
        '
        Me.PicSimGame.Location = New System.Drawing.Point(0, 0)
        Me.PicSimGame.Size = New System.Drawing.Size(16, 16)
        Me.PicSimGame.Name = "PicSimGame"
        Me.PicSimGame.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.PicSimGame.TabIndex = 38
        '
        'picBoardOn
        '
        Me.picBoardOn.Location = New System.Drawing.Point(0, 0)
        Me.picBoardOn.Size = New System.Drawing.Size(16, 16)
        Me.picBoardOn.Name = "picBoardOn"
        Me.picBoardOn.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.picBoardOn.TabIndex = 39
        '
        'picCon
        '
        Me.picCon.Location = New System.Drawing.Point(0, 0)
        Me.picCon.Size = New System.Drawing.Size(16, 16)
        Me.picCon.Name = "picCon"
        Me.picCon.Image = Blank(16, 16, System.Drawing.Color.LimeGreen)
        Me.picCon.TabIndex = 40
        '
        'picDis
        '
        Me.picDis.Location = New System.Drawing.Point(0, 0)
        Me.picDis.Size = New System.Drawing.Size(16, 16)
        Me.picDis.Name = "picDis"
        Me.picDis.Image = Blank(16, 16, System.Drawing.Color.Red)
        Me.picDis.TabIndex = 41
        '
        'picDouble
        '
        Me.picDouble.Location = New System.Drawing.Point(0, 0)
        Me.picDouble.Size = New System.Drawing.Size(16, 16)
        Me.picDouble.Name = "picDouble"
        Me.picDouble.Image = Blank(16, 16, System.Drawing.Color.Gray)
        Me.picDouble.TabIndex = 42
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Size = New System.Drawing.Size(16, 16)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Image = Blank(234, 60, System.Drawing.Color.DimGray)
        Me.picLogo.TabIndex = 43
        '
        'picBack0
        '
        Me.picBack0.Location = New System.Drawing.Point(0, 0)
        Me.picBack0.Size = New System.Drawing.Size(16, 16)
        Me.picBack0.Name = "picBack0"
        Me.picBack0.Image = Blank(16, 16, System.Drawing.Color.DarkGreen)
        Me.picBack0.Tag = "Background 1"
        Me.picBack0.TabIndex = 44
        '
        'picBack1
        '
        Me.picBack1.Location = New System.Drawing.Point(0, 0)
        Me.picBack1.Size = New System.Drawing.Size(16, 16)
        Me.picBack1.Name = "picBack1"
        Me.picBack1.Image = Blank(16, 16, System.Drawing.Color.Navy)
        Me.picBack1.Tag = "Background 2"
        Me.picBack1.TabIndex = 45
        '
        'picBack2
        '
        Me.picBack2.Location = New System.Drawing.Point(0, 0)
        Me.picBack2.Size = New System.Drawing.Size(16, 16)
        Me.picBack2.Name = "picBack2"
        Me.picBack2.Image = Blank(16, 16, System.Drawing.Color.Maroon)
        Me.picBack2.Tag = "Background 3"
        Me.picBack2.TabIndex = 46
        '
        'picBack3
        '
        Me.picBack3.Location = New System.Drawing.Point(0, 0)
        Me.picBack3.Size = New System.Drawing.Size(16, 16)
        Me.picBack3.Name = "picBack3"
        Me.picBack3.Image = Blank(16, 16, System.Drawing.Color.DarkSlateGray)
        Me.picBack3.Tag = "Background 4"
        Me.picBack3.TabIndex = 47
        '
        'picBack4
        '
        Me.picBack4.Location = New System.Drawing.Point(0, 0)
        Me.picBack4.Size = New System.Drawing.Size(16, 16)
        Me.picBack4.Name = "picBack4"
        Me.picBack4.Image = Blank(16, 16, System.Drawing.Color.DarkOliveGreen)
        Me.picBack4.Tag = "Background 5"
        Me.picBack4.TabIndex = 48
        '
        'picBack5
        '
        Me.picBack5.Location = New System.Drawing.Point(0, 0)
        Me.picBack5.Size = New System.Drawing.Size(16, 16)
        Me.picBack5.Name = "picBack5"
        Me.picBack5.Image = Blank(16, 16, System.Drawing.Color.MidnightBlue)
        Me.picBack5.Tag = "Background 6"
        Me.picBack5.TabIndex = 49
        '
        'picBack6
        '
        Me.picBack6.Location = New System.Drawing.Point(0, 0)
        Me.picBack6.Size = New System.Drawing.Size(16, 16)
        Me.picBack6.Name = "picBack6"
        Me.picBack6.Image = Blank(16, 16, System.Drawing.Color.DarkRed)
        Me.picBack6.Tag = "Background 7"
        Me.picBack6.TabIndex = 50
        '
        'picBack7
        '
        Me.picBack7.Location = New System.Drawing.Point(0, 0)
        Me.picBack7.Size = New System.Drawing.Size(16, 16)
        Me.picBack7.Name = "picBack7"
        Me.picBack7.Image = Blank(16, 16, System.Drawing.Color.SeaGreen)
        Me.picBack7.Tag = "Background 8"
        Me.picBack7.TabIndex = 51
        '
        'picBack8
        '
        Me.picBack8.Location = New System.Drawing.Point(0, 0)
        Me.picBack8.Size = New System.Drawing.Size(16, 16)
        Me.picBack8.Name = "picBack8"
        Me.picBack8.Image = Blank(16, 16, System.Drawing.Color.SteelBlue)
        Me.picBack8.Tag = "Background 9"
        Me.picBack8.TabIndex = 52
        '
        'picBack9
        '
        Me.picBack9.Location = New System.Drawing.Point(0, 0)
        Me.picBack9.Size = New System.Drawing.Size(16, 16)
        Me.picBack9.Name = "picBack9"
        Me.picBack9.Image = Blank(16, 16, System.Drawing.Color.Sienna)
        Me.picBack9.Tag = "Background 10"
        Me.picBack9.TabIndex = 53
        '
        'picBack10
        '
        Me.picBack10.Location = New System.Drawing.Point(0, 0)
        Me.picBack10.Size = New System.Drawing.Size(16, 16)
        Me.picBack10.Name = "picBack10"
        Me.picBack10.Image = Blank(16, 16, System.Drawing.Color.Indigo)
        Me.picBack10.Tag = "Background 11"
        Me.picBack10.TabIndex = 54
        '
        'picBack11
        '
        Me.picBack11.Location = New System.Drawing.Point(0, 0)
        Me.picBack11.Size = New System.Drawing.Size(16, 16)
        Me.picBack11.Name = "picBack11"
        Me.picBack11.Image = Blank(16, 16, System.Drawing.Color.Teal)
        Me.picBack11.Tag = "Background 12"
        Me.picBack11.TabIndex = 55
        '
        'picBack12
        '
        Me.picBack12.Location = New System.Drawing.Point(0, 0)
        Me.picBack12.Size = New System.Drawing.Size(16, 16)
        Me.picBack12.Name = "picBack12"
        Me.picBack12.Image = Blank(16, 16, System.Drawing.Color.DimGray)
        Me.picBack12.Tag = "Background 13"
        Me.picBack12.TabIndex = 56
        '
        'picBack13
        '
        Me.picBack13.Location = New System.Drawing.Point(0, 0)
        Me.picBack13.Size = New System.Drawing.Size(16, 16)
        Me.picBack13.Name = "picBack13"
        Me.picBack13.Image = Blank(16, 16, System.Drawing.Color.SaddleBrown)
        Me.picBack13.Tag = "Background 14"
        Me.picBack13.TabIndex = 57
        '
        'picBack14
        '
        Me.picBack14.Location = New System.Drawing.Point(0, 0)
        Me.picBack14.Size = New System.Drawing.Size(16, 16)
        Me.picBack14.Name = "picBack14"
        Me.picBack14.Image = Blank(16, 16, System.Drawing.Color.Black)
        Me.picBack14.Tag = "Custom Background"
        Me.picBack14.TabIndex = 58
        '
        'picBack15
        '
        Me.picBack15.Location = New System.Drawing.Point(0, 0)
        Me.picBack15.Size = New System.Drawing.Size(16, 16)
        Me.picBack15.Name = "picBack15"
        Me.picBack15.Image = Blank(16, 16, System.Drawing.Color.DarkSlateBlue)
        Me.picBack15.Tag = "Background 16"
        Me.picBack15.TabIndex = 59
        '
        'picHold
        '
        Me.picHold.Location = New System.Drawing.Point(0, 0)
        Me.picHold.Size = New System.Drawing.Size(16, 16)
        Me.picHold.Name = "picHold"
        Me.picHold.TabIndex = 60
        '
        'picWEB
        '
        Me.picWEB.Location = New System.Drawing.Point(0, 0)
        Me.picWEB.Size = New System.Drawing.Size(16, 16)
        Me.picWEB.Name = "picWEB"
        Me.picWEB.TabIndex = 61
        '
        'picPerson
        '
        Me.picPerson.Location = New System.Drawing.Point(0, 0)
        Me.picPerson.Size = New System.Drawing.Size(16, 16)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.TabIndex = 62
        '
        'ImageList3, ImageList4, timers, tool tip
        '
        Me.ImageList3.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList3.ImageSize = New System.Drawing.Size(86, 13)
        Me.ImageList4.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList4.ImageSize = New System.Drawing.Size(64, 64)
        Me.Timer5.Interval = 1000
        Me.Timer21.Interval = 3000
        Me.TimerAutoScroll.Interval = 5000
        Me.TimerUp.Interval = 60000
        Me.ToolTip1.SetToolTip(Me.labClock, "Table timers ON/OFF")
        '
        'Pool
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.PanScreen)
        Me.Controls.Add(Me.panTable)
        Me.Controls.Add(Me.panStatus)
        Me.Controls.Add(Me.panHead)
        Me.Controls.Add(Me.panStore)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.KeyPreview = True
        Me.Name = "Pool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SeldaTo"
        MakeArrays()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.mnuBracket.ResumeLayout(False)
        Me.PanScreen.ResumeLayout(False)
        Me.panTable.ResumeLayout(False)
        Me.panStatus.ResumeLayout(False)
        Me.panHead.ResumeLayout(False)
        Me.panStore.ResumeLayout(False)
        Me.panFlyer.ResumeLayout(False)
        Me.PanBreak.ResumeLayout(False)
        Me.panPic.ResumeLayout(False)
        Me.panRace.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'The VB6 control arrays of the main window: every element is made here, hidden until the
    'bracket code places and shows it (the table strip shows its 64 tables).
    Private Sub MakeArrays()
        Dim i As Integer
        For i = 1 To 512
            PlayRoot(i) = New System.Windows.Forms.Label()
            PlayRoot(i).Name = "PlayRoot_" & i
            PlayRoot(i).Size = New System.Drawing.Size(120, 16)
            PlayRoot(i).BackColor = System.Drawing.Color.Transparent
            PlayRoot(i).ForeColor = System.Drawing.Color.White
            PlayRoot(i).Visible = False
            Me.PanScreen.Controls.Add(PlayRoot(i))
        Next
        For i = 1 To 509 Step 2
            PlayTime(i) = New System.Windows.Forms.Label()
            PlayTime(i).Name = "PlayTime_" & i
            PlayTime(i).Size = New System.Drawing.Size(70, 14)
            PlayTime(i).BackColor = System.Drawing.Color.Transparent
            PlayTime(i).ForeColor = System.Drawing.Color.White
            PlayTime(i).Visible = False
            Me.PanScreen.Controls.Add(PlayTime(i))
        Next
        For i = 129 To 508
            NewRank(i) = New System.Windows.Forms.Label()
            NewRank(i).Name = "NewRank_" & i
            NewRank(i).Size = New System.Drawing.Size(40, 14)
            NewRank(i).BackColor = System.Drawing.Color.Transparent
            NewRank(i).ForeColor = System.Drawing.Color.White
            NewRank(i).Visible = False
            Me.PanScreen.Controls.Add(NewRank(i))
        Next
        For i = 1 To 258
            BL(i) = New System.Windows.Forms.Label()
            BL(i).Name = "BL_" & i
            BL(i).Size = New System.Drawing.Size(2, 2)
            BL(i).BackColor = System.Drawing.Color.White
            BL(i).Visible = False
            Me.PanScreen.Controls.Add(BL(i))
        Next
        For i = 1 To 258
            BR(i) = New System.Windows.Forms.Label()
            BR(i).Name = "BR_" & i
            BR(i).Size = New System.Drawing.Size(2, 2)
            BR(i).BackColor = System.Drawing.Color.White
            BR(i).Visible = False
            Me.PanScreen.Controls.Add(BR(i))
        Next
        For i = 1 To 21
            lblPos(i) = New System.Windows.Forms.Label()
            lblPos(i).Name = "lblPos_" & i
            lblPos(i).Size = New System.Drawing.Size(120, 16)
            lblPos(i).BackColor = System.Drawing.Color.Transparent
            lblPos(i).ForeColor = System.Drawing.Color.White
            lblPos(i).Visible = False
            Me.PanScreen.Controls.Add(lblPos(i))
        Next
        For i = 1 To 21
            lblLine(i) = New System.Windows.Forms.Label()
            lblLine(i).Name = "lblLine_" & i
            lblLine(i).Size = New System.Drawing.Size(2, 400)
            lblLine(i).BackColor = System.Drawing.Color.Gray
            lblLine(i).Visible = False
            Me.PanScreen.Controls.Add(lblLine(i))
        Next
        For i = 1 To 63 Step 2
            RRlblLine(i) = New System.Windows.Forms.Label()
            RRlblLine(i).Name = "RRlblLine_" & i
            RRlblLine(i).Size = New System.Drawing.Size(2, 2)
            RRlblLine(i).BackColor = System.Drawing.Color.White
            RRlblLine(i).Visible = False
            Me.PanScreen.Controls.Add(RRlblLine(i))
        Next
        For i = 1 To 511
            ImaRack(i) = New System.Windows.Forms.PictureBox()
            ImaRack(i).Name = "ImaRack_" & i
            ImaRack(i).Size = New System.Drawing.Size(18, 16)
            ImaRack(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            AddHandler ImaRack(i).MouseDown, AddressOf ImaRackD_MouseDown
            ImaRack(i).Visible = False
            Me.PanScreen.Controls.Add(ImaRack(i))
        Next
        For i = 1 To 128
            JoePic(i) = New System.Windows.Forms.Label()
            JoePic(i).Name = "JoePic_" & i
            JoePic(i).Size = New System.Drawing.Size(16, 16)
            JoePic(i).BackColor = System.Drawing.Color.Transparent
            JoePic(i).ForeColor = System.Drawing.Color.White
            JoePic(i).Tag = 0
            JoePic(i).Visible = False
            Me.PanScreen.Controls.Add(JoePic(i))
        Next
        For i = 1 To 512
            ComMark(i) = New System.Windows.Forms.Label()
            ComMark(i).Name = "ComMark_" & i
            ComMark(i).Size = New System.Drawing.Size(8, 8)
            ComMark(i).BackColor = System.Drawing.Color.Orange
            ComMark(i).Visible = False
            Me.PanScreen.Controls.Add(ComMark(i))
        Next
        For i = 1 To 512
            lblDol(i) = New System.Windows.Forms.Label()
            lblDol(i).Name = "lblDol_" & i
            lblDol(i).Size = New System.Drawing.Size(10, 14)
            lblDol(i).BackColor = System.Drawing.Color.Transparent
            lblDol(i).ForeColor = System.Drawing.Color.White
            lblDol(i).Visible = False
            Me.PanScreen.Controls.Add(lblDol(i))
        Next
        For i = 0 To 64
            imaKnock(i) = New System.Windows.Forms.PictureBox()
            imaKnock(i).Name = "imaKnock_" & i
            imaKnock(i).Size = New System.Drawing.Size(16, 16)
            imaKnock(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            imaKnock(i).Visible = False
            Me.PanScreen.Controls.Add(imaKnock(i))
        Next
        For i = 1 To 64
            ImaHorn(i) = New System.Windows.Forms.PictureBox()
            ImaHorn(i).Name = "ImaHorn_" & i
            ImaHorn(i).Size = New System.Drawing.Size(16, 16)
            ImaHorn(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            ImaHorn(i).Visible = False
            Me.panStore.Controls.Add(ImaHorn(i))
        Next
        For i = 1 To 20
            ImaPreLoad(i) = New System.Windows.Forms.PictureBox()
            ImaPreLoad(i).Name = "ImaPreLoad_" & i
            ImaPreLoad(i).Size = New System.Drawing.Size(16, 16)
            ImaPreLoad(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            ImaPreLoad(i).Visible = False
            Me.panStore.Controls.Add(ImaPreLoad(i))
        Next
        For i = 1 To 64
            TabNum(i) = New System.Windows.Forms.Label()
            TabNum(i).Name = "TabNum_" & i
            TabNum(i).Location = New System.Drawing.Point(2, 26 + (i - 1) * 60 + 0)
            TabNum(i).Size = New System.Drawing.Size(34, 56)
            TabNum(i).BackColor = System.Drawing.Color.Transparent
            TabNum(i).Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            TabNum(i).ForeColor = System.Drawing.Color.Gray
            TabNum(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            TabNum(i).Text = CStr(i)
            Me.panTable.Controls.Add(TabNum(i))
            lblName(i) = New System.Windows.Forms.Label()
            lblName(i).Name = "lblName_" & i
            lblName(i).Location = New System.Drawing.Point(38, 26 + (i - 1) * 60 + 0)
            lblName(i).Size = New System.Drawing.Size(176, 14)
            lblName(i).BackColor = System.Drawing.Color.Transparent
            lblName(i).ForeColor = System.Drawing.Color.White
            Me.panTable.Controls.Add(lblName(i))
            lblTimer(i) = New System.Windows.Forms.Label()
            lblTimer(i).Name = "lblTimer_" & i
            lblTimer(i).Location = New System.Drawing.Point(38, 26 + (i - 1) * 60 + 14)
            lblTimer(i).Size = New System.Drawing.Size(176, 14)
            lblTimer(i).BackColor = System.Drawing.Color.Transparent
            lblTimer(i).ForeColor = System.Drawing.Color.White
            Me.panTable.Controls.Add(lblTimer(i))
            lblP1(i) = New System.Windows.Forms.Label()
            lblP1(i).Name = "lblP1_" & i
            lblP1(i).Location = New System.Drawing.Point(38, 26 + (i - 1) * 60 + 28)
            lblP1(i).Size = New System.Drawing.Size(176, 14)
            lblP1(i).BackColor = System.Drawing.Color.Transparent
            lblP1(i).ForeColor = System.Drawing.Color.White
            Me.panTable.Controls.Add(lblP1(i))
            lblP2(i) = New System.Windows.Forms.Label()
            lblP2(i).Name = "lblP2_" & i
            lblP2(i).Location = New System.Drawing.Point(38, 26 + (i - 1) * 60 + 42)
            lblP2(i).Size = New System.Drawing.Size(176, 14)
            lblP2(i).BackColor = System.Drawing.Color.Transparent
            lblP2(i).ForeColor = System.Drawing.Color.White
            Me.panTable.Controls.Add(lblP2(i))
        Next
        For i = 0 To 27
            Me.ImageList3.Images.Add(Blank(86, 13, System.Drawing.Color.FromArgb(255, 60 + i * 7, 120, 200 - i * 7)))
        Next
        For i = 0 To 42
            Me.ImageList4.Images.Add(Blank(64, 64, System.Drawing.Color.Gray))
        Next
    End Sub

    'Blank placeholder image of one colour (the art of the original screens is not in the files).
    Private Function Blank(ByVal W As Integer, ByVal H As Integer, ByVal Col As System.Drawing.Color) As System.Drawing.Bitmap
        Dim B As New System.Drawing.Bitmap(W, H)
        Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(B)
            G.Clear(Col)
        End Using
        Return B
    End Function

    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuBracket As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTourSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrefer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOrgInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRRSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreDraw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenTour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraphics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDataDir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlayerDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFindPlayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAttend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HardCopyReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebPub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTDblog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCompiler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWheel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoundRobin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDoCall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuElo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEloConv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEloStanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEloMaint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupElo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRetrieveElo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEloControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpTopics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResetTips As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWhatsNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWarning As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMyMembership As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMember As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBuyBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditElo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditFargo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToProgress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSwithPlayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseTour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanScreen As System.Windows.Forms.Panel
    Friend WithEvents panTable As System.Windows.Forms.Panel
    Friend WithEvents panStatus As System.Windows.Forms.Panel
    Friend WithEvents panHead As System.Windows.Forms.Panel
    Friend WithEvents panStore As System.Windows.Forms.Panel
    Friend WithEvents picNew As System.Windows.Forms.PictureBox
    Friend WithEvents imaLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblHID0 As System.Windows.Forms.Label
    Friend WithEvents lblHID1 As System.Windows.Forms.Label
    Friend WithEvents lblHID2 As System.Windows.Forms.Label
    Friend WithEvents lblHID3 As System.Windows.Forms.Label
    Friend WithEvents lblTourID As System.Windows.Forms.Label
    Friend WithEvents lblWAIT As System.Windows.Forms.Label
    Friend WithEvents lblMessExp As System.Windows.Forms.Label
    Friend WithEvents picLine As System.Windows.Forms.PictureBox
    Friend WithEvents picDial As System.Windows.Forms.PictureBox
    Friend WithEvents imaBCA As System.Windows.Forms.PictureBox
    Friend WithEvents labTwit As System.Windows.Forms.Label
    Friend WithEvents lblEloMini As System.Windows.Forms.Label
    Friend WithEvents labFBullet As System.Windows.Forms.Label
    Friend WithEvents LabFstamp As System.Windows.Forms.Label
    Friend WithEvents labRedFlag As System.Windows.Forms.Label
    Friend WithEvents LabTruck As System.Windows.Forms.Label
    Friend WithEvents imaPay As System.Windows.Forms.PictureBox
    Friend WithEvents PicSim As System.Windows.Forms.PictureBox
    Friend WithEvents picQRcode As System.Windows.Forms.PictureBox
    Friend WithEvents picUp3 As System.Windows.Forms.PictureBox
    Friend WithEvents labCHorn As System.Windows.Forms.Label
    Friend WithEvents labCWait As System.Windows.Forms.Label
    Friend WithEvents labMC As System.Windows.Forms.Label
    Friend WithEvents LblTourTid As System.Windows.Forms.Label
    Friend WithEvents lblLastUploaded As System.Windows.Forms.Label
    Friend WithEvents lblSubmitted As System.Windows.Forms.Label
    Friend WithEvents labClock As System.Windows.Forms.Label
    Friend WithEvents lblMark As System.Windows.Forms.Label
    Friend WithEvents imaTroph As System.Windows.Forms.PictureBox
    Friend WithEvents chkKO As System.Windows.Forms.CheckBox
    Friend WithEvents OptAR As System.Windows.Forms.RadioButton
    Friend WithEvents OptBW As System.Windows.Forms.RadioButton
    Friend WithEvents OptStat As System.Windows.Forms.RadioButton
    Friend WithEvents lblBBP As System.Windows.Forms.Label
    Friend WithEvents lblCommitCHIP As System.Windows.Forms.Label
    Friend WithEvents lblProgressCHIP As System.Windows.Forms.Label
    Friend WithEvents lblWaitingCHIP As System.Windows.Forms.Label
    Friend WithEvents lblGuyLate As System.Windows.Forms.Label
    Friend WithEvents lblKillLate As System.Windows.Forms.Label
    Friend WithEvents cmbRound As System.Windows.Forms.ComboBox
    Friend WithEvents labRaceHead As System.Windows.Forms.Label
    Friend WithEvents labSession As System.Windows.Forms.Label
    Friend WithEvents labMiddleRobInfo As System.Windows.Forms.Label
    Friend WithEvents labLockStat As System.Windows.Forms.Label
    Friend WithEvents picFieldLock As System.Windows.Forms.PictureBox
    Friend WithEvents panFlyer As System.Windows.Forms.Panel
    Friend WithEvents lblPoolHall As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblStaCount As System.Windows.Forms.Label
    Friend WithEvents lblTour As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblEarly As System.Windows.Forms.Label
    Friend WithEvents lblFee As System.Windows.Forms.Label
    Friend WithEvents labUpcharge As System.Windows.Forms.Label
    Friend WithEvents lblPrize As System.Windows.Forms.Label
    Friend WithEvents lblAssign As System.Windows.Forms.Label
    Friend WithEvents lblBreak As System.Windows.Forms.Label
    Friend WithEvents labRuling1 As System.Windows.Forms.Label
    Friend WithEvents labRuling2 As System.Windows.Forms.Label
    Friend WithEvents labMore As System.Windows.Forms.Label
    Friend WithEvents lblInquiry As System.Windows.Forms.Label
    Friend WithEvents lblInquiry2 As System.Windows.Forms.Label
    Friend WithEvents lblRegist As System.Windows.Forms.Label
    Friend WithEvents PanBreak As System.Windows.Forms.Panel
    Friend WithEvents labPBreak As System.Windows.Forms.Label
    Friend WithEvents txtBPComment As System.Windows.Forms.TextBox
    Friend WithEvents panPic As System.Windows.Forms.Panel
    Friend WithEvents picTiny As System.Windows.Forms.PictureBox
    Friend WithEvents lblPicPerson As System.Windows.Forms.Label
    Friend WithEvents lblLeague As System.Windows.Forms.Label
    Friend WithEvents lblEloMe As System.Windows.Forms.Label
    Friend WithEvents labCheckInOut As System.Windows.Forms.Label
    Friend WithEvents panRace As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents labSS As System.Windows.Forms.Label
    Friend WithEvents labSSS As System.Windows.Forms.Label
    Friend WithEvents chkOpenRace As System.Windows.Forms.CheckBox
    Friend WithEvents labOP As System.Windows.Forms.Label
    Friend WithEvents lblAll As System.Windows.Forms.Label
    Friend WithEvents lblPlayList As System.Windows.Forms.ListBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents JoePicHidden As System.Windows.Forms.Label
    Friend WithEvents LabSkull As System.Windows.Forms.Label
    Friend WithEvents labCheckedIn As System.Windows.Forms.Label
    Friend WithEvents labCheckedOut As System.Windows.Forms.Label
    Friend WithEvents labEloOFF As System.Windows.Forms.Label
    Friend WithEvents labEloON As System.Windows.Forms.Label
    Friend WithEvents labExclamation As System.Windows.Forms.Label
    Friend WithEvents labFish As System.Windows.Forms.Label
    Friend WithEvents labLockStatOFF As System.Windows.Forms.Label
    Friend WithEvents labSMSGray As System.Windows.Forms.Label
    Friend WithEvents labSMSgreen As System.Windows.Forms.Label
    Friend WithEvents labSMSon As System.Windows.Forms.Label
    Friend WithEvents labSMSplus As System.Windows.Forms.Label
    Friend WithEvents labStripWhite As System.Windows.Forms.Label
    Friend WithEvents labStripYel As System.Windows.Forms.Label
    Friend WithEvents labSword As System.Windows.Forms.Label
    Friend WithEvents labSwordY As System.Windows.Forms.Label
    Friend WithEvents labTrueMem As System.Windows.Forms.Label
    Friend WithEvents labTrueReg As System.Windows.Forms.Label
    Friend WithEvents labWhite As System.Windows.Forms.Label
    Friend WithEvents labWing As System.Windows.Forms.Label
    Friend WithEvents lblBLFlag As System.Windows.Forms.Label
    Friend WithEvents lblFBGG As System.Windows.Forms.Label
    Friend WithEvents lblFBbad As System.Windows.Forms.Label
    Friend WithEvents lblFBgray As System.Windows.Forms.Label
    Friend WithEvents lblFBgreen As System.Windows.Forms.Label
    Friend WithEvents lblFBpurple As System.Windows.Forms.Label
    Friend WithEvents lblFBred As System.Windows.Forms.Label
    Friend WithEvents lblFGoff As System.Windows.Forms.Label
    Friend WithEvents lblGuySamp As System.Windows.Forms.Label
    Friend WithEvents lblImaHorn As System.Windows.Forms.Label
    Friend WithEvents lblNotPublished As System.Windows.Forms.Label
    Friend WithEvents lblQRdisabled As System.Windows.Forms.Label
    Friend WithEvents lblQRerror As System.Windows.Forms.Label
    Friend WithEvents imaDatLocal As System.Windows.Forms.PictureBox
    Friend WithEvents imaDatMaster As System.Windows.Forms.PictureBox
    Friend WithEvents invalid As System.Windows.Forms.PictureBox
    Friend WithEvents PicSimGame As System.Windows.Forms.PictureBox
    Friend WithEvents picBoardOn As System.Windows.Forms.PictureBox
    Friend WithEvents picCon As System.Windows.Forms.PictureBox
    Friend WithEvents picDis As System.Windows.Forms.PictureBox
    Friend WithEvents picDouble As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picBack0 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack2 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack3 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack4 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack5 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack6 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack7 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack8 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack9 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack10 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack11 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack12 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack13 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack14 As System.Windows.Forms.PictureBox
    Friend WithEvents picBack15 As System.Windows.Forms.PictureBox
    Friend WithEvents picHold As System.Windows.Forms.PictureBox
    Friend WithEvents picWEB As System.Windows.Forms.PictureBox
    Friend WithEvents picPerson As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer21 As System.Windows.Forms.Timer
    Friend WithEvents TimerAutoScroll As System.Windows.Forms.Timer
    Friend WithEvents TimerUp As System.Windows.Forms.Timer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Public PlayRoot(512) As System.Windows.Forms.Label
    Public PlayTime(509) As System.Windows.Forms.Label
    Public NewRank(508) As System.Windows.Forms.Label
    Public BL(258) As System.Windows.Forms.Label
    Public BR(258) As System.Windows.Forms.Label
    Public lblPos(21) As System.Windows.Forms.Label
    Public lblLine(21) As System.Windows.Forms.Label
    Public RRlblLine(63) As System.Windows.Forms.Label
    Public ImaRack(511) As System.Windows.Forms.PictureBox
    Public JoePic(128) As System.Windows.Forms.Label
    Public ComMark(512) As System.Windows.Forms.Label
    Public lblDol(512) As System.Windows.Forms.Label
    Public imaKnock(64) As System.Windows.Forms.PictureBox
    Public ImaHorn(64) As System.Windows.Forms.PictureBox
    Public ImaPreLoad(20) As System.Windows.Forms.PictureBox
    Public TabNum(64) As System.Windows.Forms.Label
    Public lblName(64) As System.Windows.Forms.Label
    Public lblTimer(64) As System.Windows.Forms.Label
    Public lblP1(64) As System.Windows.Forms.Label
    Public lblP2(64) As System.Windows.Forms.Label
End Class
