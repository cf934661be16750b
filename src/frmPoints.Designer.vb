Partial Class frmPoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPoints))
        Me.panPath = New System.Windows.Forms.Panel
        Me.labFav = New System.Windows.Forms.Label
        Me.butReset = New System.Windows.Forms.Button
        Me.butComp = New System.Windows.Forms.Button
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstTMN = New System.Windows.Forms.ListBox
        Me.GridTour = New System.Windows.Forms.ListBox
        Me.LabHead = New System.Windows.Forms.Label
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.labRecent = New System.Windows.Forms.Label
        Me.labSearch = New System.Windows.Forms.Label
        Me.labTop5 = New System.Windows.Forms.Label
        Me.labPlayed = New System.Windows.Forms.Label
        Me.labPoint = New System.Windows.Forms.Label
        Me.labCity = New System.Windows.Forms.Label
        Me.labLeague = New System.Windows.Forms.Label
        Me.labFull = New System.Windows.Forms.Label
        Me.labSkill = New System.Windows.Forms.Label
        Me.labAlias = New System.Windows.Forms.Label
        Me.picPage = New System.Windows.Forms.PictureBox
        Me.panND = New System.Windows.Forms.Panel
        Me.butDef = New System.Windows.Forms.Button
        Me.butRecomp = New System.Windows.Forms.Button
        Me.LB8 = New System.Windows.Forms.Label
        Me.LB7 = New System.Windows.Forms.Label
        Me.LB6 = New System.Windows.Forms.Label
        Me.LB5 = New System.Windows.Forms.Label
        Me.LB4 = New System.Windows.Forms.Label
        Me.LB3 = New System.Windows.Forms.Label
        Me.LB2 = New System.Windows.Forms.Label
        Me.LB1 = New System.Windows.Forms.Label
        Me.GridPlay = New System.Windows.Forms.ListBox
        Me.panFlyer = New System.Windows.Forms.Panel
        Me.labStatIm = New System.Windows.Forms.Label
        Me.LabClose = New System.Windows.Forms.Label
        Me.labPro = New System.Windows.Forms.Label
        Me.labStat = New System.Windows.Forms.Label
        Me.labSet = New System.Windows.Forms.Label
        Me.labReg = New System.Windows.Forms.Label
        Me.lblCLR = New System.Windows.Forms.Label
        Me.lblAssign = New System.Windows.Forms.Label
        Me.lblXfee = New System.Windows.Forms.Label
        Me.lblOpen = New System.Windows.Forms.Label
        Me.lblHandi = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblEntry = New System.Windows.Forms.Label
        Me.lblCalc = New System.Windows.Forms.Label
        Me.lblBreak = New System.Windows.Forms.Label
        Me.lblPrize = New System.Windows.Forms.Label
        Me.lblFee = New System.Windows.Forms.Label
        Me.lblFormat = New System.Windows.Forms.Label
        Me.lblDraw = New System.Windows.Forms.Label
        Me.lblTour = New System.Windows.Forms.Label
        Me.labHead2 = New System.Windows.Forms.Label
        Me.labUnknown = New System.Windows.Forms.Label
        Me.labWho = New System.Windows.Forms.Label
        Me.labLine = New System.Windows.Forms.Label
        Me.picRep = New System.Windows.Forms.PictureBox
        Me.picPerson = New System.Windows.Forms.PictureBox
        Me.GridPlaySGL = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.labBack = New System.Windows.Forms.Label
        Me.lblUnder = New System.Windows.Forms.Label
        Me.picPrint2 = New System.Windows.Forms.PictureBox
        Me.lblHtml1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picErase = New System.Windows.Forms.PictureBox
        Me.lblHtml3 = New System.Windows.Forms.Label
        Me.panNDD = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.butDefD = New System.Windows.Forms.Button
        Me.butRecompD = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.OptSingle = New System.Windows.Forms.RadioButton
        Me.OptDouble = New System.Windows.Forms.RadioButton
        Me.LabREADME = New System.Windows.Forms.Label
        Me.labBR = New System.Windows.Forms.Label
        Me.labTicket = New System.Windows.Forms.Label
        Me.CBleague = New System.Windows.Forms.CheckBox
        Me.panPath.SuspendLayout()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panND.SuspendLayout()
        Me.panFlyer.SuspendLayout()
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrint2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panNDD.SuspendLayout()
        Me.SuspendLayout()
        '
        'panPath
        '
        Me.panPath.BackColor = System.Drawing.Color.Transparent
        Me.panPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPath.Controls.Add(Me.labFav)
        Me.panPath.Controls.Add(Me.butReset)
        Me.panPath.Controls.Add(Me.butComp)
        Me.panPath.Controls.Add(Me.Dir1)
        Me.panPath.Controls.Add(Me.Drive1)
        Me.panPath.Location = New System.Drawing.Point(765, 155)
        Me.panPath.Name = "panPath"
        Me.panPath.Size = New System.Drawing.Size(244, 374)
        Me.panPath.TabIndex = 590
        '
        'labFav
        '
        Me.labFav.BackColor = System.Drawing.Color.Transparent
        Me.labFav.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFav.Image = CType(resources.GetObject("labFav.Image"), System.Drawing.Image)
        Me.labFav.Location = New System.Drawing.Point(205, 4)
        Me.labFav.Name = "labFav"
        Me.labFav.Size = New System.Drawing.Size(32, 34)
        Me.labFav.TabIndex = 597
        Me.ToolTip1.SetToolTip(Me.labFav, "Make this my default path selection")
        '
        'butReset
        '
        Me.butReset.BackColor = System.Drawing.Color.Gainsboro
        Me.butReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReset.ForeColor = System.Drawing.Color.Blue
        Me.butReset.Location = New System.Drawing.Point(120, 328)
        Me.butReset.Name = "butReset"
        Me.butReset.Size = New System.Drawing.Size(107, 40)
        Me.butReset.TabIndex = 324
        Me.butReset.Text = "Set to default Data Folders"
        Me.butReset.UseVisualStyleBackColor = False
        '
        'butComp
        '
        Me.butComp.BackColor = System.Drawing.Color.Gainsboro
        Me.butComp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butComp.ForeColor = System.Drawing.Color.Blue
        Me.butComp.Location = New System.Drawing.Point(17, 328)
        Me.butComp.Name = "butComp"
        Me.butComp.Size = New System.Drawing.Size(97, 40)
        Me.butComp.TabIndex = 323
        Me.butComp.Text = "Compile Results"
        Me.butComp.UseVisualStyleBackColor = False
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.Color.White
        Me.Dir1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dir1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(11, 53)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(217, 271)
        Me.Dir1.TabIndex = 321
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.Color.White
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Drive1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Drive1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(6, 32)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(205, 19)
        Me.Drive1.TabIndex = 322
        Me.Drive1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(238, 711)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(517, 16)
        Me.Label2.TabIndex = 595
        Me.Label2.Text = "Skill"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstTMN
        '
        Me.lstTMN.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lstTMN.FormattingEnabled = True
        Me.lstTMN.ItemHeight = 14
        Me.lstTMN.Location = New System.Drawing.Point(-511, -102)
        Me.lstTMN.Name = "lstTMN"
        Me.lstTMN.Size = New System.Drawing.Size(545, 200)
        Me.lstTMN.TabIndex = 593
        Me.lstTMN.Visible = False
        '
        'GridTour
        '
        Me.GridTour.BackColor = System.Drawing.Color.White
        Me.GridTour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridTour.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridTour.FormattingEnabled = True
        Me.GridTour.ItemHeight = 14
        Me.GridTour.Location = New System.Drawing.Point(12, 472)
        Me.GridTour.Name = "GridTour"
        Me.GridTour.Size = New System.Drawing.Size(750, 238)
        Me.GridTour.TabIndex = 594
        Me.GridTour.TabStop = False
        Me.GridTour.Visible = False
        '
        'LabHead
        '
        Me.LabHead.BackColor = System.Drawing.Color.Transparent
        Me.LabHead.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabHead.ForeColor = System.Drawing.Color.Maroon
        Me.LabHead.Location = New System.Drawing.Point(12, 453)
        Me.LabHead.Name = "LabHead"
        Me.LabHead.Size = New System.Drawing.Size(747, 15)
        Me.LabHead.TabIndex = 596
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'labRecent
        '
        Me.labRecent.BackColor = System.Drawing.Color.Transparent
        Me.labRecent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecent.Location = New System.Drawing.Point(674, 97)
        Me.labRecent.Name = "labRecent"
        Me.labRecent.Size = New System.Drawing.Size(307, 16)
        Me.labRecent.TabIndex = 613
        Me.labRecent.Text = "Label1"
        '
        'labSearch
        '
        Me.labSearch.BackColor = System.Drawing.Color.Transparent
        Me.labSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSearch.Location = New System.Drawing.Point(674, 74)
        Me.labSearch.Name = "labSearch"
        Me.labSearch.Size = New System.Drawing.Size(307, 16)
        Me.labSearch.TabIndex = 611
        Me.labSearch.Text = "Label1"
        '
        'labTop5
        '
        Me.labTop5.BackColor = System.Drawing.Color.Transparent
        Me.labTop5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTop5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTop5.Location = New System.Drawing.Point(674, 51)
        Me.labTop5.Name = "labTop5"
        Me.labTop5.Size = New System.Drawing.Size(307, 16)
        Me.labTop5.TabIndex = 609
        Me.labTop5.Text = "Label1"
        '
        'labPlayed
        '
        Me.labPlayed.BackColor = System.Drawing.Color.Transparent
        Me.labPlayed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayed.Location = New System.Drawing.Point(674, 29)
        Me.labPlayed.Name = "labPlayed"
        Me.labPlayed.Size = New System.Drawing.Size(296, 16)
        Me.labPlayed.TabIndex = 608
        Me.labPlayed.Text = "Label1"
        '
        'labPoint
        '
        Me.labPoint.BackColor = System.Drawing.Color.Transparent
        Me.labPoint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPoint.Location = New System.Drawing.Point(674, 6)
        Me.labPoint.Name = "labPoint"
        Me.labPoint.Size = New System.Drawing.Size(293, 16)
        Me.labPoint.TabIndex = 607
        Me.labPoint.Text = "Label1"
        '
        'labCity
        '
        Me.labCity.BackColor = System.Drawing.Color.Transparent
        Me.labCity.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labCity.Location = New System.Drawing.Point(240, 86)
        Me.labCity.Name = "labCity"
        Me.labCity.Size = New System.Drawing.Size(228, 31)
        Me.labCity.TabIndex = 606
        '
        'labLeague
        '
        Me.labLeague.BackColor = System.Drawing.Color.Transparent
        Me.labLeague.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLeague.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labLeague.Location = New System.Drawing.Point(464, 89)
        Me.labLeague.Name = "labLeague"
        Me.labLeague.Size = New System.Drawing.Size(71, 31)
        Me.labLeague.TabIndex = 605
        Me.labLeague.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labFull
        '
        Me.labFull.BackColor = System.Drawing.Color.Transparent
        Me.labFull.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labFull.Location = New System.Drawing.Point(80, 0)
        Me.labFull.Name = "labFull"
        Me.labFull.Size = New System.Drawing.Size(338, 58)
        Me.labFull.TabIndex = 603
        Me.labFull.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSkill
        '
        Me.labSkill.BackColor = System.Drawing.Color.Transparent
        Me.labSkill.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSkill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labSkill.Location = New System.Drawing.Point(424, 10)
        Me.labSkill.Name = "labSkill"
        Me.labSkill.Size = New System.Drawing.Size(121, 85)
        Me.labSkill.TabIndex = 602
        Me.labSkill.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAlias
        '
        Me.labAlias.BackColor = System.Drawing.Color.Transparent
        Me.labAlias.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labAlias.Location = New System.Drawing.Point(200, 55)
        Me.labAlias.Name = "labAlias"
        Me.labAlias.Size = New System.Drawing.Size(218, 31)
        Me.labAlias.TabIndex = 600
        '
        'picPage
        '
        Me.picPage.BackgroundImage = CType(resources.GetObject("picPage.BackgroundImage"), System.Drawing.Image)
        Me.picPage.Location = New System.Drawing.Point(15, 13)
        Me.picPage.Name = "picPage"
        Me.picPage.Size = New System.Drawing.Size(19, 14)
        Me.picPage.TabIndex = 614
        Me.picPage.TabStop = False
        Me.picPage.Visible = False
        '
        'panND
        '
        Me.panND.BackColor = System.Drawing.Color.White
        Me.panND.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panND.Controls.Add(Me.butDef)
        Me.panND.Controls.Add(Me.butRecomp)
        Me.panND.Controls.Add(Me.LB8)
        Me.panND.Controls.Add(Me.LB7)
        Me.panND.Controls.Add(Me.LB6)
        Me.panND.Controls.Add(Me.LB5)
        Me.panND.Controls.Add(Me.LB4)
        Me.panND.Controls.Add(Me.LB3)
        Me.panND.Controls.Add(Me.LB2)
        Me.panND.Controls.Add(Me.LB1)
        Me.panND.Location = New System.Drawing.Point(765, 571)
        Me.panND.Name = "panND"
        Me.panND.Size = New System.Drawing.Size(244, 158)
        Me.panND.TabIndex = 615
        '
        'butDef
        '
        Me.butDef.BackColor = System.Drawing.Color.Gainsboro
        Me.butDef.Enabled = False
        Me.butDef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDef.ForeColor = System.Drawing.Color.Blue
        Me.butDef.Location = New System.Drawing.Point(121, 127)
        Me.butDef.Name = "butDef"
        Me.butDef.Size = New System.Drawing.Size(107, 26)
        Me.butDef.TabIndex = 325
        Me.butDef.Text = "Set as Defaults"
        Me.butDef.UseVisualStyleBackColor = False
        '
        'butRecomp
        '
        Me.butRecomp.BackColor = System.Drawing.Color.Gainsboro
        Me.butRecomp.Enabled = False
        Me.butRecomp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRecomp.ForeColor = System.Drawing.Color.Blue
        Me.butRecomp.Location = New System.Drawing.Point(18, 127)
        Me.butRecomp.Name = "butRecomp"
        Me.butRecomp.Size = New System.Drawing.Size(97, 26)
        Me.butRecomp.TabIndex = 324
        Me.butRecomp.Text = "Recompile"
        Me.butRecomp.UseVisualStyleBackColor = False
        '
        'LB8
        '
        Me.LB8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB8.ForeColor = System.Drawing.Color.Maroon
        Me.LB8.Location = New System.Drawing.Point(176, 64)
        Me.LB8.Name = "LB8"
        Me.LB8.Size = New System.Drawing.Size(55, 19)
        Me.LB8.TabIndex = 14
        Me.LB8.Text = "65-128"
        Me.LB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB7
        '
        Me.LB7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB7.ForeColor = System.Drawing.Color.Maroon
        Me.LB7.Location = New System.Drawing.Point(118, 64)
        Me.LB7.Name = "LB7"
        Me.LB7.Size = New System.Drawing.Size(55, 19)
        Me.LB7.TabIndex = 13
        Me.LB7.Text = "33-64"
        Me.LB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB6
        '
        Me.LB6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB6.ForeColor = System.Drawing.Color.Maroon
        Me.LB6.Location = New System.Drawing.Point(60, 64)
        Me.LB6.Name = "LB6"
        Me.LB6.Size = New System.Drawing.Size(55, 19)
        Me.LB6.TabIndex = 12
        Me.LB6.Text = "17-32"
        Me.LB6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB5
        '
        Me.LB5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB5.ForeColor = System.Drawing.Color.Maroon
        Me.LB5.Location = New System.Drawing.Point(2, 64)
        Me.LB5.Name = "LB5"
        Me.LB5.Size = New System.Drawing.Size(55, 19)
        Me.LB5.TabIndex = 11
        Me.LB5.Text = "9-16"
        Me.LB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB4
        '
        Me.LB4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB4.ForeColor = System.Drawing.Color.Maroon
        Me.LB4.Location = New System.Drawing.Point(176, 6)
        Me.LB4.Name = "LB4"
        Me.LB4.Size = New System.Drawing.Size(55, 19)
        Me.LB4.TabIndex = 10
        Me.LB4.Text = "5-8"
        Me.LB4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB3
        '
        Me.LB3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB3.ForeColor = System.Drawing.Color.Maroon
        Me.LB3.Location = New System.Drawing.Point(118, 6)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(55, 19)
        Me.LB3.TabIndex = 9
        Me.LB3.Text = "3-4"
        Me.LB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB2
        '
        Me.LB2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB2.ForeColor = System.Drawing.Color.Maroon
        Me.LB2.Location = New System.Drawing.Point(60, 6)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(55, 19)
        Me.LB2.TabIndex = 8
        Me.LB2.Text = "2ND"
        Me.LB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB1
        '
        Me.LB1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB1.ForeColor = System.Drawing.Color.Maroon
        Me.LB1.Location = New System.Drawing.Point(2, 6)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(55, 19)
        Me.LB1.TabIndex = 7
        Me.LB1.Text = "WINNER"
        Me.LB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridPlay
        '
        Me.GridPlay.BackColor = System.Drawing.Color.White
        Me.GridPlay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPlay.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridPlay.FormattingEnabled = True
        Me.GridPlay.ItemHeight = 14
        Me.GridPlay.Location = New System.Drawing.Point(12, 194)
        Me.GridPlay.Name = "GridPlay"
        Me.GridPlay.Size = New System.Drawing.Size(750, 238)
        Me.GridPlay.TabIndex = 616
        Me.GridPlay.TabStop = False
        '
        'panFlyer
        '
        Me.panFlyer.BackColor = System.Drawing.Color.Transparent
        Me.panFlyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFlyer.Controls.Add(Me.labStatIm)
        Me.panFlyer.Controls.Add(Me.LabClose)
        Me.panFlyer.Controls.Add(Me.labPro)
        Me.panFlyer.Controls.Add(Me.labStat)
        Me.panFlyer.Controls.Add(Me.labSet)
        Me.panFlyer.Controls.Add(Me.labReg)
        Me.panFlyer.Controls.Add(Me.lblCLR)
        Me.panFlyer.Controls.Add(Me.lblAssign)
        Me.panFlyer.Controls.Add(Me.lblXfee)
        Me.panFlyer.Controls.Add(Me.lblOpen)
        Me.panFlyer.Controls.Add(Me.lblHandi)
        Me.panFlyer.Controls.Add(Me.lblDate)
        Me.panFlyer.Controls.Add(Me.lblEntry)
        Me.panFlyer.Controls.Add(Me.lblCalc)
        Me.panFlyer.Controls.Add(Me.lblBreak)
        Me.panFlyer.Controls.Add(Me.lblPrize)
        Me.panFlyer.Controls.Add(Me.lblFee)
        Me.panFlyer.Controls.Add(Me.lblFormat)
        Me.panFlyer.Controls.Add(Me.lblDraw)
        Me.panFlyer.Controls.Add(Me.lblTour)
        Me.panFlyer.Location = New System.Drawing.Point(523, 219)
        Me.panFlyer.Name = "panFlyer"
        Me.panFlyer.Size = New System.Drawing.Size(244, 374)
        Me.panFlyer.TabIndex = 619
        Me.panFlyer.Visible = False
        '
        'labStatIm
        '
        Me.labStatIm.Image = CType(resources.GetObject("labStatIm.Image"), System.Drawing.Image)
        Me.labStatIm.Location = New System.Drawing.Point(4, 10)
        Me.labStatIm.Name = "labStatIm"
        Me.labStatIm.Size = New System.Drawing.Size(32, 30)
        Me.labStatIm.TabIndex = 616
        '
        'LabClose
        '
        Me.LabClose.Image = CType(resources.GetObject("LabClose.Image"), System.Drawing.Image)
        Me.LabClose.Location = New System.Drawing.Point(183, 331)
        Me.LabClose.Name = "LabClose"
        Me.LabClose.Size = New System.Drawing.Size(32, 30)
        Me.LabClose.TabIndex = 615
        Me.LabClose.Visible = False
        '
        'labPro
        '
        Me.labPro.Image = CType(resources.GetObject("labPro.Image"), System.Drawing.Image)
        Me.labPro.Location = New System.Drawing.Point(127, 331)
        Me.labPro.Name = "labPro"
        Me.labPro.Size = New System.Drawing.Size(32, 30)
        Me.labPro.TabIndex = 614
        Me.labPro.Visible = False
        '
        'labStat
        '
        Me.labStat.BackColor = System.Drawing.Color.Transparent
        Me.labStat.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStat.ForeColor = System.Drawing.Color.Navy
        Me.labStat.Location = New System.Drawing.Point(38, 16)
        Me.labStat.Name = "labStat"
        Me.labStat.Size = New System.Drawing.Size(108, 15)
        Me.labStat.TabIndex = 613
        Me.labStat.Text = "SETUP"
        '
        'labSet
        '
        Me.labSet.Image = CType(resources.GetObject("labSet.Image"), System.Drawing.Image)
        Me.labSet.Location = New System.Drawing.Point(77, 331)
        Me.labSet.Name = "labSet"
        Me.labSet.Size = New System.Drawing.Size(32, 30)
        Me.labSet.TabIndex = 612
        Me.labSet.Visible = False
        '
        'labReg
        '
        Me.labReg.BackColor = System.Drawing.Color.White
        Me.labReg.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReg.ForeColor = System.Drawing.Color.Maroon
        Me.labReg.Location = New System.Drawing.Point(2, 328)
        Me.labReg.Name = "labReg"
        Me.labReg.Size = New System.Drawing.Size(236, 16)
        Me.labReg.TabIndex = 611
        Me.labReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labReg.UseMnemonic = False
        '
        'lblCLR
        '
        Me.lblCLR.BackColor = System.Drawing.Color.Transparent
        Me.lblCLR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCLR.Image = CType(resources.GetObject("lblCLR.Image"), System.Drawing.Image)
        Me.lblCLR.Location = New System.Drawing.Point(214, 10)
        Me.lblCLR.Name = "lblCLR"
        Me.lblCLR.Size = New System.Drawing.Size(24, 26)
        Me.lblCLR.TabIndex = 610
        '
        'lblAssign
        '
        Me.lblAssign.BackColor = System.Drawing.Color.White
        Me.lblAssign.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssign.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAssign.Location = New System.Drawing.Point(2, 193)
        Me.lblAssign.Name = "lblAssign"
        Me.lblAssign.Size = New System.Drawing.Size(236, 16)
        Me.lblAssign.TabIndex = 20
        Me.lblAssign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAssign.UseMnemonic = False
        '
        'lblXfee
        '
        Me.lblXfee.BackColor = System.Drawing.Color.White
        Me.lblXfee.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXfee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblXfee.Location = New System.Drawing.Point(2, 232)
        Me.lblXfee.Name = "lblXfee"
        Me.lblXfee.Size = New System.Drawing.Size(236, 16)
        Me.lblXfee.TabIndex = 18
        Me.lblXfee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblXfee.UseMnemonic = False
        '
        'lblOpen
        '
        Me.lblOpen.BackColor = System.Drawing.Color.White
        Me.lblOpen.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOpen.Location = New System.Drawing.Point(2, 173)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(236, 16)
        Me.lblOpen.TabIndex = 17
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOpen.UseMnemonic = False
        '
        'lblHandi
        '
        Me.lblHandi.BackColor = System.Drawing.Color.White
        Me.lblHandi.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblHandi.Location = New System.Drawing.Point(2, 154)
        Me.lblHandi.Name = "lblHandi"
        Me.lblHandi.Size = New System.Drawing.Size(236, 16)
        Me.lblHandi.TabIndex = 16
        Me.lblHandi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHandi.UseMnemonic = False
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        Me.lblDate.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(2, 96)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(236, 16)
        Me.lblDate.TabIndex = 15
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDate.UseMnemonic = False
        '
        'lblEntry
        '
        Me.lblEntry.BackColor = System.Drawing.Color.White
        Me.lblEntry.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntry.ForeColor = System.Drawing.Color.Maroon
        Me.lblEntry.Location = New System.Drawing.Point(2, 309)
        Me.lblEntry.Name = "lblEntry"
        Me.lblEntry.Size = New System.Drawing.Size(236, 16)
        Me.lblEntry.TabIndex = 11
        Me.lblEntry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEntry.UseMnemonic = False
        '
        'lblCalc
        '
        Me.lblCalc.BackColor = System.Drawing.Color.White
        Me.lblCalc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCalc.Location = New System.Drawing.Point(2, 290)
        Me.lblCalc.Name = "lblCalc"
        Me.lblCalc.Size = New System.Drawing.Size(236, 16)
        Me.lblCalc.TabIndex = 9
        Me.lblCalc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCalc.UseMnemonic = False
        '
        'lblBreak
        '
        Me.lblBreak.BackColor = System.Drawing.Color.White
        Me.lblBreak.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBreak.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBreak.Location = New System.Drawing.Point(2, 270)
        Me.lblBreak.Name = "lblBreak"
        Me.lblBreak.Size = New System.Drawing.Size(236, 16)
        Me.lblBreak.TabIndex = 8
        Me.lblBreak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBreak.UseMnemonic = False
        '
        'lblPrize
        '
        Me.lblPrize.BackColor = System.Drawing.Color.White
        Me.lblPrize.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPrize.Location = New System.Drawing.Point(2, 251)
        Me.lblPrize.Name = "lblPrize"
        Me.lblPrize.Size = New System.Drawing.Size(236, 16)
        Me.lblPrize.TabIndex = 7
        Me.lblPrize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPrize.UseMnemonic = False
        '
        'lblFee
        '
        Me.lblFee.BackColor = System.Drawing.Color.White
        Me.lblFee.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFee.Location = New System.Drawing.Point(2, 212)
        Me.lblFee.Name = "lblFee"
        Me.lblFee.Size = New System.Drawing.Size(236, 16)
        Me.lblFee.TabIndex = 6
        Me.lblFee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFee.UseMnemonic = False
        '
        'lblFormat
        '
        Me.lblFormat.BackColor = System.Drawing.Color.White
        Me.lblFormat.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFormat.Location = New System.Drawing.Point(2, 135)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(236, 16)
        Me.lblFormat.TabIndex = 5
        Me.lblFormat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFormat.UseMnemonic = False
        '
        'lblDraw
        '
        Me.lblDraw.BackColor = System.Drawing.Color.White
        Me.lblDraw.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDraw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDraw.Location = New System.Drawing.Point(2, 115)
        Me.lblDraw.Name = "lblDraw"
        Me.lblDraw.Size = New System.Drawing.Size(236, 16)
        Me.lblDraw.TabIndex = 4
        Me.lblDraw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDraw.UseMnemonic = False
        '
        'lblTour
        '
        Me.lblTour.BackColor = System.Drawing.Color.White
        Me.lblTour.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTour.Location = New System.Drawing.Point(4, 58)
        Me.lblTour.Name = "lblTour"
        Me.lblTour.Size = New System.Drawing.Size(234, 34)
        Me.lblTour.TabIndex = 3
        Me.lblTour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTour.UseMnemonic = False
        '
        'labHead2
        '
        Me.labHead2.BackColor = System.Drawing.Color.Transparent
        Me.labHead2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHead2.ForeColor = System.Drawing.Color.Black
        Me.labHead2.Location = New System.Drawing.Point(12, 176)
        Me.labHead2.Name = "labHead2"
        Me.labHead2.Size = New System.Drawing.Size(676, 15)
        Me.labHead2.TabIndex = 620
        '
        'labUnknown
        '
        Me.labUnknown.Image = CType(resources.GetObject("labUnknown.Image"), System.Drawing.Image)
        Me.labUnknown.Location = New System.Drawing.Point(40, 5)
        Me.labUnknown.Name = "labUnknown"
        Me.labUnknown.Size = New System.Drawing.Size(19, 20)
        Me.labUnknown.TabIndex = 626
        Me.labUnknown.Visible = False
        '
        'labWho
        '
        Me.labWho.BackColor = System.Drawing.Color.Transparent
        Me.labWho.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWho.ForeColor = System.Drawing.Color.Gold
        Me.labWho.Location = New System.Drawing.Point(252, 135)
        Me.labWho.Name = "labWho"
        Me.labWho.Size = New System.Drawing.Size(461, 14)
        Me.labWho.TabIndex = 627
        Me.labWho.Text = "not able to retrieve"
        '
        'labLine
        '
        Me.labLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLine.Location = New System.Drawing.Point(0, 447)
        Me.labLine.Name = "labLine"
        Me.labLine.Size = New System.Drawing.Size(762, 1)
        Me.labLine.TabIndex = 628
        '
        'picRep
        '
        Me.picRep.BackColor = System.Drawing.Color.Transparent
        Me.picRep.Location = New System.Drawing.Point(545, 5)
        Me.picRep.Name = "picRep"
        Me.picRep.Size = New System.Drawing.Size(90, 129)
        Me.picRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRep.TabIndex = 629
        Me.picRep.TabStop = False
        '
        'picPerson
        '
        Me.picPerson.BackColor = System.Drawing.Color.Transparent
        Me.picPerson.Location = New System.Drawing.Point(545, 5)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.Size = New System.Drawing.Size(90, 129)
        Me.picPerson.TabIndex = 630
        Me.picPerson.TabStop = False
        '
        'GridPlaySGL
        '
        Me.GridPlaySGL.BackColor = System.Drawing.Color.White
        Me.GridPlaySGL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPlaySGL.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPlaySGL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridPlaySGL.FormattingEnabled = True
        Me.GridPlaySGL.ItemHeight = 14
        Me.GridPlaySGL.Location = New System.Drawing.Point(17, 213)
        Me.GridPlaySGL.Name = "GridPlaySGL"
        Me.GridPlaySGL.Size = New System.Drawing.Size(750, 238)
        Me.GridPlaySGL.TabIndex = 631
        Me.GridPlaySGL.TabStop = False
        Me.GridPlaySGL.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.Label1.Location = New System.Drawing.Point(309, 577)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(357, 65)
        Me.Label1.TabIndex = 632
        Me.Label1.Text = "Please Wait or Hit Escape..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseMnemonic = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.Label4.Location = New System.Drawing.Point(309, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(357, 65)
        Me.Label4.TabIndex = 633
        Me.Label4.Text = "Please Wait or Hit Escape..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.UseMnemonic = False
        '
        'labBack
        '
        Me.labBack.BackColor = System.Drawing.Color.Transparent
        Me.labBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBack.ForeColor = System.Drawing.Color.Gold
        Me.labBack.Location = New System.Drawing.Point(7, 135)
        Me.labBack.Name = "labBack"
        Me.labBack.Size = New System.Drawing.Size(216, 14)
        Me.labBack.TabIndex = 634
        '
        'lblUnder
        '
        Me.lblUnder.BackColor = System.Drawing.Color.Transparent
        Me.lblUnder.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblUnder.Image = CType(resources.GetObject("lblUnder.Image"), System.Drawing.Image)
        Me.lblUnder.Location = New System.Drawing.Point(650, 48)
        Me.lblUnder.Name = "lblUnder"
        Me.lblUnder.Size = New System.Drawing.Size(19, 22)
        Me.lblUnder.TabIndex = 635
        Me.lblUnder.Visible = False
        '
        'picPrint2
        '
        Me.picPrint2.BackColor = System.Drawing.Color.Transparent
        Me.picPrint2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint2.Image = CType(resources.GetObject("picPrint2.Image"), System.Drawing.Image)
        Me.picPrint2.Location = New System.Drawing.Point(976, 5)
        Me.picPrint2.Name = "picPrint2"
        Me.picPrint2.Size = New System.Drawing.Size(25, 27)
        Me.picPrint2.TabIndex = 636
        Me.picPrint2.TabStop = False
        Me.picPrint2.Visible = False
        '
        'lblHtml1
        '
        Me.lblHtml1.AutoSize = True
        Me.lblHtml1.BackColor = System.Drawing.Color.Transparent
        Me.lblHtml1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHtml1.ForeColor = System.Drawing.Color.Black
        Me.lblHtml1.Location = New System.Drawing.Point(694, 176)
        Me.lblHtml1.Name = "lblHtml1"
        Me.lblHtml1.Size = New System.Drawing.Size(41, 12)
        Me.lblHtml1.TabIndex = 637
        Me.lblHtml1.Text = "To HTML"
        Me.lblHtml1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'picErase
        '
        Me.picErase.BackColor = System.Drawing.Color.Transparent
        Me.picErase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picErase.Image = CType(resources.GetObject("picErase.Image"), System.Drawing.Image)
        Me.picErase.Location = New System.Drawing.Point(733, 127)
        Me.picErase.Name = "picErase"
        Me.picErase.Size = New System.Drawing.Size(24, 26)
        Me.picErase.TabIndex = 645
        Me.picErase.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picErase, "Erase all points previously logged in current tournament")
        Me.picErase.Visible = False
        '
        'lblHtml3
        '
        Me.lblHtml3.AutoSize = True
        Me.lblHtml3.BackColor = System.Drawing.Color.Transparent
        Me.lblHtml3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml3.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHtml3.ForeColor = System.Drawing.Color.Blue
        Me.lblHtml3.Location = New System.Drawing.Point(10, 711)
        Me.lblHtml3.Name = "lblHtml3"
        Me.lblHtml3.Size = New System.Drawing.Size(222, 14)
        Me.lblHtml3.TabIndex = 638
        Me.lblHtml3.Text = "Export results from selected directory:"
        Me.lblHtml3.Visible = False
        '
        'panNDD
        '
        Me.panNDD.BackColor = System.Drawing.Color.White
        Me.panNDD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNDD.Controls.Add(Me.Label17)
        Me.panNDD.Controls.Add(Me.Label16)
        Me.panNDD.Controls.Add(Me.Label18)
        Me.panNDD.Controls.Add(Me.Label14)
        Me.panNDD.Controls.Add(Me.Label13)
        Me.panNDD.Controls.Add(Me.Label12)
        Me.panNDD.Controls.Add(Me.butDefD)
        Me.panNDD.Controls.Add(Me.butRecompD)
        Me.panNDD.Controls.Add(Me.Label3)
        Me.panNDD.Controls.Add(Me.Label5)
        Me.panNDD.Controls.Add(Me.Label6)
        Me.panNDD.Controls.Add(Me.Label7)
        Me.panNDD.Controls.Add(Me.Label8)
        Me.panNDD.Controls.Add(Me.Label9)
        Me.panNDD.Controls.Add(Me.Label10)
        Me.panNDD.Controls.Add(Me.Label11)
        Me.panNDD.Location = New System.Drawing.Point(255, 538)
        Me.panNDD.Name = "panNDD"
        Me.panNDD.Size = New System.Drawing.Size(244, 165)
        Me.panNDD.TabIndex = 639
        Me.panNDD.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(131, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 19)
        Me.Label17.TabIndex = 331
        Me.Label17.Text = "65-96"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(67, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 19)
        Me.Label16.TabIndex = 330
        Me.Label16.Text = "49-64"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(7, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 19)
        Me.Label18.TabIndex = 329
        Me.Label18.Text = "33-48"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(148, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 19)
        Me.Label14.TabIndex = 328
        Me.Label14.Text = "17-24"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(7, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 19)
        Me.Label13.TabIndex = 327
        Me.Label13.Text = "7-8"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(148, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 19)
        Me.Label12.TabIndex = 326
        Me.Label12.Text = "4th"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butDefD
        '
        Me.butDefD.BackColor = System.Drawing.Color.Gainsboro
        Me.butDefD.Enabled = False
        Me.butDefD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDefD.ForeColor = System.Drawing.Color.Blue
        Me.butDefD.Location = New System.Drawing.Point(121, 127)
        Me.butDefD.Name = "butDefD"
        Me.butDefD.Size = New System.Drawing.Size(107, 26)
        Me.butDefD.TabIndex = 325
        Me.butDefD.Text = "Set as Defaults"
        Me.butDefD.UseVisualStyleBackColor = False
        '
        'butRecompD
        '
        Me.butRecompD.BackColor = System.Drawing.Color.Gainsboro
        Me.butRecompD.Enabled = False
        Me.butRecompD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRecompD.ForeColor = System.Drawing.Color.Blue
        Me.butRecompD.Location = New System.Drawing.Point(18, 127)
        Me.butRecompD.Name = "butRecompD"
        Me.butRecompD.Size = New System.Drawing.Size(97, 26)
        Me.butRecompD.TabIndex = 324
        Me.butRecompD.Text = "Recompile"
        Me.butRecompD.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(190, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 19)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "97-128"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(195, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 19)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "25-32"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(101, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 19)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "13-16"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(54, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 19)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "9-12"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(195, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 19)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "5-6"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(101, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 19)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "3rd"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(54, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 19)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "2ND"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(7, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 19)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "WIN"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OptSingle
        '
        Me.OptSingle.BackColor = System.Drawing.Color.White
        Me.OptSingle.Checked = True
        Me.OptSingle.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptSingle.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OptSingle.FlatAppearance.BorderSize = 2
        Me.OptSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptSingle.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptSingle.ForeColor = System.Drawing.Color.Maroon
        Me.OptSingle.Location = New System.Drawing.Point(768, 549)
        Me.OptSingle.Name = "OptSingle"
        Me.OptSingle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptSingle.Size = New System.Drawing.Size(125, 20)
        Me.OptSingle.TabIndex = 641
        Me.OptSingle.TabStop = True
        Me.OptSingle.Text = "Point Single & Modified"
        Me.OptSingle.UseMnemonic = False
        Me.OptSingle.UseVisualStyleBackColor = False
        '
        'OptDouble
        '
        Me.OptDouble.BackColor = System.Drawing.Color.White
        Me.OptDouble.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptDouble.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OptDouble.FlatAppearance.BorderSize = 2
        Me.OptDouble.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptDouble.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptDouble.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OptDouble.Location = New System.Drawing.Point(889, 549)
        Me.OptDouble.Name = "OptDouble"
        Me.OptDouble.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptDouble.Size = New System.Drawing.Size(136, 20)
        Me.OptDouble.TabIndex = 642
        Me.OptDouble.Text = "Point Double & Mix K-O "
        Me.OptDouble.UseMnemonic = False
        Me.OptDouble.UseVisualStyleBackColor = False
        '
        'LabREADME
        '
        Me.LabREADME.BackColor = System.Drawing.Color.White
        Me.LabREADME.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabREADME.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabREADME.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabREADME.Location = New System.Drawing.Point(810, 531)
        Me.LabREADME.Name = "LabREADME"
        Me.LabREADME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabREADME.Size = New System.Drawing.Size(148, 16)
        Me.LabREADME.TabIndex = 643
        Me.LabREADME.Text = "Modified Format Points README"
        '
        'labBR
        '
        Me.labBR.BackColor = System.Drawing.Color.Transparent
        Me.labBR.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBR.ForeColor = System.Drawing.Color.Yellow
        Me.labBR.Location = New System.Drawing.Point(765, 125)
        Me.labBR.Name = "labBR"
        Me.labBR.Size = New System.Drawing.Size(238, 30)
        Me.labBR.TabIndex = 644
        Me.labBR.Text = "Issue participation Break & Run tickets for tourney"
        Me.labBR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labBR.UseMnemonic = False
        Me.labBR.Visible = False
        '
        'labTicket
        '
        Me.labTicket.BackColor = System.Drawing.Color.Transparent
        Me.labTicket.Image = CType(resources.GetObject("labTicket.Image"), System.Drawing.Image)
        Me.labTicket.Location = New System.Drawing.Point(5, 5)
        Me.labTicket.Name = "labTicket"
        Me.labTicket.Size = New System.Drawing.Size(48, 52)
        Me.labTicket.TabIndex = 646
        Me.labTicket.Visible = False
        '
        'CBleague
        '
        Me.CBleague.BackColor = System.Drawing.Color.Transparent
        Me.CBleague.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBleague.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBleague.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBleague.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CBleague.Location = New System.Drawing.Point(13, 155)
        Me.CBleague.Name = "CBleague"
        Me.CBleague.Size = New System.Drawing.Size(113, 17)
        Me.CBleague.TabIndex = 647
        Me.CBleague.Text = "Show League Info"
        Me.ToolTip1.SetToolTip(Me.CBleague, "Display Player's League")
        Me.CBleague.UseVisualStyleBackColor = False
        '
        'frmPoints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.CBleague)
        Me.Controls.Add(Me.labTicket)
        Me.Controls.Add(Me.panFlyer)
        Me.Controls.Add(Me.panPath)
        Me.Controls.Add(Me.picErase)
        Me.Controls.Add(Me.labBR)
        Me.Controls.Add(Me.LabREADME)
        Me.Controls.Add(Me.OptDouble)
        Me.Controls.Add(Me.panNDD)
        Me.Controls.Add(Me.lblHtml3)
        Me.Controls.Add(Me.labSkill)
        Me.Controls.Add(Me.labLeague)
        Me.Controls.Add(Me.lblHtml1)
        Me.Controls.Add(Me.picPrint2)
        Me.Controls.Add(Me.lblUnder)
        Me.Controls.Add(Me.labBack)
        Me.Controls.Add(Me.GridPlaySGL)
        Me.Controls.Add(Me.picRep)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picPerson)
        Me.Controls.Add(Me.labLine)
        Me.Controls.Add(Me.labAlias)
        Me.Controls.Add(Me.labWho)
        Me.Controls.Add(Me.labFull)
        Me.Controls.Add(Me.labUnknown)
        Me.Controls.Add(Me.labCity)
        Me.Controls.Add(Me.labPoint)
        Me.Controls.Add(Me.labPlayed)
        Me.Controls.Add(Me.labTop5)
        Me.Controls.Add(Me.labSearch)
        Me.Controls.Add(Me.labRecent)
        Me.Controls.Add(Me.labHead2)
        Me.Controls.Add(Me.panND)
        Me.Controls.Add(Me.picPage)
        Me.Controls.Add(Me.LabHead)
        Me.Controls.Add(Me.lstTMN)
        Me.Controls.Add(Me.GridTour)
        Me.Controls.Add(Me.GridPlay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.OptSingle)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmPoints"
        Me.Opacity = 0
        Me.Text = "frmPoints"
        Me.panPath.ResumeLayout(False)
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panND.ResumeLayout(False)
        Me.panFlyer.ResumeLayout(False)
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panNDD.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
