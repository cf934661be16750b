<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFargo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFargo))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblCheckGreen = New System.Windows.Forms.Label()
        Me.lblBad = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labEmail = New System.Windows.Forms.Label()
        Me.labCon = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMoreiNFO = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.lblPIcheck = New System.Windows.Forms.Label()
        Me.lblMRcheck = New System.Windows.Forms.Label()
        Me.lblCCcheck = New System.Windows.Forms.Label()
        Me.lblAScheck = New System.Windows.Forms.Label()
        Me.lblActiveSubscription = New System.Windows.Forms.Label()
        Me.lblICcheck = New System.Windows.Forms.Label()
        Me.lblVIcheck = New System.Windows.Forms.Label()
        Me.lblOIcheck = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCompCompleted = New System.Windows.Forms.Label()
        Me.lblMatchResults = New System.Windows.Forms.Label()
        Me.lblPLayerInfo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOrganization = New System.Windows.Forms.Label()
        Me.lblCheckGray = New System.Windows.Forms.Label()
        Me.lblWarn = New System.Windows.Forms.Label()
        Me.lblReview = New System.Windows.Forms.Label()
        Me.lblSubmit = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblPrtScreen = New System.Windows.Forms.Label()
        Me.LabVid = New System.Windows.Forms.Label()
        Me.lblApp = New System.Windows.Forms.Label()
        Me.lblSubImage = New System.Windows.Forms.Label()
        Me.lblCurImage = New System.Windows.Forms.Label()
        Me.panGuard = New System.Windows.Forms.Panel()
        Me.labFBullet = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.chkPrompt = New System.Windows.Forms.CheckBox()
        Me.lblFBGG = New System.Windows.Forms.Label()
        Me.lblFBgray = New System.Windows.Forms.Label()
        Me.lblFBpurple = New System.Windows.Forms.Label()
        Me.lblFBgreen = New System.Windows.Forms.Label()
        Me.lblFBred = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInfoFG = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFBX = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.labVersionWarning = New System.Windows.Forms.Label()
        Me.labVersion = New System.Windows.Forms.Label()
        Me.lblExportCSV = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(519, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox1.TabIndex = 574
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'lblCheckGreen
        '
        Me.lblCheckGreen.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckGreen.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCheckGreen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckGreen.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblCheckGreen.Image = CType(resources.GetObject("lblCheckGreen.Image"), System.Drawing.Image)
        Me.lblCheckGreen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckGreen.Location = New System.Drawing.Point(326, 40)
        Me.lblCheckGreen.Name = "lblCheckGreen"
        Me.lblCheckGreen.Size = New System.Drawing.Size(73, 15)
        Me.lblCheckGreen.TabIndex = 577
        Me.lblCheckGreen.Text = "Validated"
        Me.lblCheckGreen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBad
        '
        Me.lblBad.BackColor = System.Drawing.Color.Transparent
        Me.lblBad.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblBad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBad.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblBad.Image = CType(resources.GetObject("lblBad.Image"), System.Drawing.Image)
        Me.lblBad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBad.Location = New System.Drawing.Point(410, 40)
        Me.lblBad.Name = "lblBad"
        Me.lblBad.Size = New System.Drawing.Size(61, 15)
        Me.lblBad.TabIndex = 578
        Me.lblBad.Text = "Failed"
        Me.lblBad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.labEmail)
        Me.Panel1.Controls.Add(Me.labCon)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblMoreiNFO)
        Me.Panel1.Controls.Add(Me.txtInfo)
        Me.Panel1.Controls.Add(Me.lblPIcheck)
        Me.Panel1.Controls.Add(Me.lblMRcheck)
        Me.Panel1.Controls.Add(Me.lblCCcheck)
        Me.Panel1.Controls.Add(Me.lblAScheck)
        Me.Panel1.Controls.Add(Me.lblActiveSubscription)
        Me.Panel1.Controls.Add(Me.lblICcheck)
        Me.Panel1.Controls.Add(Me.lblVIcheck)
        Me.Panel1.Controls.Add(Me.lblOIcheck)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblCompCompleted)
        Me.Panel1.Controls.Add(Me.lblMatchResults)
        Me.Panel1.Controls.Add(Me.lblPLayerInfo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblOrganization)
        Me.Panel1.Location = New System.Drawing.Point(0, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(537, 212)
        Me.Panel1.TabIndex = 579
        '
        'labEmail
        '
        Me.labEmail.BackColor = System.Drawing.Color.Transparent
        Me.labEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labEmail.Image = CType(resources.GetObject("labEmail.Image"), System.Drawing.Image)
        Me.labEmail.Location = New System.Drawing.Point(2, 2)
        Me.labEmail.Name = "labEmail"
        Me.labEmail.Size = New System.Drawing.Size(20, 17)
        Me.labEmail.TabIndex = 640
        Me.ToolTip1.SetToolTip(Me.labEmail, "Send Data to Support")
        Me.labEmail.Visible = False
        '
        'labCon
        '
        Me.labCon.Image = CType(resources.GetObject("labCon.Image"), System.Drawing.Image)
        Me.labCon.Location = New System.Drawing.Point(158, 71)
        Me.labCon.Name = "labCon"
        Me.labCon.Size = New System.Drawing.Size(16, 16)
        Me.labCon.TabIndex = 585
        Me.ToolTip1.SetToolTip(Me.labCon, "Test Secure Connection")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(258, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2, 185)
        Me.Label2.TabIndex = 584
        '
        'lblMoreiNFO
        '
        Me.lblMoreiNFO.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoreiNFO.ForeColor = System.Drawing.Color.Gray
        Me.lblMoreiNFO.Location = New System.Drawing.Point(323, 1)
        Me.lblMoreiNFO.Name = "lblMoreiNFO"
        Me.lblMoreiNFO.Size = New System.Drawing.Size(132, 10)
        Me.lblMoreiNFO.TabIndex = 583
        Me.lblMoreiNFO.Text = "Additional Information"
        Me.lblMoreiNFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.Silver
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtInfo.Location = New System.Drawing.Point(270, 14)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(264, 185)
        Me.txtInfo.TabIndex = 582
        Me.txtInfo.TabStop = False
        '
        'lblPIcheck
        '
        Me.lblPIcheck.BackColor = System.Drawing.Color.White
        Me.lblPIcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPIcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblPIcheck.Location = New System.Drawing.Point(233, 184)
        Me.lblPIcheck.Name = "lblPIcheck"
        Me.lblPIcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblPIcheck.TabIndex = 19
        '
        'lblMRcheck
        '
        Me.lblMRcheck.BackColor = System.Drawing.Color.White
        Me.lblMRcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMRcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblMRcheck.Location = New System.Drawing.Point(233, 156)
        Me.lblMRcheck.Name = "lblMRcheck"
        Me.lblMRcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblMRcheck.TabIndex = 18
        '
        'lblCCcheck
        '
        Me.lblCCcheck.BackColor = System.Drawing.Color.White
        Me.lblCCcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCCcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCCcheck.Location = New System.Drawing.Point(233, 128)
        Me.lblCCcheck.Name = "lblCCcheck"
        Me.lblCCcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblCCcheck.TabIndex = 17
        '
        'lblAScheck
        '
        Me.lblAScheck.BackColor = System.Drawing.Color.White
        Me.lblAScheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAScheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblAScheck.Location = New System.Drawing.Point(233, 100)
        Me.lblAScheck.Name = "lblAScheck"
        Me.lblAScheck.Size = New System.Drawing.Size(15, 15)
        Me.lblAScheck.TabIndex = 16
        '
        'lblActiveSubscription
        '
        Me.lblActiveSubscription.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblActiveSubscription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveSubscription.ForeColor = System.Drawing.Color.Black
        Me.lblActiveSubscription.Location = New System.Drawing.Point(20, 100)
        Me.lblActiveSubscription.Name = "lblActiveSubscription"
        Me.lblActiveSubscription.Size = New System.Drawing.Size(205, 15)
        Me.lblActiveSubscription.TabIndex = 15
        Me.lblActiveSubscription.Text = "Active Seldato Subscription"
        '
        'lblICcheck
        '
        Me.lblICcheck.BackColor = System.Drawing.Color.White
        Me.lblICcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblICcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblICcheck.Location = New System.Drawing.Point(233, 15)
        Me.lblICcheck.Name = "lblICcheck"
        Me.lblICcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblICcheck.TabIndex = 14
        '
        'lblVIcheck
        '
        Me.lblVIcheck.BackColor = System.Drawing.Color.White
        Me.lblVIcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVIcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblVIcheck.Location = New System.Drawing.Point(233, 72)
        Me.lblVIcheck.Name = "lblVIcheck"
        Me.lblVIcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblVIcheck.TabIndex = 13
        '
        'lblOIcheck
        '
        Me.lblOIcheck.BackColor = System.Drawing.Color.White
        Me.lblOIcheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOIcheck.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblOIcheck.Location = New System.Drawing.Point(233, 44)
        Me.lblOIcheck.Name = "lblOIcheck"
        Me.lblOIcheck.Size = New System.Drawing.Size(15, 15)
        Me.lblOIcheck.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 14)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Active Internet connection"
        '
        'lblCompCompleted
        '
        Me.lblCompCompleted.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCompCompleted.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompCompleted.ForeColor = System.Drawing.Color.Black
        Me.lblCompCompleted.Location = New System.Drawing.Point(20, 128)
        Me.lblCompCompleted.Name = "lblCompCompleted"
        Me.lblCompCompleted.Size = New System.Drawing.Size(205, 15)
        Me.lblCompCompleted.TabIndex = 4
        Me.lblCompCompleted.Text = "Event qualified, completed and closed"
        '
        'lblMatchResults
        '
        Me.lblMatchResults.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblMatchResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatchResults.ForeColor = System.Drawing.Color.Black
        Me.lblMatchResults.Location = New System.Drawing.Point(20, 156)
        Me.lblMatchResults.Name = "lblMatchResults"
        Me.lblMatchResults.Size = New System.Drawing.Size(205, 15)
        Me.lblMatchResults.TabIndex = 3
        Me.lblMatchResults.Text = "All Match Results Properly Recorded"
        '
        'lblPLayerInfo
        '
        Me.lblPLayerInfo.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblPLayerInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLayerInfo.ForeColor = System.Drawing.Color.Black
        Me.lblPLayerInfo.Location = New System.Drawing.Point(20, 184)
        Me.lblPLayerInfo.Name = "lblPLayerInfo"
        Me.lblPLayerInfo.Size = New System.Drawing.Size(205, 15)
        Me.lblPLayerInfo.TabIndex = 2
        Me.lblPLayerInfo.Text = "Players Information Complete"
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Valid Tournament/Event Format"
        '
        'lblOrganization
        '
        Me.lblOrganization.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblOrganization.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganization.ForeColor = System.Drawing.Color.Black
        Me.lblOrganization.Location = New System.Drawing.Point(20, 44)
        Me.lblOrganization.Name = "lblOrganization"
        Me.lblOrganization.Size = New System.Drawing.Size(205, 15)
        Me.lblOrganization.TabIndex = 0
        Me.lblOrganization.Text = "Complete Organization Info"
        '
        'lblCheckGray
        '
        Me.lblCheckGray.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckGray.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblCheckGray.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckGray.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblCheckGray.Image = CType(resources.GetObject("lblCheckGray.Image"), System.Drawing.Image)
        Me.lblCheckGray.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckGray.Location = New System.Drawing.Point(234, 40)
        Me.lblCheckGray.Name = "lblCheckGray"
        Me.lblCheckGray.Size = New System.Drawing.Size(84, 15)
        Me.lblCheckGray.TabIndex = 581
        Me.lblCheckGray.Text = "In Progress"
        Me.lblCheckGray.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWarn
        '
        Me.lblWarn.BackColor = System.Drawing.Color.Transparent
        Me.lblWarn.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblWarn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarn.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblWarn.Image = CType(resources.GetObject("lblWarn.Image"), System.Drawing.Image)
        Me.lblWarn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWarn.Location = New System.Drawing.Point(516, 48)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(72, 15)
        Me.lblWarn.TabIndex = 580
        Me.lblWarn.Text = "Warning"
        Me.lblWarn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWarn.Visible = False
        '
        'lblReview
        '
        Me.lblReview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReview.Image = CType(resources.GetObject("lblReview.Image"), System.Drawing.Image)
        Me.lblReview.Location = New System.Drawing.Point(17, 297)
        Me.lblReview.Name = "lblReview"
        Me.lblReview.Size = New System.Drawing.Size(235, 36)
        Me.lblReview.TabIndex = 581
        '
        'lblSubmit
        '
        Me.lblSubmit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSubmit.Image = CType(resources.GetObject("lblSubmit.Image"), System.Drawing.Image)
        Me.lblSubmit.Location = New System.Drawing.Point(284, 297)
        Me.lblSubmit.Name = "lblSubmit"
        Me.lblSubmit.Size = New System.Drawing.Size(229, 36)
        Me.lblSubmit.TabIndex = 582
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.lblPrtScreen)
        Me.Panel2.Controls.Add(Me.LabVid)
        Me.Panel2.Controls.Add(Me.lblApp)
        Me.Panel2.Controls.Add(Me.lblSubImage)
        Me.Panel2.Controls.Add(Me.lblCurImage)
        Me.Panel2.Controls.Add(Me.panGuard)
        Me.Panel2.Controls.Add(Me.labFBullet)
        Me.Panel2.Controls.Add(Me.lblCheckGray)
        Me.Panel2.Controls.Add(Me.lblCheckGreen)
        Me.Panel2.Controls.Add(Me.lblWarn)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lblBad)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 65)
        Me.Panel2.TabIndex = 583
        '
        'lblPrtScreen
        '
        Me.lblPrtScreen.BackColor = System.Drawing.Color.DimGray
        Me.lblPrtScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrtScreen.Image = CType(resources.GetObject("lblPrtScreen.Image"), System.Drawing.Image)
        Me.lblPrtScreen.Location = New System.Drawing.Point(519, 0)
        Me.lblPrtScreen.Name = "lblPrtScreen"
        Me.lblPrtScreen.Size = New System.Drawing.Size(14, 14)
        Me.lblPrtScreen.TabIndex = 639
        Me.ToolTip1.SetToolTip(Me.lblPrtScreen, "Take a screenshot ready for pasting")
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.Location = New System.Drawing.Point(160, 18)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(21, 21)
        Me.LabVid.TabIndex = 638
        Me.ToolTip1.SetToolTip(Me.LabVid, "Online Tutorial Video")
        '
        'lblApp
        '
        Me.lblApp.AutoSize = True
        Me.lblApp.BackColor = System.Drawing.Color.Transparent
        Me.lblApp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblApp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApp.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblApp.Location = New System.Drawing.Point(14, 43)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(27, 14)
        Me.lblApp.TabIndex = 637
        Me.lblApp.Text = "APP"
        Me.ToolTip1.SetToolTip(Me.lblApp, "Go to FargoRate APP...")
        '
        'lblSubImage
        '
        Me.lblSubImage.Image = CType(resources.GetObject("lblSubImage.Image"), System.Drawing.Image)
        Me.lblSubImage.Location = New System.Drawing.Point(198, 40)
        Me.lblSubImage.Name = "lblSubImage"
        Me.lblSubImage.Size = New System.Drawing.Size(29, 20)
        Me.lblSubImage.TabIndex = 636
        Me.lblSubImage.Visible = False
        '
        'lblCurImage
        '
        Me.lblCurImage.Image = CType(resources.GetObject("lblCurImage.Image"), System.Drawing.Image)
        Me.lblCurImage.Location = New System.Drawing.Point(163, 40)
        Me.lblCurImage.Name = "lblCurImage"
        Me.lblCurImage.Size = New System.Drawing.Size(29, 20)
        Me.lblCurImage.TabIndex = 635
        Me.lblCurImage.Visible = False
        '
        'panGuard
        '
        Me.panGuard.BackColor = System.Drawing.Color.Transparent
        Me.panGuard.Location = New System.Drawing.Point(0, 51)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(24, 11)
        Me.panGuard.TabIndex = 582
        '
        'labFBullet
        '
        Me.labFBullet.BackColor = System.Drawing.Color.Transparent
        Me.labFBullet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFBullet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFBullet.ForeColor = System.Drawing.Color.White
        Me.labFBullet.Image = CType(resources.GetObject("labFBullet.Image"), System.Drawing.Image)
        Me.labFBullet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labFBullet.Location = New System.Drawing.Point(233, 13)
        Me.labFBullet.Name = "labFBullet"
        Me.labFBullet.Size = New System.Drawing.Size(287, 18)
        Me.labFBullet.TabIndex = 634
        Me.labFBullet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(285, 284)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(228, 10)
        Me.lblStatus.TabIndex = 584
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.UseMnemonic = False
        '
        'chkPrompt
        '
        Me.chkPrompt.Checked = True
        Me.chkPrompt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrompt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPrompt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrompt.ForeColor = System.Drawing.Color.Black
        Me.chkPrompt.Location = New System.Drawing.Point(47, 334)
        Me.chkPrompt.Name = "chkPrompt"
        Me.chkPrompt.Size = New System.Drawing.Size(466, 25)
        Me.chkPrompt.TabIndex = 585
        Me.chkPrompt.Text = "Prompt for any missing FargoRate info before processing a player's first match."
        Me.chkPrompt.UseVisualStyleBackColor = True
        '
        'lblFBGG
        '
        Me.lblFBGG.BackColor = System.Drawing.Color.Transparent
        Me.lblFBGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBGG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBGG.ForeColor = System.Drawing.Color.White
        Me.lblFBGG.Image = CType(resources.GetObject("lblFBGG.Image"), System.Drawing.Image)
        Me.lblFBGG.Location = New System.Drawing.Point(248, 393)
        Me.lblFBGG.Name = "lblFBGG"
        Me.lblFBGG.Size = New System.Drawing.Size(18, 18)
        Me.lblFBGG.TabIndex = 664
        Me.lblFBGG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFBgray
        '
        Me.lblFBgray.BackColor = System.Drawing.Color.Transparent
        Me.lblFBgray.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBgray.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBgray.ForeColor = System.Drawing.Color.White
        Me.lblFBgray.Image = CType(resources.GetObject("lblFBgray.Image"), System.Drawing.Image)
        Me.lblFBgray.Location = New System.Drawing.Point(12, 393)
        Me.lblFBgray.Name = "lblFBgray"
        Me.lblFBgray.Size = New System.Drawing.Size(18, 18)
        Me.lblFBgray.TabIndex = 663
        Me.lblFBgray.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFBpurple
        '
        Me.lblFBpurple.BackColor = System.Drawing.Color.Transparent
        Me.lblFBpurple.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBpurple.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBpurple.ForeColor = System.Drawing.Color.White
        Me.lblFBpurple.Image = CType(resources.GetObject("lblFBpurple.Image"), System.Drawing.Image)
        Me.lblFBpurple.Location = New System.Drawing.Point(448, 393)
        Me.lblFBpurple.Name = "lblFBpurple"
        Me.lblFBpurple.Size = New System.Drawing.Size(18, 18)
        Me.lblFBpurple.TabIndex = 662
        Me.lblFBpurple.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFBgreen
        '
        Me.lblFBgreen.BackColor = System.Drawing.Color.Transparent
        Me.lblFBgreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBgreen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBgreen.ForeColor = System.Drawing.Color.White
        Me.lblFBgreen.Image = CType(resources.GetObject("lblFBgreen.Image"), System.Drawing.Image)
        Me.lblFBgreen.Location = New System.Drawing.Point(339, 393)
        Me.lblFBgreen.Name = "lblFBgreen"
        Me.lblFBgreen.Size = New System.Drawing.Size(18, 18)
        Me.lblFBgreen.TabIndex = 661
        Me.lblFBgreen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFBred
        '
        Me.lblFBred.BackColor = System.Drawing.Color.Transparent
        Me.lblFBred.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBred.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBred.ForeColor = System.Drawing.Color.White
        Me.lblFBred.Image = CType(resources.GetObject("lblFBred.Image"), System.Drawing.Image)
        Me.lblFBred.Location = New System.Drawing.Point(182, 393)
        Me.lblFBred.Name = "lblFBred"
        Me.lblFBred.Size = New System.Drawing.Size(18, 18)
        Me.lblFBred.TabIndex = 660
        Me.lblFBred.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFBred, "Issues preventing submission")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightGray
        Me.Label3.Location = New System.Drawing.Point(31, 396)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 14)
        Me.Label3.TabIndex = 665
        Me.Label3.Text = "Closed"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(266, 396)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 14)
        Me.Label4.TabIndex = 666
        Me.Label4.Text = "In-progress"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightGray
        Me.Label6.Location = New System.Drawing.Point(201, 396)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 14)
        Me.Label6.TabIndex = 667
        Me.Label6.Text = "Issues"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.LightGray
        Me.Label7.Location = New System.Drawing.Point(358, 396)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 14)
        Me.Label7.TabIndex = 668
        Me.Label7.Text = "Ready to Submit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(466, 396)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 14)
        Me.Label8.TabIndex = 669
        Me.Label8.Text = "Submitted"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(5, 373)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(408, 14)
        Me.Label9.TabIndex = 670
        Me.Label9.Text = "Submission Status Legend (shown at the bottom-right of the bracket window)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkGray
        Me.Label10.Location = New System.Drawing.Point(17, 362)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(500, 2)
        Me.Label10.TabIndex = 671
        '
        'lblInfoFG
        '
        Me.lblInfoFG.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblInfoFG.Image = CType(resources.GetObject("lblInfoFG.Image"), System.Drawing.Image)
        Me.lblInfoFG.Location = New System.Drawing.Point(26, 339)
        Me.lblInfoFG.Name = "lblInfoFG"
        Me.lblInfoFG.Size = New System.Drawing.Size(15, 15)
        Me.lblInfoFG.TabIndex = 672
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblFBX
        '
        Me.lblFBX.BackColor = System.Drawing.Color.Transparent
        Me.lblFBX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFBX.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBX.ForeColor = System.Drawing.Color.White
        Me.lblFBX.Image = CType(resources.GetObject("lblFBX.Image"), System.Drawing.Image)
        Me.lblFBX.Location = New System.Drawing.Point(79, 393)
        Me.lblFBX.Name = "lblFBX"
        Me.lblFBX.Size = New System.Drawing.Size(18, 18)
        Me.lblFBX.TabIndex = 673
        Me.lblFBX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.LightGray
        Me.Label11.Location = New System.Drawing.Point(100, 396)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 14)
        Me.Label11.TabIndex = 674
        Me.Label11.Text = "Format Reject"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labVersionWarning
        '
        Me.labVersionWarning.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVersionWarning.ForeColor = System.Drawing.Color.DarkOrange
        Me.labVersionWarning.Location = New System.Drawing.Point(0, 281)
        Me.labVersionWarning.Name = "labVersionWarning"
        Me.labVersionWarning.Size = New System.Drawing.Size(534, 14)
        Me.labVersionWarning.TabIndex = 675
        Me.labVersionWarning.Text = "version note"
        Me.labVersionWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labVersion
        '
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVersion.ForeColor = System.Drawing.Color.Silver
        Me.labVersion.Location = New System.Drawing.Point(12, 418)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(511, 16)
        Me.labVersion.TabIndex = 676
        Me.labVersion.Text = "Version"
        Me.labVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExportCSV
        '
        Me.lblExportCSV.AutoSize = True
        Me.lblExportCSV.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportCSV.Location = New System.Drawing.Point(450, 374)
        Me.lblExportCSV.Name = "lblExportCSV"
        Me.lblExportCSV.Size = New System.Drawing.Size(67, 12)
        Me.lblExportCSV.TabIndex = 677
        Me.lblExportCSV.Text = "Export Results"
        Me.lblExportCSV.Visible = False
        '
        'frmFargo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(535, 433)
        Me.Controls.Add(Me.lblExportCSV)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labVersionWarning)
        Me.Controls.Add(Me.lblFBX)
        Me.Controls.Add(Me.lblInfoFG)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblFBGG)
        Me.Controls.Add(Me.lblFBgray)
        Me.Controls.Add(Me.lblFBpurple)
        Me.Controls.Add(Me.lblFBgreen)
        Me.Controls.Add(Me.lblFBred)
        Me.Controls.Add(Me.chkPrompt)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblSubmit)
        Me.Controls.Add(Me.lblReview)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFargo"
        Me.Text = "frmFargo"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCheckGreen As System.Windows.Forms.Label
    Friend WithEvents lblBad As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblOrganization As System.Windows.Forms.Label
    Friend WithEvents lblPLayerInfo As System.Windows.Forms.Label
    Friend WithEvents lblCompCompleted As System.Windows.Forms.Label
    Friend WithEvents lblMatchResults As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblOIcheck As System.Windows.Forms.Label
    Friend WithEvents lblWarn As System.Windows.Forms.Label
    Friend WithEvents lblVIcheck As System.Windows.Forms.Label
    Friend WithEvents lblICcheck As System.Windows.Forms.Label
    Friend WithEvents lblAScheck As System.Windows.Forms.Label
    Friend WithEvents lblActiveSubscription As System.Windows.Forms.Label
    Friend WithEvents lblCCcheck As System.Windows.Forms.Label
    Friend WithEvents lblMRcheck As System.Windows.Forms.Label
    Friend WithEvents lblPIcheck As System.Windows.Forms.Label
    Friend WithEvents lblCheckGray As System.Windows.Forms.Label
    Friend WithEvents lblReview As System.Windows.Forms.Label
    Friend WithEvents lblSubmit As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents panGuard As System.Windows.Forms.Panel
    Friend WithEvents lblMoreiNFO As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents labFBullet As System.Windows.Forms.Label
    Friend WithEvents lblCurImage As System.Windows.Forms.Label
    Friend WithEvents lblSubImage As System.Windows.Forms.Label
    Friend WithEvents chkPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBGG As System.Windows.Forms.Label
    Friend WithEvents lblFBgray As System.Windows.Forms.Label
    Friend WithEvents lblFBpurple As System.Windows.Forms.Label
    Friend WithEvents lblFBgreen As System.Windows.Forms.Label
    Friend WithEvents lblFBred As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblInfoFG As System.Windows.Forms.Label
    Friend WithEvents lblApp As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFBX As System.Windows.Forms.Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LabVid As Label
    Friend WithEvents labCon As Label
    Friend WithEvents labVersionWarning As Label
    Friend WithEvents labVersion As Label
    Friend WithEvents lblPrtScreen As Label
    Friend WithEvents lblExportCSV As Label
    Friend WithEvents labEmail As Label
End Class
