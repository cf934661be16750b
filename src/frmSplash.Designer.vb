<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
#Region "Windows Form Designer generated code "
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents imaSport As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imaSport = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblUpdateWar = New System.Windows.Forms.Label()
        Me.lblCant = New System.Windows.Forms.Label()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.lblOS = New System.Windows.Forms.Label()
        Me.panAPA = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picAPA = New System.Windows.Forms.PictureBox()
        Me.picBeta = New System.Windows.Forms.PictureBox()
        Me.panVer = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labVer = New System.Windows.Forms.Label()
        Me.panLog = New System.Windows.Forms.Panel()
        Me.panFlag = New System.Windows.Forms.Panel()
        Me.labPinLeft = New System.Windows.Forms.Label()
        Me.PicFlagHold = New System.Windows.Forms.PictureBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.panEASB = New System.Windows.Forms.Panel()
        Me.panSign = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labUserName = New System.Windows.Forms.Label()
        Me.picFargo = New System.Windows.Forms.PictureBox()
        Me.panMember = New System.Windows.Forms.Panel()
        Me.labMember = New System.Windows.Forms.Label()
        Me.labNew = New System.Windows.Forms.Label()
        Me.panCCS = New System.Windows.Forms.Panel()
        Me.picCCS = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.labOpenChip = New System.Windows.Forms.Label()
        Me.labDrag = New System.Windows.Forms.Label()
        Me.PGB = New System.Windows.Forms.ProgressBar()
        Me.panDownload = New System.Windows.Forms.Panel()
        Me.labCD = New System.Windows.Forms.Label()
        Me.labInstallNow = New System.Windows.Forms.Label()
        Me.labLater = New System.Windows.Forms.Label()
        CType(Me.imaSport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAPA.SuspendLayout()
        CType(Me.picAPA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVer.SuspendLayout()
        Me.panLog.SuspendLayout()
        Me.panFlag.SuspendLayout()
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSign.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFargo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMember.SuspendLayout()
        Me.panCCS.SuspendLayout()
        CType(Me.picCCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDownload.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUpdateWar
        '
        Me.lblUpdateWar.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateWar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdateWar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateWar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUpdateWar.Location = New System.Drawing.Point(20, 292)
        Me.lblUpdateWar.Name = "lblUpdateWar"
        Me.lblUpdateWar.Size = New System.Drawing.Size(303, 16)
        Me.lblUpdateWar.TabIndex = 7
        Me.lblUpdateWar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCant
        '
        Me.lblCant.BackColor = System.Drawing.Color.Transparent
        Me.lblCant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCant.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCant.Location = New System.Drawing.Point(17, 317)
        Me.lblCant.Name = "lblCant"
        Me.lblCant.Size = New System.Drawing.Size(489, 15)
        Me.lblCant.TabIndex = 9
        Me.lblCant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoading
        '
        Me.lblLoading.BackColor = System.Drawing.Color.Transparent
        Me.lblLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoading.ForeColor = System.Drawing.Color.Crimson
        Me.lblLoading.Location = New System.Drawing.Point(113, -2)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(258, 18)
        Me.lblLoading.TabIndex = 10
        Me.lblLoading.Text = "Loading please wait..."
        Me.lblLoading.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblOS
        '
        Me.lblOS.BackColor = System.Drawing.Color.Transparent
        Me.lblOS.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOS.ForeColor = System.Drawing.Color.Silver
        Me.lblOS.Location = New System.Drawing.Point(28, 2)
        Me.lblOS.Name = "lblOS"
        Me.lblOS.Size = New System.Drawing.Size(454, 13)
        Me.lblOS.TabIndex = 12
        Me.lblOS.Text = "Label1"
        Me.lblOS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panAPA
        '
        Me.panAPA.BackColor = System.Drawing.Color.Transparent
        Me.panAPA.Controls.Add(Me.Label1)
        Me.panAPA.Controls.Add(Me.picAPA)
        Me.panAPA.Location = New System.Drawing.Point(15, 164)
        Me.panAPA.Name = "panAPA"
        Me.panAPA.Size = New System.Drawing.Size(82, 92)
        Me.panAPA.TabIndex = 14
        Me.panAPA.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 33)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "APA Member Limited Edition"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAPA
        '
        Me.picAPA.BackgroundImage = CType(resources.GetObject("picAPA.BackgroundImage"), System.Drawing.Image)
        Me.picAPA.Location = New System.Drawing.Point(3, 0)
        Me.picAPA.Name = "picAPA"
        Me.picAPA.Size = New System.Drawing.Size(76, 52)
        Me.picAPA.TabIndex = 14
        Me.picAPA.TabStop = False
        '
        'picBeta
        '
        Me.picBeta.BackgroundImage = CType(resources.GetObject("picBeta.BackgroundImage"), System.Drawing.Image)
        Me.picBeta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picBeta.Image = CType(resources.GetObject("picBeta.Image"), System.Drawing.Image)
        Me.picBeta.InitialImage = Nothing
        Me.picBeta.Location = New System.Drawing.Point(195, 75)
        Me.picBeta.Name = "picBeta"
        Me.picBeta.Size = New System.Drawing.Size(77, 55)
        Me.picBeta.TabIndex = 15
        Me.picBeta.TabStop = False
        Me.picBeta.Visible = False
        '
        'panVer
        '
        Me.panVer.BackColor = System.Drawing.Color.Transparent
        Me.panVer.Controls.Add(Me.Label4)
        Me.panVer.Controls.Add(Me.Label3)
        Me.panVer.Controls.Add(Me.labVer)
        Me.panVer.Location = New System.Drawing.Point(10, 0)
        Me.panVer.Name = "panVer"
        Me.panVer.Size = New System.Drawing.Size(82, 92)
        Me.panVer.TabIndex = 20
        Me.panVer.Visible = False
        '
        'Label4
        '
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(8, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 23)
        Me.Label4.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(7, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 33)
        Me.Label3.TabIndex = 21
        '
        'labVer
        '
        Me.labVer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labVer.Location = New System.Drawing.Point(0, 40)
        Me.labVer.Name = "labVer"
        Me.labVer.Size = New System.Drawing.Size(82, 36)
        Me.labVer.TabIndex = 20
        Me.labVer.Text = "VS"
        Me.labVer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panLog
        '
        Me.panLog.BackgroundImage = CType(resources.GetObject("panLog.BackgroundImage"), System.Drawing.Image)
        Me.panLog.Controls.Add(Me.panFlag)
        Me.panLog.Controls.Add(Me.panEASB)
        Me.panLog.Controls.Add(Me.panSign)
        Me.panLog.Controls.Add(Me.picFargo)
        Me.panLog.Controls.Add(Me.panMember)
        Me.panLog.Controls.Add(Me.panCCS)
        Me.panLog.Controls.Add(Me.panAPA)
        Me.panLog.Controls.Add(Me.panVer)
        Me.panLog.Controls.Add(Me.picBeta)
        Me.panLog.Controls.Add(Me.lblLoading)
        Me.panLog.Controls.Add(Me.labOpenChip)
        Me.panLog.Location = New System.Drawing.Point(24, 29)
        Me.panLog.Name = "panLog"
        Me.panLog.Size = New System.Drawing.Size(471, 260)
        Me.panLog.TabIndex = 21
        '
        'panFlag
        '
        Me.panFlag.BackColor = System.Drawing.Color.Transparent
        Me.panFlag.Controls.Add(Me.labPinLeft)
        Me.panFlag.Controls.Add(Me.PicFlagHold)
        Me.panFlag.Controls.Add(Me.picFlag)
        Me.panFlag.Location = New System.Drawing.Point(304, 175)
        Me.panFlag.Name = "panFlag"
        Me.panFlag.Size = New System.Drawing.Size(40, 40)
        Me.panFlag.TabIndex = 683
        '
        'labPinLeft
        '
        Me.labPinLeft.Image = CType(resources.GetObject("labPinLeft.Image"), System.Drawing.Image)
        Me.labPinLeft.Location = New System.Drawing.Point(11, 1)
        Me.labPinLeft.Name = "labPinLeft"
        Me.labPinLeft.Size = New System.Drawing.Size(15, 15)
        Me.labPinLeft.TabIndex = 683
        '
        'PicFlagHold
        '
        Me.PicFlagHold.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PicFlagHold.Location = New System.Drawing.Point(26, 23)
        Me.PicFlagHold.Name = "PicFlagHold"
        Me.PicFlagHold.Size = New System.Drawing.Size(24, 18)
        Me.PicFlagHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicFlagHold.TabIndex = 682
        Me.PicFlagHold.TabStop = False
        Me.PicFlagHold.Visible = False
        '
        'picFlag
        '
        Me.picFlag.BackColor = System.Drawing.Color.Transparent
        Me.picFlag.Location = New System.Drawing.Point(0, 16)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(40, 25)
        Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFlag.TabIndex = 681
        Me.picFlag.TabStop = False
        '
        'panEASB
        '
        Me.panEASB.BackColor = System.Drawing.Color.Transparent
        Me.panEASB.BackgroundImage = CType(resources.GetObject("panEASB.BackgroundImage"), System.Drawing.Image)
        Me.panEASB.Location = New System.Drawing.Point(6, 154)
        Me.panEASB.Name = "panEASB"
        Me.panEASB.Size = New System.Drawing.Size(106, 106)
        Me.panEASB.TabIndex = 26
        Me.panEASB.Visible = False
        '
        'panSign
        '
        Me.panSign.BackgroundImage = CType(resources.GetObject("panSign.BackgroundImage"), System.Drawing.Image)
        Me.panSign.Controls.Add(Me.PictureBox1)
        Me.panSign.Controls.Add(Me.labUserName)
        Me.panSign.Location = New System.Drawing.Point(10, 168)
        Me.panSign.Name = "panSign"
        Me.panSign.Size = New System.Drawing.Size(272, 133)
        Me.panSign.TabIndex = 25
        Me.panSign.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(168, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 17)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'labUserName
        '
        Me.labUserName.BackColor = System.Drawing.Color.Transparent
        Me.labUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUserName.ForeColor = System.Drawing.Color.DimGray
        Me.labUserName.Location = New System.Drawing.Point(75, 58)
        Me.labUserName.Name = "labUserName"
        Me.labUserName.Size = New System.Drawing.Size(163, 16)
        Me.labUserName.TabIndex = 0
        '
        'picFargo
        '
        Me.picFargo.BackColor = System.Drawing.Color.Black
        Me.picFargo.BackgroundImage = CType(resources.GetObject("picFargo.BackgroundImage"), System.Drawing.Image)
        Me.picFargo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFargo.Image = CType(resources.GetObject("picFargo.Image"), System.Drawing.Image)
        Me.picFargo.Location = New System.Drawing.Point(286, 75)
        Me.picFargo.Name = "picFargo"
        Me.picFargo.Size = New System.Drawing.Size(111, 39)
        Me.picFargo.TabIndex = 27
        Me.picFargo.TabStop = False
        Me.picFargo.Visible = False
        '
        'panMember
        '
        Me.panMember.BackColor = System.Drawing.Color.Transparent
        Me.panMember.Controls.Add(Me.labMember)
        Me.panMember.Controls.Add(Me.labNew)
        Me.panMember.Location = New System.Drawing.Point(368, 158)
        Me.panMember.Name = "panMember"
        Me.panMember.Size = New System.Drawing.Size(100, 100)
        Me.panMember.TabIndex = 24
        Me.panMember.Visible = False
        '
        'labMember
        '
        Me.labMember.BackColor = System.Drawing.Color.Transparent
        Me.labMember.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMember.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labMember.Location = New System.Drawing.Point(14, 51)
        Me.labMember.Name = "labMember"
        Me.labMember.Size = New System.Drawing.Size(69, 15)
        Me.labMember.TabIndex = 23
        Me.labMember.Text = "MEMBER"
        Me.labMember.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labNew
        '
        Me.labNew.BackColor = System.Drawing.Color.Transparent
        Me.labNew.Image = CType(resources.GetObject("labNew.Image"), System.Drawing.Image)
        Me.labNew.Location = New System.Drawing.Point(0, 0)
        Me.labNew.Name = "labNew"
        Me.labNew.Size = New System.Drawing.Size(100, 100)
        Me.labNew.TabIndex = 21
        '
        'panCCS
        '
        Me.panCCS.BackColor = System.Drawing.Color.Black
        Me.panCCS.Controls.Add(Me.picCCS)
        Me.panCCS.Controls.Add(Me.Label2)
        Me.panCCS.Location = New System.Drawing.Point(164, 172)
        Me.panCCS.Name = "panCCS"
        Me.panCCS.Size = New System.Drawing.Size(82, 92)
        Me.panCCS.TabIndex = 22
        Me.panCCS.Visible = False
        '
        'picCCS
        '
        Me.picCCS.BackgroundImage = CType(resources.GetObject("picCCS.BackgroundImage"), System.Drawing.Image)
        Me.picCCS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picCCS.Location = New System.Drawing.Point(3, 0)
        Me.picCCS.Name = "picCCS"
        Me.picCCS.Size = New System.Drawing.Size(76, 61)
        Me.picCCS.TabIndex = 14
        Me.picCCS.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 33)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "CCS Member Limited Edition"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labOpenChip
        '
        Me.labOpenChip.BackColor = System.Drawing.Color.Transparent
        Me.labOpenChip.Image = CType(resources.GetObject("labOpenChip.Image"), System.Drawing.Image)
        Me.labOpenChip.Location = New System.Drawing.Point(13, 129)
        Me.labOpenChip.Name = "labOpenChip"
        Me.labOpenChip.Size = New System.Drawing.Size(60, 60)
        Me.labOpenChip.TabIndex = 680
        '
        'labDrag
        '
        Me.labDrag.BackColor = System.Drawing.Color.Transparent
        Me.labDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDrag.Image = CType(resources.GetObject("labDrag.Image"), System.Drawing.Image)
        Me.labDrag.Location = New System.Drawing.Point(500, 3)
        Me.labDrag.Name = "labDrag"
        Me.labDrag.Size = New System.Drawing.Size(15, 15)
        Me.labDrag.TabIndex = 611
        '
        'PGB
        '
        Me.PGB.ForeColor = System.Drawing.Color.OrangeRed
        Me.PGB.Location = New System.Drawing.Point(5, 7)
        Me.PGB.Name = "PGB"
        Me.PGB.Size = New System.Drawing.Size(199, 14)
        Me.PGB.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PGB.TabIndex = 612
        '
        'panDownload
        '
        Me.panDownload.Controls.Add(Me.labCD)
        Me.panDownload.Controls.Add(Me.PGB)
        Me.panDownload.Location = New System.Drawing.Point(23, 288)
        Me.panDownload.Name = "panDownload"
        Me.panDownload.Size = New System.Drawing.Size(472, 28)
        Me.panDownload.TabIndex = 614
        Me.panDownload.Visible = False
        '
        'labCD
        '
        Me.labCD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labCD.Image = CType(resources.GetObject("labCD.Image"), System.Drawing.Image)
        Me.labCD.Location = New System.Drawing.Point(210, 2)
        Me.labCD.Name = "labCD"
        Me.labCD.Size = New System.Drawing.Size(117, 25)
        Me.labCD.TabIndex = 616
        '
        'labInstallNow
        '
        Me.labInstallNow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labInstallNow.Image = CType(resources.GetObject("labInstallNow.Image"), System.Drawing.Image)
        Me.labInstallNow.Location = New System.Drawing.Point(325, 289)
        Me.labInstallNow.Name = "labInstallNow"
        Me.labInstallNow.Size = New System.Drawing.Size(117, 25)
        Me.labInstallNow.TabIndex = 615
        '
        'labLater
        '
        Me.labLater.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labLater.Image = CType(resources.GetObject("labLater.Image"), System.Drawing.Image)
        Me.labLater.Location = New System.Drawing.Point(448, 289)
        Me.labLater.Name = "labLater"
        Me.labLater.Size = New System.Drawing.Size(42, 25)
        Me.labLater.TabIndex = 616
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(517, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.panDownload)
        Me.Controls.Add(Me.labLater)
        Me.Controls.Add(Me.labInstallNow)
        Me.Controls.Add(Me.labDrag)
        Me.Controls.Add(Me.panLog)
        Me.Controls.Add(Me.lblOS)
        Me.Controls.Add(Me.lblCant)
        Me.Controls.Add(Me.lblUpdateWar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(987, 73)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.Opacity = 0R
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.imaSport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAPA.ResumeLayout(False)
        CType(Me.picAPA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVer.ResumeLayout(False)
        Me.panLog.ResumeLayout(False)
        Me.panFlag.ResumeLayout(False)
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSign.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFargo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMember.ResumeLayout(False)
        Me.panCCS.ResumeLayout(False)
        CType(Me.picCCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDownload.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents lblUpdateWar As System.Windows.Forms.Label
    Friend WithEvents lblCant As System.Windows.Forms.Label
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents lblOS As System.Windows.Forms.Label
    Friend WithEvents panAPA As System.Windows.Forms.Panel
    Friend WithEvents picAPA As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picBeta As System.Windows.Forms.PictureBox
    Friend WithEvents panVer As System.Windows.Forms.Panel
    Friend WithEvents labVer As System.Windows.Forms.Label
    Friend WithEvents panLog As System.Windows.Forms.Panel
    Friend WithEvents labNew As System.Windows.Forms.Label
    Friend WithEvents panCCS As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picCCS As System.Windows.Forms.PictureBox
    Friend WithEvents labDrag As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labMember As System.Windows.Forms.Label
    Friend WithEvents panMember As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panSign As System.Windows.Forms.Panel
    Friend WithEvents labUserName As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents panEASB As System.Windows.Forms.Panel
    Friend WithEvents picFargo As System.Windows.Forms.PictureBox
    Friend WithEvents labOpenChip As System.Windows.Forms.Label
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents PicFlagHold As System.Windows.Forms.PictureBox
    Friend WithEvents panFlag As System.Windows.Forms.Panel
    Friend WithEvents labPinLeft As System.Windows.Forms.Label
    Friend WithEvents PGB As System.Windows.Forms.ProgressBar
    Friend WithEvents panDownload As System.Windows.Forms.Panel
    Friend WithEvents labInstallNow As System.Windows.Forms.Label
    Friend WithEvents labLater As System.Windows.Forms.Label
    Friend WithEvents labCD As System.Windows.Forms.Label
End Class
