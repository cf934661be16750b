<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIFrame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIFrame))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butLink = New System.Windows.Forms.Button()
        Me.txtLink = New System.Windows.Forms.TextBox()
        Me.lblSelText = New System.Windows.Forms.Label()
        Me.lblSelBack = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblPublish = New System.Windows.Forms.Label()
        Me.picGuard = New System.Windows.Forms.PictureBox()
        Me.lblMember = New System.Windows.Forms.Label()
        Me.lblTest = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Stat6 = New System.Windows.Forms.RadioButton()
        Me.Stat5 = New System.Windows.Forms.RadioButton()
        Me.Stat4 = New System.Windows.Forms.RadioButton()
        Me.Stat3 = New System.Windows.Forms.RadioButton()
        Me.Stat1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Stat0 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTourTid = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabVid = New System.Windows.Forms.Label()
        Me.picCon = New System.Windows.Forms.PictureBox()
        Me.PanNew = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panBR = New System.Windows.Forms.Panel()
        Me.labFargoOut = New System.Windows.Forms.Label()
        Me.panNewLink = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSearchLink = New System.Windows.Forms.TextBox()
        Me.txtListPrompt = New System.Windows.Forms.TextBox()
        Me.lblCreateLink = New System.Windows.Forms.Label()
        Me.txtListLink = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblManual = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.picGuard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanNew.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBR.SuspendLayout()
        Me.panNewLink.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(108, 275)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 109)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "Select all option and hit ""Create <iframe> Link"""
        Me.Label1.UseMnemonic = False
        '
        'butLink
        '
        Me.butLink.BackColor = System.Drawing.Color.White
        Me.butLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLink.ForeColor = System.Drawing.Color.Black
        Me.butLink.Location = New System.Drawing.Point(108, 387)
        Me.butLink.Name = "butLink"
        Me.butLink.Size = New System.Drawing.Size(124, 35)
        Me.butLink.TabIndex = 117
        Me.butLink.Text = "Generate Script"
        Me.butLink.UseVisualStyleBackColor = False
        '
        'txtLink
        '
        Me.txtLink.BackColor = System.Drawing.Color.White
        Me.txtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLink.Location = New System.Drawing.Point(108, 426)
        Me.txtLink.Multiline = True
        Me.txtLink.Name = "txtLink"
        Me.txtLink.Size = New System.Drawing.Size(372, 105)
        Me.txtLink.TabIndex = 118
        '
        'lblSelText
        '
        Me.lblSelText.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSelText.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelText.Location = New System.Drawing.Point(162, 44)
        Me.lblSelText.Name = "lblSelText"
        Me.lblSelText.Size = New System.Drawing.Size(133, 12)
        Me.lblSelText.TabIndex = 165
        Me.lblSelText.Text = "Select Text Color"
        Me.lblSelText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelBack
        '
        Me.lblSelBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSelBack.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelBack.Location = New System.Drawing.Point(162, 1)
        Me.lblSelBack.Name = "lblSelBack"
        Me.lblSelBack.Size = New System.Drawing.Size(133, 12)
        Me.lblSelBack.TabIndex = 164
        Me.lblSelBack.Text = "Select Background Color"
        Me.lblSelBack.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Gray
        Me.lblText.Location = New System.Drawing.Point(151, 82)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(147, 23)
        Me.lblText.TabIndex = 163
        Me.lblText.Text = "Label5"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        '
        'lblPublish
        '
        Me.lblPublish.BackColor = System.Drawing.Color.Transparent
        Me.lblPublish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPublish.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublish.ForeColor = System.Drawing.Color.Blue
        Me.lblPublish.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPublish.Location = New System.Drawing.Point(191, 116)
        Me.lblPublish.Name = "lblPublish"
        Me.lblPublish.Size = New System.Drawing.Size(58, 17)
        Me.lblPublish.TabIndex = 124
        Me.lblPublish.Text = "Upload"
        Me.lblPublish.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picGuard
        '
        Me.picGuard.BackColor = System.Drawing.Color.Transparent
        Me.picGuard.Location = New System.Drawing.Point(5, 229)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(11, 13)
        Me.picGuard.TabIndex = 125
        Me.picGuard.TabStop = False
        '
        'lblMember
        '
        Me.lblMember.BackColor = System.Drawing.Color.Transparent
        Me.lblMember.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMember.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMember.ForeColor = System.Drawing.Color.DarkGray
        Me.lblMember.Location = New System.Drawing.Point(585, 232)
        Me.lblMember.Name = "lblMember"
        Me.lblMember.Size = New System.Drawing.Size(252, 11)
        Me.lblMember.TabIndex = 126
        Me.lblMember.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTest
        '
        Me.lblTest.BackColor = System.Drawing.Color.Transparent
        Me.lblTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTest.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTest.ForeColor = System.Drawing.Color.Black
        Me.lblTest.Image = CType(resources.GetObject("lblTest.Image"), System.Drawing.Image)
        Me.lblTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTest.Location = New System.Drawing.Point(243, 387)
        Me.lblTest.Name = "lblTest"
        Me.lblTest.Size = New System.Drawing.Size(126, 36)
        Me.lblTest.TabIndex = 128
        Me.lblTest.Text = "Click here to test the script"
        Me.lblTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.Stat6)
        Me.Panel2.Controls.Add(Me.Stat5)
        Me.Panel2.Controls.Add(Me.Stat4)
        Me.Panel2.Controls.Add(Me.Stat3)
        Me.Panel2.Controls.Add(Me.Stat1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblPublish)
        Me.Panel2.Controls.Add(Me.Stat0)
        Me.Panel2.Location = New System.Drawing.Point(2, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(254, 139)
        Me.Panel2.TabIndex = 129
        '
        'Stat6
        '
        Me.Stat6.AutoSize = True
        Me.Stat6.BackColor = System.Drawing.Color.Transparent
        Me.Stat6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat6.Location = New System.Drawing.Point(4, 116)
        Me.Stat6.Name = "Stat6"
        Me.Stat6.Size = New System.Drawing.Size(122, 18)
        Me.Stat6.TabIndex = 5
        Me.Stat6.TabStop = True
        Me.Stat6.Text = " Tournament Deleted"
        Me.Stat6.UseVisualStyleBackColor = False
        '
        'Stat5
        '
        Me.Stat5.AutoSize = True
        Me.Stat5.BackColor = System.Drawing.Color.Transparent
        Me.Stat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat5.Location = New System.Drawing.Point(4, 93)
        Me.Stat5.Name = "Stat5"
        Me.Stat5.Size = New System.Drawing.Size(133, 18)
        Me.Stat5.TabIndex = 4
        Me.Stat5.TabStop = True
        Me.Stat5.Text = " Tournament Cancelled"
        Me.Stat5.UseVisualStyleBackColor = False
        '
        'Stat4
        '
        Me.Stat4.AutoSize = True
        Me.Stat4.BackColor = System.Drawing.Color.Transparent
        Me.Stat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat4.Location = New System.Drawing.Point(4, 70)
        Me.Stat4.Name = "Stat4"
        Me.Stat4.Size = New System.Drawing.Size(139, 18)
        Me.Stat4.TabIndex = 3
        Me.Stat4.TabStop = True
        Me.Stat4.Text = " Tournament Completed "
        Me.Stat4.UseVisualStyleBackColor = False
        '
        'Stat3
        '
        Me.Stat3.AutoSize = True
        Me.Stat3.BackColor = System.Drawing.Color.Transparent
        Me.Stat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat3.Location = New System.Drawing.Point(4, 47)
        Me.Stat3.Name = "Stat3"
        Me.Stat3.Size = New System.Drawing.Size(184, 18)
        Me.Stat3.TabIndex = 2
        Me.Stat3.TabStop = True
        Me.Stat3.Text = " Registration Closed / In Progress"
        Me.Stat3.UseVisualStyleBackColor = False
        '
        'Stat1
        '
        Me.Stat1.AutoSize = True
        Me.Stat1.BackColor = System.Drawing.Color.Transparent
        Me.Stat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat1.Location = New System.Drawing.Point(4, 24)
        Me.Stat1.Name = "Stat1"
        Me.Stat1.Size = New System.Drawing.Size(226, 18)
        Me.Stat1.TabIndex = 1
        Me.Stat1.TabStop = True
        Me.Stat1.Text = " Fully Booked.  All Registrations Confirmed"
        Me.Stat1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(216, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 33)
        Me.Label3.TabIndex = 567
        '
        'Stat0
        '
        Me.Stat0.AutoSize = True
        Me.Stat0.BackColor = System.Drawing.Color.Transparent
        Me.Stat0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Stat0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Stat0.Location = New System.Drawing.Point(4, 1)
        Me.Stat0.Name = "Stat0"
        Me.Stat0.Size = New System.Drawing.Size(193, 18)
        Me.Stat0.TabIndex = 0
        Me.Stat0.TabStop = True
        Me.Stat0.Text = " New / Now Accepting Registration"
        Me.Stat0.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(114, 250)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(270, 25)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Create Script for your Website"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTourTid
        '
        Me.LblTourTid.BackColor = System.Drawing.Color.Transparent
        Me.LblTourTid.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTourTid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTourTid.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.LblTourTid.Location = New System.Drawing.Point(545, 18)
        Me.LblTourTid.Name = "LblTourTid"
        Me.LblTourTid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTourTid.Size = New System.Drawing.Size(292, 16)
        Me.LblTourTid.TabIndex = 565
        Me.LblTourTid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(645, 43)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(172, 169)
        Me.PictureBox1.TabIndex = 566
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Click to view publishing example")
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.Location = New System.Drawing.Point(51, 11)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(21, 21)
        Me.LabVid.TabIndex = 619
        Me.ToolTip1.SetToolTip(Me.LabVid, "Online Video")
        '
        'picCon
        '
        Me.picCon.BackColor = System.Drawing.Color.Transparent
        Me.picCon.Cursor = System.Windows.Forms.Cursors.Help
        Me.picCon.Image = CType(resources.GetObject("picCon.Image"), System.Drawing.Image)
        Me.picCon.Location = New System.Drawing.Point(12, 3)
        Me.picCon.Name = "picCon"
        Me.picCon.Size = New System.Drawing.Size(32, 32)
        Me.picCon.TabIndex = 576
        Me.picCon.TabStop = False
        '
        'PanNew
        '
        Me.PanNew.BackColor = System.Drawing.Color.Black
        Me.PanNew.BackgroundImage = CType(resources.GetObject("PanNew.BackgroundImage"), System.Drawing.Image)
        Me.PanNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanNew.Controls.Add(Me.PictureBox14)
        Me.PanNew.Controls.Add(Me.txtWidth)
        Me.PanNew.Controls.Add(Me.Label7)
        Me.PanNew.Controls.Add(Me.Label6)
        Me.PanNew.Controls.Add(Me.panBR)
        Me.PanNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PanNew.Location = New System.Drawing.Point(486, 267)
        Me.PanNew.Name = "PanNew"
        Me.PanNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanNew.Size = New System.Drawing.Size(344, 266)
        Me.PanNew.TabIndex = 620
        Me.PanNew.TabStop = True
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(232, 75)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox14.TabIndex = 623
        Me.PictureBox14.TabStop = False
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.Color.Gray
        Me.txtWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWidth.Location = New System.Drawing.Point(192, 76)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(37, 13)
        Me.txtWidth.TabIndex = 621
        Me.txtWidth.Text = "1024"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(68, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 14)
        Me.Label7.TabIndex = 622
        Me.Label7.Text = "Allocated space for script:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(22, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(298, 24)
        Me.Label6.TabIndex = 166
        Me.Label6.Text = "Your color settings will be saved when generating the script"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panBR
        '
        Me.panBR.BackColor = System.Drawing.Color.Transparent
        Me.panBR.BackgroundImage = CType(resources.GetObject("panBR.BackgroundImage"), System.Drawing.Image)
        Me.panBR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panBR.Controls.Add(Me.lblSelBack)
        Me.panBR.Controls.Add(Me.lblSelText)
        Me.panBR.Controls.Add(Me.lblText)
        Me.panBR.Location = New System.Drawing.Point(22, 106)
        Me.panBR.Name = "panBR"
        Me.panBR.Size = New System.Drawing.Size(298, 114)
        Me.panBR.TabIndex = 167
        '
        'labFargoOut
        '
        Me.labFargoOut.BackColor = System.Drawing.Color.Transparent
        Me.labFargoOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.labFargoOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFargoOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labFargoOut.Location = New System.Drawing.Point(305, 18)
        Me.labFargoOut.Name = "labFargoOut"
        Me.labFargoOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labFargoOut.Size = New System.Drawing.Size(254, 16)
        Me.labFargoOut.TabIndex = 623
        '
        'panNewLink
        '
        Me.panNewLink.BackColor = System.Drawing.Color.White
        Me.panNewLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNewLink.Controls.Add(Me.PictureBox4)
        Me.panNewLink.Controls.Add(Me.PictureBox3)
        Me.panNewLink.Controls.Add(Me.PictureBox2)
        Me.panNewLink.Controls.Add(Me.Label10)
        Me.panNewLink.Controls.Add(Me.Label8)
        Me.panNewLink.Controls.Add(Me.Label5)
        Me.panNewLink.Controls.Add(Me.txtSearchLink)
        Me.panNewLink.Controls.Add(Me.txtListPrompt)
        Me.panNewLink.Controls.Add(Me.lblCreateLink)
        Me.panNewLink.Controls.Add(Me.txtListLink)
        Me.panNewLink.Controls.Add(Me.Label9)
        Me.panNewLink.Location = New System.Drawing.Point(367, 50)
        Me.panNewLink.Name = "panNewLink"
        Me.panNewLink.Size = New System.Drawing.Size(452, 165)
        Me.panNewLink.TabIndex = 624
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(431, 7)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox4.TabIndex = 629
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(431, 61)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox3.TabIndex = 627
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(431, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox2.TabIndex = 626
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label10.Location = New System.Drawing.Point(6, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(167, 25)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "      My Online Space"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(7, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 11)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "PROMPT:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(7, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 11)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "ORGANIZATION:"
        '
        'txtSearchLink
        '
        Me.txtSearchLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSearchLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchLink.Location = New System.Drawing.Point(106, 31)
        Me.txtSearchLink.Name = "txtSearchLink"
        Me.txtSearchLink.Size = New System.Drawing.Size(320, 20)
        Me.txtSearchLink.TabIndex = 6
        '
        'txtListPrompt
        '
        Me.txtListPrompt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtListPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtListPrompt.Location = New System.Drawing.Point(65, 57)
        Me.txtListPrompt.Name = "txtListPrompt"
        Me.txtListPrompt.Size = New System.Drawing.Size(361, 20)
        Me.txtListPrompt.TabIndex = 5
        '
        'lblCreateLink
        '
        Me.lblCreateLink.AutoSize = True
        Me.lblCreateLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCreateLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateLink.ForeColor = System.Drawing.Color.Purple
        Me.lblCreateLink.Location = New System.Drawing.Point(291, 5)
        Me.lblCreateLink.Name = "lblCreateLink"
        Me.lblCreateLink.Size = New System.Drawing.Size(73, 14)
        Me.lblCreateLink.TabIndex = 3
        Me.lblCreateLink.Text = "Create LINK..."
        Me.lblCreateLink.Visible = False
        '
        'txtListLink
        '
        Me.txtListLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtListLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtListLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListLink.Location = New System.Drawing.Point(8, 97)
        Me.txtListLink.Multiline = True
        Me.txtListLink.Name = "txtListLink"
        Me.txtListLink.Size = New System.Drawing.Size(436, 62)
        Me.txtListLink.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(7, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 14)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "HTML LINK:  "
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(98, 254)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox5.TabIndex = 630
        Me.PictureBox5.TabStop = False
        '
        'lblManual
        '
        Me.lblManual.BackColor = System.Drawing.Color.Transparent
        Me.lblManual.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblManual.Image = CType(resources.GetObject("lblManual.Image"), System.Drawing.Image)
        Me.lblManual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblManual.Location = New System.Drawing.Point(0, 6)
        Me.lblManual.Name = "lblManual"
        Me.lblManual.Size = New System.Drawing.Size(192, 17)
        Me.lblManual.TabIndex = 631
        Me.lblManual.Text = "            Manual Status Selection"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(236, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox6.TabIndex = 632
        Me.PictureBox6.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.lblManual)
        Me.Panel1.Location = New System.Drawing.Point(105, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(257, 165)
        Me.Panel1.TabIndex = 633
        '
        'frmIFrame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(857, 247)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.panNewLink)
        Me.Controls.Add(Me.labFargoOut)
        Me.Controls.Add(Me.PanNew)
        Me.Controls.Add(Me.LabVid)
        Me.Controls.Add(Me.picCon)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTourTid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTest)
        Me.Controls.Add(Me.lblMember)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.txtLink)
        Me.Controls.Add(Me.butLink)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIFrame"
        Me.Text = "frmIFrame"
        CType(Me.picGuard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanNew.ResumeLayout(False)
        Me.PanNew.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBR.ResumeLayout(False)
        Me.panNewLink.ResumeLayout(False)
        Me.panNewLink.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents butLink As Button
    Friend WithEvents txtLink As TextBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblPublish As Label
    Friend WithEvents picGuard As PictureBox
    Friend WithEvents lblMember As Label
    Friend WithEvents lblTest As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Stat5 As RadioButton
    Friend WithEvents Stat4 As RadioButton
    Friend WithEvents Stat3 As RadioButton
    Friend WithEvents Stat1 As RadioButton
    Friend WithEvents Stat0 As RadioButton
    Friend WithEvents Stat6 As RadioButton
    Public WithEvents Label2 As Label
    Public WithEvents LblTourTid As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents lblText As Label
    Friend WithEvents lblSelText As Label
    Friend WithEvents lblSelBack As Label
    Friend WithEvents picCon As PictureBox
    Friend WithEvents LabVid As Label
    Public WithEvents PanNew As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents panBR As Panel
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents PictureBox14 As PictureBox
    Public WithEvents labFargoOut As Label
    Friend WithEvents panNewLink As Panel
    Friend WithEvents txtListLink As TextBox
    Friend WithEvents lblCreateLink As Label
    Friend WithEvents txtListPrompt As TextBox
    Friend WithEvents txtSearchLink As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label5 As Label
    Public WithEvents Label10 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents lblManual As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Panel1 As Panel
End Class
