Partial Class frmUpload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpload))
        Me.lblWhat = New System.Windows.Forms.Label()
        Me.lblLog = New System.Windows.Forms.Label()
        Me.lblConn = New System.Windows.Forms.Label()
        Me.labHelpUp = New System.Windows.Forms.Label()
        Me.chkUP = New System.Windows.Forms.CheckBox()
        Me.DBL16 = New System.Windows.Forms.TextBox()
        Me.SGL16 = New System.Windows.Forms.TextBox()
        Me.DBL32 = New System.Windows.Forms.TextBox()
        Me.DBL64 = New System.Windows.Forms.TextBox()
        Me.DBL128 = New System.Windows.Forms.TextBox()
        Me.SGL32 = New System.Windows.Forms.TextBox()
        Me.SGL64 = New System.Windows.Forms.TextBox()
        Me.SGL128 = New System.Windows.Forms.TextBox()
        Me.MOD16NX2L = New System.Windows.Forms.TextBox()
        Me.MOD16X2L = New System.Windows.Forms.TextBox()
        Me.MOD32X4L = New System.Windows.Forms.TextBox()
        Me.MOD32X2L = New System.Windows.Forms.TextBox()
        Me.MOD32NX4L = New System.Windows.Forms.TextBox()
        Me.MOD32NX2L = New System.Windows.Forms.TextBox()
        Me.MOD64NX4L = New System.Windows.Forms.TextBox()
        Me.MOD64NX2L = New System.Windows.Forms.TextBox()
        Me.MOD64NX8L = New System.Windows.Forms.TextBox()
        Me.MOD64X8L = New System.Windows.Forms.TextBox()
        Me.MOD64X4L = New System.Windows.Forms.TextBox()
        Me.MOD64X2L = New System.Windows.Forms.TextBox()
        Me.MOD128X8L = New System.Windows.Forms.TextBox()
        Me.MOD128X4L = New System.Windows.Forms.TextBox()
        Me.MOD128X2L = New System.Windows.Forms.TextBox()
        Me.MOD128NX8L = New System.Windows.Forms.TextBox()
        Me.MOD128NX4L = New System.Windows.Forms.TextBox()
        Me.MOD128NX2L = New System.Windows.Forms.TextBox()
        Me.MOD128NX16L = New System.Windows.Forms.TextBox()
        Me.MOD128X16L = New System.Windows.Forms.TextBox()
        Me.picHold = New System.Windows.Forms.PictureBox()
        Me.PicUp = New System.Windows.Forms.Label()
        Me.lbDataUp = New System.Windows.Forms.ListBox()
        Me.phpCanvass = New System.Windows.Forms.PictureBox()
        Me.RROBIN16 = New System.Windows.Forms.TextBox()
        Me.RROBIN4 = New System.Windows.Forms.TextBox()
        Me.RROBIN24 = New System.Windows.Forms.TextBox()
        Me.RROBIN64 = New System.Windows.Forms.TextBox()
        Me.RROBIN32 = New System.Windows.Forms.TextBox()
        Me.RROBIN6 = New System.Windows.Forms.TextBox()
        Me.RROBIN8 = New System.Windows.Forms.TextBox()
        Me.RROBIN10 = New System.Windows.Forms.TextBox()
        Me.RROBIN12 = New System.Windows.Forms.TextBox()
        Me.RROBIN14 = New System.Windows.Forms.TextBox()
        Me.RROBIN18 = New System.Windows.Forms.TextBox()
        Me.RROBIN20 = New System.Windows.Forms.TextBox()
        Me.RROBIN22 = New System.Windows.Forms.TextBox()
        Me.RROBIN26 = New System.Windows.Forms.TextBox()
        Me.RROBIN28 = New System.Windows.Forms.TextBox()
        Me.RROBIN30 = New System.Windows.Forms.TextBox()
        Me.RROBIN34 = New System.Windows.Forms.TextBox()
        Me.RROBIN36 = New System.Windows.Forms.TextBox()
        Me.RROBIN38 = New System.Windows.Forms.TextBox()
        Me.RROBIN40 = New System.Windows.Forms.TextBox()
        Me.RROBIN42 = New System.Windows.Forms.TextBox()
        Me.RROBIN44 = New System.Windows.Forms.TextBox()
        Me.RROBIN46 = New System.Windows.Forms.TextBox()
        Me.RROBIN48 = New System.Windows.Forms.TextBox()
        Me.RROBIN50 = New System.Windows.Forms.TextBox()
        Me.RROBIN52 = New System.Windows.Forms.TextBox()
        Me.RROBIN54 = New System.Windows.Forms.TextBox()
        Me.RROBIN56 = New System.Windows.Forms.TextBox()
        Me.RROBIN58 = New System.Windows.Forms.TextBox()
        Me.RROBIN60 = New System.Windows.Forms.TextBox()
        Me.RROBIN62 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.XDBL128 = New System.Windows.Forms.TextBox()
        Me.labclose = New System.Windows.Forms.Label()
        Me.XDBL16 = New System.Windows.Forms.TextBox()
        Me.TESTBPRINT = New System.Windows.Forms.TextBox()
        Me.XSGL16 = New System.Windows.Forms.TextBox()
        Me.XDBL32 = New System.Windows.Forms.TextBox()
        Me.XDBL64 = New System.Windows.Forms.TextBox()
        Me.XSGL32 = New System.Windows.Forms.TextBox()
        Me.XSGL64 = New System.Windows.Forms.TextBox()
        Me.XSGL128 = New System.Windows.Forms.TextBox()
        Me.XMOD16NX2L = New System.Windows.Forms.TextBox()
        Me.XMOD16X2L = New System.Windows.Forms.TextBox()
        Me.XMOD32NX2L = New System.Windows.Forms.TextBox()
        Me.XMOD32NX4L = New System.Windows.Forms.TextBox()
        Me.XMOD32X2L = New System.Windows.Forms.TextBox()
        Me.XMOD32X4L = New System.Windows.Forms.TextBox()
        Me.XMOD64NX2L = New System.Windows.Forms.TextBox()
        Me.XMOD64NX4L = New System.Windows.Forms.TextBox()
        Me.XMOD64NX8L = New System.Windows.Forms.TextBox()
        Me.XMOD64X2L = New System.Windows.Forms.TextBox()
        Me.XMOD64X4L = New System.Windows.Forms.TextBox()
        Me.XMOD64X8L = New System.Windows.Forms.TextBox()
        Me.XMOD128NX2L = New System.Windows.Forms.TextBox()
        Me.XMOD128NX4L = New System.Windows.Forms.TextBox()
        Me.XMOD128NX8L = New System.Windows.Forms.TextBox()
        Me.XMOD128NX16L = New System.Windows.Forms.TextBox()
        Me.XMOD128X2L = New System.Windows.Forms.TextBox()
        Me.XMOD128X4L = New System.Windows.Forms.TextBox()
        Me.XMOD128X8L = New System.Windows.Forms.TextBox()
        Me.XMOD128X16L = New System.Windows.Forms.TextBox()
        Me.RROBIN2 = New System.Windows.Forms.TextBox()
        Me.lblColSampler = New System.Windows.Forms.Label()
        Me.lblFiveYears = New System.Windows.Forms.Label()
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phpCanvass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWhat
        '
        Me.lblWhat.BackColor = System.Drawing.Color.Transparent
        Me.lblWhat.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhat.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblWhat.Location = New System.Drawing.Point(28, 49)
        Me.lblWhat.Name = "lblWhat"
        Me.lblWhat.Size = New System.Drawing.Size(300, 28)
        Me.lblWhat.TabIndex = 1
        Me.lblWhat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWhat.UseMnemonic = False
        '
        'lblLog
        '
        Me.lblLog.BackColor = System.Drawing.Color.Transparent
        Me.lblLog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLog.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLog.Location = New System.Drawing.Point(28, 87)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(303, 54)
        Me.lblLog.TabIndex = 4
        Me.lblLog.Text = "Please Wait..."
        Me.lblLog.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLog.UseMnemonic = False
        '
        'lblConn
        '
        Me.lblConn.Image = CType(resources.GetObject("lblConn.Image"), System.Drawing.Image)
        Me.lblConn.Location = New System.Drawing.Point(141, 205)
        Me.lblConn.Name = "lblConn"
        Me.lblConn.Size = New System.Drawing.Size(63, 4)
        Me.lblConn.TabIndex = 7
        Me.lblConn.Visible = False
        '
        'labHelpUp
        '
        Me.labHelpUp.BackColor = System.Drawing.Color.Transparent
        Me.labHelpUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labHelpUp.Location = New System.Drawing.Point(23, 312)
        Me.labHelpUp.Name = "labHelpUp"
        Me.labHelpUp.Size = New System.Drawing.Size(291, 13)
        Me.labHelpUp.TabIndex = 9
        Me.labHelpUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkUP
        '
        Me.chkUP.BackColor = System.Drawing.Color.Black
        Me.chkUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUP.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUP.ForeColor = System.Drawing.Color.White
        Me.chkUP.Location = New System.Drawing.Point(7, 4)
        Me.chkUP.Name = "chkUP"
        Me.chkUP.Size = New System.Drawing.Size(82, 19)
        Me.chkUP.TabIndex = 10
        Me.chkUP.Text = "Auto-Upload"
        Me.chkUP.UseVisualStyleBackColor = False
        Me.chkUP.Visible = False
        '
        'DBL16
        '
        Me.DBL16.Location = New System.Drawing.Point(395, 22)
        Me.DBL16.Multiline = True
        Me.DBL16.Name = "DBL16"
        Me.DBL16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBL16.Size = New System.Drawing.Size(191, 33)
        Me.DBL16.TabIndex = 12
        Me.DBL16.Text = resources.GetString("DBL16.Text")
        '
        'SGL16
        '
        Me.SGL16.Location = New System.Drawing.Point(394, 173)
        Me.SGL16.Multiline = True
        Me.SGL16.Name = "SGL16"
        Me.SGL16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SGL16.Size = New System.Drawing.Size(191, 33)
        Me.SGL16.TabIndex = 13
        Me.SGL16.Text = resources.GetString("SGL16.Text")
        '
        'DBL32
        '
        Me.DBL32.Location = New System.Drawing.Point(394, 51)
        Me.DBL32.Multiline = True
        Me.DBL32.Name = "DBL32"
        Me.DBL32.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBL32.Size = New System.Drawing.Size(191, 33)
        Me.DBL32.TabIndex = 14
        Me.DBL32.Text = resources.GetString("DBL32.Text")
        '
        'DBL64
        '
        Me.DBL64.Location = New System.Drawing.Point(395, 81)
        Me.DBL64.Multiline = True
        Me.DBL64.Name = "DBL64"
        Me.DBL64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBL64.Size = New System.Drawing.Size(191, 33)
        Me.DBL64.TabIndex = 15
        Me.DBL64.Text = resources.GetString("DBL64.Text")
        '
        'DBL128
        '
        Me.DBL128.Location = New System.Drawing.Point(395, 114)
        Me.DBL128.Multiline = True
        Me.DBL128.Name = "DBL128"
        Me.DBL128.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBL128.Size = New System.Drawing.Size(191, 33)
        Me.DBL128.TabIndex = 16
        Me.DBL128.Text = resources.GetString("DBL128.Text")
        '
        'SGL32
        '
        Me.SGL32.Location = New System.Drawing.Point(394, 203)
        Me.SGL32.Multiline = True
        Me.SGL32.Name = "SGL32"
        Me.SGL32.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SGL32.Size = New System.Drawing.Size(191, 33)
        Me.SGL32.TabIndex = 17
        Me.SGL32.Text = resources.GetString("SGL32.Text")
        '
        'SGL64
        '
        Me.SGL64.Location = New System.Drawing.Point(394, 232)
        Me.SGL64.Multiline = True
        Me.SGL64.Name = "SGL64"
        Me.SGL64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SGL64.Size = New System.Drawing.Size(191, 33)
        Me.SGL64.TabIndex = 18
        Me.SGL64.Text = resources.GetString("SGL64.Text")
        '
        'SGL128
        '
        Me.SGL128.Location = New System.Drawing.Point(394, 263)
        Me.SGL128.Multiline = True
        Me.SGL128.Name = "SGL128"
        Me.SGL128.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SGL128.Size = New System.Drawing.Size(191, 33)
        Me.SGL128.TabIndex = 19
        Me.SGL128.Text = resources.GetString("SGL128.Text")
        '
        'MOD16NX2L
        '
        Me.MOD16NX2L.Location = New System.Drawing.Point(556, 21)
        Me.MOD16NX2L.Multiline = True
        Me.MOD16NX2L.Name = "MOD16NX2L"
        Me.MOD16NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD16NX2L.Size = New System.Drawing.Size(230, 33)
        Me.MOD16NX2L.TabIndex = 20
        Me.MOD16NX2L.Text = resources.GetString("MOD16NX2L.Text")
        '
        'MOD16X2L
        '
        Me.MOD16X2L.Location = New System.Drawing.Point(553, 56)
        Me.MOD16X2L.Multiline = True
        Me.MOD16X2L.Name = "MOD16X2L"
        Me.MOD16X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD16X2L.Size = New System.Drawing.Size(259, 33)
        Me.MOD16X2L.TabIndex = 24
        Me.MOD16X2L.Text = resources.GetString("MOD16X2L.Text")
        '
        'MOD32X4L
        '
        Me.MOD32X4L.Location = New System.Drawing.Point(745, 111)
        Me.MOD32X4L.Multiline = True
        Me.MOD32X4L.Name = "MOD32X4L"
        Me.MOD32X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD32X4L.Size = New System.Drawing.Size(191, 33)
        Me.MOD32X4L.TabIndex = 33
        Me.MOD32X4L.Text = resources.GetString("MOD32X4L.Text")
        '
        'MOD32X2L
        '
        Me.MOD32X2L.Location = New System.Drawing.Point(745, 81)
        Me.MOD32X2L.Multiline = True
        Me.MOD32X2L.Name = "MOD32X2L"
        Me.MOD32X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD32X2L.Size = New System.Drawing.Size(191, 33)
        Me.MOD32X2L.TabIndex = 32
        Me.MOD32X2L.Text = resources.GetString("MOD32X2L.Text")
        '
        'MOD32NX4L
        '
        Me.MOD32NX4L.Location = New System.Drawing.Point(744, 51)
        Me.MOD32NX4L.Multiline = True
        Me.MOD32NX4L.Name = "MOD32NX4L"
        Me.MOD32NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD32NX4L.Size = New System.Drawing.Size(229, 33)
        Me.MOD32NX4L.TabIndex = 29
        Me.MOD32NX4L.Text = resources.GetString("MOD32NX4L.Text")
        '
        'MOD32NX2L
        '
        Me.MOD32NX2L.Location = New System.Drawing.Point(744, 21)
        Me.MOD32NX2L.Multiline = True
        Me.MOD32NX2L.Name = "MOD32NX2L"
        Me.MOD32NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD32NX2L.Size = New System.Drawing.Size(229, 33)
        Me.MOD32NX2L.TabIndex = 28
        Me.MOD32NX2L.Text = resources.GetString("MOD32NX2L.Text")
        '
        'MOD64NX4L
        '
        Me.MOD64NX4L.Location = New System.Drawing.Point(941, 51)
        Me.MOD64NX4L.Multiline = True
        Me.MOD64NX4L.Name = "MOD64NX4L"
        Me.MOD64NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64NX4L.Size = New System.Drawing.Size(229, 33)
        Me.MOD64NX4L.TabIndex = 35
        Me.MOD64NX4L.Text = resources.GetString("MOD64NX4L.Text")
        '
        'MOD64NX2L
        '
        Me.MOD64NX2L.Location = New System.Drawing.Point(941, 21)
        Me.MOD64NX2L.Multiline = True
        Me.MOD64NX2L.Name = "MOD64NX2L"
        Me.MOD64NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64NX2L.Size = New System.Drawing.Size(229, 33)
        Me.MOD64NX2L.TabIndex = 34
        Me.MOD64NX2L.Text = resources.GetString("MOD64NX2L.Text")
        '
        'MOD64NX8L
        '
        Me.MOD64NX8L.Location = New System.Drawing.Point(941, 84)
        Me.MOD64NX8L.Multiline = True
        Me.MOD64NX8L.Name = "MOD64NX8L"
        Me.MOD64NX8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64NX8L.Size = New System.Drawing.Size(229, 33)
        Me.MOD64NX8L.TabIndex = 36
        Me.MOD64NX8L.Text = resources.GetString("MOD64NX8L.Text")
        '
        'MOD64X8L
        '
        Me.MOD64X8L.Location = New System.Drawing.Point(942, 176)
        Me.MOD64X8L.Multiline = True
        Me.MOD64X8L.Name = "MOD64X8L"
        Me.MOD64X8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64X8L.Size = New System.Drawing.Size(191, 33)
        Me.MOD64X8L.TabIndex = 39
        Me.MOD64X8L.Text = resources.GetString("MOD64X8L.Text")
        '
        'MOD64X4L
        '
        Me.MOD64X4L.Location = New System.Drawing.Point(942, 143)
        Me.MOD64X4L.Multiline = True
        Me.MOD64X4L.Name = "MOD64X4L"
        Me.MOD64X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64X4L.Size = New System.Drawing.Size(191, 33)
        Me.MOD64X4L.TabIndex = 38
        Me.MOD64X4L.Text = resources.GetString("MOD64X4L.Text")
        '
        'MOD64X2L
        '
        Me.MOD64X2L.Location = New System.Drawing.Point(942, 113)
        Me.MOD64X2L.Multiline = True
        Me.MOD64X2L.Name = "MOD64X2L"
        Me.MOD64X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD64X2L.Size = New System.Drawing.Size(191, 33)
        Me.MOD64X2L.TabIndex = 37
        Me.MOD64X2L.Text = resources.GetString("MOD64X2L.Text")
        '
        'MOD128X8L
        '
        Me.MOD128X8L.Location = New System.Drawing.Point(1139, 208)
        Me.MOD128X8L.Multiline = True
        Me.MOD128X8L.Name = "MOD128X8L"
        Me.MOD128X8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128X8L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128X8L.TabIndex = 45
        Me.MOD128X8L.Text = resources.GetString("MOD128X8L.Text")
        '
        'MOD128X4L
        '
        Me.MOD128X4L.Location = New System.Drawing.Point(1138, 178)
        Me.MOD128X4L.Multiline = True
        Me.MOD128X4L.Name = "MOD128X4L"
        Me.MOD128X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128X4L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128X4L.TabIndex = 44
        Me.MOD128X4L.Text = resources.GetString("MOD128X4L.Text")
        '
        'MOD128X2L
        '
        Me.MOD128X2L.Location = New System.Drawing.Point(1139, 148)
        Me.MOD128X2L.Multiline = True
        Me.MOD128X2L.Name = "MOD128X2L"
        Me.MOD128X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128X2L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128X2L.TabIndex = 43
        Me.MOD128X2L.Text = resources.GetString("MOD128X2L.Text")
        '
        'MOD128NX8L
        '
        Me.MOD128NX8L.Location = New System.Drawing.Point(1138, 83)
        Me.MOD128NX8L.Multiline = True
        Me.MOD128NX8L.Name = "MOD128NX8L"
        Me.MOD128NX8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128NX8L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128NX8L.TabIndex = 42
        Me.MOD128NX8L.Text = resources.GetString("MOD128NX8L.Text")
        '
        'MOD128NX4L
        '
        Me.MOD128NX4L.Location = New System.Drawing.Point(1138, 50)
        Me.MOD128NX4L.Multiline = True
        Me.MOD128NX4L.Name = "MOD128NX4L"
        Me.MOD128NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128NX4L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128NX4L.TabIndex = 41
        Me.MOD128NX4L.Text = resources.GetString("MOD128NX4L.Text")
        '
        'MOD128NX2L
        '
        Me.MOD128NX2L.Location = New System.Drawing.Point(1138, 20)
        Me.MOD128NX2L.Multiline = True
        Me.MOD128NX2L.Name = "MOD128NX2L"
        Me.MOD128NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128NX2L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128NX2L.TabIndex = 40
        Me.MOD128NX2L.Text = resources.GetString("MOD128NX2L.Text")
        '
        'MOD128NX16L
        '
        Me.MOD128NX16L.Location = New System.Drawing.Point(1138, 117)
        Me.MOD128NX16L.Multiline = True
        Me.MOD128NX16L.Name = "MOD128NX16L"
        Me.MOD128NX16L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128NX16L.Size = New System.Drawing.Size(247, 33)
        Me.MOD128NX16L.TabIndex = 46
        Me.MOD128NX16L.Text = resources.GetString("MOD128NX16L.Text")
        '
        'MOD128X16L
        '
        Me.MOD128X16L.Location = New System.Drawing.Point(1138, 236)
        Me.MOD128X16L.Multiline = True
        Me.MOD128X16L.Name = "MOD128X16L"
        Me.MOD128X16L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MOD128X16L.Size = New System.Drawing.Size(237, 33)
        Me.MOD128X16L.TabIndex = 47
        Me.MOD128X16L.Text = resources.GetString("MOD128X16L.Text")
        '
        'picHold
        '
        Me.picHold.Location = New System.Drawing.Point(786, 287)
        Me.picHold.Name = "picHold"
        Me.picHold.Size = New System.Drawing.Size(60, 48)
        Me.picHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHold.TabIndex = 48
        Me.picHold.TabStop = False
        '
        'PicUp
        '
        Me.PicUp.Location = New System.Drawing.Point(612, 259)
        Me.PicUp.Name = "PicUp"
        Me.PicUp.Size = New System.Drawing.Size(234, 60)
        Me.PicUp.TabIndex = 49
        '
        'lbDataUp
        '
        Me.lbDataUp.FormattingEnabled = True
        Me.lbDataUp.Location = New System.Drawing.Point(690, 293)
        Me.lbDataUp.Name = "lbDataUp"
        Me.lbDataUp.Size = New System.Drawing.Size(45, 30)
        Me.lbDataUp.Sorted = True
        Me.lbDataUp.TabIndex = 50
        '
        'phpCanvass
        '
        Me.phpCanvass.BackColor = System.Drawing.Color.DarkRed
        Me.phpCanvass.Location = New System.Drawing.Point(677, 3)
        Me.phpCanvass.Name = "phpCanvass"
        Me.phpCanvass.Size = New System.Drawing.Size(17, 18)
        Me.phpCanvass.TabIndex = 51
        Me.phpCanvass.TabStop = False
        '
        'RROBIN16
        '
        Me.RROBIN16.Location = New System.Drawing.Point(143, 559)
        Me.RROBIN16.Multiline = True
        Me.RROBIN16.Name = "RROBIN16"
        Me.RROBIN16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN16.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN16.TabIndex = 52
        Me.RROBIN16.Text = resources.GetString("RROBIN16.Text")
        '
        'RROBIN4
        '
        Me.RROBIN4.Location = New System.Drawing.Point(14, 368)
        Me.RROBIN4.Multiline = True
        Me.RROBIN4.Name = "RROBIN4"
        Me.RROBIN4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN4.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN4.TabIndex = 53
        Me.RROBIN4.Text = resources.GetString("RROBIN4.Text")
        '
        'RROBIN24
        '
        Me.RROBIN24.Location = New System.Drawing.Point(287, 430)
        Me.RROBIN24.Multiline = True
        Me.RROBIN24.Name = "RROBIN24"
        Me.RROBIN24.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN24.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN24.TabIndex = 54
        Me.RROBIN24.Text = resources.GetString("RROBIN24.Text")
        '
        'RROBIN64
        '
        Me.RROBIN64.Location = New System.Drawing.Point(786, 558)
        Me.RROBIN64.Multiline = True
        Me.RROBIN64.Name = "RROBIN64"
        Me.RROBIN64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN64.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN64.TabIndex = 55
        Me.RROBIN64.Text = resources.GetString("RROBIN64.Text")
        '
        'RROBIN32
        '
        Me.RROBIN32.Location = New System.Drawing.Point(372, 558)
        Me.RROBIN32.Multiline = True
        Me.RROBIN32.Name = "RROBIN32"
        Me.RROBIN32.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN32.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN32.TabIndex = 56
        Me.RROBIN32.Text = resources.GetString("RROBIN32.Text")
        '
        'RROBIN6
        '
        Me.RROBIN6.Location = New System.Drawing.Point(37, 397)
        Me.RROBIN6.Multiline = True
        Me.RROBIN6.Name = "RROBIN6"
        Me.RROBIN6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN6.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN6.TabIndex = 57
        Me.RROBIN6.Text = resources.GetString("RROBIN6.Text")
        '
        'RROBIN8
        '
        Me.RROBIN8.Location = New System.Drawing.Point(59, 428)
        Me.RROBIN8.Multiline = True
        Me.RROBIN8.Name = "RROBIN8"
        Me.RROBIN8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN8.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN8.TabIndex = 58
        Me.RROBIN8.Text = resources.GetString("RROBIN8.Text")
        '
        'RROBIN10
        '
        Me.RROBIN10.Location = New System.Drawing.Point(76, 461)
        Me.RROBIN10.Multiline = True
        Me.RROBIN10.Name = "RROBIN10"
        Me.RROBIN10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN10.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN10.TabIndex = 59
        Me.RROBIN10.Text = resources.GetString("RROBIN10.Text")
        '
        'RROBIN12
        '
        Me.RROBIN12.Location = New System.Drawing.Point(99, 494)
        Me.RROBIN12.Multiline = True
        Me.RROBIN12.Name = "RROBIN12"
        Me.RROBIN12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN12.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN12.TabIndex = 60
        Me.RROBIN12.Text = resources.GetString("RROBIN12.Text")
        '
        'RROBIN14
        '
        Me.RROBIN14.Location = New System.Drawing.Point(119, 527)
        Me.RROBIN14.Multiline = True
        Me.RROBIN14.Name = "RROBIN14"
        Me.RROBIN14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN14.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN14.TabIndex = 61
        Me.RROBIN14.Text = resources.GetString("RROBIN14.Text")
        '
        'RROBIN18
        '
        Me.RROBIN18.Location = New System.Drawing.Point(232, 338)
        Me.RROBIN18.Multiline = True
        Me.RROBIN18.Name = "RROBIN18"
        Me.RROBIN18.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN18.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN18.TabIndex = 62
        Me.RROBIN18.Text = resources.GetString("RROBIN18.Text")
        '
        'RROBIN20
        '
        Me.RROBIN20.Location = New System.Drawing.Point(249, 367)
        Me.RROBIN20.Multiline = True
        Me.RROBIN20.Name = "RROBIN20"
        Me.RROBIN20.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN20.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN20.TabIndex = 63
        Me.RROBIN20.Text = resources.GetString("RROBIN20.Text")
        '
        'RROBIN22
        '
        Me.RROBIN22.Location = New System.Drawing.Point(267, 399)
        Me.RROBIN22.Multiline = True
        Me.RROBIN22.Name = "RROBIN22"
        Me.RROBIN22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN22.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN22.TabIndex = 64
        Me.RROBIN22.Text = resources.GetString("RROBIN22.Text")
        '
        'RROBIN26
        '
        Me.RROBIN26.Location = New System.Drawing.Point(307, 463)
        Me.RROBIN26.Multiline = True
        Me.RROBIN26.Name = "RROBIN26"
        Me.RROBIN26.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN26.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN26.TabIndex = 65
        Me.RROBIN26.Text = resources.GetString("RROBIN26.Text")
        '
        'RROBIN28
        '
        Me.RROBIN28.Location = New System.Drawing.Point(328, 495)
        Me.RROBIN28.Multiline = True
        Me.RROBIN28.Name = "RROBIN28"
        Me.RROBIN28.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN28.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN28.TabIndex = 66
        Me.RROBIN28.Text = resources.GetString("RROBIN28.Text")
        '
        'RROBIN30
        '
        Me.RROBIN30.Location = New System.Drawing.Point(350, 529)
        Me.RROBIN30.Multiline = True
        Me.RROBIN30.Name = "RROBIN30"
        Me.RROBIN30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN30.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN30.TabIndex = 67
        Me.RROBIN30.Text = resources.GetString("RROBIN30.Text")
        '
        'RROBIN34
        '
        Me.RROBIN34.Location = New System.Drawing.Point(440, 338)
        Me.RROBIN34.Multiline = True
        Me.RROBIN34.Name = "RROBIN34"
        Me.RROBIN34.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN34.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN34.TabIndex = 68
        Me.RROBIN34.Text = resources.GetString("RROBIN34.Text")
        '
        'RROBIN36
        '
        Me.RROBIN36.Location = New System.Drawing.Point(461, 368)
        Me.RROBIN36.Multiline = True
        Me.RROBIN36.Name = "RROBIN36"
        Me.RROBIN36.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN36.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN36.TabIndex = 69
        Me.RROBIN36.Text = resources.GetString("RROBIN36.Text")
        '
        'RROBIN38
        '
        Me.RROBIN38.Location = New System.Drawing.Point(479, 400)
        Me.RROBIN38.Multiline = True
        Me.RROBIN38.Name = "RROBIN38"
        Me.RROBIN38.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN38.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN38.TabIndex = 70
        Me.RROBIN38.Text = resources.GetString("RROBIN38.Text")
        '
        'RROBIN40
        '
        Me.RROBIN40.Location = New System.Drawing.Point(493, 431)
        Me.RROBIN40.Multiline = True
        Me.RROBIN40.Name = "RROBIN40"
        Me.RROBIN40.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN40.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN40.TabIndex = 71
        Me.RROBIN40.Text = resources.GetString("RROBIN40.Text")
        '
        'RROBIN42
        '
        Me.RROBIN42.Location = New System.Drawing.Point(517, 463)
        Me.RROBIN42.Multiline = True
        Me.RROBIN42.Name = "RROBIN42"
        Me.RROBIN42.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN42.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN42.TabIndex = 72
        Me.RROBIN42.Text = resources.GetString("RROBIN42.Text")
        '
        'RROBIN44
        '
        Me.RROBIN44.Location = New System.Drawing.Point(539, 496)
        Me.RROBIN44.Multiline = True
        Me.RROBIN44.Name = "RROBIN44"
        Me.RROBIN44.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN44.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN44.TabIndex = 73
        Me.RROBIN44.Text = resources.GetString("RROBIN44.Text")
        '
        'RROBIN46
        '
        Me.RROBIN46.Location = New System.Drawing.Point(561, 530)
        Me.RROBIN46.Multiline = True
        Me.RROBIN46.Name = "RROBIN46"
        Me.RROBIN46.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN46.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN46.TabIndex = 74
        Me.RROBIN46.Text = resources.GetString("RROBIN46.Text")
        '
        'RROBIN48
        '
        Me.RROBIN48.Location = New System.Drawing.Point(580, 559)
        Me.RROBIN48.Multiline = True
        Me.RROBIN48.Name = "RROBIN48"
        Me.RROBIN48.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN48.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN48.TabIndex = 75
        Me.RROBIN48.Text = resources.GetString("RROBIN48.Text")
        '
        'RROBIN50
        '
        Me.RROBIN50.Location = New System.Drawing.Point(652, 339)
        Me.RROBIN50.Multiline = True
        Me.RROBIN50.Name = "RROBIN50"
        Me.RROBIN50.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN50.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN50.TabIndex = 76
        Me.RROBIN50.Text = resources.GetString("RROBIN50.Text")
        '
        'RROBIN52
        '
        Me.RROBIN52.Location = New System.Drawing.Point(672, 371)
        Me.RROBIN52.Multiline = True
        Me.RROBIN52.Name = "RROBIN52"
        Me.RROBIN52.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN52.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN52.TabIndex = 77
        Me.RROBIN52.Text = resources.GetString("RROBIN52.Text")
        '
        'RROBIN54
        '
        Me.RROBIN54.Location = New System.Drawing.Point(686, 402)
        Me.RROBIN54.Multiline = True
        Me.RROBIN54.Name = "RROBIN54"
        Me.RROBIN54.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN54.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN54.TabIndex = 78
        Me.RROBIN54.Text = resources.GetString("RROBIN54.Text")
        '
        'RROBIN56
        '
        Me.RROBIN56.Location = New System.Drawing.Point(707, 434)
        Me.RROBIN56.Multiline = True
        Me.RROBIN56.Name = "RROBIN56"
        Me.RROBIN56.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN56.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN56.TabIndex = 79
        Me.RROBIN56.Text = resources.GetString("RROBIN56.Text")
        '
        'RROBIN58
        '
        Me.RROBIN58.Location = New System.Drawing.Point(729, 465)
        Me.RROBIN58.Multiline = True
        Me.RROBIN58.Name = "RROBIN58"
        Me.RROBIN58.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN58.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN58.TabIndex = 80
        Me.RROBIN58.Text = resources.GetString("RROBIN58.Text")
        '
        'RROBIN60
        '
        Me.RROBIN60.Location = New System.Drawing.Point(748, 495)
        Me.RROBIN60.Multiline = True
        Me.RROBIN60.Name = "RROBIN60"
        Me.RROBIN60.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN60.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN60.TabIndex = 81
        Me.RROBIN60.Text = resources.GetString("RROBIN60.Text")
        '
        'RROBIN62
        '
        Me.RROBIN62.Location = New System.Drawing.Point(770, 526)
        Me.RROBIN62.Multiline = True
        Me.RROBIN62.Name = "RROBIN62"
        Me.RROBIN62.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN62.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN62.TabIndex = 82
        Me.RROBIN62.Text = resources.GetString("RROBIN62.Text")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.Snow
        Me.Label1.Location = New System.Drawing.Point(753, 266)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 38)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Color Test Label"
        Me.Label1.Visible = False
        '
        'XDBL128
        '
        Me.XDBL128.BackColor = System.Drawing.Color.Green
        Me.XDBL128.Location = New System.Drawing.Point(565, 254)
        Me.XDBL128.Multiline = True
        Me.XDBL128.Name = "XDBL128"
        Me.XDBL128.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XDBL128.Size = New System.Drawing.Size(191, 33)
        Me.XDBL128.TabIndex = 84
        Me.XDBL128.Text = resources.GetString("XDBL128.Text")
        '
        'labclose
        '
        Me.labclose.BackColor = System.Drawing.Color.Transparent
        Me.labclose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labclose.Image = CType(resources.GetObject("labclose.Image"), System.Drawing.Image)
        Me.labclose.Location = New System.Drawing.Point(283, 238)
        Me.labclose.Name = "labclose"
        Me.labclose.Size = New System.Drawing.Size(52, 18)
        Me.labclose.TabIndex = 85
        Me.labclose.Visible = False
        '
        'XDBL16
        '
        Me.XDBL16.BackColor = System.Drawing.Color.Green
        Me.XDBL16.Location = New System.Drawing.Point(523, 222)
        Me.XDBL16.Multiline = True
        Me.XDBL16.Name = "XDBL16"
        Me.XDBL16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XDBL16.Size = New System.Drawing.Size(191, 33)
        Me.XDBL16.TabIndex = 86
        Me.XDBL16.Text = resources.GetString("XDBL16.Text")
        '
        'TESTBPRINT
        '
        Me.TESTBPRINT.BackColor = System.Drawing.Color.LightSlateGray
        Me.TESTBPRINT.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TESTBPRINT.Location = New System.Drawing.Point(493, 302)
        Me.TESTBPRINT.Multiline = True
        Me.TESTBPRINT.Name = "TESTBPRINT"
        Me.TESTBPRINT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TESTBPRINT.Size = New System.Drawing.Size(191, 33)
        Me.TESTBPRINT.TabIndex = 87
        Me.TESTBPRINT.Text = "BLUEPRINT CREATION"
        '
        'XSGL16
        '
        Me.XSGL16.BackColor = System.Drawing.Color.Green
        Me.XSGL16.Location = New System.Drawing.Point(518, 154)
        Me.XSGL16.Multiline = True
        Me.XSGL16.Name = "XSGL16"
        Me.XSGL16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XSGL16.Size = New System.Drawing.Size(191, 33)
        Me.XSGL16.TabIndex = 88
        Me.XSGL16.Text = resources.GetString("XSGL16.Text")
        '
        'XDBL32
        '
        Me.XDBL32.BackColor = System.Drawing.Color.Green
        Me.XDBL32.Location = New System.Drawing.Point(539, 234)
        Me.XDBL32.Multiline = True
        Me.XDBL32.Name = "XDBL32"
        Me.XDBL32.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XDBL32.Size = New System.Drawing.Size(191, 33)
        Me.XDBL32.TabIndex = 89
        Me.XDBL32.Text = resources.GetString("XDBL32.Text")
        '
        'XDBL64
        '
        Me.XDBL64.BackColor = System.Drawing.Color.Green
        Me.XDBL64.Location = New System.Drawing.Point(553, 244)
        Me.XDBL64.Multiline = True
        Me.XDBL64.Name = "XDBL64"
        Me.XDBL64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XDBL64.Size = New System.Drawing.Size(191, 33)
        Me.XDBL64.TabIndex = 90
        Me.XDBL64.Text = resources.GetString("XDBL64.Text")
        '
        'XSGL32
        '
        Me.XSGL32.BackColor = System.Drawing.Color.Green
        Me.XSGL32.Location = New System.Drawing.Point(530, 166)
        Me.XSGL32.Multiline = True
        Me.XSGL32.Name = "XSGL32"
        Me.XSGL32.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XSGL32.Size = New System.Drawing.Size(191, 33)
        Me.XSGL32.TabIndex = 91
        Me.XSGL32.Text = resources.GetString("XSGL32.Text")
        '
        'XSGL64
        '
        Me.XSGL64.BackColor = System.Drawing.Color.Green
        Me.XSGL64.Location = New System.Drawing.Point(545, 177)
        Me.XSGL64.Multiline = True
        Me.XSGL64.Name = "XSGL64"
        Me.XSGL64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XSGL64.Size = New System.Drawing.Size(191, 33)
        Me.XSGL64.TabIndex = 92
        Me.XSGL64.Text = resources.GetString("XSGL64.Text")
        '
        'XSGL128
        '
        Me.XSGL128.BackColor = System.Drawing.Color.Green
        Me.XSGL128.Location = New System.Drawing.Point(556, 188)
        Me.XSGL128.Multiline = True
        Me.XSGL128.Name = "XSGL128"
        Me.XSGL128.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XSGL128.Size = New System.Drawing.Size(191, 33)
        Me.XSGL128.TabIndex = 93
        Me.XSGL128.Text = resources.GetString("XSGL128.Text")
        '
        'XMOD16NX2L
        '
        Me.XMOD16NX2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD16NX2L.Location = New System.Drawing.Point(553, 90)
        Me.XMOD16NX2L.Multiline = True
        Me.XMOD16NX2L.Name = "XMOD16NX2L"
        Me.XMOD16NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD16NX2L.Size = New System.Drawing.Size(230, 33)
        Me.XMOD16NX2L.TabIndex = 94
        Me.XMOD16NX2L.Text = resources.GetString("XMOD16NX2L.Text")
        '
        'XMOD16X2L
        '
        Me.XMOD16X2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD16X2L.Location = New System.Drawing.Point(553, 120)
        Me.XMOD16X2L.Multiline = True
        Me.XMOD16X2L.Name = "XMOD16X2L"
        Me.XMOD16X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD16X2L.Size = New System.Drawing.Size(231, 33)
        Me.XMOD16X2L.TabIndex = 95
        Me.XMOD16X2L.Text = resources.GetString("XMOD16X2L.Text")
        '
        'XMOD32NX2L
        '
        Me.XMOD32NX2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD32NX2L.Location = New System.Drawing.Point(744, 150)
        Me.XMOD32NX2L.Multiline = True
        Me.XMOD32NX2L.Name = "XMOD32NX2L"
        Me.XMOD32NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD32NX2L.Size = New System.Drawing.Size(229, 33)
        Me.XMOD32NX2L.TabIndex = 96
        Me.XMOD32NX2L.Text = resources.GetString("XMOD32NX2L.Text")
        '
        'XMOD32NX4L
        '
        Me.XMOD32NX4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD32NX4L.Location = New System.Drawing.Point(744, 176)
        Me.XMOD32NX4L.Multiline = True
        Me.XMOD32NX4L.Name = "XMOD32NX4L"
        Me.XMOD32NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD32NX4L.Size = New System.Drawing.Size(229, 33)
        Me.XMOD32NX4L.TabIndex = 97
        Me.XMOD32NX4L.Text = resources.GetString("XMOD32NX4L.Text")
        '
        'XMOD32X2L
        '
        Me.XMOD32X2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD32X2L.Location = New System.Drawing.Point(744, 204)
        Me.XMOD32X2L.Multiline = True
        Me.XMOD32X2L.Name = "XMOD32X2L"
        Me.XMOD32X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD32X2L.Size = New System.Drawing.Size(191, 33)
        Me.XMOD32X2L.TabIndex = 98
        Me.XMOD32X2L.Text = resources.GetString("XMOD32X2L.Text")
        '
        'XMOD32X4L
        '
        Me.XMOD32X4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD32X4L.Location = New System.Drawing.Point(744, 232)
        Me.XMOD32X4L.Multiline = True
        Me.XMOD32X4L.Name = "XMOD32X4L"
        Me.XMOD32X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD32X4L.Size = New System.Drawing.Size(191, 33)
        Me.XMOD32X4L.TabIndex = 99
        Me.XMOD32X4L.Text = resources.GetString("XMOD32X4L.Text")
        '
        'XMOD64NX2L
        '
        Me.XMOD64NX2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64NX2L.Location = New System.Drawing.Point(931, 243)
        Me.XMOD64NX2L.Multiline = True
        Me.XMOD64NX2L.Name = "XMOD64NX2L"
        Me.XMOD64NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64NX2L.Size = New System.Drawing.Size(229, 33)
        Me.XMOD64NX2L.TabIndex = 100
        Me.XMOD64NX2L.Text = resources.GetString("XMOD64NX2L.Text")
        '
        'XMOD64NX4L
        '
        Me.XMOD64NX4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64NX4L.Location = New System.Drawing.Point(931, 271)
        Me.XMOD64NX4L.Multiline = True
        Me.XMOD64NX4L.Name = "XMOD64NX4L"
        Me.XMOD64NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64NX4L.Size = New System.Drawing.Size(229, 33)
        Me.XMOD64NX4L.TabIndex = 101
        Me.XMOD64NX4L.Text = resources.GetString("XMOD64NX4L.Text")
        '
        'XMOD64NX8L
        '
        Me.XMOD64NX8L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64NX8L.Location = New System.Drawing.Point(931, 302)
        Me.XMOD64NX8L.Multiline = True
        Me.XMOD64NX8L.Name = "XMOD64NX8L"
        Me.XMOD64NX8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64NX8L.Size = New System.Drawing.Size(229, 33)
        Me.XMOD64NX8L.TabIndex = 102
        Me.XMOD64NX8L.Text = resources.GetString("XMOD64NX8L.Text")
        '
        'XMOD64X2L
        '
        Me.XMOD64X2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64X2L.Location = New System.Drawing.Point(931, 328)
        Me.XMOD64X2L.Multiline = True
        Me.XMOD64X2L.Name = "XMOD64X2L"
        Me.XMOD64X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64X2L.Size = New System.Drawing.Size(191, 33)
        Me.XMOD64X2L.TabIndex = 103
        Me.XMOD64X2L.Text = resources.GetString("XMOD64X2L.Text")
        '
        'XMOD64X4L
        '
        Me.XMOD64X4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64X4L.Location = New System.Drawing.Point(931, 357)
        Me.XMOD64X4L.Multiline = True
        Me.XMOD64X4L.Name = "XMOD64X4L"
        Me.XMOD64X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64X4L.Size = New System.Drawing.Size(191, 33)
        Me.XMOD64X4L.TabIndex = 104
        Me.XMOD64X4L.Text = resources.GetString("XMOD64X4L.Text")
        '
        'XMOD64X8L
        '
        Me.XMOD64X8L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD64X8L.Location = New System.Drawing.Point(931, 383)
        Me.XMOD64X8L.Multiline = True
        Me.XMOD64X8L.Name = "XMOD64X8L"
        Me.XMOD64X8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD64X8L.Size = New System.Drawing.Size(191, 33)
        Me.XMOD64X8L.TabIndex = 105
        Me.XMOD64X8L.Text = resources.GetString("XMOD64X8L.Text")
        '
        'XMOD128NX2L
        '
        Me.XMOD128NX2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128NX2L.Location = New System.Drawing.Point(1138, 282)
        Me.XMOD128NX2L.Multiline = True
        Me.XMOD128NX2L.Name = "XMOD128NX2L"
        Me.XMOD128NX2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128NX2L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128NX2L.TabIndex = 106
        Me.XMOD128NX2L.Text = resources.GetString("XMOD128NX2L.Text")
        '
        'XMOD128NX4L
        '
        Me.XMOD128NX4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128NX4L.Location = New System.Drawing.Point(1139, 310)
        Me.XMOD128NX4L.Multiline = True
        Me.XMOD128NX4L.Name = "XMOD128NX4L"
        Me.XMOD128NX4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128NX4L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128NX4L.TabIndex = 107
        Me.XMOD128NX4L.Text = resources.GetString("XMOD128NX4L.Text")
        '
        'XMOD128NX8L
        '
        Me.XMOD128NX8L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128NX8L.Location = New System.Drawing.Point(1139, 339)
        Me.XMOD128NX8L.Multiline = True
        Me.XMOD128NX8L.Name = "XMOD128NX8L"
        Me.XMOD128NX8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128NX8L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128NX8L.TabIndex = 108
        Me.XMOD128NX8L.Text = resources.GetString("XMOD128NX8L.Text")
        '
        'XMOD128NX16L
        '
        Me.XMOD128NX16L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128NX16L.Location = New System.Drawing.Point(1139, 368)
        Me.XMOD128NX16L.Multiline = True
        Me.XMOD128NX16L.Name = "XMOD128NX16L"
        Me.XMOD128NX16L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128NX16L.Size = New System.Drawing.Size(247, 33)
        Me.XMOD128NX16L.TabIndex = 109
        Me.XMOD128NX16L.Text = resources.GetString("XMOD128NX16L.Text")
        '
        'XMOD128X2L
        '
        Me.XMOD128X2L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128X2L.Location = New System.Drawing.Point(1139, 398)
        Me.XMOD128X2L.Multiline = True
        Me.XMOD128X2L.Name = "XMOD128X2L"
        Me.XMOD128X2L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128X2L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128X2L.TabIndex = 110
        Me.XMOD128X2L.Text = resources.GetString("XMOD128X2L.Text")
        '
        'XMOD128X4L
        '
        Me.XMOD128X4L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128X4L.Location = New System.Drawing.Point(1139, 430)
        Me.XMOD128X4L.Multiline = True
        Me.XMOD128X4L.Name = "XMOD128X4L"
        Me.XMOD128X4L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128X4L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128X4L.TabIndex = 111
        Me.XMOD128X4L.Text = resources.GetString("XMOD128X4L.Text")
        '
        'XMOD128X8L
        '
        Me.XMOD128X8L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128X8L.Location = New System.Drawing.Point(1139, 463)
        Me.XMOD128X8L.Multiline = True
        Me.XMOD128X8L.Name = "XMOD128X8L"
        Me.XMOD128X8L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128X8L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128X8L.TabIndex = 112
        Me.XMOD128X8L.Text = resources.GetString("XMOD128X8L.Text")
        '
        'XMOD128X16L
        '
        Me.XMOD128X16L.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XMOD128X16L.Location = New System.Drawing.Point(1140, 492)
        Me.XMOD128X16L.Multiline = True
        Me.XMOD128X16L.Name = "XMOD128X16L"
        Me.XMOD128X16L.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMOD128X16L.Size = New System.Drawing.Size(237, 33)
        Me.XMOD128X16L.TabIndex = 113
        Me.XMOD128X16L.Text = resources.GetString("XMOD128X16L.Text")
        '
        'RROBIN2
        '
        Me.RROBIN2.Location = New System.Drawing.Point(0, 338)
        Me.RROBIN2.Multiline = True
        Me.RROBIN2.Name = "RROBIN2"
        Me.RROBIN2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RROBIN2.Size = New System.Drawing.Size(191, 33)
        Me.RROBIN2.TabIndex = 114
        Me.RROBIN2.Text = resources.GetString("RROBIN2.Text")
        '
        'lblColSampler
        '
        Me.lblColSampler.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblColSampler.Location = New System.Drawing.Point(196, 295)
        Me.lblColSampler.Name = "lblColSampler"
        Me.lblColSampler.Size = New System.Drawing.Size(117, 23)
        Me.lblColSampler.TabIndex = 115
        Me.lblColSampler.Text = "Label2"
        Me.lblColSampler.Visible = False
        '
        'lblFiveYears
        '
        Me.lblFiveYears.BackColor = System.Drawing.Color.Transparent
        Me.lblFiveYears.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiveYears.ForeColor = System.Drawing.Color.Silver
        Me.lblFiveYears.Location = New System.Drawing.Point(72, 232)
        Me.lblFiveYears.Name = "lblFiveYears"
        Me.lblFiveYears.Size = New System.Drawing.Size(205, 37)
        Me.lblFiveYears.TabIndex = 116
        Me.lblFiveYears.Text = "Uploaded events remain accessible online for a minimum period of 1 year."
        Me.lblFiveYears.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(356, 271)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblFiveYears)
        Me.Controls.Add(Me.lblColSampler)
        Me.Controls.Add(Me.RROBIN2)
        Me.Controls.Add(Me.XMOD128X16L)
        Me.Controls.Add(Me.XMOD128X8L)
        Me.Controls.Add(Me.XMOD128X4L)
        Me.Controls.Add(Me.XMOD128X2L)
        Me.Controls.Add(Me.XMOD128NX16L)
        Me.Controls.Add(Me.XMOD128NX8L)
        Me.Controls.Add(Me.XMOD128NX4L)
        Me.Controls.Add(Me.XMOD128NX2L)
        Me.Controls.Add(Me.XMOD64X8L)
        Me.Controls.Add(Me.XMOD64X4L)
        Me.Controls.Add(Me.XMOD64X2L)
        Me.Controls.Add(Me.XMOD64NX8L)
        Me.Controls.Add(Me.XMOD64NX4L)
        Me.Controls.Add(Me.XMOD64NX2L)
        Me.Controls.Add(Me.XDBL128)
        Me.Controls.Add(Me.XSGL128)
        Me.Controls.Add(Me.XSGL64)
        Me.Controls.Add(Me.XSGL32)
        Me.Controls.Add(Me.XDBL64)
        Me.Controls.Add(Me.XDBL32)
        Me.Controls.Add(Me.XSGL16)
        Me.Controls.Add(Me.TESTBPRINT)
        Me.Controls.Add(Me.XDBL16)
        Me.Controls.Add(Me.labclose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RROBIN62)
        Me.Controls.Add(Me.RROBIN60)
        Me.Controls.Add(Me.RROBIN58)
        Me.Controls.Add(Me.RROBIN56)
        Me.Controls.Add(Me.RROBIN54)
        Me.Controls.Add(Me.RROBIN52)
        Me.Controls.Add(Me.RROBIN50)
        Me.Controls.Add(Me.RROBIN48)
        Me.Controls.Add(Me.RROBIN46)
        Me.Controls.Add(Me.RROBIN44)
        Me.Controls.Add(Me.RROBIN42)
        Me.Controls.Add(Me.RROBIN40)
        Me.Controls.Add(Me.RROBIN38)
        Me.Controls.Add(Me.RROBIN36)
        Me.Controls.Add(Me.RROBIN34)
        Me.Controls.Add(Me.RROBIN30)
        Me.Controls.Add(Me.RROBIN28)
        Me.Controls.Add(Me.RROBIN26)
        Me.Controls.Add(Me.RROBIN22)
        Me.Controls.Add(Me.RROBIN20)
        Me.Controls.Add(Me.RROBIN18)
        Me.Controls.Add(Me.RROBIN14)
        Me.Controls.Add(Me.RROBIN12)
        Me.Controls.Add(Me.RROBIN10)
        Me.Controls.Add(Me.RROBIN8)
        Me.Controls.Add(Me.RROBIN6)
        Me.Controls.Add(Me.RROBIN32)
        Me.Controls.Add(Me.RROBIN64)
        Me.Controls.Add(Me.RROBIN24)
        Me.Controls.Add(Me.RROBIN4)
        Me.Controls.Add(Me.RROBIN16)
        Me.Controls.Add(Me.phpCanvass)
        Me.Controls.Add(Me.lbDataUp)
        Me.Controls.Add(Me.PicUp)
        Me.Controls.Add(Me.picHold)
        Me.Controls.Add(Me.MOD128X16L)
        Me.Controls.Add(Me.MOD128NX16L)
        Me.Controls.Add(Me.MOD128X8L)
        Me.Controls.Add(Me.MOD128X4L)
        Me.Controls.Add(Me.MOD128X2L)
        Me.Controls.Add(Me.MOD128NX8L)
        Me.Controls.Add(Me.MOD128NX4L)
        Me.Controls.Add(Me.MOD128NX2L)
        Me.Controls.Add(Me.MOD64X8L)
        Me.Controls.Add(Me.MOD64X4L)
        Me.Controls.Add(Me.MOD64X2L)
        Me.Controls.Add(Me.MOD64NX8L)
        Me.Controls.Add(Me.MOD64NX4L)
        Me.Controls.Add(Me.MOD64NX2L)
        Me.Controls.Add(Me.MOD32X4L)
        Me.Controls.Add(Me.MOD32X2L)
        Me.Controls.Add(Me.MOD32NX4L)
        Me.Controls.Add(Me.MOD32NX2L)
        Me.Controls.Add(Me.MOD16X2L)
        Me.Controls.Add(Me.MOD16NX2L)
        Me.Controls.Add(Me.SGL128)
        Me.Controls.Add(Me.SGL64)
        Me.Controls.Add(Me.SGL32)
        Me.Controls.Add(Me.DBL32)
        Me.Controls.Add(Me.SGL16)
        Me.Controls.Add(Me.DBL16)
        Me.Controls.Add(Me.chkUP)
        Me.Controls.Add(Me.labHelpUp)
        Me.Controls.Add(Me.lblConn)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.lblWhat)
        Me.Controls.Add(Me.XMOD32X4L)
        Me.Controls.Add(Me.XMOD32X2L)
        Me.Controls.Add(Me.XMOD16X2L)
        Me.Controls.Add(Me.XMOD16NX2L)
        Me.Controls.Add(Me.DBL128)
        Me.Controls.Add(Me.DBL64)
        Me.Controls.Add(Me.XMOD32NX4L)
        Me.Controls.Add(Me.XMOD32NX2L)
        Me.ForeColor = System.Drawing.Color.Blue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpload"
        Me.Opacity = 0R
        Me.Text = "Form1"
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phpCanvass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
