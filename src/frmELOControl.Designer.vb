Partial Class frmELOControl
    Inherits System.Windows.Forms.Form

    'NOTE: Do not delete or modify the following procedure
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmELOControl))
        Me.panElo = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.labLooping = New System.Windows.Forms.Label()
        Me.cmdChronoSingle = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPoolHall = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPlayers = New System.Windows.Forms.TextBox()
        Me.cmdCorrectSingle = New System.Windows.Forms.Button()
        Me.cmdChrono = New System.Windows.Forms.Button()
        Me.cmdAppendNew = New System.Windows.Forms.Button()
        Me.cmdHallRanking = New System.Windows.Forms.Button()
        Me.cmdFindEloPlayer = New System.Windows.Forms.Button()
        Me.cmdCorrectAll = New System.Windows.Forms.Button()
        Me.cmdCount = New System.Windows.Forms.Button()
        Me.txtEloUser = New System.Windows.Forms.TextBox()
        Me.ButFargo = New System.Windows.Forms.Button()
        Me.lstHall = New System.Windows.Forms.ListBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.LabInitial = New System.Windows.Forms.Label()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lstReporting = New System.Windows.Forms.ListBox()
        Me.panFocus = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkZipIt = New System.Windows.Forms.CheckBox()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtTop = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdRandom = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblTodaynumber = New System.Windows.Forms.Label()
        Me.lblCustDate = New System.Windows.Forms.Label()
        Me.lblTodayNum = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdReplacement = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdCleanCutELO = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFRPlayers = New System.Windows.Forms.TextBox()
        Me.labSMS = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.RBFennerenUtil = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RBFargoElo = New System.Windows.Forms.RadioButton()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.panElo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panElo
        '
        Me.panElo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panElo.Controls.Add(Me.Label6)
        Me.panElo.Controls.Add(Me.Label11)
        Me.panElo.Controls.Add(Me.Label7)
        Me.panElo.Controls.Add(Me.labLooping)
        Me.panElo.Controls.Add(Me.cmdChronoSingle)
        Me.panElo.Controls.Add(Me.Label5)
        Me.panElo.Controls.Add(Me.Label4)
        Me.panElo.Controls.Add(Me.Label3)
        Me.panElo.Controls.Add(Me.Label2)
        Me.panElo.Controls.Add(Me.txtPoolHall)
        Me.panElo.Controls.Add(Me.Label1)
        Me.panElo.Controls.Add(Me.txtPlayers)
        Me.panElo.Controls.Add(Me.cmdCorrectSingle)
        Me.panElo.Controls.Add(Me.cmdChrono)
        Me.panElo.Controls.Add(Me.cmdAppendNew)
        Me.panElo.Controls.Add(Me.cmdHallRanking)
        Me.panElo.Controls.Add(Me.cmdFindEloPlayer)
        Me.panElo.Controls.Add(Me.cmdCorrectAll)
        Me.panElo.Controls.Add(Me.cmdCount)
        Me.panElo.Controls.Add(Me.txtEloUser)
        Me.panElo.Location = New System.Drawing.Point(12, 98)
        Me.panElo.Name = "panElo"
        Me.panElo.Size = New System.Drawing.Size(326, 540)
        Me.panElo.TabIndex = 649
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 325)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(275, 29)
        Me.Label6.TabIndex = 659
        Me.Label6.Text = "ELO: select T5\Seldato\EloRating\single\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FARGO: looks in OneDrive\FargoFili" & _
    "ng\PlayerHistory\"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.UseCompatibleTextRendering = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(13, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(279, 14)
        Me.Label11.TabIndex = 658
        Me.Label11.Text = "LEGACY / Separate functions / Included in Append"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.UseCompatibleTextRendering = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(17, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(279, 14)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "APP FEATURES"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.UseCompatibleTextRendering = True
        '
        'labLooping
        '
        Me.labLooping.Location = New System.Drawing.Point(7, 0)
        Me.labLooping.Name = "labLooping"
        Me.labLooping.Size = New System.Drawing.Size(311, 25)
        Me.labLooping.TabIndex = 657
        '
        'cmdChronoSingle
        '
        Me.cmdChronoSingle.AutoSize = True
        Me.cmdChronoSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdChronoSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChronoSingle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChronoSingle.ForeColor = System.Drawing.Color.White
        Me.cmdChronoSingle.Location = New System.Drawing.Point(16, 234)
        Me.cmdChronoSingle.Name = "cmdChronoSingle"
        Me.cmdChronoSingle.Size = New System.Drawing.Size(125, 28)
        Me.cmdChronoSingle.TabIndex = 21
        Me.cmdChronoSingle.Text = "Chrono Single User"
        Me.cmdChronoSingle.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdChronoSingle.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(145, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 44)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Compiles # of Pool hall, Tournaments, Matches, Games, and Players,"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.UseCompatibleTextRendering = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(143, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 53)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Appends all new tournaments files in elorating folder, makes any corrections if r" & _
    "equired, and adjust chronology if required"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.UseCompatibleTextRendering = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(165, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 14)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Username"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.UseCompatibleTextRendering = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(162, 354)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 14)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Pool Hall name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.UseCompatibleTextRendering = True
        '
        'txtPoolHall
        '
        Me.txtPoolHall.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txtPoolHall.Location = New System.Drawing.Point(159, 368)
        Me.txtPoolHall.Name = "txtPoolHall"
        Me.txtPoolHall.Size = New System.Drawing.Size(133, 20)
        Me.txtPoolHall.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(163, 404)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 14)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Player's full name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseCompatibleTextRendering = True
        '
        'txtPlayers
        '
        Me.txtPlayers.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txtPlayers.Location = New System.Drawing.Point(160, 418)
        Me.txtPlayers.Name = "txtPlayers"
        Me.txtPlayers.Size = New System.Drawing.Size(133, 20)
        Me.txtPlayers.TabIndex = 13
        '
        'cmdCorrectSingle
        '
        Me.cmdCorrectSingle.AutoSize = True
        Me.cmdCorrectSingle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCorrectSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCorrectSingle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCorrectSingle.ForeColor = System.Drawing.Color.White
        Me.cmdCorrectSingle.Location = New System.Drawing.Point(15, 204)
        Me.cmdCorrectSingle.Name = "cmdCorrectSingle"
        Me.cmdCorrectSingle.Size = New System.Drawing.Size(125, 28)
        Me.cmdCorrectSingle.TabIndex = 12
        Me.cmdCorrectSingle.Text = "Correct Single User"
        Me.cmdCorrectSingle.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCorrectSingle.UseVisualStyleBackColor = False
        '
        'cmdChrono
        '
        Me.cmdChrono.AutoSize = True
        Me.cmdChrono.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdChrono.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChrono.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChrono.ForeColor = System.Drawing.Color.White
        Me.cmdChrono.Location = New System.Drawing.Point(166, 134)
        Me.cmdChrono.Name = "cmdChrono"
        Me.cmdChrono.Size = New System.Drawing.Size(125, 28)
        Me.cmdChrono.TabIndex = 11
        Me.cmdChrono.Text = "Check All Chrono"
        Me.cmdChrono.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdChrono.UseVisualStyleBackColor = False
        '
        'cmdAppendNew
        '
        Me.cmdAppendNew.AutoSize = True
        Me.cmdAppendNew.BackColor = System.Drawing.Color.Green
        Me.cmdAppendNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAppendNew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAppendNew.ForeColor = System.Drawing.Color.White
        Me.cmdAppendNew.Location = New System.Drawing.Point(15, 44)
        Me.cmdAppendNew.Name = "cmdAppendNew"
        Me.cmdAppendNew.Size = New System.Drawing.Size(125, 28)
        Me.cmdAppendNew.TabIndex = 10
        Me.cmdAppendNew.Text = "Append New Tourney"
        Me.cmdAppendNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAppendNew.UseVisualStyleBackColor = False
        '
        'cmdHallRanking
        '
        Me.cmdHallRanking.AutoSize = True
        Me.cmdHallRanking.BackColor = System.Drawing.Color.Green
        Me.cmdHallRanking.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHallRanking.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHallRanking.ForeColor = System.Drawing.Color.White
        Me.cmdHallRanking.Location = New System.Drawing.Point(15, 362)
        Me.cmdHallRanking.Name = "cmdHallRanking"
        Me.cmdHallRanking.Size = New System.Drawing.Size(125, 28)
        Me.cmdHallRanking.TabIndex = 9
        Me.cmdHallRanking.Text = "ELO Pool Hall ranking"
        Me.cmdHallRanking.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdHallRanking.UseVisualStyleBackColor = False
        '
        'cmdFindEloPlayer
        '
        Me.cmdFindEloPlayer.AutoSize = True
        Me.cmdFindEloPlayer.BackColor = System.Drawing.Color.Green
        Me.cmdFindEloPlayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindEloPlayer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFindEloPlayer.ForeColor = System.Drawing.Color.White
        Me.cmdFindEloPlayer.Location = New System.Drawing.Point(14, 407)
        Me.cmdFindEloPlayer.Name = "cmdFindEloPlayer"
        Me.cmdFindEloPlayer.Size = New System.Drawing.Size(133, 28)
        Me.cmdFindEloPlayer.TabIndex = 8
        Me.cmdFindEloPlayer.Text = "ELO Player's Results"
        Me.cmdFindEloPlayer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdFindEloPlayer.UseVisualStyleBackColor = False
        '
        'cmdCorrectAll
        '
        Me.cmdCorrectAll.AutoSize = True
        Me.cmdCorrectAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCorrectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCorrectAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCorrectAll.ForeColor = System.Drawing.Color.White
        Me.cmdCorrectAll.Location = New System.Drawing.Point(14, 134)
        Me.cmdCorrectAll.Name = "cmdCorrectAll"
        Me.cmdCorrectAll.Size = New System.Drawing.Size(125, 28)
        Me.cmdCorrectAll.TabIndex = 7
        Me.cmdCorrectAll.Text = "Correct aLL Elo's"
        Me.cmdCorrectAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCorrectAll.UseVisualStyleBackColor = False
        '
        'cmdCount
        '
        Me.cmdCount.AutoSize = True
        Me.cmdCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCount.ForeColor = System.Drawing.Color.White
        Me.cmdCount.Location = New System.Drawing.Point(14, 171)
        Me.cmdCount.Name = "cmdCount"
        Me.cmdCount.Size = New System.Drawing.Size(125, 28)
        Me.cmdCount.TabIndex = 5
        Me.cmdCount.Text = "Get Statistics "
        Me.cmdCount.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCount.UseVisualStyleBackColor = False
        '
        'txtEloUser
        '
        Me.txtEloUser.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txtEloUser.Location = New System.Drawing.Point(164, 221)
        Me.txtEloUser.Name = "txtEloUser"
        Me.txtEloUser.Size = New System.Drawing.Size(122, 20)
        Me.txtEloUser.TabIndex = 0
        '
        'ButFargo
        '
        Me.ButFargo.AutoSize = True
        Me.ButFargo.BackColor = System.Drawing.Color.Yellow
        Me.ButFargo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButFargo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButFargo.ForeColor = System.Drawing.Color.Black
        Me.ButFargo.Location = New System.Drawing.Point(8, 4)
        Me.ButFargo.Name = "ButFargo"
        Me.ButFargo.Size = New System.Drawing.Size(134, 44)
        Me.ButFargo.TabIndex = 23
        Me.ButFargo.Text = "Player Fargo Hist. HTML" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(right-click for CSV)"
        Me.ButFargo.UseVisualStyleBackColor = False
        '
        'lstHall
        '
        Me.lstHall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstHall.FormattingEnabled = True
        Me.lstHall.Location = New System.Drawing.Point(353, 98)
        Me.lstHall.Name = "lstHall"
        Me.lstHall.Size = New System.Drawing.Size(259, 392)
        Me.lstHall.Sorted = True
        Me.lstHall.TabIndex = 650
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblInfo.Location = New System.Drawing.Point(11, 43)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(1077, 49)
        Me.lblInfo.TabIndex = 651
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'LabInitial
        '
        Me.LabInitial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabInitial.Location = New System.Drawing.Point(354, 493)
        Me.LabInitial.Name = "LabInitial"
        Me.LabInitial.Size = New System.Drawing.Size(524, 14)
        Me.LabInitial.TabIndex = 652
        Me.LabInitial.Text = "Location"
        Me.LabInitial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabInitial.UseCompatibleTextRendering = True
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.Color.White
        Me.Dir1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dir1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(903, 118)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(201, 373)
        Me.Dir1.TabIndex = 654
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.Color.White
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(903, 98)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(185, 21)
        Me.Drive1.TabIndex = 653
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(9, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 39)
        Me.Button1.TabIndex = 655
        Me.Button1.Text = "Get Fargo count and stats"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lstReporting
        '
        Me.lstReporting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstReporting.FormattingEnabled = True
        Me.lstReporting.Location = New System.Drawing.Point(618, 99)
        Me.lstReporting.Name = "lstReporting"
        Me.lstReporting.Size = New System.Drawing.Size(259, 392)
        Me.lstReporting.TabIndex = 656
        '
        'panFocus
        '
        Me.panFocus.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.panFocus.Location = New System.Drawing.Point(1097, 11)
        Me.panFocus.Name = "panFocus"
        Me.panFocus.Size = New System.Drawing.Size(17, 16)
        Me.panFocus.TabIndex = 658
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkZipIt)
        Me.Panel1.Controls.Add(Me.btnCreate)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.txtTop)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.cmdRandom)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.labSMS)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1114, 667)
        Me.Panel1.TabIndex = 659
        Me.Panel1.Visible = False
        '
        'chkZipIt
        '
        Me.chkZipIt.AutoSize = True
        Me.chkZipIt.Checked = True
        Me.chkZipIt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipIt.Enabled = False
        Me.chkZipIt.Location = New System.Drawing.Point(22, 16)
        Me.chkZipIt.Name = "chkZipIt"
        Me.chkZipIt.Size = New System.Drawing.Size(75, 17)
        Me.chkZipIt.TabIndex = 688
        Me.chkZipIt.Text = "Zip the file"
        Me.chkZipIt.UseVisualStyleBackColor = True
        Me.chkZipIt.Visible = False
        '
        'btnCreate
        '
        Me.btnCreate.BackColor = System.Drawing.Color.Chocolate
        Me.btnCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.Location = New System.Drawing.Point(18, 36)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(147, 71)
        Me.btnCreate.TabIndex = 687
        Me.btnCreate.Text = " NEW Create Fargo submission Email"
        Me.btnCreate.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(269, 206)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(703, 45)
        Me.Label15.TabIndex = 685
        Me.Label15.Text = "This is only used for keeping track of the GATEWAY+ usage, and invoice users when " & _
    "they reach $20.   See process detailled in Owners Manual."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(184, 257)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(531, 22)
        Me.Label13.TabIndex = 684
        Me.Label13.Text = "Everything below is not important for daily management."
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Green
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(723, 628)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(263, 25)
        Me.Button4.TabIndex = 683
        Me.Button4.Text = "Clipboard"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtTop
        '
        Me.txtTop.Location = New System.Drawing.Point(325, 633)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(59, 20)
        Me.txtTop.TabIndex = 682
        Me.txtTop.Text = "20"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(454, 628)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(263, 25)
        Me.Button3.TabIndex = 681
        Me.Button3.Text = "Results"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'cmdRandom
        '
        Me.cmdRandom.BackColor = System.Drawing.Color.Green
        Me.cmdRandom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRandom.ForeColor = System.Drawing.Color.White
        Me.cmdRandom.Location = New System.Drawing.Point(28, 628)
        Me.cmdRandom.Name = "cmdRandom"
        Me.cmdRandom.Size = New System.Drawing.Size(263, 25)
        Me.cmdRandom.TabIndex = 680
        Me.cmdRandom.Text = "Random 1 to 20"
        Me.cmdRandom.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblTodaynumber)
        Me.Panel7.Controls.Add(Me.lblCustDate)
        Me.Panel7.Controls.Add(Me.lblTodayNum)
        Me.Panel7.Controls.Add(Me.txtDate)
        Me.Panel7.Location = New System.Drawing.Point(20, 402)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(958, 61)
        Me.Panel7.TabIndex = 677
        '
        'lblTodaynumber
        '
        Me.lblTodaynumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaynumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTodaynumber.Location = New System.Drawing.Point(159, 21)
        Me.lblTodaynumber.Name = "lblTodaynumber"
        Me.lblTodaynumber.Size = New System.Drawing.Size(723, 17)
        Me.lblTodaynumber.TabIndex = 663
        '
        'lblCustDate
        '
        Me.lblCustDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustDate.ForeColor = System.Drawing.Color.Black
        Me.lblCustDate.Location = New System.Drawing.Point(157, 2)
        Me.lblCustDate.Name = "lblCustDate"
        Me.lblCustDate.Size = New System.Drawing.Size(797, 18)
        Me.lblCustDate.TabIndex = 662
        Me.lblCustDate.Text = "Tournament dates are stored in MySQL as timeinmilliseconds.  Enter date ddmmyy an" & _
    "d hit enter to get the day  # and TimeinMilliseconds"
        '
        'lblTodayNum
        '
        Me.lblTodayNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodayNum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTodayNum.Location = New System.Drawing.Point(160, 38)
        Me.lblTodayNum.Name = "lblTodayNum"
        Me.lblTodayNum.Size = New System.Drawing.Size(732, 17)
        Me.lblTodayNum.TabIndex = 660
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.Silver
        Me.txtDate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(9, 16)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(135, 26)
        Me.txtDate.TabIndex = 661
        Me.txtDate.Text = "ddmmyy"
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Button1)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Location = New System.Drawing.Point(20, 284)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(958, 52)
        Me.Panel6.TabIndex = 676
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(156, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(762, 34)
        Me.Label8.TabIndex = 656
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmdReplacement)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Location = New System.Drawing.Point(20, 342)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(958, 57)
        Me.Panel5.TabIndex = 675
        '
        'cmdReplacement
        '
        Me.cmdReplacement.BackColor = System.Drawing.Color.SandyBrown
        Me.cmdReplacement.Enabled = False
        Me.cmdReplacement.Location = New System.Drawing.Point(9, 5)
        Me.cmdReplacement.Name = "cmdReplacement"
        Me.cmdReplacement.Size = New System.Drawing.Size(135, 47)
        Me.cmdReplacement.TabIndex = 658
        Me.cmdReplacement.Text = "Player Replacement  (whole event)"
        Me.cmdReplacement.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(154, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(790, 40)
        Me.Label10.TabIndex = 659
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.cmdCleanCutELO)
        Me.Panel4.Location = New System.Drawing.Point(20, 550)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(958, 73)
        Me.Panel4.TabIndex = 674
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(160, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(794, 54)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'cmdCleanCutELO
        '
        Me.cmdCleanCutELO.BackColor = System.Drawing.Color.Green
        Me.cmdCleanCutELO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCleanCutELO.ForeColor = System.Drawing.Color.White
        Me.cmdCleanCutELO.Location = New System.Drawing.Point(8, 8)
        Me.cmdCleanCutELO.Name = "cmdCleanCutELO"
        Me.cmdCleanCutELO.Size = New System.Drawing.Size(136, 54)
        Me.cmdCleanCutELO.TabIndex = 679
        Me.cmdCleanCutELO.Text = "Combine Multi ELO"
        Me.cmdCleanCutELO.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.ButFargo)
        Me.Panel3.Controls.Add(Me.txtFRPlayers)
        Me.Panel3.Location = New System.Drawing.Point(20, 467)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(958, 80)
        Me.Panel3.TabIndex = 673
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(159, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(785, 70)
        Me.Label14.TabIndex = 672
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'txtFRPlayers
        '
        Me.txtFRPlayers.BackColor = System.Drawing.Color.Silver
        Me.txtFRPlayers.Location = New System.Drawing.Point(9, 54)
        Me.txtFRPlayers.Name = "txtFRPlayers"
        Me.txtFRPlayers.Size = New System.Drawing.Size(137, 20)
        Me.txtFRPlayers.TabIndex = 671
        '
        'labSMS
        '
        Me.labSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSMS.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSMS.Image = CType(resources.GetObject("labSMS.Image"), System.Drawing.Image)
        Me.labSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSMS.Location = New System.Drawing.Point(20, 192)
        Me.labSMS.Name = "labSMS"
        Me.labSMS.Size = New System.Drawing.Size(958, 64)
        Me.labSMS.TabIndex = 664
        Me.labSMS.Text = "               SMS+ INVOICING"
        Me.labSMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(177, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(798, 186)
        Me.Label9.TabIndex = 657
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gray
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(18, 118)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(147, 55)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = " OLD Create Fargo submission"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'RBFennerenUtil
        '
        Me.RBFennerenUtil.AutoSize = True
        Me.RBFennerenUtil.Location = New System.Drawing.Point(8, 5)
        Me.RBFennerenUtil.Name = "RBFennerenUtil"
        Me.RBFennerenUtil.Size = New System.Drawing.Size(145, 17)
        Me.RBFennerenUtil.TabIndex = 660
        Me.RBFennerenUtil.TabStop = True
        Me.RBFennerenUtil.Text = "Common Fenneren Mgr Utility"
        Me.RBFennerenUtil.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.RBFargoElo)
        Me.Panel2.Controls.Add(Me.RBFennerenUtil)
        Me.Panel2.Location = New System.Drawing.Point(12, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(394, 26)
        Me.Panel2.TabIndex = 661
        '
        'RBFargoElo
        '
        Me.RBFargoElo.AutoSize = True
        Me.RBFargoElo.Location = New System.Drawing.Point(175, 5)
        Me.RBFargoElo.Name = "RBFargoElo"
        Me.RBFargoElo.Size = New System.Drawing.Size(184, 17)
        Me.RBFargoElo.TabIndex = 661
        Me.RBFargoElo.TabStop = True
        Me.RBFargoElo.Text = "Misc. tasks Fargo & ELO Compiler"
        Me.RBFargoElo.UseMnemonic = False
        Me.RBFargoElo.UseVisualStyleBackColor = True
        '
        'labInfo
        '
        Me.labInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.Black
        Me.labInfo.Location = New System.Drawing.Point(351, 523)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(541, 144)
        Me.labInfo.TabIndex = 662
        Me.labInfo.Text = resources.GetString("labInfo.Text")
        '
        'frmELOControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 665)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.labInfo)
        Me.Controls.Add(Me.panFocus)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.LabInitial)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.panElo)
        Me.Controls.Add(Me.lstHall)
        Me.Controls.Add(Me.lstReporting)
        Me.Name = "frmELOControl"
        Me.Text = "Seldato Control Manager"
        Me.panElo.ResumeLayout(False)
        Me.panElo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
