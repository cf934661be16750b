<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NewBanner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewBanner))
        Me.Command1 = New System.Windows.Forms.Button()
        Me.chkBlank = New System.Windows.Forms.CheckBox()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.HScroll1 = New System.Windows.Forms.HScrollBar()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.lblError = New System.Windows.Forms.Label()
        Me.imaBan = New System.Windows.Forms.PictureBox()
        Me.lbldum1 = New System.Windows.Forms.Label()
        Me.lbldum6 = New System.Windows.Forms.Label()
        Me.lbldum5 = New System.Windows.Forms.Label()
        Me.lbldum4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PicGuard = New System.Windows.Forms.PictureBox()
        Me.imaSwap = New System.Windows.Forms.PictureBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtMyMess = New System.Windows.Forms.TextBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabVid = New System.Windows.Forms.Label()
        Me.lblPad = New System.Windows.Forms.Label()
        Me.lblLastUp = New System.Windows.Forms.Label()
        Me.txtMyMess1 = New System.Windows.Forms.TextBox()
        Me.lblChar1 = New System.Windows.Forms.Label()
        Me.cmdClear1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labSponsor = New System.Windows.Forms.Label()
        Me.lblFullPath = New System.Windows.Forms.Label()
        Me.picHold = New System.Windows.Forms.PictureBox()
        Me.lblImaGray = New System.Windows.Forms.Label()
        Me.panUpload = New System.Windows.Forms.Panel()
        Me.lblCloudHelp = New System.Windows.Forms.Label()
        Me.lblBannerUp = New System.Windows.Forms.Label()
        Me.lblSpace = New System.Windows.Forms.Label()
        Me.lblImaSel = New System.Windows.Forms.Label()
        Me.lblImaSelAr = New System.Windows.Forms.Label()
        Me.lblImaGrayAr = New System.Windows.Forms.Label()
        Me.lblLinkEmpty = New System.Windows.Forms.Label()
        Me.txtURL1 = New System.Windows.Forms.TextBox()
        Me.lblLinkBusy = New System.Windows.Forms.Label()
        Me.lblArrRight = New System.Windows.Forms.Label()
        Me.Picture1.SuspendLayout()
        CType(Me.imaBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGuard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imaSwap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panUpload.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Command1.Location = New System.Drawing.Point(704, 470)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(73, 20)
        Me.Command1.TabIndex = 33
        Me.Command1.Text = "Exit"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'chkBlank
        '
        Me.chkBlank.BackColor = System.Drawing.Color.White
        Me.chkBlank.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBlank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBlank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBlank.Location = New System.Drawing.Point(565, 148)
        Me.chkBlank.Name = "chkBlank"
        Me.chkBlank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBlank.Size = New System.Drawing.Size(188, 17)
        Me.chkBlank.TabIndex = 32
        Me.chkBlank.Text = "Insert blank between banners"
        Me.chkBlank.UseVisualStyleBackColor = False
        '
        'cmdRun
        '
        Me.cmdRun.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRun.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRun.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdRun.Location = New System.Drawing.Point(509, 146)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRun.Size = New System.Drawing.Size(44, 19)
        Me.cmdRun.TabIndex = 31
        Me.cmdRun.Text = "Test"
        Me.cmdRun.UseVisualStyleBackColor = False
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(640, 170)
        Me.HScroll1.Maximum = 30
        Me.HScroll1.Minimum = 2
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(29, 16)
        Me.HScroll1.TabIndex = 29
        Me.HScroll1.Value = 2
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Black
        Me.Picture1.Controls.Add(Me.lblError)
        Me.Picture1.Controls.Add(Me.imaBan)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(3, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(234, 60)
        Me.Picture1.TabIndex = 26
        Me.Picture1.TabStop = True
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Black
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.lblError.Location = New System.Drawing.Point(2, 3)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(229, 20)
        Me.lblError.TabIndex = 13
        Me.lblError.Text = "Label2"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblError.Visible = False
        '
        'imaBan
        '
        Me.imaBan.BackgroundImage = CType(resources.GetObject("imaBan.BackgroundImage"), System.Drawing.Image)
        Me.imaBan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imaBan.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaBan.Location = New System.Drawing.Point(0, 0)
        Me.imaBan.Name = "imaBan"
        Me.imaBan.Size = New System.Drawing.Size(234, 60)
        Me.imaBan.TabIndex = 14
        Me.imaBan.TabStop = False
        '
        'lbldum1
        '
        Me.lbldum1.BackColor = System.Drawing.Color.Transparent
        Me.lbldum1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldum1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldum1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldum1.Location = New System.Drawing.Point(188, 63)
        Me.lbldum1.Name = "lbldum1"
        Me.lbldum1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldum1.Size = New System.Drawing.Size(98, 13)
        Me.lbldum1.TabIndex = 38
        Me.lbldum1.Text = "Banner / Image"
        '
        'lbldum6
        '
        Me.lbldum6.BackColor = System.Drawing.Color.Transparent
        Me.lbldum6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldum6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldum6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldum6.Location = New System.Drawing.Point(508, 63)
        Me.lbldum6.Name = "lbldum6"
        Me.lbldum6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldum6.Size = New System.Drawing.Size(244, 13)
        Me.lbldum6.TabIndex = 37
        Me.lbldum6.Text = "Viewing area : 234 pixels wide X 60 pixels high"
        Me.lbldum6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbldum5
        '
        Me.lbldum5.BackColor = System.Drawing.Color.Transparent
        Me.lbldum5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldum5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldum5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldum5.Location = New System.Drawing.Point(697, 171)
        Me.lbldum5.Name = "lbldum5"
        Me.lbldum5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldum5.Size = New System.Drawing.Size(55, 14)
        Me.lbldum5.TabIndex = 35
        Me.lbldum5.Text = "seconds."
        '
        'lbldum4
        '
        Me.lbldum4.BackColor = System.Drawing.Color.White
        Me.lbldum4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldum4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldum4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldum4.Location = New System.Drawing.Point(508, 171)
        Me.lbldum4.Name = "lbldum4"
        Me.lbldum4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldum4.Size = New System.Drawing.Size(134, 15)
        Me.lbldum4.TabIndex = 34
        Me.lbldum4.Text = "Interval between banners;"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(671, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(20, 14)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHeight
        '
        Me.lblHeight.BackColor = System.Drawing.Color.Gray
        Me.lblHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblHeight.Location = New System.Drawing.Point(701, 53)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeight.Size = New System.Drawing.Size(145, 15)
        Me.lblHeight.TabIndex = 28
        Me.lblHeight.Visible = False
        '
        'lblWidth
        '
        Me.lblWidth.BackColor = System.Drawing.Color.White
        Me.lblWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWidth.Location = New System.Drawing.Point(503, 193)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWidth.Size = New System.Drawing.Size(145, 15)
        Me.lblWidth.TabIndex = 27
        Me.lblWidth.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PicGuard
        '
        Me.PicGuard.BackColor = System.Drawing.Color.Transparent
        Me.PicGuard.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicGuard.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicGuard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicGuard.Location = New System.Drawing.Point(12, 213)
        Me.PicGuard.Name = "PicGuard"
        Me.PicGuard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicGuard.Size = New System.Drawing.Size(10, 11)
        Me.PicGuard.TabIndex = 36
        Me.PicGuard.TabStop = False
        '
        'imaSwap
        '
        Me.imaSwap.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaSwap.Location = New System.Drawing.Point(0, 53)
        Me.imaSwap.Name = "imaSwap"
        Me.imaSwap.Size = New System.Drawing.Size(67, 31)
        Me.imaSwap.TabIndex = 41
        Me.imaSwap.TabStop = False
        Me.imaSwap.Visible = False
        '
        'txtMyMess
        '
        Me.txtMyMess.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMyMess.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyMess.ForeColor = System.Drawing.Color.Gold
        Me.txtMyMess.Location = New System.Drawing.Point(495, 213)
        Me.txtMyMess.MaxLength = 150
        Me.txtMyMess.Multiline = True
        Me.txtMyMess.Name = "txtMyMess"
        Me.txtMyMess.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMyMess.Size = New System.Drawing.Size(260, 103)
        Me.txtMyMess.TabIndex = 42
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdClear.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdClear.Location = New System.Drawing.Point(495, 191)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(56, 20)
        Me.cmdClear.TabIndex = 43
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'lblChar
        '
        Me.lblChar.BackColor = System.Drawing.Color.White
        Me.lblChar.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChar.Location = New System.Drawing.Point(553, 195)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(111, 16)
        Me.lblChar.TabIndex = 44
        Me.lblChar.Text = "Label2"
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
        Me.LabVid.Location = New System.Drawing.Point(540, 468)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(24, 24)
        Me.LabVid.TabIndex = 598
        Me.ToolTip1.SetToolTip(Me.LabVid, "Advertising and Sponsorship / Online Video")
        '
        'lblPad
        '
        Me.lblPad.BackColor = System.Drawing.Color.Transparent
        Me.lblPad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPad.Image = CType(resources.GetObject("lblPad.Image"), System.Drawing.Image)
        Me.lblPad.Location = New System.Drawing.Point(668, 188)
        Me.lblPad.Name = "lblPad"
        Me.lblPad.Size = New System.Drawing.Size(25, 25)
        Me.lblPad.TabIndex = 600
        Me.ToolTip1.SetToolTip(Me.lblPad, "Store/Retrieve Message")
        '
        'lblLastUp
        '
        Me.lblLastUp.BackColor = System.Drawing.Color.Transparent
        Me.lblLastUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLastUp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLastUp.Image = CType(resources.GetObject("lblLastUp.Image"), System.Drawing.Image)
        Me.lblLastUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastUp.Location = New System.Drawing.Point(191, -1)
        Me.lblLastUp.Name = "lblLastUp"
        Me.lblLastUp.Size = New System.Drawing.Size(100, 32)
        Me.lblLastUp.TabIndex = 622
        Me.lblLastUp.Text = "Last Upload"
        Me.lblLastUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLastUp, "Last Upload")
        '
        'txtMyMess1
        '
        Me.txtMyMess1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMyMess1.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyMess1.ForeColor = System.Drawing.Color.Gold
        Me.txtMyMess1.Location = New System.Drawing.Point(495, 342)
        Me.txtMyMess1.MaxLength = 150
        Me.txtMyMess1.Multiline = True
        Me.txtMyMess1.Name = "txtMyMess1"
        Me.txtMyMess1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMyMess1.Size = New System.Drawing.Size(260, 103)
        Me.txtMyMess1.TabIndex = 45
        '
        'lblChar1
        '
        Me.lblChar1.BackColor = System.Drawing.Color.White
        Me.lblChar1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChar1.Location = New System.Drawing.Point(553, 324)
        Me.lblChar1.Name = "lblChar1"
        Me.lblChar1.Size = New System.Drawing.Size(111, 16)
        Me.lblChar1.TabIndex = 46
        Me.lblChar1.Text = "Label2"
        '
        'cmdClear1
        '
        Me.cmdClear1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdClear1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdClear1.Location = New System.Drawing.Point(495, 318)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(56, 22)
        Me.cmdClear1.TabIndex = 47
        Me.cmdClear1.Text = "Clear"
        Me.cmdClear1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(416, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Fill"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(698, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Message #1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(698, 324)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 12)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Message #2"
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(233, 6)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(330, 41)
        Me.lblHead.TabIndex = 52
        Me.lblHead.Text = "Advertising Banners & Messages"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHead.UseMnemonic = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(513, 470)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox9.TabIndex = 148
        Me.PictureBox9.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.Picture1)
        Me.Panel1.Location = New System.Drawing.Point(506, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 68)
        Me.Panel1.TabIndex = 149
        '
        'labSponsor
        '
        Me.labSponsor.BackColor = System.Drawing.Color.Transparent
        Me.labSponsor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSponsor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSponsor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labSponsor.Location = New System.Drawing.Point(570, 462)
        Me.labSponsor.Name = "labSponsor"
        Me.labSponsor.Size = New System.Drawing.Size(117, 31)
        Me.labSponsor.TabIndex = 150
        Me.labSponsor.Text = "Edit Table Sponsors"
        Me.labSponsor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFullPath
        '
        Me.lblFullPath.BackColor = System.Drawing.Color.Transparent
        Me.lblFullPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFullPath.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullPath.ForeColor = System.Drawing.Color.Black
        Me.lblFullPath.Location = New System.Drawing.Point(77, 447)
        Me.lblFullPath.Name = "lblFullPath"
        Me.lblFullPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFullPath.Size = New System.Drawing.Size(705, 17)
        Me.lblFullPath.TabIndex = 599
        '
        'picHold
        '
        Me.picHold.BackColor = System.Drawing.Color.Transparent
        Me.picHold.Location = New System.Drawing.Point(12, 172)
        Me.picHold.Name = "picHold"
        Me.picHold.Size = New System.Drawing.Size(27, 24)
        Me.picHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHold.TabIndex = 618
        Me.picHold.TabStop = False
        Me.picHold.Visible = False
        '
        'lblImaGray
        '
        Me.lblImaGray.Image = CType(resources.GetObject("lblImaGray.Image"), System.Drawing.Image)
        Me.lblImaGray.Location = New System.Drawing.Point(13, 143)
        Me.lblImaGray.Name = "lblImaGray"
        Me.lblImaGray.Size = New System.Drawing.Size(23, 16)
        Me.lblImaGray.TabIndex = 620
        Me.lblImaGray.Visible = False
        '
        'panUpload
        '
        Me.panUpload.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panUpload.Controls.Add(Me.lblCloudHelp)
        Me.panUpload.Controls.Add(Me.lblLastUp)
        Me.panUpload.Controls.Add(Me.lblBannerUp)
        Me.panUpload.Controls.Add(Me.lblSpace)
        Me.panUpload.Location = New System.Drawing.Point(68, 462)
        Me.panUpload.Name = "panUpload"
        Me.panUpload.Size = New System.Drawing.Size(423, 36)
        Me.panUpload.TabIndex = 621
        '
        'lblCloudHelp
        '
        Me.lblCloudHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblCloudHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCloudHelp.Image = CType(resources.GetObject("lblCloudHelp.Image"), System.Drawing.Image)
        Me.lblCloudHelp.Location = New System.Drawing.Point(7, 2)
        Me.lblCloudHelp.Name = "lblCloudHelp"
        Me.lblCloudHelp.Size = New System.Drawing.Size(38, 29)
        Me.lblCloudHelp.TabIndex = 629
        '
        'lblBannerUp
        '
        Me.lblBannerUp.BackColor = System.Drawing.Color.Transparent
        Me.lblBannerUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBannerUp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBannerUp.ForeColor = System.Drawing.Color.White
        Me.lblBannerUp.Image = CType(resources.GetObject("lblBannerUp.Image"), System.Drawing.Image)
        Me.lblBannerUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBannerUp.Location = New System.Drawing.Point(62, 0)
        Me.lblBannerUp.Name = "lblBannerUp"
        Me.lblBannerUp.Size = New System.Drawing.Size(113, 32)
        Me.lblBannerUp.TabIndex = 620
        Me.lblBannerUp.Text = "Upload Banners"
        Me.lblBannerUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpace
        '
        Me.lblSpace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSpace.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpace.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSpace.Image = CType(resources.GetObject("lblSpace.Image"), System.Drawing.Image)
        Me.lblSpace.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSpace.Location = New System.Drawing.Point(309, 0)
        Me.lblSpace.Name = "lblSpace"
        Me.lblSpace.Size = New System.Drawing.Size(99, 32)
        Me.lblSpace.TabIndex = 625
        Me.lblSpace.Text = "Online Space"
        Me.lblSpace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblImaSel
        '
        Me.lblImaSel.Image = CType(resources.GetObject("lblImaSel.Image"), System.Drawing.Image)
        Me.lblImaSel.Location = New System.Drawing.Point(13, 114)
        Me.lblImaSel.Name = "lblImaSel"
        Me.lblImaSel.Size = New System.Drawing.Size(23, 16)
        Me.lblImaSel.TabIndex = 622
        Me.lblImaSel.Visible = False
        '
        'lblImaSelAr
        '
        Me.lblImaSelAr.Image = CType(resources.GetObject("lblImaSelAr.Image"), System.Drawing.Image)
        Me.lblImaSelAr.Location = New System.Drawing.Point(42, 114)
        Me.lblImaSelAr.Name = "lblImaSelAr"
        Me.lblImaSelAr.Size = New System.Drawing.Size(23, 16)
        Me.lblImaSelAr.TabIndex = 623
        Me.lblImaSelAr.Visible = False
        '
        'lblImaGrayAr
        '
        Me.lblImaGrayAr.Image = CType(resources.GetObject("lblImaGrayAr.Image"), System.Drawing.Image)
        Me.lblImaGrayAr.Location = New System.Drawing.Point(42, 143)
        Me.lblImaGrayAr.Name = "lblImaGrayAr"
        Me.lblImaGrayAr.Size = New System.Drawing.Size(23, 16)
        Me.lblImaGrayAr.TabIndex = 624
        Me.lblImaGrayAr.Visible = False
        '
        'lblLinkEmpty
        '
        Me.lblLinkEmpty.Image = CType(resources.GetObject("lblLinkEmpty.Image"), System.Drawing.Image)
        Me.lblLinkEmpty.Location = New System.Drawing.Point(42, 169)
        Me.lblLinkEmpty.Name = "lblLinkEmpty"
        Me.lblLinkEmpty.Size = New System.Drawing.Size(20, 20)
        Me.lblLinkEmpty.TabIndex = 626
        Me.lblLinkEmpty.Visible = False
        '
        'txtURL1
        '
        Me.txtURL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtURL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtURL1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL1.ForeColor = System.Drawing.Color.Black
        Me.txtURL1.Location = New System.Drawing.Point(555, 6)
        Me.txtURL1.Name = "txtURL1"
        Me.txtURL1.Size = New System.Drawing.Size(225, 18)
        Me.txtURL1.TabIndex = 627
        Me.txtURL1.Visible = False
        '
        'lblLinkBusy
        '
        Me.lblLinkBusy.Image = CType(resources.GetObject("lblLinkBusy.Image"), System.Drawing.Image)
        Me.lblLinkBusy.Location = New System.Drawing.Point(42, 193)
        Me.lblLinkBusy.Name = "lblLinkBusy"
        Me.lblLinkBusy.Size = New System.Drawing.Size(20, 20)
        Me.lblLinkBusy.TabIndex = 628
        Me.lblLinkBusy.Visible = False
        '
        'lblArrRight
        '
        Me.lblArrRight.BackColor = System.Drawing.Color.Transparent
        Me.lblArrRight.Image = CType(resources.GetObject("lblArrRight.Image"), System.Drawing.Image)
        Me.lblArrRight.Location = New System.Drawing.Point(42, 218)
        Me.lblArrRight.Name = "lblArrRight"
        Me.lblArrRight.Size = New System.Drawing.Size(15, 15)
        Me.lblArrRight.TabIndex = 629
        Me.lblArrRight.Visible = False
        '
        'NewBanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(793, 502)
        Me.Controls.Add(Me.lblArrRight)
        Me.Controls.Add(Me.lblLinkBusy)
        Me.Controls.Add(Me.txtURL1)
        Me.Controls.Add(Me.lblLinkEmpty)
        Me.Controls.Add(Me.lblImaGrayAr)
        Me.Controls.Add(Me.lblImaSelAr)
        Me.Controls.Add(Me.lblImaSel)
        Me.Controls.Add(Me.panUpload)
        Me.Controls.Add(Me.lblImaGray)
        Me.Controls.Add(Me.picHold)
        Me.Controls.Add(Me.lblPad)
        Me.Controls.Add(Me.lblFullPath)
        Me.Controls.Add(Me.LabVid)
        Me.Controls.Add(Me.labSponsor)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdClear1)
        Me.Controls.Add(Me.lblChar1)
        Me.Controls.Add(Me.txtMyMess1)
        Me.Controls.Add(Me.lblChar)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.txtMyMess)
        Me.Controls.Add(Me.PicGuard)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.chkBlank)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.HScroll1)
        Me.Controls.Add(Me.lbldum1)
        Me.Controls.Add(Me.lbldum6)
        Me.Controls.Add(Me.lbldum5)
        Me.Controls.Add(Me.lbldum4)
        Me.Controls.Add(Me.imaSwap)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.lblWidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewBanner"
        Me.Text = "on load"
        Me.Picture1.ResumeLayout(False)
        CType(Me.imaBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGuard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaSwap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panUpload.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents PicGuard As PictureBox
    Public WithEvents Command1 As Button
    Public WithEvents chkBlank As CheckBox
    Public WithEvents cmdRun As Button
    Public WithEvents HScroll1 As HScrollBar
    Public WithEvents Picture1 As Panel
    Public WithEvents lblError As Label
    Public WithEvents imaBan As PictureBox
    Public WithEvents lbldum1 As Label
    Public WithEvents lbldum6 As Label
    Public WithEvents lbldum5 As Label
    Public WithEvents lbldum4 As Label
    Public WithEvents imaSwap As PictureBox
    Public WithEvents Label1 As Label
    Public WithEvents lblHeight As Label
    Public WithEvents lblWidth As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Timer1 As Timer
    Friend WithEvents txtMyMess As TextBox
    Friend WithEvents cmdClear As Button
    Friend WithEvents lblChar As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtMyMess1 As TextBox
    Friend WithEvents lblChar1 As Label
    Friend WithEvents cmdClear1 As Button
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label4 As Label
    Friend WithEvents lblHead As Label
    Public WithEvents PictureBox9 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents labSponsor As Label
    Friend WithEvents LabVid As Label
    Public WithEvents lblFullPath As Label
    Friend WithEvents lblPad As Label
    Friend WithEvents picHold As PictureBox
    Protected WithEvents lblImaGray As Label
    Friend WithEvents panUpload As Panel
    Friend WithEvents lblBannerUp As Label
    Protected WithEvents lblImaSel As Label
    Protected WithEvents lblImaSelAr As Label
    Protected WithEvents lblImaGrayAr As Label
    Friend WithEvents lblLastUp As Label
    Friend WithEvents lblSpace As Label
    Protected WithEvents lblLinkEmpty As Label
    Friend WithEvents txtURL1 As TextBox
    Protected WithEvents lblLinkBusy As Label
    Friend WithEvents lblCloudHelp As Label
    Protected WithEvents lblArrRight As Label
End Class
