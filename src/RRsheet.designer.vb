Partial Class RRsheet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RRsheet))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.labDual = New System.Windows.Forms.Label()
        Me.DG1 = New System.Windows.Forms.DataGridView()
        Me.picRRperson = New System.Windows.Forms.PictureBox()
        Me.picShow = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblToHtml = New System.Windows.Forms.Label()
        Me.labIM = New System.Windows.Forms.Label()
        Me.labStatIm = New System.Windows.Forms.Label()
        Me.labStat = New System.Windows.Forms.Label()
        Me.labRoster = New System.Windows.Forms.Label()
        Me.labRound = New System.Windows.Forms.Label()
        Me.labUpload = New System.Windows.Forms.Label()
        Me.labWOline = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panCell = New System.Windows.Forms.Panel()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.ND1 = New System.Windows.Forms.NumericUpDown()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labHeaderInfo = New System.Windows.Forms.Label()
        Me.labChoice1 = New System.Windows.Forms.Label()
        Me.labChoice0 = New System.Windows.Forms.Label()
        Me.chkChoice1 = New System.Windows.Forms.RadioButton()
        Me.chkChoice0 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panOption1 = New System.Windows.Forms.Panel()
        Me.labOptHelp14 = New System.Windows.Forms.Label()
        Me.ckZOOM = New System.Windows.Forms.CheckBox()
        Me.labOptHelp13 = New System.Windows.Forms.Label()
        Me.labOptHelp11 = New System.Windows.Forms.Label()
        Me.NUDgpr = New System.Windows.Forms.NumericUpDown()
        Me.NUDzip = New System.Windows.Forms.NumericUpDown()
        Me.labGamesPerRND = New System.Windows.Forms.Label()
        Me.labOptHelp12 = New System.Windows.Forms.Label()
        Me.labZIPpoints = New System.Windows.Forms.Label()
        Me.NUrPm = New System.Windows.Forms.NumericUpDown()
        Me.NUDfirst = New System.Windows.Forms.NumericUpDown()
        Me.labRndPerMatch = New System.Windows.Forms.Label()
        Me.NUDero = New System.Windows.Forms.NumericUpDown()
        Me.labOptHelp10 = New System.Windows.Forms.Label()
        Me.labFIRSTpoints = New System.Windows.Forms.Label()
        Me.labOptHelp9 = New System.Windows.Forms.Label()
        Me.labEROpoints = New System.Windows.Forms.Label()
        Me.labOptHelp8 = New System.Windows.Forms.Label()
        Me.labOptHelp7 = New System.Windows.Forms.Label()
        Me.labOptHelp6 = New System.Windows.Forms.Label()
        Me.labOptHelp5 = New System.Windows.Forms.Label()
        Me.labOptHelp4 = New System.Windows.Forms.Label()
        Me.labOptHelp3 = New System.Windows.Forms.Label()
        Me.labOptHelp2 = New System.Windows.Forms.Label()
        Me.labOptHelp1 = New System.Windows.Forms.Label()
        Me.txtMaxHCP = New System.Windows.Forms.TextBox()
        Me.txtMinCAVG = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNewAVG = New System.Windows.Forms.TextBox()
        Me.labNewAVG = New System.Windows.Forms.Label()
        Me.labMinAVG = New System.Windows.Forms.Label()
        Me.labMaxHCP = New System.Windows.Forms.Label()
        Me.RB17 = New System.Windows.Forms.RadioButton()
        Me.RB10 = New System.Windows.Forms.RadioButton()
        Me.chkPaymentReceipt = New System.Windows.Forms.CheckBox()
        Me.chkSportsmanship = New System.Windows.Forms.CheckBox()
        Me.chkRoundHCP = New System.Windows.Forms.CheckBox()
        Me.chkFirstRoundAVG = New System.Windows.Forms.CheckBox()
        Me.panFocus = New System.Windows.Forms.Panel()
        Me.labDollar = New System.Windows.Forms.Label()
        Me.labPrinter = New System.Windows.Forms.Label()
        Me.labWait = New System.Windows.Forms.Label()
        Me.panWait = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lblLockIm = New System.Windows.Forms.Label()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRRperson, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panCell.SuspendLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOption1.SuspendLayout()
        CType(Me.NUDgpr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDzip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUrPm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDfirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panWait.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labDual
        '
        Me.labDual.BackColor = System.Drawing.Color.Silver
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.Image = CType(resources.GetObject("labDual.Image"), System.Drawing.Image)
        Me.labDual.Location = New System.Drawing.Point(921, 1)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(12, 12)
        Me.labDual.TabIndex = 606
        '
        'DG1
        '
        Me.DG1.AllowUserToAddRows = False
        Me.DG1.AllowUserToDeleteRows = False
        Me.DG1.AllowUserToResizeColumns = False
        Me.DG1.AllowUserToResizeRows = False
        Me.DG1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DG1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG1.ColumnHeadersHeight = 25
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DG1.Location = New System.Drawing.Point(0, 0)
        Me.DG1.Name = "DG1"
        Me.DG1.ReadOnly = True
        Me.DG1.RowHeadersVisible = False
        Me.DG1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DG1.Size = New System.Drawing.Size(792, 484)
        Me.DG1.TabIndex = 607
        '
        'picRRperson
        '
        Me.picRRperson.BackColor = System.Drawing.Color.Gray
        Me.picRRperson.Location = New System.Drawing.Point(911, 34)
        Me.picRRperson.Name = "picRRperson"
        Me.picRRperson.Size = New System.Drawing.Size(30, 40)
        Me.picRRperson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRRperson.TabIndex = 608
        Me.picRRperson.TabStop = False
        Me.picRRperson.Visible = False
        '
        'picShow
        '
        Me.picShow.BackColor = System.Drawing.Color.Gray
        Me.picShow.Location = New System.Drawing.Point(924, 21)
        Me.picShow.Name = "picShow"
        Me.picShow.Size = New System.Drawing.Size(33, 41)
        Me.picShow.TabIndex = 609
        Me.picShow.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblToHtml
        '
        Me.lblToHtml.AutoSize = True
        Me.lblToHtml.BackColor = System.Drawing.Color.Transparent
        Me.lblToHtml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToHtml.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToHtml.ForeColor = System.Drawing.Color.Black
        Me.lblToHtml.Location = New System.Drawing.Point(5, 550)
        Me.lblToHtml.Name = "lblToHtml"
        Me.lblToHtml.Size = New System.Drawing.Size(90, 12)
        Me.lblToHtml.TabIndex = 665
        Me.lblToHtml.Text = "Export Grid to HTML"
        Me.ToolTip1.SetToolTip(Me.lblToHtml, "Export Listing to HTML")
        '
        'labIM
        '
        Me.labIM.BackColor = System.Drawing.Color.Transparent
        Me.labIM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labIM.Image = CType(resources.GetObject("labIM.Image"), System.Drawing.Image)
        Me.labIM.Location = New System.Drawing.Point(110, 546)
        Me.labIM.Name = "labIM"
        Me.labIM.Size = New System.Drawing.Size(26, 19)
        Me.labIM.TabIndex = 667
        Me.ToolTip1.SetToolTip(Me.labIM, "Set Round-Robin Current Theme")
        '
        'labStatIm
        '
        Me.labStatIm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labStatIm.Image = CType(resources.GetObject("labStatIm.Image"), System.Drawing.Image)
        Me.labStatIm.Location = New System.Drawing.Point(341, 8)
        Me.labStatIm.Name = "labStatIm"
        Me.labStatIm.Size = New System.Drawing.Size(46, 46)
        Me.labStatIm.TabIndex = 626
        Me.ToolTip1.SetToolTip(Me.labStatIm, "Event Setup")
        '
        'labStat
        '
        Me.labStat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labStat.Image = CType(resources.GetObject("labStat.Image"), System.Drawing.Image)
        Me.labStat.Location = New System.Drawing.Point(133, 7)
        Me.labStat.Name = "labStat"
        Me.labStat.Size = New System.Drawing.Size(67, 48)
        Me.labStat.TabIndex = 627
        Me.ToolTip1.SetToolTip(Me.labStat, "Round / Match")
        '
        'labRoster
        '
        Me.labRoster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRoster.Image = CType(resources.GetObject("labRoster.Image"), System.Drawing.Image)
        Me.labRoster.Location = New System.Drawing.Point(77, 8)
        Me.labRoster.Name = "labRoster"
        Me.labRoster.Size = New System.Drawing.Size(46, 46)
        Me.labRoster.TabIndex = 629
        Me.ToolTip1.SetToolTip(Me.labRoster, "Team Captain and Contact")
        '
        'labRound
        '
        Me.labRound.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labRound.Image = CType(resources.GetObject("labRound.Image"), System.Drawing.Image)
        Me.labRound.Location = New System.Drawing.Point(11, 8)
        Me.labRound.Name = "labRound"
        Me.labRound.Size = New System.Drawing.Size(46, 46)
        Me.labRound.TabIndex = 630
        Me.ToolTip1.SetToolTip(Me.labRound, "Round-Robin Settings")
        '
        'labUpload
        '
        Me.labUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labUpload.Image = CType(resources.GetObject("labUpload.Image"), System.Drawing.Image)
        Me.labUpload.Location = New System.Drawing.Point(209, 8)
        Me.labUpload.Name = "labUpload"
        Me.labUpload.Size = New System.Drawing.Size(46, 46)
        Me.labUpload.TabIndex = 631
        Me.ToolTip1.SetToolTip(Me.labUpload, "Bracket Schedule Upload")
        '
        'labWOline
        '
        Me.labWOline.BackColor = System.Drawing.Color.Blue
        Me.labWOline.ForeColor = System.Drawing.Color.Black
        Me.labWOline.Location = New System.Drawing.Point(344, 98)
        Me.labWOline.Name = "labWOline"
        Me.labWOline.Size = New System.Drawing.Size(20, 3)
        Me.labWOline.TabIndex = 612
        Me.labWOline.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.panCell)
        Me.Panel1.Controls.Add(Me.labWOline)
        Me.Panel1.Controls.Add(Me.DG1)
        Me.Panel1.Location = New System.Drawing.Point(5, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(794, 484)
        Me.Panel1.TabIndex = 613
        '
        'panCell
        '
        Me.panCell.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panCell.Controls.Add(Me.txtLocation)
        Me.panCell.Controls.Add(Me.ND1)
        Me.panCell.Location = New System.Drawing.Point(515, 71)
        Me.panCell.Name = "panCell"
        Me.panCell.Size = New System.Drawing.Size(253, 111)
        Me.panCell.TabIndex = 613
        Me.panCell.Visible = False
        '
        'txtLocation
        '
        Me.txtLocation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.ForeColor = System.Drawing.Color.Blue
        Me.txtLocation.Location = New System.Drawing.Point(94, 77)
        Me.txtLocation.MaxLength = 35
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(140, 14)
        Me.txtLocation.TabIndex = 1
        Me.txtLocation.Visible = False
        '
        'ND1
        '
        Me.ND1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ND1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ND1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ND1.ForeColor = System.Drawing.Color.Black
        Me.ND1.InterceptArrowKeys = False
        Me.ND1.Location = New System.Drawing.Point(41, 44)
        Me.ND1.Maximum = New Decimal(New Integer() {39, 0, 0, 0})
        Me.ND1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ND1.Name = "ND1"
        Me.ND1.ReadOnly = True
        Me.ND1.Size = New System.Drawing.Size(70, 18)
        Me.ND1.TabIndex = 0
        Me.ND1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ND1.Visible = False
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(516, 9)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(236, 25)
        Me.labTitle.TabIndex = 614
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labHeaderInfo
        '
        Me.labHeaderInfo.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeaderInfo.ForeColor = System.Drawing.Color.MediumBlue
        Me.labHeaderInfo.Location = New System.Drawing.Point(491, 46)
        Me.labHeaderInfo.Name = "labHeaderInfo"
        Me.labHeaderInfo.Size = New System.Drawing.Size(224, 16)
        Me.labHeaderInfo.TabIndex = 615
        Me.labHeaderInfo.Text = "(Click any header for more information)"
        Me.labHeaderInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labHeaderInfo.Visible = False
        '
        'labChoice1
        '
        Me.labChoice1.Image = CType(resources.GetObject("labChoice1.Image"), System.Drawing.Image)
        Me.labChoice1.Location = New System.Drawing.Point(806, 117)
        Me.labChoice1.Name = "labChoice1"
        Me.labChoice1.Size = New System.Drawing.Size(120, 59)
        Me.labChoice1.TabIndex = 617
        '
        'labChoice0
        '
        Me.labChoice0.Image = CType(resources.GetObject("labChoice0.Image"), System.Drawing.Image)
        Me.labChoice0.Location = New System.Drawing.Point(806, 35)
        Me.labChoice0.Name = "labChoice0"
        Me.labChoice0.Size = New System.Drawing.Size(120, 59)
        Me.labChoice0.TabIndex = 618
        '
        'chkChoice1
        '
        Me.chkChoice1.AutoSize = True
        Me.chkChoice1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChoice1.Location = New System.Drawing.Point(809, 178)
        Me.chkChoice1.Name = "chkChoice1"
        Me.chkChoice1.Size = New System.Drawing.Size(111, 16)
        Me.chkChoice1.TabIndex = 619
        Me.chkChoice1.TabStop = True
        Me.chkChoice1.Text = "8 Ball Points-System"
        Me.chkChoice1.UseVisualStyleBackColor = True
        '
        'chkChoice0
        '
        Me.chkChoice0.AutoSize = True
        Me.chkChoice0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChoice0.Location = New System.Drawing.Point(809, 96)
        Me.chkChoice0.Name = "chkChoice0"
        Me.chkChoice0.Size = New System.Drawing.Size(108, 16)
        Me.chkChoice0.TabIndex = 622
        Me.chkChoice0.TabStop = True
        Me.chkChoice0.Text = "Std Handicap Tables"
        Me.chkChoice0.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(802, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 623
        Me.Label2.Text = "SCORING SYSTEM"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panOption1
        '
        Me.panOption1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOption1.Controls.Add(Me.labOptHelp14)
        Me.panOption1.Controls.Add(Me.ckZOOM)
        Me.panOption1.Controls.Add(Me.labOptHelp13)
        Me.panOption1.Controls.Add(Me.labOptHelp11)
        Me.panOption1.Controls.Add(Me.NUDgpr)
        Me.panOption1.Controls.Add(Me.NUDzip)
        Me.panOption1.Controls.Add(Me.labGamesPerRND)
        Me.panOption1.Controls.Add(Me.labOptHelp12)
        Me.panOption1.Controls.Add(Me.labZIPpoints)
        Me.panOption1.Controls.Add(Me.NUrPm)
        Me.panOption1.Controls.Add(Me.NUDfirst)
        Me.panOption1.Controls.Add(Me.labRndPerMatch)
        Me.panOption1.Controls.Add(Me.NUDero)
        Me.panOption1.Controls.Add(Me.labOptHelp10)
        Me.panOption1.Controls.Add(Me.labFIRSTpoints)
        Me.panOption1.Controls.Add(Me.labOptHelp9)
        Me.panOption1.Controls.Add(Me.labEROpoints)
        Me.panOption1.Controls.Add(Me.labOptHelp8)
        Me.panOption1.Controls.Add(Me.labOptHelp7)
        Me.panOption1.Controls.Add(Me.labOptHelp6)
        Me.panOption1.Controls.Add(Me.labOptHelp5)
        Me.panOption1.Controls.Add(Me.labOptHelp4)
        Me.panOption1.Controls.Add(Me.labOptHelp3)
        Me.panOption1.Controls.Add(Me.labOptHelp2)
        Me.panOption1.Controls.Add(Me.labOptHelp1)
        Me.panOption1.Controls.Add(Me.txtMaxHCP)
        Me.panOption1.Controls.Add(Me.txtMinCAVG)
        Me.panOption1.Controls.Add(Me.Label3)
        Me.panOption1.Controls.Add(Me.txtNewAVG)
        Me.panOption1.Controls.Add(Me.labNewAVG)
        Me.panOption1.Controls.Add(Me.labMinAVG)
        Me.panOption1.Controls.Add(Me.labMaxHCP)
        Me.panOption1.Controls.Add(Me.RB17)
        Me.panOption1.Controls.Add(Me.RB10)
        Me.panOption1.Controls.Add(Me.chkPaymentReceipt)
        Me.panOption1.Controls.Add(Me.chkSportsmanship)
        Me.panOption1.Controls.Add(Me.chkRoundHCP)
        Me.panOption1.Controls.Add(Me.chkFirstRoundAVG)
        Me.panOption1.Location = New System.Drawing.Point(804, 200)
        Me.panOption1.Name = "panOption1"
        Me.panOption1.Size = New System.Drawing.Size(129, 346)
        Me.panOption1.TabIndex = 624
        '
        'labOptHelp14
        '
        Me.labOptHelp14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp14.Image = CType(resources.GetObject("labOptHelp14.Image"), System.Drawing.Image)
        Me.labOptHelp14.Location = New System.Drawing.Point(113, 325)
        Me.labOptHelp14.Name = "labOptHelp14"
        Me.labOptHelp14.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp14.TabIndex = 675
        '
        'ckZOOM
        '
        Me.ckZOOM.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckZOOM.ForeColor = System.Drawing.Color.Black
        Me.ckZOOM.Location = New System.Drawing.Point(4, 325)
        Me.ckZOOM.Name = "ckZOOM"
        Me.ckZOOM.Size = New System.Drawing.Size(119, 16)
        Me.ckZOOM.TabIndex = 674
        Me.ckZOOM.Text = "Print on Legal size"
        Me.ckZOOM.UseVisualStyleBackColor = True
        '
        'labOptHelp13
        '
        Me.labOptHelp13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp13.Image = CType(resources.GetObject("labOptHelp13.Image"), System.Drawing.Image)
        Me.labOptHelp13.Location = New System.Drawing.Point(113, 72)
        Me.labOptHelp13.Name = "labOptHelp13"
        Me.labOptHelp13.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp13.TabIndex = 673
        '
        'labOptHelp11
        '
        Me.labOptHelp11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp11.Image = CType(resources.GetObject("labOptHelp11.Image"), System.Drawing.Image)
        Me.labOptHelp11.Location = New System.Drawing.Point(113, 210)
        Me.labOptHelp11.Name = "labOptHelp11"
        Me.labOptHelp11.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp11.TabIndex = 31
        '
        'NUDgpr
        '
        Me.NUDgpr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUDgpr.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDgpr.ForeColor = System.Drawing.Color.Indigo
        Me.NUDgpr.Location = New System.Drawing.Point(78, 70)
        Me.NUDgpr.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUDgpr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDgpr.Name = "NUDgpr"
        Me.NUDgpr.Size = New System.Drawing.Size(32, 18)
        Me.NUDgpr.TabIndex = 672
        Me.NUDgpr.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'NUDzip
        '
        Me.NUDzip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUDzip.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDzip.Location = New System.Drawing.Point(78, 208)
        Me.NUDzip.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NUDzip.Name = "NUDzip"
        Me.NUDzip.Size = New System.Drawing.Size(32, 18)
        Me.NUDzip.TabIndex = 30
        '
        'labGamesPerRND
        '
        Me.labGamesPerRND.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGamesPerRND.ForeColor = System.Drawing.Color.Indigo
        Me.labGamesPerRND.Location = New System.Drawing.Point(2, 73)
        Me.labGamesPerRND.Name = "labGamesPerRND"
        Me.labGamesPerRND.Size = New System.Drawing.Size(81, 15)
        Me.labGamesPerRND.TabIndex = 671
        Me.labGamesPerRND.Text = "Games Per RND:"
        Me.labGamesPerRND.UseMnemonic = False
        '
        'labOptHelp12
        '
        Me.labOptHelp12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp12.Image = CType(resources.GetObject("labOptHelp12.Image"), System.Drawing.Image)
        Me.labOptHelp12.Location = New System.Drawing.Point(113, 49)
        Me.labOptHelp12.Name = "labOptHelp12"
        Me.labOptHelp12.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp12.TabIndex = 670
        '
        'labZIPpoints
        '
        Me.labZIPpoints.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labZIPpoints.ForeColor = System.Drawing.Color.Black
        Me.labZIPpoints.Location = New System.Drawing.Point(2, 211)
        Me.labZIPpoints.Name = "labZIPpoints"
        Me.labZIPpoints.Size = New System.Drawing.Size(88, 15)
        Me.labZIPpoints.TabIndex = 29
        Me.labZIPpoints.Text = "10-ZIP Pts:"
        Me.labZIPpoints.UseMnemonic = False
        '
        'NUrPm
        '
        Me.NUrPm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUrPm.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUrPm.ForeColor = System.Drawing.Color.Indigo
        Me.NUrPm.Location = New System.Drawing.Point(78, 47)
        Me.NUrPm.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUrPm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUrPm.Name = "NUrPm"
        Me.NUrPm.Size = New System.Drawing.Size(32, 18)
        Me.NUrPm.TabIndex = 669
        Me.NUrPm.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NUDfirst
        '
        Me.NUDfirst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUDfirst.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDfirst.Location = New System.Drawing.Point(78, 185)
        Me.NUDfirst.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NUDfirst.Name = "NUDfirst"
        Me.NUDfirst.Size = New System.Drawing.Size(32, 18)
        Me.NUDfirst.TabIndex = 28
        '
        'labRndPerMatch
        '
        Me.labRndPerMatch.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRndPerMatch.ForeColor = System.Drawing.Color.Indigo
        Me.labRndPerMatch.Location = New System.Drawing.Point(2, 50)
        Me.labRndPerMatch.Name = "labRndPerMatch"
        Me.labRndPerMatch.Size = New System.Drawing.Size(88, 15)
        Me.labRndPerMatch.TabIndex = 668
        Me.labRndPerMatch.Text = "#RND Per Match:"
        Me.labRndPerMatch.UseMnemonic = False
        '
        'NUDero
        '
        Me.NUDero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUDero.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUDero.Location = New System.Drawing.Point(78, 162)
        Me.NUDero.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NUDero.Name = "NUDero"
        Me.NUDero.Size = New System.Drawing.Size(32, 18)
        Me.NUDero.TabIndex = 27
        '
        'labOptHelp10
        '
        Me.labOptHelp10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp10.Image = CType(resources.GetObject("labOptHelp10.Image"), System.Drawing.Image)
        Me.labOptHelp10.Location = New System.Drawing.Point(113, 187)
        Me.labOptHelp10.Name = "labOptHelp10"
        Me.labOptHelp10.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp10.TabIndex = 26
        '
        'labFIRSTpoints
        '
        Me.labFIRSTpoints.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFIRSTpoints.ForeColor = System.Drawing.Color.Black
        Me.labFIRSTpoints.Location = New System.Drawing.Point(2, 188)
        Me.labFIRSTpoints.Name = "labFIRSTpoints"
        Me.labFIRSTpoints.Size = New System.Drawing.Size(88, 15)
        Me.labFIRSTpoints.TabIndex = 24
        Me.labFIRSTpoints.Text = "1st Attempt Pts:"
        Me.labFIRSTpoints.UseMnemonic = False
        '
        'labOptHelp9
        '
        Me.labOptHelp9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp9.Image = CType(resources.GetObject("labOptHelp9.Image"), System.Drawing.Image)
        Me.labOptHelp9.Location = New System.Drawing.Point(113, 164)
        Me.labOptHelp9.Name = "labOptHelp9"
        Me.labOptHelp9.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp9.TabIndex = 23
        '
        'labEROpoints
        '
        Me.labEROpoints.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEROpoints.ForeColor = System.Drawing.Color.Black
        Me.labEROpoints.Location = New System.Drawing.Point(2, 165)
        Me.labEROpoints.Name = "labEROpoints"
        Me.labEROpoints.Size = New System.Drawing.Size(88, 15)
        Me.labEROpoints.TabIndex = 21
        Me.labEROpoints.Text = "Earned RO Pts:"
        Me.labEROpoints.UseMnemonic = False
        '
        'labOptHelp8
        '
        Me.labOptHelp8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp8.Image = CType(resources.GetObject("labOptHelp8.Image"), System.Drawing.Image)
        Me.labOptHelp8.Location = New System.Drawing.Point(113, 302)
        Me.labOptHelp8.Name = "labOptHelp8"
        Me.labOptHelp8.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp8.TabIndex = 20
        '
        'labOptHelp7
        '
        Me.labOptHelp7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp7.Image = CType(resources.GetObject("labOptHelp7.Image"), System.Drawing.Image)
        Me.labOptHelp7.Location = New System.Drawing.Point(113, 256)
        Me.labOptHelp7.Name = "labOptHelp7"
        Me.labOptHelp7.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp7.TabIndex = 18
        '
        'labOptHelp6
        '
        Me.labOptHelp6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp6.Image = CType(resources.GetObject("labOptHelp6.Image"), System.Drawing.Image)
        Me.labOptHelp6.Location = New System.Drawing.Point(113, 233)
        Me.labOptHelp6.Name = "labOptHelp6"
        Me.labOptHelp6.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp6.TabIndex = 16
        '
        'labOptHelp5
        '
        Me.labOptHelp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp5.Image = CType(resources.GetObject("labOptHelp5.Image"), System.Drawing.Image)
        Me.labOptHelp5.Location = New System.Drawing.Point(113, 279)
        Me.labOptHelp5.Name = "labOptHelp5"
        Me.labOptHelp5.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp5.TabIndex = 15
        '
        'labOptHelp4
        '
        Me.labOptHelp4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp4.Image = CType(resources.GetObject("labOptHelp4.Image"), System.Drawing.Image)
        Me.labOptHelp4.Location = New System.Drawing.Point(113, 141)
        Me.labOptHelp4.Name = "labOptHelp4"
        Me.labOptHelp4.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp4.TabIndex = 14
        '
        'labOptHelp3
        '
        Me.labOptHelp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp3.Image = CType(resources.GetObject("labOptHelp3.Image"), System.Drawing.Image)
        Me.labOptHelp3.Location = New System.Drawing.Point(113, 118)
        Me.labOptHelp3.Name = "labOptHelp3"
        Me.labOptHelp3.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp3.TabIndex = 13
        '
        'labOptHelp2
        '
        Me.labOptHelp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp2.Image = CType(resources.GetObject("labOptHelp2.Image"), System.Drawing.Image)
        Me.labOptHelp2.Location = New System.Drawing.Point(113, 95)
        Me.labOptHelp2.Name = "labOptHelp2"
        Me.labOptHelp2.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp2.TabIndex = 12
        '
        'labOptHelp1
        '
        Me.labOptHelp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOptHelp1.Image = CType(resources.GetObject("labOptHelp1.Image"), System.Drawing.Image)
        Me.labOptHelp1.Location = New System.Drawing.Point(113, 24)
        Me.labOptHelp1.Name = "labOptHelp1"
        Me.labOptHelp1.Size = New System.Drawing.Size(12, 12)
        Me.labOptHelp1.TabIndex = 11
        '
        'txtMaxHCP
        '
        Me.txtMaxHCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxHCP.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxHCP.Location = New System.Drawing.Point(78, 93)
        Me.txtMaxHCP.MaxLength = 4
        Me.txtMaxHCP.Name = "txtMaxHCP"
        Me.txtMaxHCP.Size = New System.Drawing.Size(32, 18)
        Me.txtMaxHCP.TabIndex = 6
        '
        'txtMinCAVG
        '
        Me.txtMinCAVG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinCAVG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinCAVG.Location = New System.Drawing.Point(78, 116)
        Me.txtMinCAVG.MaxLength = 4
        Me.txtMinCAVG.Name = "txtMinCAVG"
        Me.txtMinCAVG.Size = New System.Drawing.Size(32, 18)
        Me.txtMinCAVG.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(2, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Point-System Options;"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.UseMnemonic = False
        '
        'txtNewAVG
        '
        Me.txtNewAVG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewAVG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewAVG.Location = New System.Drawing.Point(78, 139)
        Me.txtNewAVG.MaxLength = 4
        Me.txtNewAVG.Name = "txtNewAVG"
        Me.txtNewAVG.Size = New System.Drawing.Size(32, 18)
        Me.txtNewAVG.TabIndex = 9
        '
        'labNewAVG
        '
        Me.labNewAVG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNewAVG.ForeColor = System.Drawing.Color.Black
        Me.labNewAVG.Location = New System.Drawing.Point(2, 142)
        Me.labNewAVG.Name = "labNewAVG"
        Me.labNewAVG.Size = New System.Drawing.Size(88, 15)
        Me.labNewAVG.TabIndex = 8
        Me.labNewAVG.Text = "FF & New AVG:"
        Me.labNewAVG.UseMnemonic = False
        '
        'labMinAVG
        '
        Me.labMinAVG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMinAVG.ForeColor = System.Drawing.Color.Black
        Me.labMinAVG.Location = New System.Drawing.Point(2, 119)
        Me.labMinAVG.Name = "labMinAVG"
        Me.labMinAVG.Size = New System.Drawing.Size(78, 15)
        Me.labMinAVG.TabIndex = 4
        Me.labMinAVG.Text = "Minimum AVG:"
        '
        'labMaxHCP
        '
        Me.labMaxHCP.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMaxHCP.ForeColor = System.Drawing.Color.Black
        Me.labMaxHCP.Location = New System.Drawing.Point(2, 96)
        Me.labMaxHCP.Name = "labMaxHCP"
        Me.labMaxHCP.Size = New System.Drawing.Size(76, 12)
        Me.labMaxHCP.TabIndex = 2
        Me.labMaxHCP.Text = "Maximum HCP:"
        '
        'RB17
        '
        Me.RB17.AutoSize = True
        Me.RB17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB17.ForeColor = System.Drawing.Color.Black
        Me.RB17.Location = New System.Drawing.Point(58, 21)
        Me.RB17.Name = "RB17"
        Me.RB17.Size = New System.Drawing.Size(58, 18)
        Me.RB17.TabIndex = 1
        Me.RB17.TabStop = True
        Me.RB17.Text = "17 Pts"
        Me.RB17.UseVisualStyleBackColor = True
        '
        'RB10
        '
        Me.RB10.AutoSize = True
        Me.RB10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB10.ForeColor = System.Drawing.Color.Black
        Me.RB10.Location = New System.Drawing.Point(2, 21)
        Me.RB10.Name = "RB10"
        Me.RB10.Size = New System.Drawing.Size(58, 18)
        Me.RB10.TabIndex = 0
        Me.RB10.TabStop = True
        Me.RB10.Text = "10 Pts"
        Me.RB10.UseVisualStyleBackColor = True
        '
        'chkPaymentReceipt
        '
        Me.chkPaymentReceipt.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaymentReceipt.ForeColor = System.Drawing.Color.Black
        Me.chkPaymentReceipt.Location = New System.Drawing.Point(4, 302)
        Me.chkPaymentReceipt.Name = "chkPaymentReceipt"
        Me.chkPaymentReceipt.Size = New System.Drawing.Size(119, 16)
        Me.chkPaymentReceipt.TabIndex = 19
        Me.chkPaymentReceipt.Text = "Payment Reception"
        Me.chkPaymentReceipt.UseVisualStyleBackColor = True
        '
        'chkSportsmanship
        '
        Me.chkSportsmanship.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSportsmanship.ForeColor = System.Drawing.Color.Black
        Me.chkSportsmanship.Location = New System.Drawing.Point(4, 279)
        Me.chkSportsmanship.Name = "chkSportsmanship"
        Me.chkSportsmanship.Size = New System.Drawing.Size(119, 16)
        Me.chkSportsmanship.TabIndex = 5
        Me.chkSportsmanship.Text = "Rate Sportsmanship"
        Me.chkSportsmanship.UseVisualStyleBackColor = True
        '
        'chkRoundHCP
        '
        Me.chkRoundHCP.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRoundHCP.ForeColor = System.Drawing.Color.Black
        Me.chkRoundHCP.Location = New System.Drawing.Point(4, 233)
        Me.chkRoundHCP.Name = "chkRoundHCP"
        Me.chkRoundHCP.Size = New System.Drawing.Size(119, 16)
        Me.chkRoundHCP.TabIndex = 3
        Me.chkRoundHCP.Text = "Rounded Handicap"
        Me.chkRoundHCP.UseVisualStyleBackColor = True
        '
        'chkFirstRoundAVG
        '
        Me.chkFirstRoundAVG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFirstRoundAVG.ForeColor = System.Drawing.Color.Black
        Me.chkFirstRoundAVG.Location = New System.Drawing.Point(4, 256)
        Me.chkFirstRoundAVG.Name = "chkFirstRoundAVG"
        Me.chkFirstRoundAVG.Size = New System.Drawing.Size(119, 16)
        Me.chkFirstRoundAVG.TabIndex = 17
        Me.chkFirstRoundAVG.Text = "No AVG 1st Round"
        Me.chkFirstRoundAVG.UseVisualStyleBackColor = True
        '
        'panFocus
        '
        Me.panFocus.Location = New System.Drawing.Point(762, 9)
        Me.panFocus.Name = "panFocus"
        Me.panFocus.Size = New System.Drawing.Size(11, 11)
        Me.panFocus.TabIndex = 625
        '
        'labDollar
        '
        Me.labDollar.Image = CType(resources.GetObject("labDollar.Image"), System.Drawing.Image)
        Me.labDollar.Location = New System.Drawing.Point(459, -29)
        Me.labDollar.Name = "labDollar"
        Me.labDollar.Size = New System.Drawing.Size(46, 46)
        Me.labDollar.TabIndex = 628
        Me.labDollar.Visible = False
        '
        'labPrinter
        '
        Me.labPrinter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPrinter.Image = CType(resources.GetObject("labPrinter.Image"), System.Drawing.Image)
        Me.labPrinter.Location = New System.Drawing.Point(275, 8)
        Me.labPrinter.Name = "labPrinter"
        Me.labPrinter.Size = New System.Drawing.Size(46, 46)
        Me.labPrinter.TabIndex = 633
        '
        'labWait
        '
        Me.labWait.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWait.ForeColor = System.Drawing.Color.Maroon
        Me.labWait.Location = New System.Drawing.Point(3, 5)
        Me.labWait.Name = "labWait"
        Me.labWait.Size = New System.Drawing.Size(229, 29)
        Me.labWait.TabIndex = 0
        Me.labWait.Text = "Label1"
        Me.labWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panWait
        '
        Me.panWait.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panWait.Controls.Add(Me.labWait)
        Me.panWait.Location = New System.Drawing.Point(516, 9)
        Me.panWait.Name = "panWait"
        Me.panWait.Size = New System.Drawing.Size(236, 35)
        Me.panWait.TabIndex = 636
        Me.panWait.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblLockIm
        '
        Me.lblLockIm.Image = CType(resources.GetObject("lblLockIm.Image"), System.Drawing.Image)
        Me.lblLockIm.Location = New System.Drawing.Point(759, 28)
        Me.lblLockIm.Name = "lblLockIm"
        Me.lblLockIm.Size = New System.Drawing.Size(16, 16)
        Me.lblLockIm.TabIndex = 666
        Me.lblLockIm.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(140, 548)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox14.TabIndex = 668
        Me.PictureBox14.TabStop = False
        '
        'RRsheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(937, 566)
        Me.Controls.Add(Me.labDual)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.labIM)
        Me.Controls.Add(Me.lblLockIm)
        Me.Controls.Add(Me.lblToHtml)
        Me.Controls.Add(Me.panWait)
        Me.Controls.Add(Me.labPrinter)
        Me.Controls.Add(Me.labUpload)
        Me.Controls.Add(Me.labRound)
        Me.Controls.Add(Me.labRoster)
        Me.Controls.Add(Me.labDollar)
        Me.Controls.Add(Me.labStat)
        Me.Controls.Add(Me.labStatIm)
        Me.Controls.Add(Me.panFocus)
        Me.Controls.Add(Me.panOption1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkChoice0)
        Me.Controls.Add(Me.chkChoice1)
        Me.Controls.Add(Me.labChoice0)
        Me.Controls.Add(Me.labChoice1)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picShow)
        Me.Controls.Add(Me.picRRperson)
        Me.Controls.Add(Me.labHeaderInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RRsheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Round-Robin"
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRRperson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.panCell.ResumeLayout(False)
        Me.panCell.PerformLayout()
        CType(Me.ND1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOption1.ResumeLayout(False)
        Me.panOption1.PerformLayout()
        CType(Me.NUDgpr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDzip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUrPm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDfirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panWait.ResumeLayout(False)
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
