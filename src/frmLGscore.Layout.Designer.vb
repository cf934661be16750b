Partial Public Class frmLGscore

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panSheet = New System.Windows.Forms.Panel()
        Me.imaHallLogo = New System.Windows.Forms.PictureBox()
        Me.lblHID0 = New System.Windows.Forms.Label()
        Me.lblHID1 = New System.Windows.Forms.Label()
        Me.lblHID2 = New System.Windows.Forms.Label()
        Me.lblHID3 = New System.Windows.Forms.Label()
        Me.labTourRound = New System.Windows.Forms.Label()
        Me.labSessionInfo = New System.Windows.Forms.Label()
        Me.labSettings = New System.Windows.Forms.Label()
        Me.panAssociation = New System.Windows.Forms.Panel()
        Me.labCall = New System.Windows.Forms.Label()
        Me.labPrinter = New System.Windows.Forms.Label()
        Me.labDual = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labRosterSection = New System.Windows.Forms.Label()
        Me.labFlakeInfo = New System.Windows.Forms.Label()
        Me.chkRosterConfirmed = New System.Windows.Forms.CheckBox()
        Me.labTeam = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.labHcolor = New System.Windows.Forms.Label()
        Me.labTeam1 = New System.Windows.Forms.Label()
        Me.LabHdum1 = New System.Windows.Forms.Label()
        Me.LabHdum1Win = New System.Windows.Forms.Label()
        Me.labTrophy1 = New System.Windows.Forms.Label()
        Me.labVcolor = New System.Windows.Forms.Label()
        Me.labTeam2 = New System.Windows.Forms.Label()
        Me.LabHdum2 = New System.Windows.Forms.Label()
        Me.LabHdum2Win = New System.Windows.Forms.Label()
        Me.labTrophy2 = New System.Windows.Forms.Label()
        Me.panDGH = New System.Windows.Forms.Panel()
        Me.DGH = New System.Windows.Forms.DataGridView()
        Me.panCell = New System.Windows.Forms.Panel()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.ND1 = New System.Windows.Forms.NumericUpDown()
        Me.labData1 = New System.Windows.Forms.Label()
        Me.labData2 = New System.Windows.Forms.Label()
        Me.chkHomePaid = New System.Windows.Forms.CheckBox()
        Me.chkVisiPaid = New System.Windows.Forms.CheckBox()
        Me.panTB = New System.Windows.Forms.Panel()
        Me.txtHTB = New System.Windows.Forms.TextBox()
        Me.txtVTB = New System.Windows.Forms.TextBox()
        Me.lblToHtml = New System.Windows.Forms.Label()
        Me.lblSaveJPG = New System.Windows.Forms.Label()
        Me.lblPrintBlank = New System.Windows.Forms.Label()
        Me.labPBL = New System.Windows.Forms.Label()
        Me.lab1Sport = New System.Windows.Forms.Label()
        Me.labSS1 = New System.Windows.Forms.Label()
        Me.CBSS1 = New System.Windows.Forms.ComboBox()
        Me.lab2Sport = New System.Windows.Forms.Label()
        Me.LabSS2 = New System.Windows.Forms.Label()
        Me.CBSS2 = New System.Windows.Forms.ComboBox()
        Me.LabSignLine1 = New System.Windows.Forms.Label()
        Me.labSign1 = New System.Windows.Forms.Label()
        Me.LabSignLine2 = New System.Windows.Forms.Label()
        Me.labSign2 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMgrCom = New System.Windows.Forms.TextBox()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.labBotNote = New System.Windows.Forms.Label()
        Me.panFocus = New System.Windows.Forms.Panel()
        Me.picMatch = New System.Windows.Forms.PictureBox()
        Me.picTotal = New System.Windows.Forms.PictureBox()
        Me.picTTLnew = New System.Windows.Forms.PictureBox()
        Me.picHOMEttl = New System.Windows.Forms.PictureBox()
        Me.picVISITttl = New System.Windows.Forms.PictureBox()
        Me.picRRperson = New System.Windows.Forms.PictureBox()
        Me.picShow = New System.Windows.Forms.Label()
        Me.labSwap = New System.Windows.Forms.Label()
        Me.labComplete = New System.Windows.Forms.Label()
        Me.labCancelled = New System.Windows.Forms.Label()
        Me.labError = New System.Windows.Forms.Label()
        Me.lab125 = New System.Windows.Forms.Label()
        Me.labCCS = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.panSheet.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panDGH.SuspendLayout()
        CType(Me.DGH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCell.SuspendLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTB.SuspendLayout()
        Me.SuspendLayout()
        '
        'panSheet
        '
        Me.panSheet.BackColor = System.Drawing.Color.White
        Me.panSheet.Controls.Add(Me.imaHallLogo)
        Me.panSheet.Controls.Add(Me.lblHID0)
        Me.panSheet.Controls.Add(Me.lblHID1)
        Me.panSheet.Controls.Add(Me.lblHID2)
        Me.panSheet.Controls.Add(Me.lblHID3)
        Me.panSheet.Controls.Add(Me.labTourRound)
        Me.panSheet.Controls.Add(Me.labSessionInfo)
        Me.panSheet.Controls.Add(Me.labSettings)
        Me.panSheet.Controls.Add(Me.panAssociation)
        Me.panSheet.Controls.Add(Me.labCall)
        Me.panSheet.Controls.Add(Me.labPrinter)
        Me.panSheet.Controls.Add(Me.labDual)
        Me.panSheet.Controls.Add(Me.Panel1)
        Me.panSheet.Controls.Add(Me.labHcolor)
        Me.panSheet.Controls.Add(Me.labTeam1)
        Me.panSheet.Controls.Add(Me.LabHdum1)
        Me.panSheet.Controls.Add(Me.LabHdum1Win)
        Me.panSheet.Controls.Add(Me.labTrophy1)
        Me.panSheet.Controls.Add(Me.labVcolor)
        Me.panSheet.Controls.Add(Me.labTeam2)
        Me.panSheet.Controls.Add(Me.LabHdum2)
        Me.panSheet.Controls.Add(Me.LabHdum2Win)
        Me.panSheet.Controls.Add(Me.labTrophy2)
        Me.panSheet.Controls.Add(Me.panDGH)
        Me.panSheet.Controls.Add(Me.lblToHtml)
        Me.panSheet.Controls.Add(Me.lblSaveJPG)
        Me.panSheet.Controls.Add(Me.lblPrintBlank)
        Me.panSheet.Controls.Add(Me.labPBL)
        Me.panSheet.Controls.Add(Me.CBSS1)
        Me.panSheet.Controls.Add(Me.labSS1)
        Me.panSheet.Controls.Add(Me.lab1Sport)
        Me.panSheet.Controls.Add(Me.CBSS2)
        Me.panSheet.Controls.Add(Me.LabSS2)
        Me.panSheet.Controls.Add(Me.lab2Sport)
        Me.panSheet.Controls.Add(Me.LabSignLine1)
        Me.panSheet.Controls.Add(Me.labSign1)
        Me.panSheet.Controls.Add(Me.LabSignLine2)
        Me.panSheet.Controls.Add(Me.labSign2)
        Me.panSheet.Controls.Add(Me.Label25)
        Me.panSheet.Controls.Add(Me.txtMgrCom)
        Me.panSheet.Controls.Add(Me.lblChar)
        Me.panSheet.Controls.Add(Me.labBotNote)
        Me.panSheet.Controls.Add(Me.panFocus)
        Me.panSheet.Controls.Add(Me.picMatch)
        Me.panSheet.Controls.Add(Me.picTotal)
        Me.panSheet.Controls.Add(Me.picTTLnew)
        Me.panSheet.Controls.Add(Me.picHOMEttl)
        Me.panSheet.Controls.Add(Me.picVISITttl)
        Me.panSheet.Controls.Add(Me.picRRperson)
        Me.panSheet.Controls.Add(Me.picShow)
        Me.panSheet.Controls.Add(Me.labSwap)
        Me.panSheet.Controls.Add(Me.labComplete)
        Me.panSheet.Controls.Add(Me.labCancelled)
        Me.panSheet.Controls.Add(Me.labError)
        Me.panSheet.Controls.Add(Me.lab125)
        Me.panSheet.Controls.Add(Me.labCCS)
        Me.panSheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSheet.Location = New System.Drawing.Point(0, 0)
        Me.panSheet.Name = "panSheet"
        Me.panSheet.Size = New System.Drawing.Size(1060, 860)
        Me.panSheet.TabIndex = 0
        '
        'imaHallLogo
        '
        Me.imaHallLogo.Location = New System.Drawing.Point(5, 5)
        Me.imaHallLogo.Name = "imaHallLogo"
        Me.imaHallLogo.Size = New System.Drawing.Size(90, 60)
        Me.imaHallLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imaHallLogo.TabStop = False
        '
        'lblHID0
        '
        Me.lblHID0.BackColor = System.Drawing.Color.Silver
        Me.lblHID0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHID0.Location = New System.Drawing.Point(100, 5)
        Me.lblHID0.Name = "lblHID0"
        Me.lblHID0.Size = New System.Drawing.Size(300, 18)
        Me.lblHID0.UseMnemonic = False
        '
        'lblHID1
        '
        Me.lblHID1.Location = New System.Drawing.Point(100, 24)
        Me.lblHID1.Name = "lblHID1"
        Me.lblHID1.Size = New System.Drawing.Size(300, 14)
        Me.lblHID1.UseMnemonic = False
        '
        'lblHID2
        '
        Me.lblHID2.Location = New System.Drawing.Point(100, 38)
        Me.lblHID2.Name = "lblHID2"
        Me.lblHID2.Size = New System.Drawing.Size(300, 14)
        Me.lblHID2.UseMnemonic = False
        '
        'lblHID3
        '
        Me.lblHID3.Location = New System.Drawing.Point(100, 52)
        Me.lblHID3.Name = "lblHID3"
        Me.lblHID3.Size = New System.Drawing.Size(300, 14)
        Me.lblHID3.UseMnemonic = False
        '
        'labTourRound
        '
        Me.labTourRound.BackColor = System.Drawing.Color.Silver
        Me.labTourRound.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourRound.Location = New System.Drawing.Point(410, 5)
        Me.labTourRound.Name = "labTourRound"
        Me.labTourRound.Size = New System.Drawing.Size(420, 20)
        Me.labTourRound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labTourRound.UseMnemonic = False
        '
        'labSessionInfo
        '
        Me.labSessionInfo.BackColor = System.Drawing.Color.Silver
        Me.labSessionInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSessionInfo.Location = New System.Drawing.Point(410, 26)
        Me.labSessionInfo.Name = "labSessionInfo"
        Me.labSessionInfo.Size = New System.Drawing.Size(420, 16)
        Me.labSessionInfo.UseMnemonic = False
        '
        'labSettings
        '
        Me.labSettings.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettings.Location = New System.Drawing.Point(410, 44)
        Me.labSettings.Name = "labSettings"
        Me.labSettings.Size = New System.Drawing.Size(420, 22)
        Me.labSettings.UseMnemonic = False
        '
        'panAssociation
        '
        Me.panAssociation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.panAssociation.Location = New System.Drawing.Point(840, 5)
        Me.panAssociation.Name = "panAssociation"
        Me.panAssociation.Size = New System.Drawing.Size(110, 60)
        '
        'labCall
        '
        Me.labCall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCall.ForeColor = System.Drawing.Color.Blue
        Me.labCall.Location = New System.Drawing.Point(960, 5)
        Me.labCall.Name = "labCall"
        Me.labCall.Size = New System.Drawing.Size(40, 16)
        Me.labCall.Text = "CALL"
        Me.ToolTip1.SetToolTip(Me.labCall, "Call this match to a table")
        '
        'labPrinter
        '
        Me.labPrinter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPrinter.ForeColor = System.Drawing.Color.Blue
        Me.labPrinter.Location = New System.Drawing.Point(1005, 5)
        Me.labPrinter.Name = "labPrinter"
        Me.labPrinter.Size = New System.Drawing.Size(50, 16)
        Me.labPrinter.Text = "PRINT"
        '
        'labDual
        '
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.ForeColor = System.Drawing.Color.Blue
        Me.labDual.Location = New System.Drawing.Point(1005, 24)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(50, 16)
        Me.labDual.Text = "SCREEN"
        Me.ToolTip1.SetToolTip(Me.labDual, "Move to the next monitor")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.labRosterSection)
        Me.Panel1.Controls.Add(Me.labFlakeInfo)
        Me.Panel1.Controls.Add(Me.chkRosterConfirmed)
        Me.Panel1.Controls.Add(Me.labTeam)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(5, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 44)
        '
        'labRosterSection
        '
        Me.labRosterSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRosterSection.Location = New System.Drawing.Point(2, 2)
        Me.labRosterSection.Name = "labRosterSection"
        Me.labRosterSection.Size = New System.Drawing.Size(120, 15)
        Me.labRosterSection.Text = "LINEUP SECTION"
        '
        'labFlakeInfo
        '
        Me.labFlakeInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFlakeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFlakeInfo.ForeColor = System.Drawing.Color.Blue
        Me.labFlakeInfo.Location = New System.Drawing.Point(30, 20)
        Me.labFlakeInfo.Name = "labFlakeInfo"
        Me.labFlakeInfo.Size = New System.Drawing.Size(14, 18)
        Me.labFlakeInfo.Text = "?"
        '
        'chkRosterConfirmed
        '
        Me.chkRosterConfirmed.BackColor = System.Drawing.Color.DarkOrange
        Me.chkRosterConfirmed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRosterConfirmed.ForeColor = System.Drawing.Color.White
        Me.chkRosterConfirmed.Location = New System.Drawing.Point(45, 20)
        Me.chkRosterConfirmed.Name = "chkRosterConfirmed"
        Me.chkRosterConfirmed.Size = New System.Drawing.Size(200, 18)
        Me.chkRosterConfirmed.TabStop = False
        Me.chkRosterConfirmed.Text = "LINEUP UNCONFIRMED"
        Me.chkRosterConfirmed.UseVisualStyleBackColor = False
        Me.chkRosterConfirmed.Visible = False
        '
        'labTeam
        '
        Me.labTeam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labTeam.ForeColor = System.Drawing.Color.Blue
        Me.labTeam.Location = New System.Drawing.Point(250, 22)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(45, 15)
        Me.labTeam.Text = "Lineup"
        Me.ToolTip1.SetToolTip(Me.labTeam, "Teams lineup")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(125, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 14)
        Me.Label4.Text = "Confirm lineups prior to game-time"
        '
        'labHcolor
        '
        Me.labHcolor.Location = New System.Drawing.Point(315, 72)
        Me.labHcolor.Name = "labHcolor"
        Me.labHcolor.Size = New System.Drawing.Size(8, 40)
        '
        'labTeam1
        '
        Me.labTeam1.Location = New System.Drawing.Point(326, 72)
        Me.labTeam1.Name = "labTeam1"
        Me.labTeam1.Size = New System.Drawing.Size(40, 40)
        '
        'LabHdum1
        '
        Me.LabHdum1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabHdum1.Location = New System.Drawing.Point(370, 74)
        Me.LabHdum1.Name = "LabHdum1"
        Me.LabHdum1.Size = New System.Drawing.Size(230, 18)
        Me.LabHdum1.UseMnemonic = False
        '
        'LabHdum1Win
        '
        Me.LabHdum1Win.Location = New System.Drawing.Point(370, 94)
        Me.LabHdum1Win.Name = "LabHdum1Win"
        Me.LabHdum1Win.Size = New System.Drawing.Size(230, 15)
        '
        'labTrophy1
        '
        Me.labTrophy1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTrophy1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.labTrophy1.Location = New System.Drawing.Point(600, 74)
        Me.labTrophy1.Name = "labTrophy1"
        Me.labTrophy1.Size = New System.Drawing.Size(60, 18)
        Me.labTrophy1.Text = "WINNER"
        Me.labTrophy1.Visible = False
        '
        'labVcolor
        '
        Me.labVcolor.Location = New System.Drawing.Point(670, 72)
        Me.labVcolor.Name = "labVcolor"
        Me.labVcolor.Size = New System.Drawing.Size(8, 40)
        '
        'labTeam2
        '
        Me.labTeam2.Location = New System.Drawing.Point(681, 72)
        Me.labTeam2.Name = "labTeam2"
        Me.labTeam2.Size = New System.Drawing.Size(40, 40)
        '
        'LabHdum2
        '
        Me.LabHdum2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabHdum2.Location = New System.Drawing.Point(725, 74)
        Me.LabHdum2.Name = "LabHdum2"
        Me.LabHdum2.Size = New System.Drawing.Size(230, 18)
        Me.LabHdum2.UseMnemonic = False
        '
        'LabHdum2Win
        '
        Me.LabHdum2Win.Location = New System.Drawing.Point(725, 94)
        Me.LabHdum2Win.Name = "LabHdum2Win"
        Me.LabHdum2Win.Size = New System.Drawing.Size(230, 15)
        '
        'labTrophy2
        '
        Me.labTrophy2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTrophy2.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.labTrophy2.Location = New System.Drawing.Point(955, 74)
        Me.labTrophy2.Name = "labTrophy2"
        Me.labTrophy2.Size = New System.Drawing.Size(60, 18)
        Me.labTrophy2.Text = "WINNER"
        Me.labTrophy2.Visible = False
        '
        'panDGH
        '
        Me.panDGH.Controls.Add(Me.panCell)
        Me.panDGH.Controls.Add(Me.labData1)
        Me.panDGH.Controls.Add(Me.labData2)
        Me.panDGH.Controls.Add(Me.chkHomePaid)
        Me.panDGH.Controls.Add(Me.chkVisiPaid)
        Me.panDGH.Controls.Add(Me.panTB)
        Me.panDGH.Controls.Add(Me.DGH)
        Me.panDGH.Location = New System.Drawing.Point(5, 120)
        Me.panDGH.Name = "panDGH"
        Me.panDGH.Size = New System.Drawing.Size(1050, 590)
        '
        'DGH
        '
        Me.DGH.AllowDrop = True
        Me.DGH.AllowUserToAddRows = False
        Me.DGH.AllowUserToDeleteRows = False
        Me.DGH.AllowUserToResizeColumns = False
        Me.DGH.AllowUserToResizeRows = False
        Me.DGH.BackgroundColor = System.Drawing.Color.White
        Me.DGH.ColumnHeadersHeight = 45
        Me.DGH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGH.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGH.Location = New System.Drawing.Point(0, 0)
        Me.DGH.MultiSelect = False
        Me.DGH.Name = "DGH"
        Me.DGH.ReadOnly = True
        Me.DGH.RowHeadersVisible = False
        Me.DGH.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGH.Size = New System.Drawing.Size(1050, 590)
        Me.DGH.TabIndex = 0
        '
        'panCell
        '
        Me.panCell.Controls.Add(Me.txtLocation)
        Me.panCell.Controls.Add(Me.ND1)
        Me.panCell.Location = New System.Drawing.Point(0, 0)
        Me.panCell.Name = "panCell"
        Me.panCell.Size = New System.Drawing.Size(29, 14)
        Me.panCell.Visible = False
        '
        'txtLocation
        '
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLocation.Location = New System.Drawing.Point(3, 1)
        Me.txtLocation.MaxLength = 4
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(26, 13)
        Me.txtLocation.TabIndex = 0
        Me.txtLocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ND1
        '
        Me.ND1.Location = New System.Drawing.Point(0, 0)
        Me.ND1.Name = "ND1"
        Me.ND1.Size = New System.Drawing.Size(29, 14)
        Me.ND1.Visible = False
        '
        'labData1
        '
        Me.labData1.BackColor = System.Drawing.Color.Tan
        Me.labData1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labData1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labData1.ForeColor = System.Drawing.Color.Blue
        Me.labData1.Name = "labData1"
        Me.labData1.Size = New System.Drawing.Size(20, 13)
        Me.labData1.Text = "DB"
        Me.labData1.Visible = False
        Me.ToolTip1.SetToolTip(Me.labData1, "Team's database record")
        '
        'labData2
        '
        Me.labData2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.labData2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labData2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labData2.ForeColor = System.Drawing.Color.Blue
        Me.labData2.Name = "labData2"
        Me.labData2.Size = New System.Drawing.Size(20, 13)
        Me.labData2.Text = "DB"
        Me.labData2.Visible = False
        Me.ToolTip1.SetToolTip(Me.labData2, "Team's database record")
        '
        'chkHomePaid
        '
        Me.chkHomePaid.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHomePaid.Name = "chkHomePaid"
        Me.chkHomePaid.Size = New System.Drawing.Size(50, 13)
        Me.chkHomePaid.TabStop = False
        Me.chkHomePaid.Text = "PAID"
        Me.chkHomePaid.UseVisualStyleBackColor = False
        Me.chkHomePaid.Visible = False
        '
        'chkVisiPaid
        '
        Me.chkVisiPaid.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisiPaid.Name = "chkVisiPaid"
        Me.chkVisiPaid.Size = New System.Drawing.Size(50, 13)
        Me.chkVisiPaid.TabStop = False
        Me.chkVisiPaid.Text = "PAID"
        Me.chkVisiPaid.UseVisualStyleBackColor = False
        Me.chkVisiPaid.Visible = False
        '
        'panTB
        '
        Me.panTB.Controls.Add(Me.txtHTB)
        Me.panTB.Controls.Add(Me.txtVTB)
        Me.panTB.Name = "panTB"
        Me.panTB.Size = New System.Drawing.Size(32, 28)
        Me.panTB.Visible = False
        '
        'txtHTB
        '
        Me.txtHTB.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHTB.Location = New System.Drawing.Point(0, 0)
        Me.txtHTB.MaxLength = 3
        Me.txtHTB.Name = "txtHTB"
        Me.txtHTB.Size = New System.Drawing.Size(30, 13)
        Me.txtHTB.TabIndex = 0
        Me.txtHTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHTB, "Home tie-breaker points")
        '
        'txtVTB
        '
        Me.txtVTB.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVTB.Location = New System.Drawing.Point(0, 15)
        Me.txtVTB.MaxLength = 3
        Me.txtVTB.Name = "txtVTB"
        Me.txtVTB.Size = New System.Drawing.Size(30, 13)
        Me.txtVTB.TabIndex = 1
        Me.txtVTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTB, "Visitor tie-breaker points")
        '
        'lblToHtml
        '
        Me.lblToHtml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToHtml.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToHtml.ForeColor = System.Drawing.Color.Blue
        Me.lblToHtml.Name = "lblToHtml"
        Me.lblToHtml.Size = New System.Drawing.Size(60, 12)
        Me.lblToHtml.Text = "Save as HTML"
        '
        'lblSaveJPG
        '
        Me.lblSaveJPG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSaveJPG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaveJPG.ForeColor = System.Drawing.Color.Blue
        Me.lblSaveJPG.Name = "lblSaveJPG"
        Me.lblSaveJPG.Size = New System.Drawing.Size(60, 12)
        Me.lblSaveJPG.Text = "Save as JPG"
        '
        'lblPrintBlank
        '
        Me.lblPrintBlank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrintBlank.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintBlank.ForeColor = System.Drawing.Color.Blue
        Me.lblPrintBlank.Name = "lblPrintBlank"
        Me.lblPrintBlank.Size = New System.Drawing.Size(70, 12)
        Me.lblPrintBlank.Text = "Print blank card"
        '
        'labPBL
        '
        Me.labPBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPBL.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPBL.ForeColor = System.Drawing.Color.Blue
        Me.labPBL.Name = "labPBL"
        Me.labPBL.Size = New System.Drawing.Size(12, 12)
        Me.labPBL.Text = "?"
        '
        'lab1Sport
        '
        Me.lab1Sport.AutoSize = True
        Me.lab1Sport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab1Sport.Location = New System.Drawing.Point(10, 718)
        Me.lab1Sport.Name = "lab1Sport"
        Me.lab1Sport.UseMnemonic = False
        '
        'labSS1
        '
        Me.labSS1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSS1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSS1.Location = New System.Drawing.Point(200, 718)
        Me.labSS1.Name = "labSS1"
        Me.labSS1.Size = New System.Drawing.Size(50, 15)
        Me.labSS1.Text = "______"
        '
        'CBSS1
        '
        Me.CBSS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSS1.Location = New System.Drawing.Point(199, 715)
        Me.CBSS1.Name = "CBSS1"
        Me.CBSS1.Size = New System.Drawing.Size(55, 21)
        Me.CBSS1.TabStop = False
        Me.CBSS1.Visible = False
        '
        'lab2Sport
        '
        Me.lab2Sport.AutoSize = True
        Me.lab2Sport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab2Sport.Location = New System.Drawing.Point(530, 718)
        Me.lab2Sport.Name = "lab2Sport"
        Me.lab2Sport.UseMnemonic = False
        '
        'LabSS2
        '
        Me.LabSS2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabSS2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabSS2.Location = New System.Drawing.Point(720, 718)
        Me.LabSS2.Name = "LabSS2"
        Me.LabSS2.Size = New System.Drawing.Size(50, 15)
        Me.LabSS2.Text = "______"
        '
        'CBSS2
        '
        Me.CBSS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSS2.Location = New System.Drawing.Point(719, 715)
        Me.CBSS2.Name = "CBSS2"
        Me.CBSS2.Size = New System.Drawing.Size(55, 21)
        Me.CBSS2.TabStop = False
        Me.CBSS2.Visible = False
        '
        'LabSignLine1
        '
        Me.LabSignLine1.BackColor = System.Drawing.Color.Black
        Me.LabSignLine1.Location = New System.Drawing.Point(10, 760)
        Me.LabSignLine1.Name = "LabSignLine1"
        Me.LabSignLine1.Size = New System.Drawing.Size(300, 1)
        '
        'labSign1
        '
        Me.labSign1.Location = New System.Drawing.Point(10, 763)
        Me.labSign1.Name = "labSign1"
        Me.labSign1.Size = New System.Drawing.Size(300, 14)
        Me.labSign1.UseMnemonic = False
        '
        'LabSignLine2
        '
        Me.LabSignLine2.BackColor = System.Drawing.Color.Black
        Me.LabSignLine2.Location = New System.Drawing.Point(530, 760)
        Me.LabSignLine2.Name = "LabSignLine2"
        Me.LabSignLine2.Size = New System.Drawing.Size(300, 1)
        '
        'labSign2
        '
        Me.labSign2.Location = New System.Drawing.Point(530, 763)
        Me.labSign2.Name = "labSign2"
        Me.labSign2.Size = New System.Drawing.Size(300, 14)
        Me.labSign2.UseMnemonic = False
        '
        'Label25
        '
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 788)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 15)
        Me.Label25.Text = "Manager's comment:"
        '
        'txtMgrCom
        '
        Me.txtMgrCom.Location = New System.Drawing.Point(150, 785)
        Me.txtMgrCom.MaxLength = 125
        Me.txtMgrCom.Name = "txtMgrCom"
        Me.txtMgrCom.Size = New System.Drawing.Size(680, 20)
        Me.txtMgrCom.TabIndex = 1
        '
        'lblChar
        '
        Me.lblChar.Location = New System.Drawing.Point(835, 788)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(60, 15)
        Me.lblChar.Text = "(0/125)"
        '
        'labBotNote
        '
        Me.labBotNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBotNote.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBotNote.Location = New System.Drawing.Point(10, 815)
        Me.labBotNote.Name = "labBotNote"
        Me.labBotNote.Size = New System.Drawing.Size(1040, 40)
        Me.labBotNote.UseMnemonic = False
        '
        'panFocus
        '
        Me.panFocus.Location = New System.Drawing.Point(1058, 858)
        Me.panFocus.Name = "panFocus"
        Me.panFocus.Size = New System.Drawing.Size(1, 1)
        Me.panFocus.TabIndex = 2
        '
        'picMatch, picTotal, picTTLnew, picHOMEttl, picVISITttl
        '
        'The sheet's panels paint these as their backgrounds. No art is kept for them, so each
        'holds a plain fill: dark behind the white round captions, light behind the totals.
        '
        Me.picMatch.Image = Swatch(System.Drawing.Color.DarkSlateGray)
        Me.picMatch.Name = "picMatch"
        Me.picMatch.Visible = False
        Me.picTotal.Image = Swatch(System.Drawing.Color.WhiteSmoke)
        Me.picTotal.Name = "picTotal"
        Me.picTotal.Visible = False
        Me.picTTLnew.Image = Swatch(System.Drawing.Color.WhiteSmoke)
        Me.picTTLnew.Name = "picTTLnew"
        Me.picTTLnew.Visible = False
        Me.picHOMEttl.Image = Swatch(System.Drawing.Color.Wheat)
        Me.picHOMEttl.Name = "picHOMEttl"
        Me.picHOMEttl.Visible = False
        Me.picVISITttl.Image = Swatch(System.Drawing.Color.LightSteelBlue)
        Me.picVISITttl.Name = "picVISITttl"
        Me.picVISITttl.Visible = False
        '
        'picRRperson, picShow
        '
        Me.picRRperson.Name = "picRRperson"
        Me.picRRperson.Size = New System.Drawing.Size(40, 40)
        Me.picRRperson.Visible = False
        Me.picShow.Name = "picShow"
        Me.picShow.Size = New System.Drawing.Size(40, 40)
        Me.picShow.Visible = False
        '
        'labSwap, labComplete, labCancelled, labError, lab125, labCCS
        '
        'Image holders only. The status stamps are drawn as text for want of art.
        '
        Me.labSwap.Name = "labSwap"
        Me.labSwap.Visible = False
        Me.labComplete.Image = Stamp("COMPLETED", System.Drawing.Color.DarkGreen, 100)
        Me.labComplete.Name = "labComplete"
        Me.labComplete.Size = New System.Drawing.Size(100, 14)
        Me.labComplete.Visible = False
        Me.labCancelled.Image = Stamp("MATCH CANCELLED", System.Drawing.Color.Red, 150)
        Me.labCancelled.Name = "labCancelled"
        Me.labCancelled.Visible = False
        Me.labError.Image = New System.Drawing.Bitmap(System.Drawing.SystemIcons.Error.ToBitmap(), 14, 14)
        Me.labError.Name = "labError"
        Me.labError.Size = New System.Drawing.Size(14, 14)
        Me.labError.Visible = False
        Me.lab125.Name = "lab125"
        Me.lab125.Visible = False
        Me.labCCS.Name = "labCCS"
        Me.labCCS.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 400
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        '
        'frmLGscore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1060, 860)
        Me.Controls.Add(Me.panSheet)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmLGscore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Round-Robin Scorecard"
        Me.panSheet.ResumeLayout(False)
        Me.panSheet.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panDGH.ResumeLayout(False)
        CType(Me.DGH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCell.ResumeLayout(False)
        Me.panCell.PerformLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTB.ResumeLayout(False)
        Me.panTB.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private Shared Function Swatch(ByVal Fill As Color) As Bitmap
        Swatch = New Bitmap(1, 1)
        Swatch.SetPixel(0, 0, Fill)
    End Function

    Private Shared Function Stamp(ByVal Txt As String, ByVal Fore As Color, ByVal Wide As Integer) As Bitmap
        Stamp = New Bitmap(Wide, 14)
        Using G As Graphics = Graphics.FromImage(Stamp), F As New Font("Arial", 7.0!, FontStyle.Bold)
            G.DrawString(Txt, F, New SolidBrush(Fore), 0, 0)
        End Using
    End Function

End Class
