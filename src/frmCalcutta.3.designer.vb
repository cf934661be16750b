Partial Class frmCalcutta
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcutta))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblHtmlSQL = New System.Windows.Forms.Label()
        Me.labDual = New System.Windows.Forms.Label()
        Me.picPR = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.LabREADME = New System.Windows.Forms.Label()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.PicGrid = New System.Windows.Forms.Panel()
        Me.txtGridPay = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.lblNoPrize = New System.Windows.Forms.Label()
        Me._imaHelp_0 = New System.Windows.Forms.PictureBox()
        Me.cmdCalcList = New System.Windows.Forms.Button()
        Me.cmdCalcutta = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.butAuction = New System.Windows.Forms.Button()
        Me._optPaid_0 = New System.Windows.Forms.RadioButton()
        Me._txtWager_6 = New System.Windows.Forms.TextBox()
        Me._txtWager_5 = New System.Windows.Forms.TextBox()
        Me._optPaid_1 = New System.Windows.Forms.RadioButton()
        Me.Command6 = New System.Windows.Forms.Button()
        Me._txtWager_4 = New System.Windows.Forms.TextBox()
        Me._txtWager_3 = New System.Windows.Forms.TextBox()
        Me._txtWager_2 = New System.Windows.Forms.TextBox()
        Me._txtWager_1 = New System.Windows.Forms.TextBox()
        Me._txtWager_0 = New System.Windows.Forms.TextBox()
        Me._lblHist_24 = New System.Windows.Forms.Label()
        Me._lblHist_23 = New System.Windows.Forms.Label()
        Me._lblHist_5 = New System.Windows.Forms.Label()
        Me._imaHelp_3 = New System.Windows.Forms.PictureBox()
        Me.lblAlias = New System.Windows.Forms.Label()
        Me._lblWager_2 = New System.Windows.Forms.Label()
        Me._lblWager_1 = New System.Windows.Forms.Label()
        Me._lblWager_0 = New System.Windows.Forms.Label()
        Me._lblHist_6 = New System.Windows.Forms.Label()
        Me._lblHist_7 = New System.Windows.Forms.Label()
        Me._lblHist_8 = New System.Windows.Forms.Label()
        Me._lblHist_9 = New System.Windows.Forms.Label()
        Me._lblHist_10 = New System.Windows.Forms.Label()
        Me._lblHist_11 = New System.Windows.Forms.Label()
        Me._lblHist_12 = New System.Windows.Forms.Label()
        Me._lblHist_13 = New System.Windows.Forms.Label()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblCurCalc = New System.Windows.Forms.Label()
        Me._OptRetain_1 = New System.Windows.Forms.RadioButton()
        Me._OptRetain_0 = New System.Windows.Forms.RadioButton()
        Me.txtStamp = New System.Windows.Forms.TextBox()
        Me.txtOrg = New System.Windows.Forms.TextBox()
        Me._txtCharity_2 = New System.Windows.Forms.TextBox()
        Me._txtCharity_1 = New System.Windows.Forms.TextBox()
        Me.txtRetain = New System.Windows.Forms.TextBox()
        Me._txtCharity_0 = New System.Windows.Forms.TextBox()
        Me._imaHelp_2 = New System.Windows.Forms.PictureBox()
        Me._txtDcent_7 = New System.Windows.Forms.Label()
        Me._txtDcent_6 = New System.Windows.Forms.Label()
        Me._txtDcent_5 = New System.Windows.Forms.Label()
        Me._txtDcent_4 = New System.Windows.Forms.Label()
        Me._txtDcent_3 = New System.Windows.Forms.Label()
        Me._txtDcent_2 = New System.Windows.Forms.Label()
        Me._txtDcent_1 = New System.Windows.Forms.Label()
        Me._txtDcent_0 = New System.Windows.Forms.Label()
        Me._lblHist_22 = New System.Windows.Forms.Label()
        Me._lblHist_21 = New System.Windows.Forms.Label()
        Me.lblPer = New System.Windows.Forms.Label()
        Me._lblHist_20 = New System.Windows.Forms.Label()
        Me._lblHist_19 = New System.Windows.Forms.Label()
        Me._lblHist_18 = New System.Windows.Forms.Label()
        Me._lblHist_17 = New System.Windows.Forms.Label()
        Me._lblHist_16 = New System.Windows.Forms.Label()
        Me._lblHist_15 = New System.Windows.Forms.Label()
        Me._lblRank_7 = New System.Windows.Forms.Label()
        Me._lblRank_6 = New System.Windows.Forms.Label()
        Me._lblRank_5 = New System.Windows.Forms.Label()
        Me._lblRank_4 = New System.Windows.Forms.Label()
        Me._lblRank_3 = New System.Windows.Forms.Label()
        Me._lblRank_2 = New System.Windows.Forms.Label()
        Me._lblRank_1 = New System.Windows.Forms.Label()
        Me._lblRank_0 = New System.Windows.Forms.Label()
        Me._lblHist_14 = New System.Windows.Forms.Label()
        Me.txtpurse = New System.Windows.Forms.Label()
        Me._lblDcent_7 = New System.Windows.Forms.Label()
        Me._lblDcent_6 = New System.Windows.Forms.Label()
        Me._lblDcent_5 = New System.Windows.Forms.Label()
        Me._lblDcent_4 = New System.Windows.Forms.Label()
        Me._lblDcent_3 = New System.Windows.Forms.Label()
        Me._lblDcent_2 = New System.Windows.Forms.Label()
        Me._lblDcent_1 = New System.Windows.Forms.Label()
        Me._lblDcent_0 = New System.Windows.Forms.Label()
        Me._lblHist_1 = New System.Windows.Forms.Label()
        Me._lblHist_2 = New System.Windows.Forms.Label()
        Me.lstPLR = New System.Windows.Forms.ListBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblBIG = New System.Windows.Forms.Label()
        Me.OptRetain = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.imaHelp = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblCP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblDcent = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblHist = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblRank = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblWager = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optPaid = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtCharity = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtDcent = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtWager = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.lblTour = New System.Windows.Forms.Label()
        Me.butStart = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picRep = New System.Windows.Forms.PictureBox()
        Me.picPerson = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.NextMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabBidNow = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.labHammer = New System.Windows.Forms.Label()
        CType(Me.picPR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.PicGrid.SuspendLayout()
        CType(Me._imaHelp_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me._imaHelp_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imaHelp_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRetain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imaHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDcent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDcent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.IsBalloon = True
        '
        'lblHtmlSQL
        '
        Me.lblHtmlSQL.AutoSize = True
        Me.lblHtmlSQL.BackColor = System.Drawing.Color.Transparent
        Me.lblHtmlSQL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtmlSQL.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHtmlSQL.ForeColor = System.Drawing.Color.White
        Me.lblHtmlSQL.Location = New System.Drawing.Point(941, 40)
        Me.lblHtmlSQL.Name = "lblHtmlSQL"
        Me.lblHtmlSQL.Size = New System.Drawing.Size(41, 12)
        Me.lblHtmlSQL.TabIndex = 311
        Me.lblHtmlSQL.Text = "To HTML"
        Me.ToolTip1.SetToolTip(Me.lblHtmlSQL, "Export Listing to HTML")
        '
        'labDual
        '
        Me.labDual.BackColor = System.Drawing.Color.Transparent
        Me.labDual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDual.Image = CType(resources.GetObject("labDual.Image"), System.Drawing.Image)
        Me.labDual.Location = New System.Drawing.Point(998, 4)
        Me.labDual.Name = "labDual"
        Me.labDual.Size = New System.Drawing.Size(14, 14)
        Me.labDual.TabIndex = 607
        Me.ToolTip1.SetToolTip(Me.labDual, "Move to Next Monitor")
        '
        'picPR
        '
        Me.picPR.BackColor = System.Drawing.Color.Transparent
        Me.picPR.BackgroundImage = CType(resources.GetObject("picPR.BackgroundImage"), System.Drawing.Image)
        Me.picPR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPR.Location = New System.Drawing.Point(84, 3)
        Me.picPR.Name = "picPR"
        Me.picPR.Size = New System.Drawing.Size(39, 41)
        Me.picPR.TabIndex = 612
        Me.picPR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPR, "Player History")
        Me.picPR.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.White
        Me.Frame1.Controls.Add(Me.LabREADME)
        Me.Frame1.Controls.Add(Me.Command5)
        Me.Frame1.Controls.Add(Me.Command7)
        Me.Frame1.Controls.Add(Me.PicGrid)
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.Command2)
        Me.Frame1.Controls.Add(Me.Command3)
        Me.Frame1.Controls.Add(Me.lblNoPrize)
        Me.Frame1.Controls.Add(Me._imaHelp_0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(105, 333)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(348, 203)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "myAuction payout table"
        '
        'LabREADME
        '
        Me.LabREADME.BackColor = System.Drawing.Color.White
        Me.LabREADME.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabREADME.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabREADME.ForeColor = System.Drawing.Color.Blue
        Me.LabREADME.Location = New System.Drawing.Point(7, 133)
        Me.LabREADME.Name = "LabREADME"
        Me.LabREADME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabREADME.Size = New System.Drawing.Size(122, 15)
        Me.LabREADME.TabIndex = 507
        Me.LabREADME.Text = "Modified Format README"
        Me.LabREADME.Visible = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.Color.Black
        Me.Command5.Location = New System.Drawing.Point(287, 143)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(42, 17)
        Me.Command5.TabIndex = 82
        Me.Command5.Text = "Edit"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.Color.Black
        Me.Command7.Location = New System.Drawing.Point(9, 165)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(81, 32)
        Me.Command7.TabIndex = 83
        Me.Command7.TabStop = False
        Me.Command7.Text = "Undo change"
        Me.Command7.UseVisualStyleBackColor = False
        Me.Command7.Visible = False
        '
        'PicGrid
        '
        Me.PicGrid.BackColor = System.Drawing.Color.White
        Me.PicGrid.Controls.Add(Me.txtGridPay)
        Me.PicGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicGrid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicGrid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PicGrid.Location = New System.Drawing.Point(8, 17)
        Me.PicGrid.Name = "PicGrid"
        Me.PicGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicGrid.Size = New System.Drawing.Size(332, 114)
        Me.PicGrid.TabIndex = 25
        Me.PicGrid.TabStop = True
        '
        'txtGridPay
        '
        Me.txtGridPay.BackColor = System.Drawing.Color.White
        Me.txtGridPay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGridPay.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGridPay.Location = New System.Drawing.Point(208, 15)
        Me.txtGridPay.Name = "txtGridPay"
        Me.txtGridPay.Size = New System.Drawing.Size(40, 11)
        Me.txtGridPay.TabIndex = 29
        Me.txtGridPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGridPay.Visible = False
        Me.txtGridPay.WordWrap = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.Color.Black
        Me.Command1.Location = New System.Drawing.Point(258, 165)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(81, 32)
        Me.Command1.TabIndex = 24
        Me.Command1.TabStop = False
        Me.Command1.Text = "Set as new hall default"
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.Color.Black
        Me.Command2.Location = New System.Drawing.Point(92, 165)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(81, 32)
        Me.Command2.TabIndex = 23
        Me.Command2.TabStop = False
        Me.Command2.Text = "Load IP default"
        Me.Command2.UseVisualStyleBackColor = False
        Me.Command2.Visible = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.Color.Black
        Me.Command3.Location = New System.Drawing.Point(175, 165)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(81, 32)
        Me.Command3.TabIndex = 22
        Me.Command3.TabStop = False
        Me.Command3.Text = "Load Hall default"
        Me.Command3.UseVisualStyleBackColor = False
        Me.Command3.Visible = False
        '
        'lblNoPrize
        '
        Me.lblNoPrize.BackColor = System.Drawing.Color.White
        Me.lblNoPrize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoPrize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPrize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNoPrize.Location = New System.Drawing.Point(26, 148)
        Me.lblNoPrize.Name = "lblNoPrize"
        Me.lblNoPrize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoPrize.Size = New System.Drawing.Size(225, 14)
        Me.lblNoPrize.TabIndex = 98
        Me.lblNoPrize.Text = "No table allocation, 1st place gets all."
        Me.lblNoPrize.Visible = False
        '
        '_imaHelp_0
        '
        Me._imaHelp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imaHelp_0.Image = CType(resources.GetObject("_imaHelp_0.Image"), System.Drawing.Image)
        Me.imaHelp.SetIndex(Me._imaHelp_0, CType(0, Short))
        Me._imaHelp_0.Location = New System.Drawing.Point(329, 0)
        Me._imaHelp_0.Name = "_imaHelp_0"
        Me._imaHelp_0.Size = New System.Drawing.Size(16, 16)
        Me._imaHelp_0.TabIndex = 99
        Me._imaHelp_0.TabStop = False
        '
        'cmdCalcList
        '
        Me.cmdCalcList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCalcList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcList.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCalcList.Location = New System.Drawing.Point(918, 338)
        Me.cmdCalcList.Name = "cmdCalcList"
        Me.cmdCalcList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcList.Size = New System.Drawing.Size(52, 47)
        Me.cmdCalcList.TabIndex = 101
        Me.cmdCalcList.Text = "Print Wager Listing"
        Me.cmdCalcList.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCalcList.UseVisualStyleBackColor = False
        '
        'cmdCalcutta
        '
        Me.cmdCalcutta.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCalcutta.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcutta.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcutta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCalcutta.Location = New System.Drawing.Point(918, 392)
        Me.cmdCalcutta.Name = "cmdCalcutta"
        Me.cmdCalcutta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcutta.Size = New System.Drawing.Size(52, 61)
        Me.cmdCalcutta.TabIndex = 79
        Me.cmdCalcutta.TabStop = False
        Me.cmdCalcutta.Text = "Detailed Report"
        Me.cmdCalcutta.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.White
        Me.Frame3.Controls.Add(Me.butAuction)
        Me.Frame3.Controls.Add(Me._optPaid_0)
        Me.Frame3.Controls.Add(Me._txtWager_6)
        Me.Frame3.Controls.Add(Me._txtWager_5)
        Me.Frame3.Controls.Add(Me._optPaid_1)
        Me.Frame3.Controls.Add(Me.Command6)
        Me.Frame3.Controls.Add(Me._txtWager_4)
        Me.Frame3.Controls.Add(Me._txtWager_3)
        Me.Frame3.Controls.Add(Me._txtWager_2)
        Me.Frame3.Controls.Add(Me._txtWager_1)
        Me.Frame3.Controls.Add(Me._txtWager_0)
        Me.Frame3.Controls.Add(Me._lblHist_24)
        Me.Frame3.Controls.Add(Me._lblHist_23)
        Me.Frame3.Controls.Add(Me._lblHist_5)
        Me.Frame3.Controls.Add(Me._imaHelp_3)
        Me.Frame3.Controls.Add(Me.lblAlias)
        Me.Frame3.Controls.Add(Me._lblWager_2)
        Me.Frame3.Controls.Add(Me._lblWager_1)
        Me.Frame3.Controls.Add(Me._lblWager_0)
        Me.Frame3.Controls.Add(Me._lblHist_6)
        Me.Frame3.Controls.Add(Me._lblHist_7)
        Me.Frame3.Controls.Add(Me._lblHist_8)
        Me.Frame3.Controls.Add(Me._lblHist_9)
        Me.Frame3.Controls.Add(Me._lblHist_10)
        Me.Frame3.Controls.Add(Me._lblHist_11)
        Me.Frame3.Controls.Add(Me._lblHist_12)
        Me.Frame3.Controls.Add(Me._lblHist_13)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(698, 333)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(219, 203)
        Me.Frame3.TabIndex = 39
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Wager information:"
        '
        'butAuction
        '
        Me.butAuction.BackColor = System.Drawing.Color.Silver
        Me.butAuction.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAuction.ForeColor = System.Drawing.Color.Navy
        Me.butAuction.Location = New System.Drawing.Point(11, 179)
        Me.butAuction.Name = "butAuction"
        Me.butAuction.Size = New System.Drawing.Size(34, 20)
        Me.butAuction.TabIndex = 103
        Me.butAuction.Text = "Start"
        Me.butAuction.UseVisualStyleBackColor = False
        Me.butAuction.Visible = False
        '
        '_optPaid_0
        '
        Me._optPaid_0.BackColor = System.Drawing.Color.White
        Me._optPaid_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPaid_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPaid_0.ForeColor = System.Drawing.Color.Black
        Me.optPaid.SetIndex(Me._optPaid_0, CType(0, Short))
        Me._optPaid_0.Location = New System.Drawing.Point(172, 47)
        Me._optPaid_0.Name = "_optPaid_0"
        Me._optPaid_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPaid_0.Size = New System.Drawing.Size(40, 14)
        Me._optPaid_0.TabIndex = 94
        Me._optPaid_0.Text = "No"
        Me._optPaid_0.UseVisualStyleBackColor = False
        '
        '_txtWager_6
        '
        Me._txtWager_6.AcceptsReturn = True
        Me._txtWager_6.BackColor = System.Drawing.Color.White
        Me._txtWager_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_6.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_6, CType(6, Short))
        Me._txtWager_6.Location = New System.Drawing.Point(64, 32)
        Me._txtWager_6.MaxLength = 25
        Me._txtWager_6.Name = "_txtWager_6"
        Me._txtWager_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_6.Size = New System.Drawing.Size(148, 11)
        Me._txtWager_6.TabIndex = 9
        '
        '_txtWager_5
        '
        Me._txtWager_5.AcceptsReturn = True
        Me._txtWager_5.BackColor = System.Drawing.Color.White
        Me._txtWager_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_5.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_5, CType(5, Short))
        Me._txtWager_5.Location = New System.Drawing.Point(64, 107)
        Me._txtWager_5.MaxLength = 34
        Me._txtWager_5.Name = "_txtWager_5"
        Me._txtWager_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_5.Size = New System.Drawing.Size(147, 11)
        Me._txtWager_5.TabIndex = 14
        '
        '_optPaid_1
        '
        Me._optPaid_1.BackColor = System.Drawing.Color.White
        Me._optPaid_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPaid_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPaid_1.ForeColor = System.Drawing.Color.Black
        Me.optPaid.SetIndex(Me._optPaid_1, CType(1, Short))
        Me._optPaid_1.Location = New System.Drawing.Point(134, 46)
        Me._optPaid_1.Name = "_optPaid_1"
        Me._optPaid_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPaid_1.Size = New System.Drawing.Size(42, 15)
        Me._optPaid_1.TabIndex = 95
        Me._optPaid_1.Text = "Yes"
        Me._optPaid_1.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.Color.Silver
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.Color.Navy
        Me.Command6.Location = New System.Drawing.Point(51, 179)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(164, 20)
        Me.Command6.TabIndex = 58
        Me.Command6.TabStop = False
        Me.Command6.Text = "Register wager info"
        Me.Command6.UseVisualStyleBackColor = False
        '
        '_txtWager_4
        '
        Me._txtWager_4.AcceptsReturn = True
        Me._txtWager_4.BackColor = System.Drawing.Color.White
        Me._txtWager_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_4.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_4, CType(4, Short))
        Me._txtWager_4.Location = New System.Drawing.Point(64, 47)
        Me._txtWager_4.MaxLength = 8
        Me._txtWager_4.Name = "_txtWager_4"
        Me._txtWager_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_4.Size = New System.Drawing.Size(43, 11)
        Me._txtWager_4.TabIndex = 10
        '
        '_txtWager_3
        '
        Me._txtWager_3.AcceptsReturn = True
        Me._txtWager_3.BackColor = System.Drawing.Color.White
        Me._txtWager_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_3.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_3, CType(3, Short))
        Me._txtWager_3.Location = New System.Drawing.Point(64, 92)
        Me._txtWager_3.MaxLength = 30
        Me._txtWager_3.Name = "_txtWager_3"
        Me._txtWager_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_3.Size = New System.Drawing.Size(148, 11)
        Me._txtWager_3.TabIndex = 13
        '
        '_txtWager_2
        '
        Me._txtWager_2.AcceptsReturn = True
        Me._txtWager_2.BackColor = System.Drawing.Color.White
        Me._txtWager_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_2.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_2, CType(2, Short))
        Me._txtWager_2.Location = New System.Drawing.Point(64, 77)
        Me._txtWager_2.MaxLength = 25
        Me._txtWager_2.Name = "_txtWager_2"
        Me._txtWager_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_2.Size = New System.Drawing.Size(148, 11)
        Me._txtWager_2.TabIndex = 12
        '
        '_txtWager_1
        '
        Me._txtWager_1.AcceptsReturn = True
        Me._txtWager_1.BackColor = System.Drawing.Color.White
        Me._txtWager_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_1.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_1, CType(1, Short))
        Me._txtWager_1.Location = New System.Drawing.Point(64, 62)
        Me._txtWager_1.MaxLength = 30
        Me._txtWager_1.Name = "_txtWager_1"
        Me._txtWager_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_1.Size = New System.Drawing.Size(148, 11)
        Me._txtWager_1.TabIndex = 11
        '
        '_txtWager_0
        '
        Me._txtWager_0.AcceptsReturn = True
        Me._txtWager_0.BackColor = System.Drawing.Color.White
        Me._txtWager_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtWager_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWager_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWager_0.ForeColor = System.Drawing.Color.Black
        Me.txtWager.SetIndex(Me._txtWager_0, CType(0, Short))
        Me._txtWager_0.Location = New System.Drawing.Point(64, 17)
        Me._txtWager_0.MaxLength = 0
        Me._txtWager_0.Name = "_txtWager_0"
        Me._txtWager_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWager_0.Size = New System.Drawing.Size(148, 11)
        Me._txtWager_0.TabIndex = 8
        '
        '_lblHist_24
        '
        Me._lblHist_24.BackColor = System.Drawing.Color.White
        Me._lblHist_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_24.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_24, CType(24, Short))
        Me._lblHist_24.Location = New System.Drawing.Point(11, 32)
        Me._lblHist_24.Name = "_lblHist_24"
        Me._lblHist_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_24.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_24.TabIndex = 97
        Me._lblHist_24.Text = "ID card:"
        '
        '_lblHist_23
        '
        Me._lblHist_23.BackColor = System.Drawing.Color.White
        Me._lblHist_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_23.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_23, CType(23, Short))
        Me._lblHist_23.Location = New System.Drawing.Point(11, 107)
        Me._lblHist_23.Name = "_lblHist_23"
        Me._lblHist_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_23.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_23.TabIndex = 96
        Me._lblHist_23.Text = "Memo:"
        '
        '_lblHist_5
        '
        Me._lblHist_5.BackColor = System.Drawing.Color.White
        Me._lblHist_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_5.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_5, CType(5, Short))
        Me._lblHist_5.Location = New System.Drawing.Point(108, 47)
        Me._lblHist_5.Name = "_lblHist_5"
        Me._lblHist_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_5.Size = New System.Drawing.Size(26, 14)
        Me._lblHist_5.TabIndex = 93
        Me._lblHist_5.Text = "Paid:"
        '
        '_imaHelp_3
        '
        Me._imaHelp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._imaHelp_3.Image = CType(resources.GetObject("_imaHelp_3.Image"), System.Drawing.Image)
        Me.imaHelp.SetIndex(Me._imaHelp_3, CType(3, Short))
        Me._imaHelp_3.Location = New System.Drawing.Point(199, 0)
        Me._imaHelp_3.Name = "_imaHelp_3"
        Me._imaHelp_3.Size = New System.Drawing.Size(15, 15)
        Me._imaHelp_3.TabIndex = 102
        Me._imaHelp_3.TabStop = False
        '
        'lblAlias
        '
        Me.lblAlias.BackColor = System.Drawing.Color.White
        Me.lblAlias.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlias.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAlias.Location = New System.Drawing.Point(3, 151)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlias.Size = New System.Drawing.Size(213, 22)
        Me.lblAlias.TabIndex = 59
        Me.lblAlias.Text = "Auction:"
        Me.lblAlias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_lblWager_2
        '
        Me._lblWager_2.BackColor = System.Drawing.Color.White
        Me._lblWager_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWager_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblWager_2.ForeColor = System.Drawing.Color.Black
        Me.lblWager.SetIndex(Me._lblWager_2, CType(2, Short))
        Me._lblWager_2.Location = New System.Drawing.Point(147, 121)
        Me._lblWager_2.Name = "_lblWager_2"
        Me._lblWager_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWager_2.Size = New System.Drawing.Size(66, 14)
        Me._lblWager_2.TabIndex = 18
        '
        '_lblWager_1
        '
        Me._lblWager_1.BackColor = System.Drawing.Color.White
        Me._lblWager_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWager_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblWager_1.ForeColor = System.Drawing.Color.Black
        Me.lblWager.SetIndex(Me._lblWager_1, CType(1, Short))
        Me._lblWager_1.Location = New System.Drawing.Point(68, 136)
        Me._lblWager_1.Name = "_lblWager_1"
        Me._lblWager_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWager_1.Size = New System.Drawing.Size(144, 14)
        Me._lblWager_1.TabIndex = 19
        '
        '_lblWager_0
        '
        Me._lblWager_0.BackColor = System.Drawing.Color.White
        Me._lblWager_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWager_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblWager_0.ForeColor = System.Drawing.Color.Black
        Me.lblWager.SetIndex(Me._lblWager_0, CType(0, Short))
        Me._lblWager_0.Location = New System.Drawing.Point(64, 121)
        Me._lblWager_0.Name = "_lblWager_0"
        Me._lblWager_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWager_0.Size = New System.Drawing.Size(28, 14)
        Me._lblWager_0.TabIndex = 17
        '
        '_lblHist_6
        '
        Me._lblHist_6.BackColor = System.Drawing.Color.White
        Me._lblHist_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_6.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_6, CType(6, Short))
        Me._lblHist_6.Location = New System.Drawing.Point(11, 17)
        Me._lblHist_6.Name = "_lblHist_6"
        Me._lblHist_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_6.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_6.TabIndex = 47
        Me._lblHist_6.Text = "Full name:"
        '
        '_lblHist_7
        '
        Me._lblHist_7.BackColor = System.Drawing.Color.White
        Me._lblHist_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_7.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_7, CType(7, Short))
        Me._lblHist_7.Location = New System.Drawing.Point(11, 62)
        Me._lblHist_7.Name = "_lblHist_7"
        Me._lblHist_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_7.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_7.TabIndex = 46
        Me._lblHist_7.Text = "Address:"
        '
        '_lblHist_8
        '
        Me._lblHist_8.BackColor = System.Drawing.Color.White
        Me._lblHist_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_8.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_8, CType(8, Short))
        Me._lblHist_8.Location = New System.Drawing.Point(11, 77)
        Me._lblHist_8.Name = "_lblHist_8"
        Me._lblHist_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_8.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_8.TabIndex = 45
        Me._lblHist_8.Text = "City, State:"
        '
        '_lblHist_9
        '
        Me._lblHist_9.BackColor = System.Drawing.Color.White
        Me._lblHist_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_9.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_9, CType(9, Short))
        Me._lblHist_9.Location = New System.Drawing.Point(11, 92)
        Me._lblHist_9.Name = "_lblHist_9"
        Me._lblHist_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_9.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_9.TabIndex = 44
        Me._lblHist_9.Text = "Contact :"
        '
        '_lblHist_10
        '
        Me._lblHist_10.BackColor = System.Drawing.Color.White
        Me._lblHist_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_10.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_10, CType(10, Short))
        Me._lblHist_10.Location = New System.Drawing.Point(11, 47)
        Me._lblHist_10.Name = "_lblHist_10"
        Me._lblHist_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_10.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_10.TabIndex = 43
        Me._lblHist_10.Text = "Wager $:"
        '
        '_lblHist_11
        '
        Me._lblHist_11.BackColor = System.Drawing.Color.White
        Me._lblHist_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_11.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_11, CType(11, Short))
        Me._lblHist_11.Location = New System.Drawing.Point(11, 121)
        Me._lblHist_11.Name = "_lblHist_11"
        Me._lblHist_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_11.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_11.TabIndex = 42
        Me._lblHist_11.Text = "Auction :"
        '
        '_lblHist_12
        '
        Me._lblHist_12.BackColor = System.Drawing.Color.White
        Me._lblHist_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_12.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_12, CType(12, Short))
        Me._lblHist_12.Location = New System.Drawing.Point(11, 136)
        Me._lblHist_12.Name = "_lblHist_12"
        Me._lblHist_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_12.Size = New System.Drawing.Size(54, 14)
        Me._lblHist_12.TabIndex = 41
        Me._lblHist_12.Text = "Competitor:"
        '
        '_lblHist_13
        '
        Me._lblHist_13.BackColor = System.Drawing.Color.White
        Me._lblHist_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_13.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_13, CType(13, Short))
        Me._lblHist_13.Location = New System.Drawing.Point(94, 121)
        Me._lblHist_13.Name = "_lblHist_13"
        Me._lblHist_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_13.Size = New System.Drawing.Size(52, 14)
        Me._lblHist_13.TabIndex = 40
        Me._lblHist_13.Text = "Prize won:"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.Enabled = False
        Me.Command8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.Color.Black
        Me.Command8.Location = New System.Drawing.Point(926, 540)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(82, 19)
        Me.Command8.TabIndex = 92
        Me.Command8.TabStop = False
        Me.Command8.Text = "Print receipt"
        Me.Command8.UseVisualStyleBackColor = False
        Me.Command8.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.White
        Me.Frame2.Controls.Add(Me.PictureBox2)
        Me.Frame2.Controls.Add(Me.lblCurCalc)
        Me.Frame2.Controls.Add(Me._OptRetain_1)
        Me.Frame2.Controls.Add(Me._OptRetain_0)
        Me.Frame2.Controls.Add(Me.txtStamp)
        Me.Frame2.Controls.Add(Me.txtOrg)
        Me.Frame2.Controls.Add(Me._txtCharity_2)
        Me.Frame2.Controls.Add(Me._txtCharity_1)
        Me.Frame2.Controls.Add(Me.txtRetain)
        Me.Frame2.Controls.Add(Me._txtCharity_0)
        Me.Frame2.Controls.Add(Me._imaHelp_2)
        Me.Frame2.Controls.Add(Me._txtDcent_7)
        Me.Frame2.Controls.Add(Me._txtDcent_6)
        Me.Frame2.Controls.Add(Me._txtDcent_5)
        Me.Frame2.Controls.Add(Me._txtDcent_4)
        Me.Frame2.Controls.Add(Me._txtDcent_3)
        Me.Frame2.Controls.Add(Me._txtDcent_2)
        Me.Frame2.Controls.Add(Me._txtDcent_1)
        Me.Frame2.Controls.Add(Me._txtDcent_0)
        Me.Frame2.Controls.Add(Me._lblHist_22)
        Me.Frame2.Controls.Add(Me._lblHist_21)
        Me.Frame2.Controls.Add(Me.lblPer)
        Me.Frame2.Controls.Add(Me._lblHist_20)
        Me.Frame2.Controls.Add(Me._lblHist_19)
        Me.Frame2.Controls.Add(Me._lblHist_18)
        Me.Frame2.Controls.Add(Me._lblHist_17)
        Me.Frame2.Controls.Add(Me._lblHist_16)
        Me.Frame2.Controls.Add(Me._lblHist_15)
        Me.Frame2.Controls.Add(Me._lblRank_7)
        Me.Frame2.Controls.Add(Me._lblRank_6)
        Me.Frame2.Controls.Add(Me._lblRank_5)
        Me.Frame2.Controls.Add(Me._lblRank_4)
        Me.Frame2.Controls.Add(Me._lblRank_3)
        Me.Frame2.Controls.Add(Me._lblRank_2)
        Me.Frame2.Controls.Add(Me._lblRank_1)
        Me.Frame2.Controls.Add(Me._lblRank_0)
        Me.Frame2.Controls.Add(Me._lblHist_14)
        Me.Frame2.Controls.Add(Me.txtpurse)
        Me.Frame2.Controls.Add(Me._lblDcent_7)
        Me.Frame2.Controls.Add(Me._lblDcent_6)
        Me.Frame2.Controls.Add(Me._lblDcent_5)
        Me.Frame2.Controls.Add(Me._lblDcent_4)
        Me.Frame2.Controls.Add(Me._lblDcent_3)
        Me.Frame2.Controls.Add(Me._lblDcent_2)
        Me.Frame2.Controls.Add(Me._lblDcent_1)
        Me.Frame2.Controls.Add(Me._lblDcent_0)
        Me.Frame2.Controls.Add(Me._lblHist_1)
        Me.Frame2.Controls.Add(Me._lblHist_2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(455, 333)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(241, 203)
        Me.Frame2.TabIndex = 35
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Calcutta summary and details"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(222, 139)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox2.TabIndex = 92
        Me.PictureBox2.TabStop = False
        '
        'lblCurCalc
        '
        Me.lblCurCalc.BackColor = System.Drawing.Color.White
        Me.lblCurCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurCalc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurCalc.ForeColor = System.Drawing.Color.Black
        Me.lblCurCalc.Location = New System.Drawing.Point(82, 123)
        Me.lblCurCalc.Name = "lblCurCalc"
        Me.lblCurCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurCalc.Size = New System.Drawing.Size(53, 14)
        Me.lblCurCalc.TabIndex = 81
        '
        '_OptRetain_1
        '
        Me._OptRetain_1.BackColor = System.Drawing.Color.White
        Me._OptRetain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRetain_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRetain_1.ForeColor = System.Drawing.Color.Black
        Me.OptRetain.SetIndex(Me._OptRetain_1, CType(1, Short))
        Me._OptRetain_1.Location = New System.Drawing.Point(180, 62)
        Me._OptRetain_1.Name = "_OptRetain_1"
        Me._OptRetain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRetain_1.Size = New System.Drawing.Size(54, 13)
        Me._OptRetain_1.TabIndex = 9
        Me._OptRetain_1.Text = "Other"
        Me._OptRetain_1.UseVisualStyleBackColor = False
        '
        '_OptRetain_0
        '
        Me._OptRetain_0.BackColor = System.Drawing.Color.White
        Me._OptRetain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRetain_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRetain_0.ForeColor = System.Drawing.Color.Black
        Me.OptRetain.SetIndex(Me._OptRetain_0, CType(0, Short))
        Me._OptRetain_0.Location = New System.Drawing.Point(142, 62)
        Me._OptRetain_0.Name = "_OptRetain_0"
        Me._OptRetain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRetain_0.Size = New System.Drawing.Size(41, 13)
        Me._OptRetain_0.TabIndex = 8
        Me._OptRetain_0.Text = "Hall"
        Me._OptRetain_0.UseVisualStyleBackColor = False
        '
        'txtStamp
        '
        Me.txtStamp.AcceptsReturn = True
        Me.txtStamp.BackColor = System.Drawing.Color.White
        Me.txtStamp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStamp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStamp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStamp.ForeColor = System.Drawing.Color.Black
        Me.txtStamp.Location = New System.Drawing.Point(157, 17)
        Me.txtStamp.MaxLength = 12
        Me.txtStamp.Name = "txtStamp"
        Me.txtStamp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStamp.Size = New System.Drawing.Size(77, 11)
        Me.txtStamp.TabIndex = 2
        '
        'txtOrg
        '
        Me.txtOrg.AcceptsReturn = True
        Me.txtOrg.BackColor = System.Drawing.Color.White
        Me.txtOrg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOrg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrg.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrg.ForeColor = System.Drawing.Color.Black
        Me.txtOrg.Location = New System.Drawing.Point(72, 32)
        Me.txtOrg.MaxLength = 30
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrg.Size = New System.Drawing.Size(162, 11)
        Me.txtOrg.TabIndex = 3
        '
        '_txtCharity_2
        '
        Me._txtCharity_2.AcceptsReturn = True
        Me._txtCharity_2.BackColor = System.Drawing.Color.White
        Me._txtCharity_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtCharity_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCharity_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCharity_2.ForeColor = System.Drawing.Color.Black
        Me.txtCharity.SetIndex(Me._txtCharity_2, CType(2, Short))
        Me._txtCharity_2.Location = New System.Drawing.Point(68, 106)
        Me._txtCharity_2.MaxLength = 30
        Me._txtCharity_2.Name = "_txtCharity_2"
        Me._txtCharity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCharity_2.Size = New System.Drawing.Size(166, 11)
        Me._txtCharity_2.TabIndex = 7
        '
        '_txtCharity_1
        '
        Me._txtCharity_1.AcceptsReturn = True
        Me._txtCharity_1.BackColor = System.Drawing.Color.White
        Me._txtCharity_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtCharity_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCharity_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCharity_1.ForeColor = System.Drawing.Color.Black
        Me.txtCharity.SetIndex(Me._txtCharity_1, CType(1, Short))
        Me._txtCharity_1.Location = New System.Drawing.Point(68, 91)
        Me._txtCharity_1.MaxLength = 30
        Me._txtCharity_1.Name = "_txtCharity_1"
        Me._txtCharity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCharity_1.Size = New System.Drawing.Size(166, 11)
        Me._txtCharity_1.TabIndex = 6
        '
        'txtRetain
        '
        Me.txtRetain.AcceptsReturn = True
        Me.txtRetain.BackColor = System.Drawing.Color.White
        Me.txtRetain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRetain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRetain.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetain.ForeColor = System.Drawing.Color.Black
        Me.txtRetain.Location = New System.Drawing.Point(187, 47)
        Me.txtRetain.MaxLength = 0
        Me.txtRetain.Name = "txtRetain"
        Me.txtRetain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRetain.Size = New System.Drawing.Size(33, 11)
        Me.txtRetain.TabIndex = 4
        Me.txtRetain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtCharity_0
        '
        Me._txtCharity_0.AcceptsReturn = True
        Me._txtCharity_0.BackColor = System.Drawing.Color.White
        Me._txtCharity_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._txtCharity_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCharity_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCharity_0.ForeColor = System.Drawing.Color.Black
        Me.txtCharity.SetIndex(Me._txtCharity_0, CType(0, Short))
        Me._txtCharity_0.Location = New System.Drawing.Point(68, 76)
        Me._txtCharity_0.MaxLength = 30
        Me._txtCharity_0.Name = "_txtCharity_0"
        Me._txtCharity_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCharity_0.Size = New System.Drawing.Size(166, 11)
        Me._txtCharity_0.TabIndex = 5
        '
        '_imaHelp_2
        '
        Me._imaHelp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imaHelp_2.Image = CType(resources.GetObject("_imaHelp_2.Image"), System.Drawing.Image)
        Me.imaHelp.SetIndex(Me._imaHelp_2, CType(2, Short))
        Me._imaHelp_2.Location = New System.Drawing.Point(223, 0)
        Me._imaHelp_2.Name = "_imaHelp_2"
        Me._imaHelp_2.Size = New System.Drawing.Size(15, 15)
        Me._imaHelp_2.TabIndex = 10
        Me._imaHelp_2.TabStop = False
        '
        '_txtDcent_7
        '
        Me._txtDcent_7.BackColor = System.Drawing.Color.White
        Me._txtDcent_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_7.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_7, CType(7, Short))
        Me._txtDcent_7.Location = New System.Drawing.Point(154, 185)
        Me._txtDcent_7.Name = "_txtDcent_7"
        Me._txtDcent_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_7.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_7.TabIndex = 91
        Me._txtDcent_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_6
        '
        Me._txtDcent_6.BackColor = System.Drawing.Color.White
        Me._txtDcent_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_6.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_6, CType(6, Short))
        Me._txtDcent_6.Location = New System.Drawing.Point(154, 171)
        Me._txtDcent_6.Name = "_txtDcent_6"
        Me._txtDcent_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_6.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_6.TabIndex = 90
        Me._txtDcent_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_5
        '
        Me._txtDcent_5.BackColor = System.Drawing.Color.White
        Me._txtDcent_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_5.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_5, CType(5, Short))
        Me._txtDcent_5.Location = New System.Drawing.Point(154, 157)
        Me._txtDcent_5.Name = "_txtDcent_5"
        Me._txtDcent_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_5.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_5.TabIndex = 89
        Me._txtDcent_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_4
        '
        Me._txtDcent_4.BackColor = System.Drawing.Color.White
        Me._txtDcent_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_4.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_4, CType(4, Short))
        Me._txtDcent_4.Location = New System.Drawing.Point(154, 143)
        Me._txtDcent_4.Name = "_txtDcent_4"
        Me._txtDcent_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_4.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_4.TabIndex = 88
        Me._txtDcent_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_3
        '
        Me._txtDcent_3.BackColor = System.Drawing.Color.White
        Me._txtDcent_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_3.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_3, CType(3, Short))
        Me._txtDcent_3.Location = New System.Drawing.Point(32, 185)
        Me._txtDcent_3.Name = "_txtDcent_3"
        Me._txtDcent_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_3.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_3.TabIndex = 87
        Me._txtDcent_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_2
        '
        Me._txtDcent_2.BackColor = System.Drawing.Color.White
        Me._txtDcent_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_2.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_2, CType(2, Short))
        Me._txtDcent_2.Location = New System.Drawing.Point(32, 171)
        Me._txtDcent_2.Name = "_txtDcent_2"
        Me._txtDcent_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_2.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_2.TabIndex = 86
        Me._txtDcent_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_1
        '
        Me._txtDcent_1.BackColor = System.Drawing.Color.White
        Me._txtDcent_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_1.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_1, CType(1, Short))
        Me._txtDcent_1.Location = New System.Drawing.Point(32, 157)
        Me._txtDcent_1.Name = "_txtDcent_1"
        Me._txtDcent_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_1.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_1.TabIndex = 85
        Me._txtDcent_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtDcent_0
        '
        Me._txtDcent_0.BackColor = System.Drawing.Color.White
        Me._txtDcent_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtDcent_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDcent_0.ForeColor = System.Drawing.Color.Black
        Me.txtDcent.SetIndex(Me._txtDcent_0, CType(0, Short))
        Me._txtDcent_0.Location = New System.Drawing.Point(32, 143)
        Me._txtDcent_0.Name = "_txtDcent_0"
        Me._txtDcent_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDcent_0.Size = New System.Drawing.Size(52, 13)
        Me._txtDcent_0.TabIndex = 84
        Me._txtDcent_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblHist_22
        '
        Me._lblHist_22.BackColor = System.Drawing.Color.White
        Me._lblHist_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_22.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_22, CType(22, Short))
        Me._lblHist_22.Location = New System.Drawing.Point(133, 122)
        Me._lblHist_22.Name = "_lblHist_22"
        Me._lblHist_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_22.Size = New System.Drawing.Size(48, 15)
        Me._lblHist_22.TabIndex = 80
        Me._lblHist_22.Text = "Ttl Prizes:"
        '
        '_lblHist_21
        '
        Me._lblHist_21.BackColor = System.Drawing.Color.White
        Me._lblHist_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_21.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_21, CType(21, Short))
        Me._lblHist_21.Location = New System.Drawing.Point(7, 17)
        Me._lblHist_21.Name = "_lblHist_21"
        Me._lblHist_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_21.Size = New System.Drawing.Size(150, 13)
        Me._lblHist_21.TabIndex = 77
        Me._lblHist_21.Text = "Gaming Stamp / board #"
        '
        'lblPer
        '
        Me.lblPer.BackColor = System.Drawing.Color.White
        Me.lblPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPer.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPer.ForeColor = System.Drawing.Color.Black
        Me.lblPer.Location = New System.Drawing.Point(68, 62)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPer.Size = New System.Drawing.Size(23, 13)
        Me.lblPer.TabIndex = 76
        Me.lblPer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblHist_20
        '
        Me._lblHist_20.BackColor = System.Drawing.Color.White
        Me._lblHist_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_20.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_20, CType(20, Short))
        Me._lblHist_20.Location = New System.Drawing.Point(91, 62)
        Me._lblHist_20.Name = "_lblHist_20"
        Me._lblHist_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_20.Size = New System.Drawing.Size(51, 13)
        Me._lblHist_20.TabIndex = 75
        Me._lblHist_20.Text = "% going to:"
        '
        '_lblHist_19
        '
        Me._lblHist_19.BackColor = System.Drawing.Color.White
        Me._lblHist_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_19.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_19, CType(19, Short))
        Me._lblHist_19.Location = New System.Drawing.Point(7, 106)
        Me._lblHist_19.Name = "_lblHist_19"
        Me._lblHist_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_19.Size = New System.Drawing.Size(58, 13)
        Me._lblHist_19.TabIndex = 74
        Me._lblHist_19.Text = "City/State:"
        '
        '_lblHist_18
        '
        Me._lblHist_18.BackColor = System.Drawing.Color.White
        Me._lblHist_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_18.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_18, CType(18, Short))
        Me._lblHist_18.Location = New System.Drawing.Point(7, 91)
        Me._lblHist_18.Name = "_lblHist_18"
        Me._lblHist_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_18.Size = New System.Drawing.Size(58, 13)
        Me._lblHist_18.TabIndex = 73
        Me._lblHist_18.Text = "Address:"
        '
        '_lblHist_17
        '
        Me._lblHist_17.BackColor = System.Drawing.Color.White
        Me._lblHist_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_17.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_17, CType(17, Short))
        Me._lblHist_17.Location = New System.Drawing.Point(7, 76)
        Me._lblHist_17.Name = "_lblHist_17"
        Me._lblHist_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_17.Size = New System.Drawing.Size(58, 13)
        Me._lblHist_17.TabIndex = 72
        Me._lblHist_17.Text = "Beneficiary:"
        '
        '_lblHist_16
        '
        Me._lblHist_16.BackColor = System.Drawing.Color.White
        Me._lblHist_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_16.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_16, CType(16, Short))
        Me._lblHist_16.Location = New System.Drawing.Point(7, 62)
        Me._lblHist_16.Name = "_lblHist_16"
        Me._lblHist_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_16.Size = New System.Drawing.Size(58, 13)
        Me._lblHist_16.TabIndex = 71
        Me._lblHist_16.Text = "Remainder:"
        '
        '_lblHist_15
        '
        Me._lblHist_15.BackColor = System.Drawing.Color.White
        Me._lblHist_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_15.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_15, CType(15, Short))
        Me._lblHist_15.Location = New System.Drawing.Point(7, 32)
        Me._lblHist_15.Name = "_lblHist_15"
        Me._lblHist_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_15.Size = New System.Drawing.Size(63, 13)
        Me._lblHist_15.TabIndex = 70
        Me._lblHist_15.Text = "Organized by:"
        '
        '_lblRank_7
        '
        Me._lblRank_7.AutoSize = True
        Me._lblRank_7.BackColor = System.Drawing.Color.White
        Me._lblRank_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_7.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_7, CType(7, Short))
        Me._lblRank_7.Location = New System.Drawing.Point(131, 185)
        Me._lblRank_7.Name = "_lblRank_7"
        Me._lblRank_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_7.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_7.TabIndex = 69
        Me._lblRank_7.Text = "8th-"
        '
        '_lblRank_6
        '
        Me._lblRank_6.AutoSize = True
        Me._lblRank_6.BackColor = System.Drawing.Color.White
        Me._lblRank_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_6.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_6, CType(6, Short))
        Me._lblRank_6.Location = New System.Drawing.Point(131, 171)
        Me._lblRank_6.Name = "_lblRank_6"
        Me._lblRank_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_6.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_6.TabIndex = 68
        Me._lblRank_6.Text = "7th-"
        '
        '_lblRank_5
        '
        Me._lblRank_5.AutoSize = True
        Me._lblRank_5.BackColor = System.Drawing.Color.White
        Me._lblRank_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_5.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_5, CType(5, Short))
        Me._lblRank_5.Location = New System.Drawing.Point(131, 157)
        Me._lblRank_5.Name = "_lblRank_5"
        Me._lblRank_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_5.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_5.TabIndex = 67
        Me._lblRank_5.Text = "6th-"
        '
        '_lblRank_4
        '
        Me._lblRank_4.AutoSize = True
        Me._lblRank_4.BackColor = System.Drawing.Color.White
        Me._lblRank_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_4.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_4, CType(4, Short))
        Me._lblRank_4.Location = New System.Drawing.Point(131, 143)
        Me._lblRank_4.Name = "_lblRank_4"
        Me._lblRank_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_4.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_4.TabIndex = 66
        Me._lblRank_4.Text = "5th-"
        '
        '_lblRank_3
        '
        Me._lblRank_3.AutoSize = True
        Me._lblRank_3.BackColor = System.Drawing.Color.White
        Me._lblRank_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_3.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_3, CType(3, Short))
        Me._lblRank_3.Location = New System.Drawing.Point(11, 185)
        Me._lblRank_3.Name = "_lblRank_3"
        Me._lblRank_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_3.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_3.TabIndex = 65
        Me._lblRank_3.Text = "4th-"
        '
        '_lblRank_2
        '
        Me._lblRank_2.AutoSize = True
        Me._lblRank_2.BackColor = System.Drawing.Color.White
        Me._lblRank_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_2.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_2, CType(2, Short))
        Me._lblRank_2.Location = New System.Drawing.Point(11, 171)
        Me._lblRank_2.Name = "_lblRank_2"
        Me._lblRank_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_2.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_2.TabIndex = 64
        Me._lblRank_2.Text = "3rd-"
        '
        '_lblRank_1
        '
        Me._lblRank_1.AutoSize = True
        Me._lblRank_1.BackColor = System.Drawing.Color.White
        Me._lblRank_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_1.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_1, CType(1, Short))
        Me._lblRank_1.Location = New System.Drawing.Point(11, 157)
        Me._lblRank_1.Name = "_lblRank_1"
        Me._lblRank_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_1.Size = New System.Drawing.Size(23, 12)
        Me._lblRank_1.TabIndex = 63
        Me._lblRank_1.Text = "2nd-"
        '
        '_lblRank_0
        '
        Me._lblRank_0.AutoSize = True
        Me._lblRank_0.BackColor = System.Drawing.Color.White
        Me._lblRank_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRank_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRank_0.ForeColor = System.Drawing.Color.Black
        Me.lblRank.SetIndex(Me._lblRank_0, CType(0, Short))
        Me._lblRank_0.Location = New System.Drawing.Point(11, 143)
        Me._lblRank_0.Name = "_lblRank_0"
        Me._lblRank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRank_0.Size = New System.Drawing.Size(21, 12)
        Me._lblRank_0.TabIndex = 62
        Me._lblRank_0.Text = "1st-"
        '
        '_lblHist_14
        '
        Me._lblHist_14.BackColor = System.Drawing.Color.White
        Me._lblHist_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_14.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_14, CType(14, Short))
        Me._lblHist_14.Location = New System.Drawing.Point(7, 124)
        Me._lblHist_14.Name = "_lblHist_14"
        Me._lblHist_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_14.Size = New System.Drawing.Size(80, 12)
        Me._lblHist_14.TabIndex = 61
        Me._lblHist_14.Text = "Current Auction:"
        '
        'txtpurse
        '
        Me.txtpurse.BackColor = System.Drawing.Color.White
        Me.txtpurse.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtpurse.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpurse.ForeColor = System.Drawing.Color.Black
        Me.txtpurse.Location = New System.Drawing.Point(181, 123)
        Me.txtpurse.Name = "txtpurse"
        Me.txtpurse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtpurse.Size = New System.Drawing.Size(52, 14)
        Me.txtpurse.TabIndex = 60
        '
        '_lblDcent_7
        '
        Me._lblDcent_7.BackColor = System.Drawing.Color.White
        Me._lblDcent_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_7.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_7, CType(7, Short))
        Me._lblDcent_7.Location = New System.Drawing.Point(205, 185)
        Me._lblDcent_7.Name = "_lblDcent_7"
        Me._lblDcent_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_7.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_7.TabIndex = 57
        Me._lblDcent_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_6
        '
        Me._lblDcent_6.BackColor = System.Drawing.Color.White
        Me._lblDcent_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_6.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_6, CType(6, Short))
        Me._lblDcent_6.Location = New System.Drawing.Point(205, 171)
        Me._lblDcent_6.Name = "_lblDcent_6"
        Me._lblDcent_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_6.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_6.TabIndex = 56
        Me._lblDcent_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_5
        '
        Me._lblDcent_5.BackColor = System.Drawing.Color.White
        Me._lblDcent_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_5.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_5, CType(5, Short))
        Me._lblDcent_5.Location = New System.Drawing.Point(205, 157)
        Me._lblDcent_5.Name = "_lblDcent_5"
        Me._lblDcent_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_5.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_5.TabIndex = 55
        Me._lblDcent_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_4
        '
        Me._lblDcent_4.BackColor = System.Drawing.Color.White
        Me._lblDcent_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_4.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_4, CType(4, Short))
        Me._lblDcent_4.Location = New System.Drawing.Point(205, 143)
        Me._lblDcent_4.Name = "_lblDcent_4"
        Me._lblDcent_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_4.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_4.TabIndex = 54
        Me._lblDcent_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_3
        '
        Me._lblDcent_3.BackColor = System.Drawing.Color.White
        Me._lblDcent_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_3.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_3, CType(3, Short))
        Me._lblDcent_3.Location = New System.Drawing.Point(85, 185)
        Me._lblDcent_3.Name = "_lblDcent_3"
        Me._lblDcent_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_3.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_3.TabIndex = 53
        Me._lblDcent_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_2
        '
        Me._lblDcent_2.BackColor = System.Drawing.Color.White
        Me._lblDcent_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_2.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_2, CType(2, Short))
        Me._lblDcent_2.Location = New System.Drawing.Point(85, 171)
        Me._lblDcent_2.Name = "_lblDcent_2"
        Me._lblDcent_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_2.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_2.TabIndex = 52
        Me._lblDcent_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_1
        '
        Me._lblDcent_1.BackColor = System.Drawing.Color.White
        Me._lblDcent_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_1.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_1, CType(1, Short))
        Me._lblDcent_1.Location = New System.Drawing.Point(85, 157)
        Me._lblDcent_1.Name = "_lblDcent_1"
        Me._lblDcent_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_1.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_1.TabIndex = 51
        Me._lblDcent_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDcent_0
        '
        Me._lblDcent_0.BackColor = System.Drawing.Color.White
        Me._lblDcent_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDcent_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDcent_0.ForeColor = System.Drawing.Color.Black
        Me.lblDcent.SetIndex(Me._lblDcent_0, CType(0, Short))
        Me._lblDcent_0.Location = New System.Drawing.Point(85, 143)
        Me._lblDcent_0.Name = "_lblDcent_0"
        Me._lblDcent_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDcent_0.Size = New System.Drawing.Size(33, 13)
        Me._lblDcent_0.TabIndex = 50
        Me._lblDcent_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblHist_1
        '
        Me._lblHist_1.BackColor = System.Drawing.Color.White
        Me._lblHist_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_1.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_1, CType(1, Short))
        Me._lblHist_1.Location = New System.Drawing.Point(7, 47)
        Me._lblHist_1.Name = "_lblHist_1"
        Me._lblHist_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_1.Size = New System.Drawing.Size(178, 13)
        Me._lblHist_1.TabIndex = 37
        Me._lblHist_1.Text = "Prize allotment VS Total wager: "
        '
        '_lblHist_2
        '
        Me._lblHist_2.BackColor = System.Drawing.Color.White
        Me._lblHist_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHist_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHist_2.ForeColor = System.Drawing.Color.Black
        Me.lblHist.SetIndex(Me._lblHist_2, CType(2, Short))
        Me._lblHist_2.Location = New System.Drawing.Point(220, 47)
        Me._lblHist_2.Name = "_lblHist_2"
        Me._lblHist_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHist_2.Size = New System.Drawing.Size(14, 13)
        Me._lblHist_2.TabIndex = 36
        Me._lblHist_2.Text = "%"
        '
        'lstPLR
        '
        Me.lstPLR.BackColor = System.Drawing.Color.White
        Me.lstPLR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPLR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPLR.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPLR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lstPLR.ItemHeight = 18
        Me.lstPLR.Location = New System.Drawing.Point(107, 97)
        Me.lstPLR.Name = "lstPLR"
        Me.lstPLR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPLR.Size = New System.Drawing.Size(863, 180)
        Me.lstPLR.TabIndex = 1
        Me.lstPLR.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(89, 284)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(534, 27)
        Me.lblStatus.TabIndex = 78
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIG
        '
        Me.lblBIG.BackColor = System.Drawing.Color.Transparent
        Me.lblBIG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBIG.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBIG.ForeColor = System.Drawing.Color.Navy
        Me.lblBIG.Location = New System.Drawing.Point(107, 78)
        Me.lblBIG.Name = "lblBIG"
        Me.lblBIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBIG.Size = New System.Drawing.Size(878, 18)
        Me.lblBIG.TabIndex = 20
        Me.lblBIG.Text = "Alias        Sex Skill    Full name                 Auction winner               Wager"
        '
        'picGuard
        '
        Me.picGuard.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.picGuard.Location = New System.Drawing.Point(69, 555)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(13, 15)
        Me.picGuard.TabIndex = 106
        '
        'lblTour
        '
        Me.lblTour.BackColor = System.Drawing.Color.Transparent
        Me.lblTour.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTour.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTour.Location = New System.Drawing.Point(89, 40)
        Me.lblTour.Name = "lblTour"
        Me.lblTour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTour.Size = New System.Drawing.Size(831, 27)
        Me.lblTour.TabIndex = 115
        Me.lblTour.Text = "Evledor"
        Me.lblTour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butStart
        '
        Me.butStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.butStart.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.Image = CType(resources.GetObject("butStart.Image"), System.Drawing.Image)
        Me.butStart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butStart.Location = New System.Drawing.Point(919, 460)
        Me.butStart.Name = "butStart"
        Me.butStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.butStart.Size = New System.Drawing.Size(52, 76)
        Me.butStart.TabIndex = 117
        Me.butStart.TabStop = False
        Me.butStart.Text = "Sound Start of Auction"
        Me.butStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butStart.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'picRep
        '
        Me.picRep.BackColor = System.Drawing.Color.Transparent
        Me.picRep.Location = New System.Drawing.Point(13, 8)
        Me.picRep.Name = "picRep"
        Me.picRep.Size = New System.Drawing.Size(63, 88)
        Me.picRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRep.TabIndex = 126
        Me.picRep.TabStop = False
        '
        'picPerson
        '
        Me.picPerson.BackColor = System.Drawing.Color.Transparent
        Me.picPerson.Location = New System.Drawing.Point(13, 8)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.Size = New System.Drawing.Size(63, 88)
        Me.picPerson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPerson.TabIndex = 121
        Me.picPerson.TabStop = False
        Me.picPerson.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NextMonitorToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1017, 24)
        Me.MenuStrip1.TabIndex = 608
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'NextMonitorToolStripMenuItem
        '
        Me.NextMonitorToolStripMenuItem.Name = "NextMonitorToolStripMenuItem"
        Me.NextMonitorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.NextMonitorToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.NextMonitorToolStripMenuItem.Text = "Next Monitor"
        '
        'LabBidNow
        '
        Me.LabBidNow.AutoSize = True
        Me.LabBidNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.LabBidNow.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBidNow.ForeColor = System.Drawing.Color.DimGray
        Me.LabBidNow.Location = New System.Drawing.Point(426, 1)
        Me.LabBidNow.Name = "LabBidNow"
        Me.LabBidNow.Size = New System.Drawing.Size(142, 31)
        Me.LabBidNow.TabIndex = 613
        Me.LabBidNow.Text = "BID NOW!"
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'labHammer
        '
        Me.labHammer.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.labHammer.Enabled = False
        Me.labHammer.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHammer.ForeColor = System.Drawing.Color.DimGray
        Me.labHammer.Image = CType(resources.GetObject("labHammer.Image"), System.Drawing.Image)
        Me.labHammer.Location = New System.Drawing.Point(389, 1)
        Me.labHammer.Name = "labHammer"
        Me.labHammer.Size = New System.Drawing.Size(31, 31)
        Me.labHammer.TabIndex = 614
        '
        'frmCalcutta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1017, 573)
        Me.Controls.Add(Me.labHammer)
        Me.Controls.Add(Me.picPR)
        Me.Controls.Add(Me.picRep)
        Me.Controls.Add(Me.LabBidNow)
        Me.Controls.Add(Me.picPerson)
        Me.Controls.Add(Me.labDual)
        Me.Controls.Add(Me.lblHtmlSQL)
        Me.Controls.Add(Me.butStart)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.lblTour)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCalcList)
        Me.Controls.Add(Me.cmdCalcutta)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lstPLR)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblBIG)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalcutta"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "on load"
        CType(Me.picPR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.PicGrid.ResumeLayout(False)
        Me.PicGrid.PerformLayout()
        CType(Me._imaHelp_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me._imaHelp_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imaHelp_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRetain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDcent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDcent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
