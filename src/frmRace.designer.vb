Partial Class frmRace
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRace))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.labAllElo = New System.Windows.Forms.Label()
        Me.labTropheBar = New System.Windows.Forms.Label()
        Me.labTrophy = New System.Windows.Forms.Label()
        Me.labUnderSm = New System.Windows.Forms.Label()
        Me.labUnder = New System.Windows.Forms.Label()
        Me.labReport2 = New System.Windows.Forms.Label()
        Me.labReport1 = New System.Windows.Forms.Label()
        Me.lblHeadS = New System.Windows.Forms.Label()
        Me.picRec2 = New System.Windows.Forms.PictureBox()
        Me.picRec1 = New System.Windows.Forms.PictureBox()
        Me.lblDispatch = New System.Windows.Forms.Label()
        Me.lblPrint = New System.Windows.Forms.Label()
        Me.labError = New System.Windows.Forms.Label()
        Me.LabVid = New System.Windows.Forms.Label()
        Me.labCancelFM = New System.Windows.Forms.Label()
        Me.lblHot = New System.Windows.Forms.Label()
        Me.lblMed = New System.Windows.Forms.Label()
        Me.lblMild = New System.Windows.Forms.Label()
        Me.lblPrtScreen = New System.Windows.Forms.Label()
        Me.lblFetch2 = New System.Windows.Forms.Label()
        Me.lblFetch1 = New System.Windows.Forms.Label()
        Me.LabLink = New System.Windows.Forms.Label()
        Me.lblSelDetail = New System.Windows.Forms.Label()
        Me.lblAuto = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblBlankFR = New System.Windows.Forms.Label()
        Me.panFlavour = New System.Windows.Forms.Panel()
        Me.rbMILD = New System.Windows.Forms.RadioButton()
        Me.rbMED = New System.Windows.Forms.RadioButton()
        Me.rbHot = New System.Windows.Forms.RadioButton()
        Me.lblFRHOT = New System.Windows.Forms.Label()
        Me.lblFRMED = New System.Windows.Forms.Label()
        Me.lblFRMILD = New System.Windows.Forms.Label()
        Me.panHMM = New System.Windows.Forms.Panel()
        Me.labODDSgate = New System.Windows.Forms.Label()
        Me.panElo = New System.Windows.Forms.Panel()
        Me.PanCoverElo = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panHideGraph = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.labProbTop = New System.Windows.Forms.Label()
        Me.labProbBottom = New System.Windows.Forms.Label()
        Me.linebottom = New System.Windows.Forms.Label()
        Me.labTop = New System.Windows.Forms.Label()
        Me.labBot = New System.Windows.Forms.Label()
        Me.PanRate2 = New System.Windows.Forms.Panel()
        Me.LBtxtAdjust2 = New System.Windows.Forms.Label()
        Me.LBtxtNewRating2 = New System.Windows.Forms.Label()
        Me.labForfeit = New System.Windows.Forms.Label()
        Me.labBestOf = New System.Windows.Forms.Label()
        Me.LBtxtExpected2 = New System.Windows.Forms.Label()
        Me.LBtxtExpected1 = New System.Windows.Forms.Label()
        Me.labHeadStart = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.labBotChop = New System.Windows.Forms.Label()
        Me.LineTop = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBtxtGW2 = New System.Windows.Forms.Label()
        Me.LBtxtGW1 = New System.Windows.Forms.Label()
        Me.LBtxtWBestOf2 = New System.Windows.Forms.Label()
        Me.LBtxtWBestOf1 = New System.Windows.Forms.Label()
        Me.LBtxtRaceto1 = New System.Windows.Forms.Label()
        Me.LBtxtRating2 = New System.Windows.Forms.Label()
        Me.LBtxtRating1 = New System.Windows.Forms.Label()
        Me.LBtxtRaceto2 = New System.Windows.Forms.Label()
        Me.PicPlay2Elo = New System.Windows.Forms.PictureBox()
        Me.PicPlay1Elo = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabTarget = New System.Windows.Forms.Label()
        Me.labEloLogo = New System.Windows.Forms.Label()
        Me.labElo22 = New System.Windows.Forms.Label()
        Me.labElo23 = New System.Windows.Forms.Label()
        Me.labElo615 = New System.Windows.Forms.Label()
        Me.labElo616 = New System.Windows.Forms.Label()
        Me.labElo9 = New System.Windows.Forms.Label()
        Me.labElo10 = New System.Windows.Forms.Label()
        Me.labElo7 = New System.Windows.Forms.Label()
        Me.labElo8 = New System.Windows.Forms.Label()
        Me.labElo5 = New System.Windows.Forms.Label()
        Me.labElo1 = New System.Windows.Forms.Label()
        Me.labElo4 = New System.Windows.Forms.Label()
        Me.labElo3 = New System.Windows.Forms.Label()
        Me.picBot = New System.Windows.Forms.PictureBox()
        Me.picTop = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanRate1 = New System.Windows.Forms.Panel()
        Me.LBtxtAdjust1 = New System.Windows.Forms.Label()
        Me.LBtxtNewRating1 = New System.Windows.Forms.Label()
        Me.LBtxtPerf2 = New System.Windows.Forms.Label()
        Me.LBtxtPerf1 = New System.Windows.Forms.Label()
        Me.labAliasBarTopDog = New System.Windows.Forms.Label()
        Me.labAliasBarBotDog = New System.Windows.Forms.Label()
        Me.lblEloAlias2 = New System.Windows.Forms.Label()
        Me.lblEloAlias1 = New System.Windows.Forms.Label()
        Me.panFargo = New System.Windows.Forms.Panel()
        Me.lblRaceIsSet = New System.Windows.Forms.Label()
        Me.PanSelect = New System.Windows.Forms.Panel()
        Me.labPic3 = New System.Windows.Forms.Label()
        Me.picHideArrows = New System.Windows.Forms.PictureBox()
        Me.NDRange = New System.Windows.Forms.NumericUpDown()
        Me.labIMER = New System.Windows.Forms.Label()
        Me.labImgFG = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.labWarn2 = New System.Windows.Forms.Label()
        Me.labFGelo2 = New System.Windows.Forms.Label()
        Me.lblNewInfo1 = New System.Windows.Forms.Label()
        Me.chkNew2 = New System.Windows.Forms.CheckBox()
        Me.picPlay2 = New System.Windows.Forms.PictureBox()
        Me.lblCity2 = New System.Windows.Forms.Label()
        Me.lblCP2 = New System.Windows.Forms.Label()
        Me.txtSkill2 = New System.Windows.Forms.TextBox()
        Me.lblID2 = New System.Windows.Forms.Label()
        Me.lblSkill2Head = New System.Windows.Forms.Label()
        Me.lblState2 = New System.Windows.Forms.Label()
        Me.lblFirst2 = New System.Windows.Forms.Label()
        Me.lblSkill2 = New System.Windows.Forms.Label()
        Me.lblAlias2 = New System.Windows.Forms.Label()
        Me.labProbFGbot = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labWarn1 = New System.Windows.Forms.Label()
        Me.labFGelo1 = New System.Windows.Forms.Label()
        Me.lblNewInfo = New System.Windows.Forms.Label()
        Me.lblCP1 = New System.Windows.Forms.Label()
        Me.lblCity1 = New System.Windows.Forms.Label()
        Me.picPlay1 = New System.Windows.Forms.PictureBox()
        Me.lblID1 = New System.Windows.Forms.Label()
        Me.txtSkill1 = New System.Windows.Forms.TextBox()
        Me.lblState1 = New System.Windows.Forms.Label()
        Me.lblSkill1 = New System.Windows.Forms.Label()
        Me.lblSkill1Head = New System.Windows.Forms.Label()
        Me.lblAlias1 = New System.Windows.Forms.Label()
        Me.lblFirst1 = New System.Windows.Forms.Label()
        Me.chkNew1 = New System.Windows.Forms.CheckBox()
        Me.labProbFGtop = New System.Windows.Forms.Label()
        Me.panGuard = New System.Windows.Forms.Panel()
        Me.panFMtable = New System.Windows.Forms.Panel()
        Me.labLegacy = New System.Windows.Forms.Label()
        Me.lblLegacy = New System.Windows.Forms.Label()
        Me.labPic12 = New System.Windows.Forms.Label()
        Me.lblActivate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.labSet = New System.Windows.Forms.Label()
        Me.txtFM2 = New System.Windows.Forms.TextBox()
        Me.txtFM1 = New System.Windows.Forms.TextBox()
        Me.lblMatch = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.panNAPA = New System.Windows.Forms.Panel()
        Me.DGH = New System.Windows.Forms.DataGridView()
        Me.lblTM = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblWhere = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.Pan1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numDown1 = New System.Windows.Forms.NumericUpDown()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.TB1 = New System.Windows.Forms.TrackBar()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbRace = New System.Windows.Forms.ComboBox()
        Me.lblEx = New System.Windows.Forms.Label()
        Me.panGrid = New System.Windows.Forms.Panel()
        Me.txtGrid = New System.Windows.Forms.TextBox()
        Me.lblHandiHtml = New System.Windows.Forms.Label()
        Me.panHCP = New System.Windows.Forms.Panel()
        Me.RBElo = New System.Windows.Forms.RadioButton()
        Me.RBFR = New System.Windows.Forms.RadioButton()
        Me.RBRTG = New System.Windows.Forms.RadioButton()
        Me.RBAVG = New System.Windows.Forms.RadioButton()
        Me.RBSK2 = New System.Windows.Forms.RadioButton()
        Me.RBSK1 = New System.Windows.Forms.RadioButton()
        Me.lblHCPpick = New System.Windows.Forms.Label()
        CType(Me.picRec2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRec1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panFlavour.SuspendLayout()
        Me.panHMM.SuspendLayout()
        Me.panElo.SuspendLayout()
        Me.PanCoverElo.SuspendLayout()
        Me.panHideGraph.SuspendLayout()
        Me.PanRate2.SuspendLayout()
        CType(Me.PicPlay2Elo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlay1Elo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanRate1.SuspendLayout()
        Me.panFargo.SuspendLayout()
        Me.PanSelect.SuspendLayout()
        CType(Me.picHideArrows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NDRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFMtable.SuspendLayout()
        Me.panNAPA.SuspendLayout()
        CType(Me.DGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan1.SuspendLayout()
        CType(Me.numDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan4.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGrid.SuspendLayout()
        Me.panHCP.SuspendLayout()
        Me.SuspendLayout()
        '
        'picGuard
        '
        Me.picGuard.Location = New System.Drawing.Point(-30, 67)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(25, 24)
        Me.picGuard.TabIndex = 119
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'labAllElo
        '
        Me.labAllElo.BackColor = System.Drawing.Color.Transparent
        Me.labAllElo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labAllElo.Image = CType(resources.GetObject("labAllElo.Image"), System.Drawing.Image)
        Me.labAllElo.Location = New System.Drawing.Point(581, 36)
        Me.labAllElo.Name = "labAllElo"
        Me.labAllElo.Size = New System.Drawing.Size(24, 24)
        Me.labAllElo.TabIndex = 654
        Me.ToolTip1.SetToolTip(Me.labAllElo, "Event Results")
        '
        'labTropheBar
        '
        Me.labTropheBar.BackColor = System.Drawing.Color.Transparent
        Me.labTropheBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labTropheBar.Image = CType(resources.GetObject("labTropheBar.Image"), System.Drawing.Image)
        Me.labTropheBar.Location = New System.Drawing.Point(456, 66)
        Me.labTropheBar.Name = "labTropheBar"
        Me.labTropheBar.Size = New System.Drawing.Size(20, 20)
        Me.labTropheBar.TabIndex = 650
        Me.ToolTip1.SetToolTip(Me.labTropheBar, "Underdog")
        '
        'labTrophy
        '
        Me.labTrophy.BackColor = System.Drawing.Color.Transparent
        Me.labTrophy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labTrophy.Image = CType(resources.GetObject("labTrophy.Image"), System.Drawing.Image)
        Me.labTrophy.Location = New System.Drawing.Point(1, 53)
        Me.labTrophy.Name = "labTrophy"
        Me.labTrophy.Size = New System.Drawing.Size(20, 20)
        Me.labTrophy.TabIndex = 649
        Me.ToolTip1.SetToolTip(Me.labTrophy, "Underdog")
        '
        'labUnderSm
        '
        Me.labUnderSm.BackColor = System.Drawing.Color.White
        Me.labUnderSm.Cursor = System.Windows.Forms.Cursors.Default
        Me.labUnderSm.Image = CType(resources.GetObject("labUnderSm.Image"), System.Drawing.Image)
        Me.labUnderSm.Location = New System.Drawing.Point(422, 136)
        Me.labUnderSm.Name = "labUnderSm"
        Me.labUnderSm.Size = New System.Drawing.Size(24, 18)
        Me.labUnderSm.TabIndex = 648
        Me.ToolTip1.SetToolTip(Me.labUnderSm, "Underdog")
        '
        'labUnder
        '
        Me.labUnder.BackColor = System.Drawing.Color.Transparent
        Me.labUnder.Cursor = System.Windows.Forms.Cursors.Default
        Me.labUnder.Image = CType(resources.GetObject("labUnder.Image"), System.Drawing.Image)
        Me.labUnder.Location = New System.Drawing.Point(22, 5)
        Me.labUnder.Name = "labUnder"
        Me.labUnder.Size = New System.Drawing.Size(24, 18)
        Me.labUnder.TabIndex = 647
        Me.ToolTip1.SetToolTip(Me.labUnder, "Underdog")
        '
        'labReport2
        '
        Me.labReport2.BackColor = System.Drawing.Color.Transparent
        Me.labReport2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labReport2.Image = CType(resources.GetObject("labReport2.Image"), System.Drawing.Image)
        Me.labReport2.Location = New System.Drawing.Point(5, 142)
        Me.labReport2.Name = "labReport2"
        Me.labReport2.Size = New System.Drawing.Size(22, 23)
        Me.labReport2.TabIndex = 646
        Me.ToolTip1.SetToolTip(Me.labReport2, "My Results")
        '
        'labReport1
        '
        Me.labReport1.BackColor = System.Drawing.Color.Transparent
        Me.labReport1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labReport1.Image = CType(resources.GetObject("labReport1.Image"), System.Drawing.Image)
        Me.labReport1.Location = New System.Drawing.Point(5, 26)
        Me.labReport1.Name = "labReport1"
        Me.labReport1.Size = New System.Drawing.Size(22, 23)
        Me.labReport1.TabIndex = 645
        Me.ToolTip1.SetToolTip(Me.labReport1, "My Results")
        '
        'lblHeadS
        '
        Me.lblHeadS.BackColor = System.Drawing.Color.White
        Me.lblHeadS.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHeadS.Location = New System.Drawing.Point(390, 156)
        Me.lblHeadS.Name = "lblHeadS"
        Me.lblHeadS.Size = New System.Drawing.Size(60, 12)
        Me.lblHeadS.TabIndex = 631
        Me.lblHeadS.Text = "HS:"
        Me.lblHeadS.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblHeadS, "Head-Start")
        Me.lblHeadS.Visible = False
        '
        'picRec2
        '
        Me.picRec2.BackColor = System.Drawing.Color.Transparent
        Me.picRec2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRec2.Image = CType(resources.GetObject("picRec2.Image"), System.Drawing.Image)
        Me.picRec2.Location = New System.Drawing.Point(3, 3)
        Me.picRec2.Name = "picRec2"
        Me.picRec2.Size = New System.Drawing.Size(31, 19)
        Me.picRec2.TabIndex = 651
        Me.picRec2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRec2, "Open Database Record... ")
        '
        'picRec1
        '
        Me.picRec1.BackColor = System.Drawing.Color.Transparent
        Me.picRec1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRec1.Image = CType(resources.GetObject("picRec1.Image"), System.Drawing.Image)
        Me.picRec1.Location = New System.Drawing.Point(3, 2)
        Me.picRec1.Name = "picRec1"
        Me.picRec1.Size = New System.Drawing.Size(31, 19)
        Me.picRec1.TabIndex = 650
        Me.picRec1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRec1, "Open Database Record... ")
        '
        'lblDispatch
        '
        Me.lblDispatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDispatch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDispatch.ForeColor = System.Drawing.Color.Silver
        Me.lblDispatch.Image = CType(resources.GetObject("lblDispatch.Image"), System.Drawing.Image)
        Me.lblDispatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDispatch.Location = New System.Drawing.Point(133, 117)
        Me.lblDispatch.Name = "lblDispatch"
        Me.lblDispatch.Size = New System.Drawing.Size(97, 22)
        Me.lblDispatch.TabIndex = 655
        Me.lblDispatch.Text = "   Dispatch"
        Me.lblDispatch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblDispatch, "Announce Match")
        Me.lblDispatch.Visible = False
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.Color.Transparent
        Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrint.ForeColor = System.Drawing.Color.Silver
        Me.lblPrint.Image = CType(resources.GetObject("lblPrint.Image"), System.Drawing.Image)
        Me.lblPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrint.Location = New System.Drawing.Point(2, 117)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(123, 22)
        Me.lblPrint.TabIndex = 614
        Me.lblPrint.Text = "   Print Scorecard"
        Me.lblPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblPrint, "Print Match Scorecard")
        Me.lblPrint.Visible = False
        '
        'labError
        '
        Me.labError.BackColor = System.Drawing.Color.White
        Me.labError.Cursor = System.Windows.Forms.Cursors.Help
        Me.labError.Image = CType(resources.GetObject("labError.Image"), System.Drawing.Image)
        Me.labError.Location = New System.Drawing.Point(211, 1)
        Me.labError.Name = "labError"
        Me.labError.Size = New System.Drawing.Size(16, 16)
        Me.labError.TabIndex = 657
        Me.ToolTip1.SetToolTip(Me.labError, "Open Team Database record")
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.Location = New System.Drawing.Point(391, 258)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(24, 24)
        Me.LabVid.TabIndex = 330
        Me.ToolTip1.SetToolTip(Me.LabVid, "Handicap Systems / Online Video")
        '
        'labCancelFM
        '
        Me.labCancelFM.BackColor = System.Drawing.Color.Transparent
        Me.labCancelFM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCancelFM.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCancelFM.ForeColor = System.Drawing.Color.Yellow
        Me.labCancelFM.Location = New System.Drawing.Point(145, 99)
        Me.labCancelFM.Name = "labCancelFM"
        Me.labCancelFM.Size = New System.Drawing.Size(60, 12)
        Me.labCancelFM.TabIndex = 663
        Me.labCancelFM.Text = "Cancel Edit"
        Me.labCancelFM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.labCancelFM, "Cancel Race Update")
        Me.labCancelFM.Visible = False
        '
        'lblHot
        '
        Me.lblHot.BackColor = System.Drawing.Color.Transparent
        Me.lblHot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHot.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHot.ForeColor = System.Drawing.Color.LightGray
        Me.lblHot.Location = New System.Drawing.Point(98, 2)
        Me.lblHot.Name = "lblHot"
        Me.lblHot.Size = New System.Drawing.Size(37, 26)
        Me.lblHot.TabIndex = 664
        Me.lblHot.Text = "HOT"
        Me.lblHot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblHot, "Handicap Level")
        '
        'lblMed
        '
        Me.lblMed.BackColor = System.Drawing.Color.Transparent
        Me.lblMed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMed.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMed.ForeColor = System.Drawing.Color.LightGray
        Me.lblMed.Location = New System.Drawing.Point(134, 2)
        Me.lblMed.Name = "lblMed"
        Me.lblMed.Size = New System.Drawing.Size(37, 26)
        Me.lblMed.TabIndex = 665
        Me.lblMed.Text = "MED"
        Me.lblMed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMed, "Handicap Level")
        '
        'lblMild
        '
        Me.lblMild.BackColor = System.Drawing.Color.Transparent
        Me.lblMild.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMild.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMild.ForeColor = System.Drawing.Color.LightGray
        Me.lblMild.Location = New System.Drawing.Point(170, 2)
        Me.lblMild.Name = "lblMild"
        Me.lblMild.Size = New System.Drawing.Size(37, 26)
        Me.lblMild.TabIndex = 666
        Me.lblMild.Text = "MILD"
        Me.lblMild.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMild, "Handicap Level")
        '
        'lblPrtScreen
        '
        Me.lblPrtScreen.BackColor = System.Drawing.Color.Transparent
        Me.lblPrtScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrtScreen.Image = CType(resources.GetObject("lblPrtScreen.Image"), System.Drawing.Image)
        Me.lblPrtScreen.Location = New System.Drawing.Point(637, 0)
        Me.lblPrtScreen.Name = "lblPrtScreen"
        Me.lblPrtScreen.Size = New System.Drawing.Size(14, 14)
        Me.lblPrtScreen.TabIndex = 640
        Me.ToolTip1.SetToolTip(Me.lblPrtScreen, "Take a screenshot ready for pasting")
        '
        'lblFetch2
        '
        Me.lblFetch2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFetch2.Image = CType(resources.GetObject("lblFetch2.Image"), System.Drawing.Image)
        Me.lblFetch2.Location = New System.Drawing.Point(277, 63)
        Me.lblFetch2.Name = "lblFetch2"
        Me.lblFetch2.Size = New System.Drawing.Size(19, 15)
        Me.lblFetch2.TabIndex = 672
        Me.ToolTip1.SetToolTip(Me.lblFetch2, "Fetch Rating from Fargo")
        '
        'lblFetch1
        '
        Me.lblFetch1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFetch1.Image = CType(resources.GetObject("lblFetch1.Image"), System.Drawing.Image)
        Me.lblFetch1.Location = New System.Drawing.Point(277, 63)
        Me.lblFetch1.Name = "lblFetch1"
        Me.lblFetch1.Size = New System.Drawing.Size(19, 15)
        Me.lblFetch1.TabIndex = 672
        Me.ToolTip1.SetToolTip(Me.lblFetch1, "Fetch Rating from Fargo")
        '
        'LabLink
        '
        Me.LabLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabLink.Image = CType(resources.GetObject("LabLink.Image"), System.Drawing.Image)
        Me.LabLink.Location = New System.Drawing.Point(187, 5)
        Me.LabLink.Name = "LabLink"
        Me.LabLink.Size = New System.Drawing.Size(19, 15)
        Me.LabLink.TabIndex = 673
        Me.ToolTip1.SetToolTip(Me.LabLink, "Fetch Rating from Fargo")
        '
        'lblSelDetail
        '
        Me.lblSelDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblSelDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDetail.ForeColor = System.Drawing.Color.White
        Me.lblSelDetail.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelDetail.Location = New System.Drawing.Point(8, 58)
        Me.lblSelDetail.Name = "lblSelDetail"
        Me.lblSelDetail.Size = New System.Drawing.Size(211, 34)
        Me.lblSelDetail.TabIndex = 664
        Me.lblSelDetail.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSelDetail, "Show Selection Process...")
        Me.lblSelDetail.Visible = False
        '
        'lblAuto
        '
        Me.lblAuto.BackColor = System.Drawing.Color.Transparent
        Me.lblAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuto.ForeColor = System.Drawing.Color.LightGray
        Me.lblAuto.Location = New System.Drawing.Point(-4, 2)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(64, 14)
        Me.lblAuto.TabIndex = 667
        Me.lblAuto.Text = "Range:  R"
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToggle})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(653, 24)
        Me.MenuStrip1.TabIndex = 120
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'mnuToggle
        '
        Me.mnuToggle.Name = "mnuToggle"
        Me.mnuToggle.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuToggle.Size = New System.Drawing.Size(127, 20)
        Me.mnuToggle.Text = "ToolStripMenuItem1"
        Me.mnuToggle.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.lblBlankFR)
        Me.Panel1.Controls.Add(Me.panFlavour)
        Me.Panel1.Controls.Add(Me.lblPrtScreen)
        Me.Panel1.Controls.Add(Me.panHMM)
        Me.Panel1.Controls.Add(Me.panElo)
        Me.Panel1.Controls.Add(Me.panFargo)
        Me.Panel1.Controls.Add(Me.panNAPA)
        Me.Panel1.Controls.Add(Me.lblTM)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LabVid)
        Me.Panel1.Controls.Add(Me.lblWhere)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btnDefault)
        Me.Panel1.Controls.Add(Me.Pan1)
        Me.Panel1.Controls.Add(Me.pan4)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cmbRace)
        Me.Panel1.Controls.Add(Me.lblEx)
        Me.Panel1.Controls.Add(Me.panGrid)
        Me.Panel1.Location = New System.Drawing.Point(70, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(653, 342)
        Me.Panel1.TabIndex = 117
        '
        'lblBlankFR
        '
        Me.lblBlankFR.Image = CType(resources.GetObject("lblBlankFR.Image"), System.Drawing.Image)
        Me.lblBlankFR.Location = New System.Drawing.Point(266, 284)
        Me.lblBlankFR.Name = "lblBlankFR"
        Me.lblBlankFR.Size = New System.Drawing.Size(149, 51)
        Me.lblBlankFR.TabIndex = 674
        Me.lblBlankFR.Visible = False
        '
        'panFlavour
        '
        Me.panFlavour.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.panFlavour.Controls.Add(Me.rbMILD)
        Me.panFlavour.Controls.Add(Me.rbMED)
        Me.panFlavour.Controls.Add(Me.rbHot)
        Me.panFlavour.Controls.Add(Me.lblFRHOT)
        Me.panFlavour.Controls.Add(Me.lblFRMED)
        Me.panFlavour.Controls.Add(Me.lblFRMILD)
        Me.panFlavour.Location = New System.Drawing.Point(640, 271)
        Me.panFlavour.Name = "panFlavour"
        Me.panFlavour.Size = New System.Drawing.Size(139, 51)
        Me.panFlavour.TabIndex = 673
        Me.panFlavour.Visible = False
        '
        'rbMILD
        '
        Me.rbMILD.AutoSize = True
        Me.rbMILD.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.rbMILD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbMILD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbMILD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMILD.ForeColor = System.Drawing.Color.Black
        Me.rbMILD.Location = New System.Drawing.Point(99, 3)
        Me.rbMILD.Name = "rbMILD"
        Me.rbMILD.Size = New System.Drawing.Size(13, 12)
        Me.rbMILD.TabIndex = 3
        Me.rbMILD.UseVisualStyleBackColor = False
        '
        'rbMED
        '
        Me.rbMED.AutoSize = True
        Me.rbMED.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.rbMED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbMED.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMED.ForeColor = System.Drawing.Color.Black
        Me.rbMED.Location = New System.Drawing.Point(53, 1)
        Me.rbMED.Name = "rbMED"
        Me.rbMED.Size = New System.Drawing.Size(13, 12)
        Me.rbMED.TabIndex = 2
        Me.rbMED.UseVisualStyleBackColor = False
        '
        'rbHot
        '
        Me.rbHot.AutoSize = True
        Me.rbHot.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.rbHot.Checked = True
        Me.rbHot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rbHot.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.rbHot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbHot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbHot.ForeColor = System.Drawing.Color.Black
        Me.rbHot.Location = New System.Drawing.Point(1, 1)
        Me.rbHot.Name = "rbHot"
        Me.rbHot.Size = New System.Drawing.Size(13, 12)
        Me.rbHot.TabIndex = 1
        Me.rbHot.TabStop = True
        Me.rbHot.UseVisualStyleBackColor = False
        '
        'lblFRHOT
        '
        Me.lblFRHOT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFRHOT.Image = CType(resources.GetObject("lblFRHOT.Image"), System.Drawing.Image)
        Me.lblFRHOT.Location = New System.Drawing.Point(1, 0)
        Me.lblFRHOT.Name = "lblFRHOT"
        Me.lblFRHOT.Size = New System.Drawing.Size(40, 50)
        Me.lblFRHOT.TabIndex = 4
        '
        'lblFRMED
        '
        Me.lblFRMED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFRMED.Image = CType(resources.GetObject("lblFRMED.Image"), System.Drawing.Image)
        Me.lblFRMED.Location = New System.Drawing.Point(50, -1)
        Me.lblFRMED.Name = "lblFRMED"
        Me.lblFRMED.Size = New System.Drawing.Size(40, 50)
        Me.lblFRMED.TabIndex = 5
        '
        'lblFRMILD
        '
        Me.lblFRMILD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFRMILD.Image = CType(resources.GetObject("lblFRMILD.Image"), System.Drawing.Image)
        Me.lblFRMILD.Location = New System.Drawing.Point(98, 0)
        Me.lblFRMILD.Name = "lblFRMILD"
        Me.lblFRMILD.Size = New System.Drawing.Size(40, 50)
        Me.lblFRMILD.TabIndex = 6
        '
        'panHMM
        '
        Me.panHMM.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.panHMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.panHMM.BackgroundImage = CType(resources.GetObject("panHMM.BackgroundImage"), System.Drawing.Image)
        Me.panHMM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panHMM.Controls.Add(Me.labODDSgate)
        Me.panHMM.Cursor = System.Windows.Forms.Cursors.Help
        Me.panHMM.Location = New System.Drawing.Point(435, 254)
        Me.panHMM.Name = "panHMM"
        Me.panHMM.Size = New System.Drawing.Size(88, 80)
        Me.panHMM.TabIndex = 339
        Me.panHMM.Visible = False
        '
        'labODDSgate
        '
        Me.labODDSgate.BackColor = System.Drawing.Color.Transparent
        Me.labODDSgate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labODDSgate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labODDSgate.Location = New System.Drawing.Point(20, 30)
        Me.labODDSgate.Name = "labODDSgate"
        Me.labODDSgate.Size = New System.Drawing.Size(54, 22)
        Me.labODDSgate.TabIndex = 125
        Me.labODDSgate.Text = "60/40"
        Me.labODDSgate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panElo
        '
        Me.panElo.BackColor = System.Drawing.Color.White
        Me.panElo.BackgroundImage = CType(resources.GetObject("panElo.BackgroundImage"), System.Drawing.Image)
        Me.panElo.Controls.Add(Me.PanCoverElo)
        Me.panElo.Controls.Add(Me.panHideGraph)
        Me.panElo.Controls.Add(Me.labProbTop)
        Me.panElo.Controls.Add(Me.labProbBottom)
        Me.panElo.Controls.Add(Me.linebottom)
        Me.panElo.Controls.Add(Me.labTop)
        Me.panElo.Controls.Add(Me.labBot)
        Me.panElo.Controls.Add(Me.labAllElo)
        Me.panElo.Controls.Add(Me.labTropheBar)
        Me.panElo.Controls.Add(Me.labTrophy)
        Me.panElo.Controls.Add(Me.labUnderSm)
        Me.panElo.Controls.Add(Me.labUnder)
        Me.panElo.Controls.Add(Me.labReport2)
        Me.panElo.Controls.Add(Me.labReport1)
        Me.panElo.Controls.Add(Me.PanRate2)
        Me.panElo.Controls.Add(Me.labForfeit)
        Me.panElo.Controls.Add(Me.labBestOf)
        Me.panElo.Controls.Add(Me.LBtxtExpected2)
        Me.panElo.Controls.Add(Me.LBtxtExpected1)
        Me.panElo.Controls.Add(Me.labHeadStart)
        Me.panElo.Controls.Add(Me.lblHeadS)
        Me.panElo.Controls.Add(Me.Label13)
        Me.panElo.Controls.Add(Me.labBotChop)
        Me.panElo.Controls.Add(Me.LineTop)
        Me.panElo.Controls.Add(Me.Label12)
        Me.panElo.Controls.Add(Me.LBtxtGW2)
        Me.panElo.Controls.Add(Me.LBtxtGW1)
        Me.panElo.Controls.Add(Me.LBtxtWBestOf2)
        Me.panElo.Controls.Add(Me.LBtxtWBestOf1)
        Me.panElo.Controls.Add(Me.LBtxtRaceto1)
        Me.panElo.Controls.Add(Me.LBtxtRating2)
        Me.panElo.Controls.Add(Me.LBtxtRating1)
        Me.panElo.Controls.Add(Me.LBtxtRaceto2)
        Me.panElo.Controls.Add(Me.PicPlay2Elo)
        Me.panElo.Controls.Add(Me.PicPlay1Elo)
        Me.panElo.Controls.Add(Me.Label15)
        Me.panElo.Controls.Add(Me.LabTarget)
        Me.panElo.Controls.Add(Me.labEloLogo)
        Me.panElo.Controls.Add(Me.labElo22)
        Me.panElo.Controls.Add(Me.labElo23)
        Me.panElo.Controls.Add(Me.labElo615)
        Me.panElo.Controls.Add(Me.labElo616)
        Me.panElo.Controls.Add(Me.labElo9)
        Me.panElo.Controls.Add(Me.labElo10)
        Me.panElo.Controls.Add(Me.labElo7)
        Me.panElo.Controls.Add(Me.labElo8)
        Me.panElo.Controls.Add(Me.labElo5)
        Me.panElo.Controls.Add(Me.labElo1)
        Me.panElo.Controls.Add(Me.labElo4)
        Me.panElo.Controls.Add(Me.labElo3)
        Me.panElo.Controls.Add(Me.picBot)
        Me.panElo.Controls.Add(Me.picTop)
        Me.panElo.Controls.Add(Me.Label14)
        Me.panElo.Controls.Add(Me.PanRate1)
        Me.panElo.Controls.Add(Me.LBtxtPerf2)
        Me.panElo.Controls.Add(Me.LBtxtPerf1)
        Me.panElo.Controls.Add(Me.labAliasBarTopDog)
        Me.panElo.Controls.Add(Me.labAliasBarBotDog)
        Me.panElo.Controls.Add(Me.lblEloAlias2)
        Me.panElo.Controls.Add(Me.lblEloAlias1)
        Me.panElo.Location = New System.Drawing.Point(19, 17)
        Me.panElo.Name = "panElo"
        Me.panElo.Size = New System.Drawing.Size(616, 234)
        Me.panElo.TabIndex = 338
        Me.panElo.Visible = False
        '
        'PanCoverElo
        '
        Me.PanCoverElo.BackColor = System.Drawing.Color.Transparent
        Me.PanCoverElo.Controls.Add(Me.Label17)
        Me.PanCoverElo.Controls.Add(Me.Label16)
        Me.PanCoverElo.Controls.Add(Me.Label11)
        Me.PanCoverElo.Controls.Add(Me.Label7)
        Me.PanCoverElo.Location = New System.Drawing.Point(0, 200)
        Me.PanCoverElo.Name = "PanCoverElo"
        Me.PanCoverElo.Size = New System.Drawing.Size(342, 234)
        Me.PanCoverElo.TabIndex = 339
        Me.PanCoverElo.Visible = False
        '
        'Label17
        '
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Purple
        Me.Label17.Location = New System.Drawing.Point(2, 212)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(177, 17)
        Me.Label17.TabIndex = 126
        Me.Label17.Text = "Elo-Rating Race Selection Table"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Purple
        Me.Label16.Location = New System.Drawing.Point(181, 212)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(155, 17)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "Elo-Rating Conversion Table"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(339, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(2, 165)
        Me.Label11.TabIndex = 99
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(334, 223)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label7.UseMnemonic = False
        '
        'panHideGraph
        '
        Me.panHideGraph.BackColor = System.Drawing.Color.Transparent
        Me.panHideGraph.Controls.Add(Me.Label19)
        Me.panHideGraph.Controls.Add(Me.Label18)
        Me.panHideGraph.Location = New System.Drawing.Point(560, 159)
        Me.panHideGraph.Name = "panHideGraph"
        Me.panHideGraph.Size = New System.Drawing.Size(255, 175)
        Me.panHideGraph.TabIndex = 659
        Me.panHideGraph.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkOrange
        Me.Label19.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(26, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(197, 3)
        Me.Label19.TabIndex = 92
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label18.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(13, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(226, 30)
        Me.Label18.TabIndex = 91
        Me.Label18.Text = "Elo-Rating Graph N/A"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labProbTop
        '
        Me.labProbTop.BackColor = System.Drawing.Color.Transparent
        Me.labProbTop.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProbTop.ForeColor = System.Drawing.Color.Black
        Me.labProbTop.Location = New System.Drawing.Point(500, 220)
        Me.labProbTop.Name = "labProbTop"
        Me.labProbTop.Size = New System.Drawing.Size(96, 10)
        Me.labProbTop.TabIndex = 658
        '
        'labProbBottom
        '
        Me.labProbBottom.BackColor = System.Drawing.Color.Transparent
        Me.labProbBottom.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProbBottom.ForeColor = System.Drawing.Color.Black
        Me.labProbBottom.Location = New System.Drawing.Point(381, 220)
        Me.labProbBottom.Name = "labProbBottom"
        Me.labProbBottom.Size = New System.Drawing.Size(101, 10)
        Me.labProbBottom.TabIndex = 657
        Me.labProbBottom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'linebottom
        '
        Me.linebottom.BackColor = System.Drawing.Color.DarkGray
        Me.linebottom.ForeColor = System.Drawing.Color.Gray
        Me.linebottom.Location = New System.Drawing.Point(385, 206)
        Me.linebottom.Name = "linebottom"
        Me.linebottom.Size = New System.Drawing.Size(214, 2)
        Me.linebottom.TabIndex = 99
        '
        'labTop
        '
        Me.labTop.BackColor = System.Drawing.Color.Transparent
        Me.labTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labTop.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTop.ForeColor = System.Drawing.Color.Black
        Me.labTop.Location = New System.Drawing.Point(561, 82)
        Me.labTop.Name = "labTop"
        Me.labTop.Size = New System.Drawing.Size(44, 13)
        Me.labTop.TabIndex = 656
        Me.labTop.Text = "WON"
        '
        'labBot
        '
        Me.labBot.BackColor = System.Drawing.Color.White
        Me.labBot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBot.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBot.ForeColor = System.Drawing.Color.Chocolate
        Me.labBot.Location = New System.Drawing.Point(378, 99)
        Me.labBot.Name = "labBot"
        Me.labBot.Size = New System.Drawing.Size(44, 13)
        Me.labBot.TabIndex = 655
        Me.labBot.Text = "WON"
        Me.labBot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanRate2
        '
        Me.PanRate2.BackColor = System.Drawing.Color.Transparent
        Me.PanRate2.BackgroundImage = CType(resources.GetObject("PanRate2.BackgroundImage"), System.Drawing.Image)
        Me.PanRate2.Controls.Add(Me.LBtxtAdjust2)
        Me.PanRate2.Controls.Add(Me.LBtxtNewRating2)
        Me.PanRate2.Location = New System.Drawing.Point(236, 135)
        Me.PanRate2.Name = "PanRate2"
        Me.PanRate2.Size = New System.Drawing.Size(100, 97)
        Me.PanRate2.TabIndex = 643
        Me.PanRate2.Visible = False
        '
        'LBtxtAdjust2
        '
        Me.LBtxtAdjust2.BackColor = System.Drawing.Color.Transparent
        Me.LBtxtAdjust2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtAdjust2.ForeColor = System.Drawing.Color.IndianRed
        Me.LBtxtAdjust2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBtxtAdjust2.Location = New System.Drawing.Point(18, 23)
        Me.LBtxtAdjust2.Name = "LBtxtAdjust2"
        Me.LBtxtAdjust2.Size = New System.Drawing.Size(64, 25)
        Me.LBtxtAdjust2.TabIndex = 640
        Me.LBtxtAdjust2.Text = "23"
        Me.LBtxtAdjust2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBtxtNewRating2
        '
        Me.LBtxtNewRating2.BackColor = System.Drawing.Color.Transparent
        Me.LBtxtNewRating2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtNewRating2.ForeColor = System.Drawing.Color.DimGray
        Me.LBtxtNewRating2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBtxtNewRating2.Location = New System.Drawing.Point(18, 47)
        Me.LBtxtNewRating2.Name = "LBtxtNewRating2"
        Me.LBtxtNewRating2.Size = New System.Drawing.Size(64, 25)
        Me.LBtxtNewRating2.TabIndex = 642
        Me.LBtxtNewRating2.Text = "23"
        Me.LBtxtNewRating2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labForfeit
        '
        Me.labForfeit.BackColor = System.Drawing.Color.Transparent
        Me.labForfeit.Image = CType(resources.GetObject("labForfeit.Image"), System.Drawing.Image)
        Me.labForfeit.Location = New System.Drawing.Point(-69, 0)
        Me.labForfeit.Name = "labForfeit"
        Me.labForfeit.Size = New System.Drawing.Size(85, 53)
        Me.labForfeit.TabIndex = 636
        Me.labForfeit.Visible = False
        '
        'labBestOf
        '
        Me.labBestOf.AutoSize = True
        Me.labBestOf.BackColor = System.Drawing.Color.White
        Me.labBestOf.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBestOf.ForeColor = System.Drawing.Color.DimGray
        Me.labBestOf.Location = New System.Drawing.Point(362, 53)
        Me.labBestOf.Name = "labBestOf"
        Me.labBestOf.Size = New System.Drawing.Size(0, 12)
        Me.labBestOf.TabIndex = 635
        '
        'LBtxtExpected2
        '
        Me.LBtxtExpected2.BackColor = System.Drawing.Color.White
        Me.LBtxtExpected2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtExpected2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LBtxtExpected2.Location = New System.Drawing.Point(178, 151)
        Me.LBtxtExpected2.Name = "LBtxtExpected2"
        Me.LBtxtExpected2.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtExpected2.TabIndex = 621
        '
        'LBtxtExpected1
        '
        Me.LBtxtExpected1.BackColor = System.Drawing.Color.White
        Me.LBtxtExpected1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtExpected1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LBtxtExpected1.Location = New System.Drawing.Point(178, 35)
        Me.LBtxtExpected1.Name = "LBtxtExpected1"
        Me.LBtxtExpected1.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtExpected1.TabIndex = 620
        '
        'labHeadStart
        '
        Me.labHeadStart.BackColor = System.Drawing.Color.LimeGreen
        Me.labHeadStart.Location = New System.Drawing.Point(422, 154)
        Me.labHeadStart.Name = "labHeadStart"
        Me.labHeadStart.Size = New System.Drawing.Size(59, 2)
        Me.labHeadStart.TabIndex = 97
        '
        'Label13
        '
        Me.Label13.Image = CType(resources.GetObject("Label13.Image"), System.Drawing.Image)
        Me.Label13.Location = New System.Drawing.Point(497, 201)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 6)
        Me.Label13.TabIndex = 630
        '
        'labBotChop
        '
        Me.labBotChop.Image = CType(resources.GetObject("labBotChop.Image"), System.Drawing.Image)
        Me.labBotChop.Location = New System.Drawing.Point(451, 201)
        Me.labBotChop.Name = "labBotChop"
        Me.labBotChop.Size = New System.Drawing.Size(35, 6)
        Me.labBotChop.TabIndex = 629
        '
        'LineTop
        '
        Me.LineTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LineTop.Location = New System.Drawing.Point(424, 88)
        Me.LineTop.Name = "LineTop"
        Me.LineTop.Size = New System.Drawing.Size(134, 2)
        Me.LineTop.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Indigo
        Me.Label12.Location = New System.Drawing.Point(-10, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 12)
        Me.Label12.TabIndex = 628
        Me.Label12.Text = "C"
        Me.Label12.Visible = False
        '
        'LBtxtGW2
        '
        Me.LBtxtGW2.BackColor = System.Drawing.Color.White
        Me.LBtxtGW2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtGW2.ForeColor = System.Drawing.Color.Maroon
        Me.LBtxtGW2.Location = New System.Drawing.Point(178, 193)
        Me.LBtxtGW2.Name = "LBtxtGW2"
        Me.LBtxtGW2.Size = New System.Drawing.Size(70, 15)
        Me.LBtxtGW2.TabIndex = 625
        '
        'LBtxtGW1
        '
        Me.LBtxtGW1.BackColor = System.Drawing.Color.White
        Me.LBtxtGW1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtGW1.ForeColor = System.Drawing.Color.Maroon
        Me.LBtxtGW1.Location = New System.Drawing.Point(178, 77)
        Me.LBtxtGW1.Name = "LBtxtGW1"
        Me.LBtxtGW1.Size = New System.Drawing.Size(70, 15)
        Me.LBtxtGW1.TabIndex = 624
        '
        'LBtxtWBestOf2
        '
        Me.LBtxtWBestOf2.BackColor = System.Drawing.Color.White
        Me.LBtxtWBestOf2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtWBestOf2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBtxtWBestOf2.Location = New System.Drawing.Point(178, 179)
        Me.LBtxtWBestOf2.Name = "LBtxtWBestOf2"
        Me.LBtxtWBestOf2.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtWBestOf2.TabIndex = 623
        '
        'LBtxtWBestOf1
        '
        Me.LBtxtWBestOf1.BackColor = System.Drawing.Color.White
        Me.LBtxtWBestOf1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtWBestOf1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBtxtWBestOf1.Location = New System.Drawing.Point(178, 63)
        Me.LBtxtWBestOf1.Name = "LBtxtWBestOf1"
        Me.LBtxtWBestOf1.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtWBestOf1.TabIndex = 622
        '
        'LBtxtRaceto1
        '
        Me.LBtxtRaceto1.BackColor = System.Drawing.Color.White
        Me.LBtxtRaceto1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtRaceto1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBtxtRaceto1.Location = New System.Drawing.Point(178, 49)
        Me.LBtxtRaceto1.Name = "LBtxtRaceto1"
        Me.LBtxtRaceto1.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtRaceto1.TabIndex = 618
        '
        'LBtxtRating2
        '
        Me.LBtxtRating2.BackColor = System.Drawing.Color.White
        Me.LBtxtRating2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtRating2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LBtxtRating2.Location = New System.Drawing.Point(178, 137)
        Me.LBtxtRating2.Name = "LBtxtRating2"
        Me.LBtxtRating2.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtRating2.TabIndex = 617
        '
        'LBtxtRating1
        '
        Me.LBtxtRating1.BackColor = System.Drawing.Color.White
        Me.LBtxtRating1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtRating1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LBtxtRating1.Location = New System.Drawing.Point(178, 21)
        Me.LBtxtRating1.Name = "LBtxtRating1"
        Me.LBtxtRating1.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtRating1.TabIndex = 616
        '
        'LBtxtRaceto2
        '
        Me.LBtxtRaceto2.BackColor = System.Drawing.Color.White
        Me.LBtxtRaceto2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtRaceto2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LBtxtRaceto2.Location = New System.Drawing.Point(178, 165)
        Me.LBtxtRaceto2.Name = "LBtxtRaceto2"
        Me.LBtxtRaceto2.Size = New System.Drawing.Size(57, 15)
        Me.LBtxtRaceto2.TabIndex = 619
        '
        'PicPlay2Elo
        '
        Me.PicPlay2Elo.BackColor = System.Drawing.Color.Silver
        Me.PicPlay2Elo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicPlay2Elo.Location = New System.Drawing.Point(23, 139)
        Me.PicPlay2Elo.Name = "PicPlay2Elo"
        Me.PicPlay2Elo.Size = New System.Drawing.Size(60, 80)
        Me.PicPlay2Elo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPlay2Elo.TabIndex = 614
        Me.PicPlay2Elo.TabStop = False
        '
        'PicPlay1Elo
        '
        Me.PicPlay1Elo.BackColor = System.Drawing.Color.Silver
        Me.PicPlay1Elo.Location = New System.Drawing.Point(23, 23)
        Me.PicPlay1Elo.Name = "PicPlay1Elo"
        Me.PicPlay1Elo.Size = New System.Drawing.Size(60, 80)
        Me.PicPlay1Elo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPlay1Elo.TabIndex = 615
        Me.PicPlay1Elo.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(361, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "RACE RANGE:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabTarget
        '
        Me.LabTarget.Image = CType(resources.GetObject("LabTarget.Image"), System.Drawing.Image)
        Me.LabTarget.Location = New System.Drawing.Point(378, 81)
        Me.LabTarget.Name = "LabTarget"
        Me.LabTarget.Size = New System.Drawing.Size(44, 13)
        Me.LabTarget.TabIndex = 102
        '
        'labEloLogo
        '
        Me.labEloLogo.BackColor = System.Drawing.Color.Transparent
        Me.labEloLogo.Image = CType(resources.GetObject("labEloLogo.Image"), System.Drawing.Image)
        Me.labEloLogo.Location = New System.Drawing.Point(341, 8)
        Me.labEloLogo.Name = "labEloLogo"
        Me.labEloLogo.Size = New System.Drawing.Size(266, 48)
        Me.labEloLogo.TabIndex = 93
        '
        'labElo22
        '
        Me.labElo22.BackColor = System.Drawing.Color.White
        Me.labElo22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labElo22.Location = New System.Drawing.Point(87, 179)
        Me.labElo22.Name = "labElo22"
        Me.labElo22.Size = New System.Drawing.Size(91, 15)
        Me.labElo22.TabIndex = 88
        Me.labElo22.Text = "Expected Win:"
        '
        'labElo23
        '
        Me.labElo23.BackColor = System.Drawing.Color.White
        Me.labElo23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labElo23.Location = New System.Drawing.Point(87, 63)
        Me.labElo23.Name = "labElo23"
        Me.labElo23.Size = New System.Drawing.Size(91, 15)
        Me.labElo23.TabIndex = 86
        Me.labElo23.Text = "Expected Win:"
        '
        'labElo615
        '
        Me.labElo615.BackColor = System.Drawing.Color.White
        Me.labElo615.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo615.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labElo615.Location = New System.Drawing.Point(87, 165)
        Me.labElo615.Name = "labElo615"
        Me.labElo615.Size = New System.Drawing.Size(91, 15)
        Me.labElo615.TabIndex = 76
        Me.labElo615.Text = "Race To:"
        '
        'labElo616
        '
        Me.labElo616.BackColor = System.Drawing.Color.White
        Me.labElo616.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo616.ForeColor = System.Drawing.Color.MidnightBlue
        Me.labElo616.Location = New System.Drawing.Point(87, 49)
        Me.labElo616.Name = "labElo616"
        Me.labElo616.Size = New System.Drawing.Size(91, 15)
        Me.labElo616.TabIndex = 74
        Me.labElo616.Text = "Race to:"
        '
        'labElo9
        '
        Me.labElo9.BackColor = System.Drawing.Color.Transparent
        Me.labElo9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo9.ForeColor = System.Drawing.Color.Maroon
        Me.labElo9.Location = New System.Drawing.Point(87, 207)
        Me.labElo9.Name = "labElo9"
        Me.labElo9.Size = New System.Drawing.Size(91, 15)
        Me.labElo9.TabIndex = 68
        Me.labElo9.Text = "Actual Win %:"
        '
        'labElo10
        '
        Me.labElo10.BackColor = System.Drawing.Color.White
        Me.labElo10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo10.ForeColor = System.Drawing.Color.Maroon
        Me.labElo10.Location = New System.Drawing.Point(87, 91)
        Me.labElo10.Name = "labElo10"
        Me.labElo10.Size = New System.Drawing.Size(91, 15)
        Me.labElo10.TabIndex = 66
        Me.labElo10.Text = "Actual Win %:"
        '
        'labElo7
        '
        Me.labElo7.BackColor = System.Drawing.Color.White
        Me.labElo7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo7.ForeColor = System.Drawing.Color.DarkGreen
        Me.labElo7.Location = New System.Drawing.Point(87, 151)
        Me.labElo7.Name = "labElo7"
        Me.labElo7.Size = New System.Drawing.Size(91, 15)
        Me.labElo7.TabIndex = 64
        Me.labElo7.Text = "Expected Win %:"
        '
        'labElo8
        '
        Me.labElo8.BackColor = System.Drawing.Color.White
        Me.labElo8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo8.ForeColor = System.Drawing.Color.DarkGreen
        Me.labElo8.Location = New System.Drawing.Point(87, 35)
        Me.labElo8.Name = "labElo8"
        Me.labElo8.Size = New System.Drawing.Size(91, 15)
        Me.labElo8.TabIndex = 62
        Me.labElo8.Text = "Expected Win %:"
        '
        'labElo5
        '
        Me.labElo5.BackColor = System.Drawing.Color.White
        Me.labElo5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo5.ForeColor = System.Drawing.Color.DarkGreen
        Me.labElo5.Location = New System.Drawing.Point(87, 137)
        Me.labElo5.Name = "labElo5"
        Me.labElo5.Size = New System.Drawing.Size(91, 15)
        Me.labElo5.TabIndex = 60
        Me.labElo5.Text = "Elo-Rating:"
        '
        'labElo1
        '
        Me.labElo1.BackColor = System.Drawing.Color.White
        Me.labElo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.labElo1.Location = New System.Drawing.Point(87, 21)
        Me.labElo1.Name = "labElo1"
        Me.labElo1.Size = New System.Drawing.Size(91, 15)
        Me.labElo1.TabIndex = 58
        Me.labElo1.Text = "Elo-Rating: "
        '
        'labElo4
        '
        Me.labElo4.BackColor = System.Drawing.Color.White
        Me.labElo4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo4.ForeColor = System.Drawing.Color.Maroon
        Me.labElo4.Location = New System.Drawing.Point(87, 193)
        Me.labElo4.Name = "labElo4"
        Me.labElo4.Size = New System.Drawing.Size(91, 15)
        Me.labElo4.TabIndex = 56
        Me.labElo4.Text = "Games Won:"
        '
        'labElo3
        '
        Me.labElo3.BackColor = System.Drawing.Color.White
        Me.labElo3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo3.ForeColor = System.Drawing.Color.Maroon
        Me.labElo3.Location = New System.Drawing.Point(87, 77)
        Me.labElo3.Name = "labElo3"
        Me.labElo3.Size = New System.Drawing.Size(91, 15)
        Me.labElo3.TabIndex = 54
        Me.labElo3.Text = "Games Won:"
        '
        'picBot
        '
        Me.picBot.BackgroundImage = CType(resources.GetObject("picBot.BackgroundImage"), System.Drawing.Image)
        Me.picBot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picBot.Location = New System.Drawing.Point(451, 95)
        Me.picBot.Name = "picBot"
        Me.picBot.Size = New System.Drawing.Size(35, 113)
        Me.picBot.TabIndex = 101
        Me.picBot.TabStop = False
        '
        'picTop
        '
        Me.picTop.BackgroundImage = CType(resources.GetObject("picTop.BackgroundImage"), System.Drawing.Image)
        Me.picTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picTop.Location = New System.Drawing.Point(497, 74)
        Me.picTop.Name = "picTop"
        Me.picTop.Size = New System.Drawing.Size(35, 134)
        Me.picTop.TabIndex = 100
        Me.picTop.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(23, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(310, 2)
        Me.Label14.TabIndex = 632
        '
        'PanRate1
        '
        Me.PanRate1.BackColor = System.Drawing.Color.Transparent
        Me.PanRate1.BackgroundImage = CType(resources.GetObject("PanRate1.BackgroundImage"), System.Drawing.Image)
        Me.PanRate1.Controls.Add(Me.LBtxtAdjust1)
        Me.PanRate1.Controls.Add(Me.LBtxtNewRating1)
        Me.PanRate1.Location = New System.Drawing.Point(236, 19)
        Me.PanRate1.Name = "PanRate1"
        Me.PanRate1.Size = New System.Drawing.Size(100, 98)
        Me.PanRate1.TabIndex = 644
        Me.PanRate1.Visible = False
        '
        'LBtxtAdjust1
        '
        Me.LBtxtAdjust1.BackColor = System.Drawing.Color.Transparent
        Me.LBtxtAdjust1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtAdjust1.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.LBtxtAdjust1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBtxtAdjust1.Location = New System.Drawing.Point(18, 23)
        Me.LBtxtAdjust1.Name = "LBtxtAdjust1"
        Me.LBtxtAdjust1.Size = New System.Drawing.Size(64, 25)
        Me.LBtxtAdjust1.TabIndex = 639
        Me.LBtxtAdjust1.Text = "23"
        Me.LBtxtAdjust1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBtxtNewRating1
        '
        Me.LBtxtNewRating1.BackColor = System.Drawing.Color.Transparent
        Me.LBtxtNewRating1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtNewRating1.ForeColor = System.Drawing.Color.DimGray
        Me.LBtxtNewRating1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBtxtNewRating1.Location = New System.Drawing.Point(18, 47)
        Me.LBtxtNewRating1.Name = "LBtxtNewRating1"
        Me.LBtxtNewRating1.Size = New System.Drawing.Size(64, 25)
        Me.LBtxtNewRating1.TabIndex = 641
        Me.LBtxtNewRating1.Text = "23"
        Me.LBtxtNewRating1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBtxtPerf2
        '
        Me.LBtxtPerf2.BackColor = System.Drawing.Color.Transparent
        Me.LBtxtPerf2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtPerf2.ForeColor = System.Drawing.Color.Maroon
        Me.LBtxtPerf2.Location = New System.Drawing.Point(178, 207)
        Me.LBtxtPerf2.Name = "LBtxtPerf2"
        Me.LBtxtPerf2.Size = New System.Drawing.Size(84, 15)
        Me.LBtxtPerf2.TabIndex = 627
        '
        'LBtxtPerf1
        '
        Me.LBtxtPerf1.BackColor = System.Drawing.Color.White
        Me.LBtxtPerf1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBtxtPerf1.ForeColor = System.Drawing.Color.Maroon
        Me.LBtxtPerf1.Location = New System.Drawing.Point(178, 91)
        Me.LBtxtPerf1.Name = "LBtxtPerf1"
        Me.LBtxtPerf1.Size = New System.Drawing.Size(84, 15)
        Me.LBtxtPerf1.TabIndex = 626
        '
        'labAliasBarTopDog
        '
        Me.labAliasBarTopDog.BackColor = System.Drawing.Color.Transparent
        Me.labAliasBarTopDog.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAliasBarTopDog.ForeColor = System.Drawing.Color.DarkGreen
        Me.labAliasBarTopDog.Location = New System.Drawing.Point(500, 209)
        Me.labAliasBarTopDog.Name = "labAliasBarTopDog"
        Me.labAliasBarTopDog.Size = New System.Drawing.Size(72, 12)
        Me.labAliasBarTopDog.TabIndex = 105
        '
        'labAliasBarBotDog
        '
        Me.labAliasBarBotDog.BackColor = System.Drawing.Color.Transparent
        Me.labAliasBarBotDog.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAliasBarBotDog.ForeColor = System.Drawing.Color.DarkGreen
        Me.labAliasBarBotDog.Location = New System.Drawing.Point(399, 209)
        Me.labAliasBarBotDog.Name = "labAliasBarBotDog"
        Me.labAliasBarBotDog.Size = New System.Drawing.Size(83, 12)
        Me.labAliasBarBotDog.TabIndex = 104
        Me.labAliasBarBotDog.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEloAlias2
        '
        Me.lblEloAlias2.BackColor = System.Drawing.Color.White
        Me.lblEloAlias2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEloAlias2.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEloAlias2.Location = New System.Drawing.Point(49, 121)
        Me.lblEloAlias2.Name = "lblEloAlias2"
        Me.lblEloAlias2.Size = New System.Drawing.Size(296, 17)
        Me.lblEloAlias2.TabIndex = 92
        '
        'lblEloAlias1
        '
        Me.lblEloAlias1.BackColor = System.Drawing.Color.Transparent
        Me.lblEloAlias1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEloAlias1.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEloAlias1.Location = New System.Drawing.Point(49, 5)
        Me.lblEloAlias1.Name = "lblEloAlias1"
        Me.lblEloAlias1.Size = New System.Drawing.Size(296, 17)
        Me.lblEloAlias1.TabIndex = 91
        '
        'panFargo
        '
        Me.panFargo.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.panFargo.Controls.Add(Me.lblRaceIsSet)
        Me.panFargo.Controls.Add(Me.PanSelect)
        Me.panFargo.Controls.Add(Me.labIMER)
        Me.panFargo.Controls.Add(Me.labImgFG)
        Me.panFargo.Controls.Add(Me.Panel3)
        Me.panFargo.Controls.Add(Me.Panel2)
        Me.panFargo.Controls.Add(Me.panGuard)
        Me.panFargo.Controls.Add(Me.panFMtable)
        Me.panFargo.Controls.Add(Me.Label10)
        Me.panFargo.Location = New System.Drawing.Point(19, 31)
        Me.panFargo.Name = "panFargo"
        Me.panFargo.Size = New System.Drawing.Size(615, 217)
        Me.panFargo.TabIndex = 334
        Me.panFargo.Visible = False
        '
        'lblRaceIsSet
        '
        Me.lblRaceIsSet.BackColor = System.Drawing.Color.Transparent
        Me.lblRaceIsSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRaceIsSet.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaceIsSet.ForeColor = System.Drawing.Color.White
        Me.lblRaceIsSet.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRaceIsSet.Location = New System.Drawing.Point(416, 34)
        Me.lblRaceIsSet.Name = "lblRaceIsSet"
        Me.lblRaceIsSet.Size = New System.Drawing.Size(177, 18)
        Me.lblRaceIsSet.TabIndex = 668
        Me.lblRaceIsSet.Text = "Fairmatch Race is Set"
        Me.lblRaceIsSet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRaceIsSet.Visible = False
        '
        'PanSelect
        '
        Me.PanSelect.Controls.Add(Me.labPic3)
        Me.PanSelect.Controls.Add(Me.lblMild)
        Me.PanSelect.Controls.Add(Me.lblMed)
        Me.PanSelect.Controls.Add(Me.lblHot)
        Me.PanSelect.Controls.Add(Me.picHideArrows)
        Me.PanSelect.Controls.Add(Me.NDRange)
        Me.PanSelect.Controls.Add(Me.lblAuto)
        Me.PanSelect.Location = New System.Drawing.Point(390, 0)
        Me.PanSelect.Name = "PanSelect"
        Me.PanSelect.Size = New System.Drawing.Size(225, 27)
        Me.PanSelect.TabIndex = 667
        '
        'labPic3
        '
        Me.labPic3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPic3.Image = CType(resources.GetObject("labPic3.Image"), System.Drawing.Image)
        Me.labPic3.Location = New System.Drawing.Point(209, 3)
        Me.labPic3.Name = "labPic3"
        Me.labPic3.Size = New System.Drawing.Size(15, 15)
        Me.labPic3.TabIndex = 668
        '
        'picHideArrows
        '
        Me.picHideArrows.Location = New System.Drawing.Point(74, 0)
        Me.picHideArrows.Name = "picHideArrows"
        Me.picHideArrows.Size = New System.Drawing.Size(26, 20)
        Me.picHideArrows.TabIndex = 669
        Me.picHideArrows.TabStop = False
        '
        'NDRange
        '
        Me.NDRange.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.NDRange.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NDRange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NDRange.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NDRange.ForeColor = System.Drawing.Color.LightGray
        Me.NDRange.InterceptArrowKeys = False
        Me.NDRange.Location = New System.Drawing.Point(57, 2)
        Me.NDRange.Maximum = New Decimal(New Integer() {39, 0, 0, 0})
        Me.NDRange.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NDRange.Name = "NDRange"
        Me.NDRange.ReadOnly = True
        Me.NDRange.Size = New System.Drawing.Size(33, 17)
        Me.NDRange.TabIndex = 668
        Me.NDRange.TabStop = False
        Me.NDRange.Value = New Decimal(New Integer() {39, 0, 0, 0})
        '
        'labIMER
        '
        Me.labIMER.BackColor = System.Drawing.Color.Black
        Me.labIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.labIMER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIMER.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labIMER.Image = CType(resources.GetObject("labIMER.Image"), System.Drawing.Image)
        Me.labIMER.Location = New System.Drawing.Point(269, 98)
        Me.labIMER.Name = "labIMER"
        Me.labIMER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labIMER.Size = New System.Drawing.Size(76, 20)
        Me.labIMER.TabIndex = 665
        Me.labIMER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labIMER.Visible = False
        '
        'labImgFG
        '
        Me.labImgFG.BackColor = System.Drawing.Color.Black
        Me.labImgFG.Cursor = System.Windows.Forms.Cursors.Default
        Me.labImgFG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labImgFG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labImgFG.Image = CType(resources.GetObject("labImgFG.Image"), System.Drawing.Image)
        Me.labImgFG.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labImgFG.Location = New System.Drawing.Point(308, 97)
        Me.labImgFG.Name = "labImgFG"
        Me.labImgFG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labImgFG.Size = New System.Drawing.Size(76, 20)
        Me.labImgFG.TabIndex = 664
        Me.labImgFG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labImgFG.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.labWarn2)
        Me.Panel3.Controls.Add(Me.lblFetch2)
        Me.Panel3.Controls.Add(Me.labFGelo2)
        Me.Panel3.Controls.Add(Me.lblNewInfo1)
        Me.Panel3.Controls.Add(Me.chkNew2)
        Me.Panel3.Controls.Add(Me.picRec2)
        Me.Panel3.Controls.Add(Me.picPlay2)
        Me.Panel3.Controls.Add(Me.lblCity2)
        Me.Panel3.Controls.Add(Me.lblCP2)
        Me.Panel3.Controls.Add(Me.txtSkill2)
        Me.Panel3.Controls.Add(Me.lblID2)
        Me.Panel3.Controls.Add(Me.lblSkill2Head)
        Me.Panel3.Controls.Add(Me.lblState2)
        Me.Panel3.Controls.Add(Me.lblFirst2)
        Me.Panel3.Controls.Add(Me.lblSkill2)
        Me.Panel3.Controls.Add(Me.lblAlias2)
        Me.Panel3.Controls.Add(Me.labProbFGbot)
        Me.Panel3.Location = New System.Drawing.Point(5, 116)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(378, 94)
        Me.Panel3.TabIndex = 121
        '
        'labWarn2
        '
        Me.labWarn2.BackColor = System.Drawing.Color.Silver
        Me.labWarn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labWarn2.ForeColor = System.Drawing.Color.Black
        Me.labWarn2.Image = CType(resources.GetObject("labWarn2.Image"), System.Drawing.Image)
        Me.labWarn2.Location = New System.Drawing.Point(5, 26)
        Me.labWarn2.Name = "labWarn2"
        Me.labWarn2.Size = New System.Drawing.Size(18, 18)
        Me.labWarn2.TabIndex = 674
        Me.labWarn2.Visible = False
        '
        'labFGelo2
        '
        Me.labFGelo2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFGelo2.Location = New System.Drawing.Point(0, 65)
        Me.labFGelo2.Name = "labFGelo2"
        Me.labFGelo2.Size = New System.Drawing.Size(26, 24)
        Me.labFGelo2.TabIndex = 668
        Me.labFGelo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNewInfo1
        '
        Me.lblNewInfo1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNewInfo1.Image = CType(resources.GetObject("lblNewInfo1.Image"), System.Drawing.Image)
        Me.lblNewInfo1.Location = New System.Drawing.Point(362, 26)
        Me.lblNewInfo1.Name = "lblNewInfo1"
        Me.lblNewInfo1.Size = New System.Drawing.Size(12, 12)
        Me.lblNewInfo1.TabIndex = 667
        '
        'chkNew2
        '
        Me.chkNew2.BackColor = System.Drawing.Color.Black
        Me.chkNew2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNew2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNew2.ForeColor = System.Drawing.Color.White
        Me.chkNew2.Location = New System.Drawing.Point(299, 24)
        Me.chkNew2.Name = "chkNew2"
        Me.chkNew2.Size = New System.Drawing.Size(75, 16)
        Me.chkNew2.TabIndex = 666
        Me.chkNew2.TabStop = False
        Me.chkNew2.Text = "Elo Rating"
        Me.chkNew2.UseVisualStyleBackColor = False
        '
        'picPlay2
        '
        Me.picPlay2.BackColor = System.Drawing.Color.Silver
        Me.picPlay2.Location = New System.Drawing.Point(26, 8)
        Me.picPlay2.Name = "picPlay2"
        Me.picPlay2.Size = New System.Drawing.Size(60, 80)
        Me.picPlay2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay2.TabIndex = 613
        Me.picPlay2.TabStop = False
        '
        'lblCity2
        '
        Me.lblCity2.AutoEllipsis = True
        Me.lblCity2.BackColor = System.Drawing.Color.Silver
        Me.lblCity2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCity2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCity2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCity2.Location = New System.Drawing.Point(90, 38)
        Me.lblCity2.Name = "lblCity2"
        Me.lblCity2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity2.Size = New System.Drawing.Size(206, 16)
        Me.lblCity2.TabIndex = 665
        Me.lblCity2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCP2
        '
        Me.lblCP2.AutoEllipsis = True
        Me.lblCP2.BackColor = System.Drawing.Color.Silver
        Me.lblCP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCP2.Location = New System.Drawing.Point(90, 23)
        Me.lblCP2.Name = "lblCP2"
        Me.lblCP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP2.Size = New System.Drawing.Size(206, 16)
        Me.lblCP2.TabIndex = 611
        Me.lblCP2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSkill2
        '
        Me.txtSkill2.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSkill2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSkill2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkill2.ForeColor = System.Drawing.Color.Black
        Me.txtSkill2.Location = New System.Drawing.Point(300, 60)
        Me.txtSkill2.MaxLength = 3
        Me.txtSkill2.Name = "txtSkill2"
        Me.txtSkill2.Size = New System.Drawing.Size(74, 22)
        Me.txtSkill2.TabIndex = 662
        Me.txtSkill2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSkill2.Visible = False
        '
        'lblID2
        '
        Me.lblID2.AutoEllipsis = True
        Me.lblID2.BackColor = System.Drawing.Color.Silver
        Me.lblID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblID2.Location = New System.Drawing.Point(90, 8)
        Me.lblID2.Name = "lblID2"
        Me.lblID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID2.Size = New System.Drawing.Size(206, 16)
        Me.lblID2.TabIndex = 620
        Me.lblID2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID2.UseMnemonic = False
        '
        'lblSkill2Head
        '
        Me.lblSkill2Head.BackColor = System.Drawing.Color.Black
        Me.lblSkill2Head.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill2Head.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill2Head.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill2Head.Image = CType(resources.GetObject("lblSkill2Head.Image"), System.Drawing.Image)
        Me.lblSkill2Head.Location = New System.Drawing.Point(299, 40)
        Me.lblSkill2Head.Name = "lblSkill2Head"
        Me.lblSkill2Head.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill2Head.Size = New System.Drawing.Size(75, 20)
        Me.lblSkill2Head.TabIndex = 660
        Me.lblSkill2Head.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblState2
        '
        Me.lblState2.AutoEllipsis = True
        Me.lblState2.BackColor = System.Drawing.Color.Silver
        Me.lblState2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblState2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblState2.Location = New System.Drawing.Point(90, 53)
        Me.lblState2.Name = "lblState2"
        Me.lblState2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState2.Size = New System.Drawing.Size(183, 16)
        Me.lblState2.TabIndex = 622
        Me.lblState2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirst2
        '
        Me.lblFirst2.BackColor = System.Drawing.Color.Transparent
        Me.lblFirst2.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblFirst2.Image = CType(resources.GetObject("lblFirst2.Image"), System.Drawing.Image)
        Me.lblFirst2.Location = New System.Drawing.Point(299, 8)
        Me.lblFirst2.Name = "lblFirst2"
        Me.lblFirst2.Size = New System.Drawing.Size(73, 14)
        Me.lblFirst2.TabIndex = 658
        '
        'lblSkill2
        '
        Me.lblSkill2.BackColor = System.Drawing.Color.DimGray
        Me.lblSkill2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill2.Location = New System.Drawing.Point(299, 59)
        Me.lblSkill2.Name = "lblSkill2"
        Me.lblSkill2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill2.Size = New System.Drawing.Size(75, 25)
        Me.lblSkill2.TabIndex = 624
        Me.lblSkill2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlias2
        '
        Me.lblAlias2.AutoEllipsis = True
        Me.lblAlias2.BackColor = System.Drawing.Color.Silver
        Me.lblAlias2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlias2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlias2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblAlias2.Location = New System.Drawing.Point(90, 68)
        Me.lblAlias2.Name = "lblAlias2"
        Me.lblAlias2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlias2.Size = New System.Drawing.Size(183, 16)
        Me.lblAlias2.TabIndex = 652
        Me.lblAlias2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProbFGbot
        '
        Me.labProbFGbot.BackColor = System.Drawing.Color.Transparent
        Me.labProbFGbot.Cursor = System.Windows.Forms.Cursors.Default
        Me.labProbFGbot.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProbFGbot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProbFGbot.Location = New System.Drawing.Point(178, 84)
        Me.labProbFGbot.Name = "labProbFGbot"
        Me.labProbFGbot.Size = New System.Drawing.Size(195, 10)
        Me.labProbFGbot.TabIndex = 669
        Me.labProbFGbot.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.labWarn1)
        Me.Panel2.Controls.Add(Me.lblFetch1)
        Me.Panel2.Controls.Add(Me.labFGelo1)
        Me.Panel2.Controls.Add(Me.lblNewInfo)
        Me.Panel2.Controls.Add(Me.picRec1)
        Me.Panel2.Controls.Add(Me.lblCP1)
        Me.Panel2.Controls.Add(Me.lblCity1)
        Me.Panel2.Controls.Add(Me.picPlay1)
        Me.Panel2.Controls.Add(Me.lblID1)
        Me.Panel2.Controls.Add(Me.txtSkill1)
        Me.Panel2.Controls.Add(Me.lblState1)
        Me.Panel2.Controls.Add(Me.lblSkill1)
        Me.Panel2.Controls.Add(Me.lblSkill1Head)
        Me.Panel2.Controls.Add(Me.lblAlias1)
        Me.Panel2.Controls.Add(Me.lblFirst1)
        Me.Panel2.Controls.Add(Me.chkNew1)
        Me.Panel2.Controls.Add(Me.labProbFGtop)
        Me.Panel2.Location = New System.Drawing.Point(5, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 94)
        Me.Panel2.TabIndex = 121
        '
        'labWarn1
        '
        Me.labWarn1.BackColor = System.Drawing.Color.Silver
        Me.labWarn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labWarn1.ForeColor = System.Drawing.Color.Black
        Me.labWarn1.Image = CType(resources.GetObject("labWarn1.Image"), System.Drawing.Image)
        Me.labWarn1.Location = New System.Drawing.Point(5, 26)
        Me.labWarn1.Name = "labWarn1"
        Me.labWarn1.Size = New System.Drawing.Size(18, 18)
        Me.labWarn1.TabIndex = 673
        Me.labWarn1.Visible = False
        '
        'labFGelo1
        '
        Me.labFGelo1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFGelo1.Location = New System.Drawing.Point(0, 65)
        Me.labFGelo1.Name = "labFGelo1"
        Me.labFGelo1.Size = New System.Drawing.Size(26, 24)
        Me.labFGelo1.TabIndex = 667
        Me.labFGelo1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNewInfo
        '
        Me.lblNewInfo.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNewInfo.Image = CType(resources.GetObject("lblNewInfo.Image"), System.Drawing.Image)
        Me.lblNewInfo.Location = New System.Drawing.Point(362, 26)
        Me.lblNewInfo.Name = "lblNewInfo"
        Me.lblNewInfo.Size = New System.Drawing.Size(12, 12)
        Me.lblNewInfo.TabIndex = 666
        '
        'lblCP1
        '
        Me.lblCP1.AutoEllipsis = True
        Me.lblCP1.BackColor = System.Drawing.Color.Silver
        Me.lblCP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCP1.Location = New System.Drawing.Point(90, 23)
        Me.lblCP1.Name = "lblCP1"
        Me.lblCP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP1.Size = New System.Drawing.Size(206, 16)
        Me.lblCP1.TabIndex = 610
        Me.lblCP1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity1
        '
        Me.lblCity1.AutoEllipsis = True
        Me.lblCity1.BackColor = System.Drawing.Color.Silver
        Me.lblCity1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCity1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCity1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCity1.Location = New System.Drawing.Point(90, 38)
        Me.lblCity1.Name = "lblCity1"
        Me.lblCity1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity1.Size = New System.Drawing.Size(206, 16)
        Me.lblCity1.TabIndex = 664
        Me.lblCity1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPlay1
        '
        Me.picPlay1.BackColor = System.Drawing.Color.Silver
        Me.picPlay1.Location = New System.Drawing.Point(26, 7)
        Me.picPlay1.Name = "picPlay1"
        Me.picPlay1.Size = New System.Drawing.Size(60, 80)
        Me.picPlay1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay1.TabIndex = 612
        Me.picPlay1.TabStop = False
        '
        'lblID1
        '
        Me.lblID1.AutoEllipsis = True
        Me.lblID1.BackColor = System.Drawing.Color.Silver
        Me.lblID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblID1.Location = New System.Drawing.Point(90, 8)
        Me.lblID1.Name = "lblID1"
        Me.lblID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID1.Size = New System.Drawing.Size(206, 16)
        Me.lblID1.TabIndex = 619
        Me.lblID1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID1.UseMnemonic = False
        '
        'txtSkill1
        '
        Me.txtSkill1.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSkill1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSkill1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkill1.ForeColor = System.Drawing.Color.Black
        Me.txtSkill1.Location = New System.Drawing.Point(300, 60)
        Me.txtSkill1.MaxLength = 3
        Me.txtSkill1.Name = "txtSkill1"
        Me.txtSkill1.Size = New System.Drawing.Size(74, 22)
        Me.txtSkill1.TabIndex = 661
        Me.txtSkill1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSkill1.Visible = False
        '
        'lblState1
        '
        Me.lblState1.AutoEllipsis = True
        Me.lblState1.BackColor = System.Drawing.Color.Silver
        Me.lblState1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblState1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblState1.Location = New System.Drawing.Point(90, 53)
        Me.lblState1.Name = "lblState1"
        Me.lblState1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState1.Size = New System.Drawing.Size(183, 16)
        Me.lblState1.TabIndex = 621
        Me.lblState1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkill1
        '
        Me.lblSkill1.BackColor = System.Drawing.Color.DimGray
        Me.lblSkill1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill1.Location = New System.Drawing.Point(299, 59)
        Me.lblSkill1.Name = "lblSkill1"
        Me.lblSkill1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill1.Size = New System.Drawing.Size(75, 25)
        Me.lblSkill1.TabIndex = 623
        Me.lblSkill1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSkill1Head
        '
        Me.lblSkill1Head.BackColor = System.Drawing.Color.Black
        Me.lblSkill1Head.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill1Head.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill1Head.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill1Head.Image = CType(resources.GetObject("lblSkill1Head.Image"), System.Drawing.Image)
        Me.lblSkill1Head.Location = New System.Drawing.Point(299, 40)
        Me.lblSkill1Head.Name = "lblSkill1Head"
        Me.lblSkill1Head.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill1Head.Size = New System.Drawing.Size(75, 20)
        Me.lblSkill1Head.TabIndex = 659
        Me.lblSkill1Head.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlias1
        '
        Me.lblAlias1.AutoEllipsis = True
        Me.lblAlias1.BackColor = System.Drawing.Color.Silver
        Me.lblAlias1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlias1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlias1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblAlias1.Location = New System.Drawing.Point(90, 68)
        Me.lblAlias1.Name = "lblAlias1"
        Me.lblAlias1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlias1.Size = New System.Drawing.Size(183, 16)
        Me.lblAlias1.TabIndex = 653
        Me.lblAlias1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirst1
        '
        Me.lblFirst1.BackColor = System.Drawing.Color.Transparent
        Me.lblFirst1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblFirst1.Image = CType(resources.GetObject("lblFirst1.Image"), System.Drawing.Image)
        Me.lblFirst1.Location = New System.Drawing.Point(299, 8)
        Me.lblFirst1.Name = "lblFirst1"
        Me.lblFirst1.Size = New System.Drawing.Size(73, 14)
        Me.lblFirst1.TabIndex = 657
        '
        'chkNew1
        '
        Me.chkNew1.BackColor = System.Drawing.Color.Black
        Me.chkNew1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNew1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNew1.ForeColor = System.Drawing.Color.White
        Me.chkNew1.Location = New System.Drawing.Point(299, 24)
        Me.chkNew1.Name = "chkNew1"
        Me.chkNew1.Size = New System.Drawing.Size(75, 16)
        Me.chkNew1.TabIndex = 665
        Me.chkNew1.TabStop = False
        Me.chkNew1.Text = "Elo Rating"
        Me.chkNew1.UseVisualStyleBackColor = False
        '
        'labProbFGtop
        '
        Me.labProbFGtop.BackColor = System.Drawing.Color.Transparent
        Me.labProbFGtop.Cursor = System.Windows.Forms.Cursors.Default
        Me.labProbFGtop.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProbFGtop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProbFGtop.Location = New System.Drawing.Point(176, 84)
        Me.labProbFGtop.Name = "labProbFGtop"
        Me.labProbFGtop.Size = New System.Drawing.Size(197, 10)
        Me.labProbFGtop.TabIndex = 668
        Me.labProbFGtop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panGuard
        '
        Me.panGuard.Location = New System.Drawing.Point(6, 99)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(31, 13)
        Me.panGuard.TabIndex = 1
        Me.panGuard.TabStop = True
        '
        'panFMtable
        '
        Me.panFMtable.BackgroundImage = CType(resources.GetObject("panFMtable.BackgroundImage"), System.Drawing.Image)
        Me.panFMtable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panFMtable.Controls.Add(Me.labLegacy)
        Me.panFMtable.Controls.Add(Me.lblLegacy)
        Me.panFMtable.Controls.Add(Me.LabLink)
        Me.panFMtable.Controls.Add(Me.lblSelDetail)
        Me.panFMtable.Controls.Add(Me.labPic12)
        Me.panFMtable.Controls.Add(Me.labCancelFM)
        Me.panFMtable.Controls.Add(Me.lblActivate)
        Me.panFMtable.Controls.Add(Me.Label9)
        Me.panFMtable.Controls.Add(Me.labSet)
        Me.panFMtable.Controls.Add(Me.txtFM2)
        Me.panFMtable.Controls.Add(Me.txtFM1)
        Me.panFMtable.Controls.Add(Me.lblDispatch)
        Me.panFMtable.Controls.Add(Me.lblPrint)
        Me.panFMtable.Controls.Add(Me.lblMatch)
        Me.panFMtable.Location = New System.Drawing.Point(390, 51)
        Me.panFMtable.Name = "panFMtable"
        Me.panFMtable.Size = New System.Drawing.Size(227, 167)
        Me.panFMtable.TabIndex = 648
        '
        'labLegacy
        '
        Me.labLegacy.BackColor = System.Drawing.Color.Transparent
        Me.labLegacy.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLegacy.ForeColor = System.Drawing.Color.DarkGray
        Me.labLegacy.Location = New System.Drawing.Point(88, 95)
        Me.labLegacy.Name = "labLegacy"
        Me.labLegacy.Size = New System.Drawing.Size(50, 10)
        Me.labLegacy.TabIndex = 675
        Me.labLegacy.Text = "MANUAL"
        Me.labLegacy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLegacy
        '
        Me.lblLegacy.BackColor = System.Drawing.Color.Transparent
        Me.lblLegacy.Location = New System.Drawing.Point(102, 9)
        Me.lblLegacy.Name = "lblLegacy"
        Me.lblLegacy.Size = New System.Drawing.Size(15, 15)
        Me.lblLegacy.TabIndex = 674
        '
        'labPic12
        '
        Me.labPic12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPic12.Image = CType(resources.GetObject("labPic12.Image"), System.Drawing.Image)
        Me.labPic12.Location = New System.Drawing.Point(209, 6)
        Me.labPic12.Name = "labPic12"
        Me.labPic12.Size = New System.Drawing.Size(15, 15)
        Me.labPic12.TabIndex = 669
        '
        'lblActivate
        '
        Me.lblActivate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivate.ForeColor = System.Drawing.Color.LightGray
        Me.lblActivate.Location = New System.Drawing.Point(3, 117)
        Me.lblActivate.Name = "lblActivate"
        Me.lblActivate.Size = New System.Drawing.Size(217, 45)
        Me.lblActivate.TabIndex = 661
        Me.lblActivate.Text = "(Interface activates for individual match selection as event progresses)"
        Me.lblActivate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblActivate.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(37, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 22)
        Me.Label9.TabIndex = 660
        Me.Label9.Text = "Enter Fair-Match"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSet
        '
        Me.labSet.BackColor = System.Drawing.Color.Transparent
        Me.labSet.Cursor = System.Windows.Forms.Cursors.Help
        Me.labSet.Image = CType(resources.GetObject("labSet.Image"), System.Drawing.Image)
        Me.labSet.Location = New System.Drawing.Point(30, 75)
        Me.labSet.Name = "labSet"
        Me.labSet.Size = New System.Drawing.Size(156, 22)
        Me.labSet.TabIndex = 659
        Me.labSet.Visible = False
        '
        'txtFM2
        '
        Me.txtFM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFM2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFM2.ForeColor = System.Drawing.Color.SandyBrown
        Me.txtFM2.Location = New System.Drawing.Point(117, 42)
        Me.txtFM2.MaxLength = 2
        Me.txtFM2.Name = "txtFM2"
        Me.txtFM2.Size = New System.Drawing.Size(53, 29)
        Me.txtFM2.TabIndex = 334
        Me.txtFM2.TabStop = False
        Me.txtFM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFM1
        '
        Me.txtFM1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFM1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFM1.ForeColor = System.Drawing.Color.SandyBrown
        Me.txtFM1.Location = New System.Drawing.Point(50, 42)
        Me.txtFM1.MaxLength = 2
        Me.txtFM1.Name = "txtFM1"
        Me.txtFM1.Size = New System.Drawing.Size(53, 29)
        Me.txtFM1.TabIndex = 333
        Me.txtFM1.TabStop = False
        Me.txtFM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMatch
        '
        Me.lblMatch.BackColor = System.Drawing.Color.Transparent
        Me.lblMatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatch.ForeColor = System.Drawing.Color.BurlyWood
        Me.lblMatch.Location = New System.Drawing.Point(-3, 147)
        Me.lblMatch.Name = "lblMatch"
        Me.lblMatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMatch.Size = New System.Drawing.Size(225, 16)
        Me.lblMatch.TabIndex = 654
        Me.lblMatch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.Location = New System.Drawing.Point(70, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(214, 21)
        Me.Label10.TabIndex = 663
        Me.Label10.Text = "Click the blue cards to edit player's info"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panNAPA
        '
        Me.panNAPA.Controls.Add(Me.labError)
        Me.panNAPA.Controls.Add(Me.DGH)
        Me.panNAPA.Location = New System.Drawing.Point(19, 31)
        Me.panNAPA.Name = "panNAPA"
        Me.panNAPA.Size = New System.Drawing.Size(615, 217)
        Me.panNAPA.TabIndex = 333
        Me.panNAPA.Visible = False
        '
        'DGH
        '
        Me.DGH.AllowDrop = True
        Me.DGH.AllowUserToAddRows = False
        Me.DGH.AllowUserToDeleteRows = False
        Me.DGH.AllowUserToResizeColumns = False
        Me.DGH.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.DGH.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGH.BackgroundColor = System.Drawing.Color.White
        Me.DGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGH.CausesValidation = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGH.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGH.ColumnHeadersHeight = 25
        Me.DGH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.NullValue = "0"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGH.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGH.GridColor = System.Drawing.Color.DimGray
        Me.DGH.Location = New System.Drawing.Point(0, 0)
        Me.DGH.MultiSelect = False
        Me.DGH.Name = "DGH"
        Me.DGH.ReadOnly = True
        Me.DGH.RowHeadersVisible = False
        Me.DGH.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGH.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGH.ShowCellToolTips = False
        Me.DGH.Size = New System.Drawing.Size(616, 217)
        Me.DGH.TabIndex = 609
        '
        'lblTM
        '
        Me.lblTM.BackColor = System.Drawing.Color.Transparent
        Me.lblTM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTM.Location = New System.Drawing.Point(432, 341)
        Me.lblTM.Name = "lblTM"
        Me.lblTM.Size = New System.Drawing.Size(220, 12)
        Me.lblTM.TabIndex = 148
        Me.lblTM.Text = "The Equalizer® is a APA Registered Trademark"
        Me.lblTM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTM.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(438, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 12)
        Me.Label4.TabIndex = 331
        Me.Label4.Text = "HOW TO SAVE THE ""CUSTOM"" TABLES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'lblWhere
        '
        Me.lblWhere.BackColor = System.Drawing.Color.Transparent
        Me.lblWhere.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblWhere.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhere.ForeColor = System.Drawing.Color.LightGray
        Me.lblWhere.Location = New System.Drawing.Point(20, 2)
        Me.lblWhere.Name = "lblWhere"
        Me.lblWhere.Size = New System.Drawing.Size(174, 12)
        Me.lblWhere.TabIndex = 329
        Me.lblWhere.Text = "Tour ID"
        Me.lblWhere.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWhere.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.TabIndex = 149
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'btnDefault
        '
        Me.btnDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnDefault.Enabled = False
        Me.btnDefault.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefault.ForeColor = System.Drawing.Color.Black
        Me.btnDefault.Location = New System.Drawing.Point(531, 261)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(107, 38)
        Me.btnDefault.TabIndex = 122
        Me.btnDefault.TabStop = False
        Me.btnDefault.Text = "Save as new Default for this table"
        Me.btnDefault.UseVisualStyleBackColor = False
        '
        'Pan1
        '
        Me.Pan1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Pan1.Controls.Add(Me.Label3)
        Me.Pan1.Controls.Add(Me.numDown1)
        Me.Pan1.Location = New System.Drawing.Point(566, 281)
        Me.Pan1.Name = "Pan1"
        Me.Pan1.Size = New System.Drawing.Size(89, 81)
        Me.Pan1.TabIndex = 122
        Me.Pan1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(8, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 12)
        Me.Label3.TabIndex = 124
        Me.Label3.Text = "Minimum Race:"
        '
        'numDown1
        '
        Me.numDown1.AutoSize = True
        Me.numDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numDown1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.numDown1.Location = New System.Drawing.Point(23, 48)
        Me.numDown1.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.numDown1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numDown1.Name = "numDown1"
        Me.numDown1.Size = New System.Drawing.Size(35, 20)
        Me.numDown1.TabIndex = 122
        Me.numDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.pan4.Controls.Add(Me.Label2)
        Me.pan4.Controls.Add(Me.Label1)
        Me.pan4.Controls.Add(Me.NumericUpDown1)
        Me.pan4.Controls.Add(Me.TB1)
        Me.pan4.Location = New System.Drawing.Point(432, 264)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(89, 81)
        Me.pan4.TabIndex = 123
        Me.pan4.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightGray
        Me.Label2.Location = New System.Drawing.Point(10, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 12)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "Spot Level"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 26)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Show Race:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.AutoSize = True
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NumericUpDown1.Location = New System.Drawing.Point(40, 5)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(35, 20)
        Me.NumericUpDown1.TabIndex = 121
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TB1
        '
        Me.TB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TB1.LargeChange = 1
        Me.TB1.Location = New System.Drawing.Point(3, 31)
        Me.TB1.Maximum = 9
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(84, 45)
        Me.TB1.TabIndex = 122
        Me.TB1.Value = 9
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSelect.Enabled = False
        Me.btnSelect.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Location = New System.Drawing.Point(531, 301)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(107, 38)
        Me.btnSelect.TabIndex = 120
        Me.btnSelect.TabStop = False
        Me.btnSelect.Text = "Select Current Table for this Tournament"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightGray
        Me.Label6.Location = New System.Drawing.Point(200, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 12)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "SELDATO HANDICAP TABLES"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbRace
        '
        Me.cmbRace.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbRace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbRace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRace.FormattingEnabled = True
        Me.cmbRace.Location = New System.Drawing.Point(26, 256)
        Me.cmbRace.Name = "cmbRace"
        Me.cmbRace.Size = New System.Drawing.Size(363, 21)
        Me.cmbRace.TabIndex = 120
        Me.cmbRace.TabStop = False
        '
        'lblEx
        '
        Me.lblEx.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.lblEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEx.ForeColor = System.Drawing.Color.LightGray
        Me.lblEx.Location = New System.Drawing.Point(26, 284)
        Me.lblEx.Name = "lblEx"
        Me.lblEx.Size = New System.Drawing.Size(400, 58)
        Me.lblEx.TabIndex = 121
        '
        'panGrid
        '
        Me.panGrid.BackColor = System.Drawing.Color.Black
        Me.panGrid.Controls.Add(Me.txtGrid)
        Me.panGrid.Location = New System.Drawing.Point(55, 47)
        Me.panGrid.Name = "panGrid"
        Me.panGrid.Size = New System.Drawing.Size(560, 201)
        Me.panGrid.TabIndex = 114
        '
        'txtGrid
        '
        Me.txtGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrid.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrid.Location = New System.Drawing.Point(26, 25)
        Me.txtGrid.MaxLength = 10
        Me.txtGrid.Name = "txtGrid"
        Me.txtGrid.Size = New System.Drawing.Size(56, 11)
        Me.txtGrid.TabIndex = 0
        Me.txtGrid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGrid.Visible = False
        Me.txtGrid.WordWrap = False
        '
        'lblHandiHtml
        '
        Me.lblHandiHtml.AutoSize = True
        Me.lblHandiHtml.BackColor = System.Drawing.Color.Transparent
        Me.lblHandiHtml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHandiHtml.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandiHtml.ForeColor = System.Drawing.Color.LightGray
        Me.lblHandiHtml.Location = New System.Drawing.Point(12, 2)
        Me.lblHandiHtml.Name = "lblHandiHtml"
        Me.lblHandiHtml.Size = New System.Drawing.Size(41, 12)
        Me.lblHandiHtml.TabIndex = 328
        Me.lblHandiHtml.Text = "To HTML"
        '
        'panHCP
        '
        Me.panHCP.BackColor = System.Drawing.Color.Silver
        Me.panHCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panHCP.Controls.Add(Me.RBElo)
        Me.panHCP.Controls.Add(Me.RBFR)
        Me.panHCP.Controls.Add(Me.RBRTG)
        Me.panHCP.Controls.Add(Me.RBAVG)
        Me.panHCP.Controls.Add(Me.RBSK2)
        Me.panHCP.Controls.Add(Me.RBSK1)
        Me.panHCP.Controls.Add(Me.lblHCPpick)
        Me.panHCP.Location = New System.Drawing.Point(0, 342)
        Me.panHCP.Name = "panHCP"
        Me.panHCP.Size = New System.Drawing.Size(725, 22)
        Me.panHCP.TabIndex = 332
        '
        'RBElo
        '
        Me.RBElo.AutoSize = True
        Me.RBElo.BackColor = System.Drawing.Color.Silver
        Me.RBElo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBElo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBElo.ForeColor = System.Drawing.Color.Black
        Me.RBElo.Location = New System.Drawing.Point(463, 2)
        Me.RBElo.Name = "RBElo"
        Me.RBElo.Size = New System.Drawing.Size(40, 18)
        Me.RBElo.TabIndex = 6
        Me.RBElo.Text = "Elo"
        Me.RBElo.UseVisualStyleBackColor = False
        '
        'RBFR
        '
        Me.RBFR.AutoSize = True
        Me.RBFR.BackColor = System.Drawing.Color.Silver
        Me.RBFR.Checked = True
        Me.RBFR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBFR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBFR.ForeColor = System.Drawing.Color.Black
        Me.RBFR.Location = New System.Drawing.Point(509, 2)
        Me.RBFR.Name = "RBFR"
        Me.RBFR.Size = New System.Drawing.Size(55, 18)
        Me.RBFR.TabIndex = 5
        Me.RBFR.TabStop = True
        Me.RBFR.Text = "Fargo"
        Me.RBFR.UseVisualStyleBackColor = False
        '
        'RBRTG
        '
        Me.RBRTG.AutoSize = True
        Me.RBRTG.BackColor = System.Drawing.Color.Silver
        Me.RBRTG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBRTG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBRTG.ForeColor = System.Drawing.Color.Black
        Me.RBRTG.Location = New System.Drawing.Point(412, 2)
        Me.RBRTG.Name = "RBRTG"
        Me.RBRTG.Size = New System.Drawing.Size(46, 18)
        Me.RBRTG.TabIndex = 3
        Me.RBRTG.Text = "RTG"
        Me.RBRTG.UseVisualStyleBackColor = False
        '
        'RBAVG
        '
        Me.RBAVG.AutoSize = True
        Me.RBAVG.BackColor = System.Drawing.Color.Silver
        Me.RBAVG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBAVG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBAVG.ForeColor = System.Drawing.Color.Black
        Me.RBAVG.Location = New System.Drawing.Point(362, 2)
        Me.RBAVG.Name = "RBAVG"
        Me.RBAVG.Size = New System.Drawing.Size(47, 18)
        Me.RBAVG.TabIndex = 2
        Me.RBAVG.Text = "AVG"
        Me.RBAVG.UseVisualStyleBackColor = False
        '
        'RBSK2
        '
        Me.RBSK2.AutoSize = True
        Me.RBSK2.BackColor = System.Drawing.Color.Silver
        Me.RBSK2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBSK2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSK2.ForeColor = System.Drawing.Color.Black
        Me.RBSK2.Location = New System.Drawing.Point(298, 2)
        Me.RBSK2.Name = "RBSK2"
        Me.RBSK2.Size = New System.Drawing.Size(65, 18)
        Me.RBSK2.TabIndex = 1
        Me.RBSK2.Text = "SKILL B"
        Me.RBSK2.UseVisualStyleBackColor = False
        '
        'RBSK1
        '
        Me.RBSK1.AutoSize = True
        Me.RBSK1.BackColor = System.Drawing.Color.Silver
        Me.RBSK1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBSK1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSK1.ForeColor = System.Drawing.Color.Black
        Me.RBSK1.Location = New System.Drawing.Point(234, 2)
        Me.RBSK1.Name = "RBSK1"
        Me.RBSK1.Size = New System.Drawing.Size(66, 18)
        Me.RBSK1.TabIndex = 0
        Me.RBSK1.Text = "SKILL A"
        Me.RBSK1.UseVisualStyleBackColor = False
        '
        'lblHCPpick
        '
        Me.lblHCPpick.AutoSize = True
        Me.lblHCPpick.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCPpick.Location = New System.Drawing.Point(137, 3)
        Me.lblHCPpick.Name = "lblHCPpick"
        Me.lblHCPpick.Size = New System.Drawing.Size(78, 14)
        Me.lblHCPpick.TabIndex = 4
        Me.lblHCPpick.Text = "Rating Shown:"
        '
        'frmRace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(724, 364)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.panHCP)
        Me.Controls.Add(Me.lblHandiHtml)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.picRec2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRec1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panFlavour.ResumeLayout(False)
        Me.panFlavour.PerformLayout()
        Me.panHMM.ResumeLayout(False)
        Me.panElo.ResumeLayout(False)
        Me.panElo.PerformLayout()
        Me.PanCoverElo.ResumeLayout(False)
        Me.panHideGraph.ResumeLayout(False)
        Me.PanRate2.ResumeLayout(False)
        CType(Me.PicPlay2Elo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPlay1Elo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanRate1.ResumeLayout(False)
        Me.panFargo.ResumeLayout(False)
        Me.PanSelect.ResumeLayout(False)
        CType(Me.picHideArrows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NDRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFMtable.ResumeLayout(False)
        Me.panFMtable.PerformLayout()
        Me.panNAPA.ResumeLayout(False)
        CType(Me.DGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan1.ResumeLayout(False)
        Me.Pan1.PerformLayout()
        CType(Me.numDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan4.ResumeLayout(False)
        Me.pan4.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGrid.ResumeLayout(False)
        Me.panGrid.PerformLayout()
        Me.panHCP.ResumeLayout(False)
        Me.panHCP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
