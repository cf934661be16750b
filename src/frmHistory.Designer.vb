<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistory))
        Me.picRep = New System.Windows.Forms.PictureBox()
        Me.Grid4 = New System.Windows.Forms.ListBox()
        Me.labAlias = New System.Windows.Forms.Label()
        Me.picPerson = New System.Windows.Forms.PictureBox()
        Me.labSkill = New System.Windows.Forms.Label()
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHtml1 = New System.Windows.Forms.Label()
        Me.panPath = New System.Windows.Forms.Panel()
        Me.butReset = New System.Windows.Forms.Button()
        Me.butComp = New System.Windows.Forms.Button()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.labFolder = New System.Windows.Forms.Label()
        Me.labFull = New System.Windows.Forms.Label()
        Me.lstTMN = New System.Windows.Forms.ListBox()
        Me.LabHead = New System.Windows.Forms.Label()
        Me.PanPro = New System.Windows.Forms.Panel()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.labTour = New System.Windows.Forms.Label()
        Me.labPrize = New System.Windows.Forms.Label()
        Me.labLeague = New System.Windows.Forms.Label()
        Me.labCity = New System.Windows.Forms.Label()
        Me.labPoint = New System.Windows.Forms.Label()
        Me.labPlayed = New System.Windows.Forms.Label()
        Me.labWon = New System.Windows.Forms.Label()
        Me.labLost = New System.Windows.Forms.Label()
        Me.labSearch = New System.Windows.Forms.Label()
        Me.labPart = New System.Windows.Forms.Label()
        Me.labRecent = New System.Windows.Forms.Label()
        Me.labFav = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPrint = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.picPage = New System.Windows.Forms.PictureBox()
        Me.picCon = New System.Windows.Forms.PictureBox()
        Me.lblUnder = New System.Windows.Forms.Label()
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPath.SuspendLayout()
        Me.PanPro.SuspendLayout()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picRep
        '
        Me.picRep.BackColor = System.Drawing.Color.Transparent
        Me.picRep.Location = New System.Drawing.Point(544, 8)
        Me.picRep.Name = "picRep"
        Me.picRep.Size = New System.Drawing.Size(90, 120)
        Me.picRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRep.TabIndex = 0
        Me.picRep.TabStop = False
        '
        'Grid4
        '
        Me.Grid4.BackColor = System.Drawing.Color.White
        Me.Grid4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Grid4.FormattingEnabled = True
        Me.Grid4.ItemHeight = 14
        Me.Grid4.Location = New System.Drawing.Point(12, 183)
        Me.Grid4.Name = "Grid4"
        Me.Grid4.Size = New System.Drawing.Size(982, 490)
        Me.Grid4.TabIndex = 315
        Me.Grid4.TabStop = False
        '
        'labAlias
        '
        Me.labAlias.BackColor = System.Drawing.Color.Transparent
        Me.labAlias.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labAlias.Location = New System.Drawing.Point(200, 56)
        Me.labAlias.Name = "labAlias"
        Me.labAlias.Size = New System.Drawing.Size(218, 29)
        Me.labAlias.TabIndex = 316
        Me.labAlias.Text = "Alias"
        '
        'picPerson
        '
        Me.picPerson.BackColor = System.Drawing.Color.Transparent
        Me.picPerson.Location = New System.Drawing.Point(544, 8)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.Size = New System.Drawing.Size(90, 120)
        Me.picPerson.TabIndex = 317
        Me.picPerson.TabStop = False
        '
        'labSkill
        '
        Me.labSkill.BackColor = System.Drawing.Color.Transparent
        Me.labSkill.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSkill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labSkill.Location = New System.Drawing.Point(424, 9)
        Me.labSkill.Name = "labSkill"
        Me.labSkill.Size = New System.Drawing.Size(121, 79)
        Me.labSkill.TabIndex = 318
        Me.labSkill.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.File1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.FormattingEnabled = True
        Me.File1.Location = New System.Drawing.Point(983, -69)
        Me.File1.Name = "File1"
        Me.File1.Pattern = "*.tmn"
        Me.File1.Size = New System.Drawing.Size(374, 156)
        Me.File1.TabIndex = 321
        Me.File1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(35, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(731, 15)
        Me.Label2.TabIndex = 322
        Me.Label2.Text = "Skill"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHtml1
        '
        Me.lblHtml1.AutoSize = True
        Me.lblHtml1.BackColor = System.Drawing.Color.Transparent
        Me.lblHtml1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHtml1.ForeColor = System.Drawing.Color.Black
        Me.lblHtml1.Location = New System.Drawing.Point(957, 156)
        Me.lblHtml1.Name = "lblHtml1"
        Me.lblHtml1.Size = New System.Drawing.Size(41, 12)
        Me.lblHtml1.TabIndex = 323
        Me.lblHtml1.Text = "To HTML"
        '
        'panPath
        '
        Me.panPath.BackColor = System.Drawing.Color.White
        Me.panPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPath.Controls.Add(Me.butReset)
        Me.panPath.Controls.Add(Me.butComp)
        Me.panPath.Controls.Add(Me.Dir1)
        Me.panPath.Controls.Add(Me.Drive1)
        Me.panPath.Location = New System.Drawing.Point(810, 173)
        Me.panPath.Name = "panPath"
        Me.panPath.Size = New System.Drawing.Size(210, 505)
        Me.panPath.TabIndex = 324
        Me.panPath.Visible = False
        '
        'butReset
        '
        Me.butReset.BackColor = System.Drawing.Color.Gainsboro
        Me.butReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butReset.Location = New System.Drawing.Point(18, 468)
        Me.butReset.Name = "butReset"
        Me.butReset.Size = New System.Drawing.Size(177, 26)
        Me.butReset.TabIndex = 324
        Me.butReset.Text = "Set to Seldato's Data Folders"
        Me.butReset.UseVisualStyleBackColor = False
        '
        'butComp
        '
        Me.butComp.BackColor = System.Drawing.Color.Gainsboro
        Me.butComp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butComp.ForeColor = System.Drawing.Color.DarkRed
        Me.butComp.Location = New System.Drawing.Point(18, 436)
        Me.butComp.Name = "butComp"
        Me.butComp.Size = New System.Drawing.Size(177, 26)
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
        Me.Dir1.Location = New System.Drawing.Point(4, 28)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(199, 402)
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
        Me.Drive1.Location = New System.Drawing.Point(3, 3)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(200, 19)
        Me.Drive1.TabIndex = 322
        Me.Drive1.TabStop = False
        '
        'labFolder
        '
        Me.labFolder.BackColor = System.Drawing.Color.Transparent
        Me.labFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFolder.Image = CType(resources.GetObject("labFolder.Image"), System.Drawing.Image)
        Me.labFolder.Location = New System.Drawing.Point(947, 85)
        Me.labFolder.Name = "labFolder"
        Me.labFolder.Size = New System.Drawing.Size(51, 39)
        Me.labFolder.TabIndex = 325
        Me.ToolTip1.SetToolTip(Me.labFolder, "Browse Folders")
        '
        'labFull
        '
        Me.labFull.BackColor = System.Drawing.Color.Transparent
        Me.labFull.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labFull.Location = New System.Drawing.Point(115, 0)
        Me.labFull.Name = "labFull"
        Me.labFull.Size = New System.Drawing.Size(303, 58)
        Me.labFull.TabIndex = 326
        Me.labFull.Text = "Name"
        Me.labFull.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstTMN
        '
        Me.lstTMN.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lstTMN.FormattingEnabled = True
        Me.lstTMN.Location = New System.Drawing.Point(121, 450)
        Me.lstTMN.Name = "lstTMN"
        Me.lstTMN.Size = New System.Drawing.Size(545, 186)
        Me.lstTMN.TabIndex = 574
        Me.lstTMN.Visible = False
        '
        'LabHead
        '
        Me.LabHead.BackColor = System.Drawing.Color.Transparent
        Me.LabHead.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabHead.ForeColor = System.Drawing.Color.Black
        Me.LabHead.Location = New System.Drawing.Point(12, 161)
        Me.LabHead.Name = "LabHead"
        Me.LabHead.Size = New System.Drawing.Size(889, 14)
        Me.LabHead.TabIndex = 575
        Me.LabHead.Text = "Label1"
        '
        'PanPro
        '
        Me.PanPro.BackColor = System.Drawing.Color.Transparent
        Me.PanPro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanPro.Controls.Add(Me.butCancel)
        Me.PanPro.Controls.Add(Me.labTour)
        Me.PanPro.Location = New System.Drawing.Point(787, 117)
        Me.PanPro.Name = "PanPro"
        Me.PanPro.Size = New System.Drawing.Size(211, 26)
        Me.PanPro.TabIndex = 576
        Me.PanPro.Visible = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.butCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Black
        Me.butCancel.Location = New System.Drawing.Point(151, 2)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(55, 20)
        Me.butCancel.TabIndex = 1
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'labTour
        '
        Me.labTour.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTour.ForeColor = System.Drawing.Color.White
        Me.labTour.Location = New System.Drawing.Point(2, 4)
        Me.labTour.Name = "labTour"
        Me.labTour.Size = New System.Drawing.Size(145, 19)
        Me.labTour.TabIndex = 0
        Me.labTour.Text = "Label1"
        Me.labTour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPrize
        '
        Me.labPrize.BackColor = System.Drawing.Color.Transparent
        Me.labPrize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPrize.Location = New System.Drawing.Point(864, 7)
        Me.labPrize.Name = "labPrize"
        Me.labPrize.Size = New System.Drawing.Size(156, 15)
        Me.labPrize.TabIndex = 577
        Me.labPrize.Visible = False
        '
        'labLeague
        '
        Me.labLeague.BackColor = System.Drawing.Color.Transparent
        Me.labLeague.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLeague.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labLeague.Location = New System.Drawing.Point(471, 83)
        Me.labLeague.Name = "labLeague"
        Me.labLeague.Size = New System.Drawing.Size(71, 29)
        Me.labLeague.TabIndex = 578
        Me.labLeague.Text = "League"
        Me.labLeague.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCity
        '
        Me.labCity.BackColor = System.Drawing.Color.Transparent
        Me.labCity.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labCity.Location = New System.Drawing.Point(240, 86)
        Me.labCity.Name = "labCity"
        Me.labCity.Size = New System.Drawing.Size(228, 29)
        Me.labCity.TabIndex = 579
        Me.labCity.Text = "City"
        '
        'labPoint
        '
        Me.labPoint.BackColor = System.Drawing.Color.Transparent
        Me.labPoint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPoint.Location = New System.Drawing.Point(654, 8)
        Me.labPoint.Name = "labPoint"
        Me.labPoint.Size = New System.Drawing.Size(151, 15)
        Me.labPoint.TabIndex = 580
        '
        'labPlayed
        '
        Me.labPlayed.BackColor = System.Drawing.Color.Transparent
        Me.labPlayed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayed.Location = New System.Drawing.Point(654, 27)
        Me.labPlayed.Name = "labPlayed"
        Me.labPlayed.Size = New System.Drawing.Size(152, 15)
        Me.labPlayed.TabIndex = 581
        '
        'labWon
        '
        Me.labWon.BackColor = System.Drawing.Color.Transparent
        Me.labWon.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labWon.Location = New System.Drawing.Point(826, 27)
        Me.labWon.Name = "labWon"
        Me.labWon.Size = New System.Drawing.Size(90, 15)
        Me.labWon.TabIndex = 582
        '
        'labLost
        '
        Me.labLost.BackColor = System.Drawing.Color.Transparent
        Me.labLost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLost.Location = New System.Drawing.Point(922, 27)
        Me.labLost.Name = "labLost"
        Me.labLost.Size = New System.Drawing.Size(55, 15)
        Me.labLost.TabIndex = 583
        '
        'labSearch
        '
        Me.labSearch.BackColor = System.Drawing.Color.Transparent
        Me.labSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSearch.Location = New System.Drawing.Point(654, 56)
        Me.labSearch.Name = "labSearch"
        Me.labSearch.Size = New System.Drawing.Size(323, 15)
        Me.labSearch.TabIndex = 584
        '
        'labPart
        '
        Me.labPart.BackColor = System.Drawing.Color.Transparent
        Me.labPart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPart.Location = New System.Drawing.Point(654, 75)
        Me.labPart.Name = "labPart"
        Me.labPart.Size = New System.Drawing.Size(323, 15)
        Me.labPart.TabIndex = 585
        '
        'labRecent
        '
        Me.labRecent.BackColor = System.Drawing.Color.Transparent
        Me.labRecent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecent.Location = New System.Drawing.Point(654, 94)
        Me.labRecent.Name = "labRecent"
        Me.labRecent.Size = New System.Drawing.Size(287, 15)
        Me.labRecent.TabIndex = 586
        '
        'labFav
        '
        Me.labFav.BackColor = System.Drawing.Color.Transparent
        Me.labFav.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFav.Image = CType(resources.GetObject("labFav.Image"), System.Drawing.Image)
        Me.labFav.Location = New System.Drawing.Point(3, 119)
        Me.labFav.Name = "labFav"
        Me.labFav.Size = New System.Drawing.Size(32, 32)
        Me.labFav.TabIndex = 587
        Me.ToolTip1.SetToolTip(Me.labFav, "Set this path as default")
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'picPrint
        '
        Me.picPrint.BackColor = System.Drawing.Color.Transparent
        Me.picPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
        Me.picPrint.Location = New System.Drawing.Point(910, 147)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(25, 25)
        Me.picPrint.TabIndex = 588
        Me.picPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPrint, "Hard Copy Reports...")
        '
        'PrintDocument1
        '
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'picPage
        '
        Me.picPage.BackgroundImage = CType(resources.GetObject("picPage.BackgroundImage"), System.Drawing.Image)
        Me.picPage.Location = New System.Drawing.Point(-1, 34)
        Me.picPage.Name = "picPage"
        Me.picPage.Size = New System.Drawing.Size(19, 13)
        Me.picPage.TabIndex = 589
        Me.picPage.TabStop = False
        Me.picPage.Visible = False
        '
        'picCon
        '
        Me.picCon.BackColor = System.Drawing.Color.Transparent
        Me.picCon.Cursor = System.Windows.Forms.Cursors.Help
        Me.picCon.Image = CType(resources.GetObject("picCon.Image"), System.Drawing.Image)
        Me.picCon.Location = New System.Drawing.Point(3, 1)
        Me.picCon.Name = "picCon"
        Me.picCon.Size = New System.Drawing.Size(24, 24)
        Me.picCon.TabIndex = 590
        Me.picCon.TabStop = False
        '
        'lblUnder
        '
        Me.lblUnder.BackColor = System.Drawing.Color.Transparent
        Me.lblUnder.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblUnder.Image = CType(resources.GetObject("lblUnder.Image"), System.Drawing.Image)
        Me.lblUnder.Location = New System.Drawing.Point(807, 24)
        Me.lblUnder.Name = "lblUnder"
        Me.lblUnder.Size = New System.Drawing.Size(19, 20)
        Me.lblUnder.TabIndex = 636
        Me.lblUnder.Visible = False
        '
        'frmHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1023, 690)
        Me.Controls.Add(Me.lblUnder)
        Me.Controls.Add(Me.labLeague)
        Me.Controls.Add(Me.panPath)
        Me.Controls.Add(Me.picCon)
        Me.Controls.Add(Me.picPage)
        Me.Controls.Add(Me.labFav)
        Me.Controls.Add(Me.labRecent)
        Me.Controls.Add(Me.labPart)
        Me.Controls.Add(Me.labSearch)
        Me.Controls.Add(Me.labLost)
        Me.Controls.Add(Me.labWon)
        Me.Controls.Add(Me.labPlayed)
        Me.Controls.Add(Me.labPoint)
        Me.Controls.Add(Me.labCity)
        Me.Controls.Add(Me.labPrize)
        Me.Controls.Add(Me.PanPro)
        Me.Controls.Add(Me.lstTMN)
        Me.Controls.Add(Me.labFull)
        Me.Controls.Add(Me.picRep)
        Me.Controls.Add(Me.lblHtml1)
        Me.Controls.Add(Me.picPerson)
        Me.Controls.Add(Me.labFolder)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.labAlias)
        Me.Controls.Add(Me.Grid4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabHead)
        Me.Controls.Add(Me.picPrint)
        Me.Controls.Add(Me.labSkill)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmHistory"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.Text = "frmHistory"
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPath.ResumeLayout(False)
        Me.PanPro.ResumeLayout(False)
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picRep As System.Windows.Forms.PictureBox
    Friend WithEvents Grid4 As System.Windows.Forms.ListBox
    Friend WithEvents labAlias As System.Windows.Forms.Label
    Friend WithEvents picPerson As System.Windows.Forms.PictureBox
    Friend WithEvents labSkill As System.Windows.Forms.Label
    Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHtml1 As System.Windows.Forms.Label
    Friend WithEvents panPath As System.Windows.Forms.Panel
    Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents labFolder As System.Windows.Forms.Label
    Friend WithEvents labFull As System.Windows.Forms.Label
    Friend WithEvents lstTMN As System.Windows.Forms.ListBox
    Friend WithEvents LabHead As System.Windows.Forms.Label
    Friend WithEvents PanPro As System.Windows.Forms.Panel
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents labTour As System.Windows.Forms.Label
    Friend WithEvents labPrize As System.Windows.Forms.Label
    Friend WithEvents labLeague As System.Windows.Forms.Label
    Friend WithEvents labCity As System.Windows.Forms.Label
    Friend WithEvents labPoint As System.Windows.Forms.Label
    Friend WithEvents labPlayed As System.Windows.Forms.Label
    Friend WithEvents labWon As System.Windows.Forms.Label
    Friend WithEvents labLost As System.Windows.Forms.Label
    Friend WithEvents labSearch As System.Windows.Forms.Label
    Friend WithEvents labPart As System.Windows.Forms.Label
    Friend WithEvents labRecent As System.Windows.Forms.Label
    Friend WithEvents butComp As System.Windows.Forms.Button
    Friend WithEvents butReset As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labFav As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents picPrint As System.Windows.Forms.PictureBox
    Friend WithEvents picPage As System.Windows.Forms.PictureBox
    Friend WithEvents picCon As System.Windows.Forms.PictureBox
    Friend WithEvents lblUnder As System.Windows.Forms.Label
End Class
