<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmHall
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents PicGuard As System.Windows.Forms.PictureBox
    Public WithEvents _txtInfo_16 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_15 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_14 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_13 As System.Windows.Forms.TextBox
    Public WithEvents cmbProvince As System.Windows.Forms.ComboBox
    Public WithEvents cmbState As System.Windows.Forms.ComboBox
    Public WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Public WithEvents _txtInfo_10 As System.Windows.Forms.TextBox
    Public WithEvents imaHallLogo As System.Windows.Forms.PictureBox
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents _txtInfo_12 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_11 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_9 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_8 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_6 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtInfo_0 As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_14 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_13 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_11 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_10 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_9 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_8 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_7 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_6 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_5 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_4 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_3 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_2 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_1 As System.Windows.Forms.Label
    Public WithEvents _lblidhall_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblidhall As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtInfo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHall))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicMyHall = New System.Windows.Forms.PictureBox()
        Me.PicPubWeb = New System.Windows.Forms.PictureBox()
        Me.lblPrtScreen = New System.Windows.Forms.Label()
        Me.lblPublish = New System.Windows.Forms.Label()
        Me.PicGuard = New System.Windows.Forms.PictureBox()
        Me._txtInfo_16 = New System.Windows.Forms.TextBox()
        Me._txtInfo_15 = New System.Windows.Forms.TextBox()
        Me._txtInfo_14 = New System.Windows.Forms.TextBox()
        Me._txtInfo_13 = New System.Windows.Forms.TextBox()
        Me.cmbProvince = New System.Windows.Forms.ComboBox()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me._txtInfo_10 = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.imaHallLogo = New System.Windows.Forms.PictureBox()
        Me._txtInfo_12 = New System.Windows.Forms.TextBox()
        Me._txtInfo_11 = New System.Windows.Forms.TextBox()
        Me._txtInfo_9 = New System.Windows.Forms.TextBox()
        Me._txtInfo_8 = New System.Windows.Forms.TextBox()
        Me._txtInfo_7 = New System.Windows.Forms.TextBox()
        Me._txtInfo_6 = New System.Windows.Forms.TextBox()
        Me._txtInfo_5 = New System.Windows.Forms.TextBox()
        Me._txtInfo_4 = New System.Windows.Forms.TextBox()
        Me._txtInfo_3 = New System.Windows.Forms.TextBox()
        Me._txtInfo_2 = New System.Windows.Forms.TextBox()
        Me._txtInfo_1 = New System.Windows.Forms.TextBox()
        Me._txtInfo_0 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._lblidhall_14 = New System.Windows.Forms.Label()
        Me._lblidhall_13 = New System.Windows.Forms.Label()
        Me._lblidhall_11 = New System.Windows.Forms.Label()
        Me._lblidhall_10 = New System.Windows.Forms.Label()
        Me._lblidhall_9 = New System.Windows.Forms.Label()
        Me._lblidhall_8 = New System.Windows.Forms.Label()
        Me._lblidhall_7 = New System.Windows.Forms.Label()
        Me._lblidhall_6 = New System.Windows.Forms.Label()
        Me._lblidhall_5 = New System.Windows.Forms.Label()
        Me._lblidhall_4 = New System.Windows.Forms.Label()
        Me._lblidhall_3 = New System.Windows.Forms.Label()
        Me._lblidhall_2 = New System.Windows.Forms.Label()
        Me._lblidhall_1 = New System.Windows.Forms.Label()
        Me._lblidhall_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblidhall = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtInfo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLink = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PicFlagHold = New System.Windows.Forms.PictureBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.picHold = New System.Windows.Forms.PictureBox()
        Me.Command1 = New System.Windows.Forms.Label()
        Me.labURL = New System.Windows.Forms.Label()
        CType(Me.PicMyHall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPubWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGuard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.imaHallLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblidhall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'PicMyHall
        '
        Me.PicMyHall.BackColor = System.Drawing.Color.White
        Me.PicMyHall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicMyHall.Image = CType(resources.GetObject("PicMyHall.Image"), System.Drawing.Image)
        Me.PicMyHall.Location = New System.Drawing.Point(300, 279)
        Me.PicMyHall.Name = "PicMyHall"
        Me.PicMyHall.Size = New System.Drawing.Size(15, 15)
        Me.PicMyHall.TabIndex = 118
        Me.PicMyHall.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicMyHall, "Connect to URL")
        '
        'PicPubWeb
        '
        Me.PicPubWeb.BackColor = System.Drawing.Color.White
        Me.PicPubWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPubWeb.Image = CType(resources.GetObject("PicPubWeb.Image"), System.Drawing.Image)
        Me.PicPubWeb.Location = New System.Drawing.Point(300, 299)
        Me.PicPubWeb.Name = "PicPubWeb"
        Me.PicPubWeb.Size = New System.Drawing.Size(15, 15)
        Me.PicPubWeb.TabIndex = 119
        Me.PicPubWeb.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPubWeb, "Connect to URL")
        '
        'lblPrtScreen
        '
        Me.lblPrtScreen.BackColor = System.Drawing.Color.Transparent
        Me.lblPrtScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrtScreen.Image = CType(resources.GetObject("lblPrtScreen.Image"), System.Drawing.Image)
        Me.lblPrtScreen.Location = New System.Drawing.Point(575, 3)
        Me.lblPrtScreen.Name = "lblPrtScreen"
        Me.lblPrtScreen.Size = New System.Drawing.Size(14, 14)
        Me.lblPrtScreen.TabIndex = 640
        Me.ToolTip1.SetToolTip(Me.lblPrtScreen, "Take a screenshot ready for pasting")
        '
        'lblPublish
        '
        Me.lblPublish.BackColor = System.Drawing.Color.Transparent
        Me.lblPublish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPublish.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublish.ForeColor = System.Drawing.Color.White
        Me.lblPublish.Image = CType(resources.GetObject("lblPublish.Image"), System.Drawing.Image)
        Me.lblPublish.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPublish.Location = New System.Drawing.Point(460, 2)
        Me.lblPublish.Name = "lblPublish"
        Me.lblPublish.Size = New System.Drawing.Size(91, 32)
        Me.lblPublish.TabIndex = 123
        Me.lblPublish.Text = "Publish Info"
        Me.lblPublish.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PicGuard
        '
        Me.PicGuard.BackColor = System.Drawing.Color.Transparent
        Me.PicGuard.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicGuard.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicGuard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicGuard.Location = New System.Drawing.Point(35, 59)
        Me.PicGuard.Name = "PicGuard"
        Me.PicGuard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicGuard.Size = New System.Drawing.Size(8, 19)
        Me.PicGuard.TabIndex = 90
        Me.PicGuard.TabStop = False
        '
        '_txtInfo_16
        '
        Me._txtInfo_16.AcceptsReturn = True
        Me._txtInfo_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(197, Byte), Integer))
        Me._txtInfo_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_16.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_16, CType(16, Short))
        Me._txtInfo_16.Location = New System.Drawing.Point(317, 378)
        Me._txtInfo_16.MaxLength = 60
        Me._txtInfo_16.Name = "_txtInfo_16"
        Me._txtInfo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_16.Size = New System.Drawing.Size(234, 20)
        Me._txtInfo_16.TabIndex = 19
        '
        '_txtInfo_15
        '
        Me._txtInfo_15.AcceptsReturn = True
        Me._txtInfo_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(197, Byte), Integer))
        Me._txtInfo_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_15.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_15, CType(15, Short))
        Me._txtInfo_15.Location = New System.Drawing.Point(317, 360)
        Me._txtInfo_15.MaxLength = 60
        Me._txtInfo_15.Name = "_txtInfo_15"
        Me._txtInfo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_15.Size = New System.Drawing.Size(234, 20)
        Me._txtInfo_15.TabIndex = 18
        '
        '_txtInfo_14
        '
        Me._txtInfo_14.AcceptsReturn = True
        Me._txtInfo_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(197, Byte), Integer))
        Me._txtInfo_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_14.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_14, CType(14, Short))
        Me._txtInfo_14.Location = New System.Drawing.Point(317, 342)
        Me._txtInfo_14.MaxLength = 60
        Me._txtInfo_14.Name = "_txtInfo_14"
        Me._txtInfo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_14.Size = New System.Drawing.Size(234, 20)
        Me._txtInfo_14.TabIndex = 17
        '
        '_txtInfo_13
        '
        Me._txtInfo_13.AcceptsReturn = True
        Me._txtInfo_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(197, Byte), Integer))
        Me._txtInfo_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_13.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_13, CType(13, Short))
        Me._txtInfo_13.Location = New System.Drawing.Point(317, 324)
        Me._txtInfo_13.MaxLength = 60
        Me._txtInfo_13.Name = "_txtInfo_13"
        Me._txtInfo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_13.Size = New System.Drawing.Size(234, 20)
        Me._txtInfo_13.TabIndex = 16
        '
        'cmbProvince
        '
        Me.cmbProvince.BackColor = System.Drawing.SystemColors.Window
        Me.cmbProvince.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbProvince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvince.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProvince.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbProvince.Location = New System.Drawing.Point(317, 142)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbProvince.Size = New System.Drawing.Size(235, 19)
        Me.cmbProvince.Sorted = True
        Me.cmbProvince.TabIndex = 4
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.SystemColors.Window
        Me.cmbState.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbState.Location = New System.Drawing.Point(317, 143)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbState.Size = New System.Drawing.Size(234, 19)
        Me.cmbState.TabIndex = 5
        '
        'cmbCountry
        '
        Me.cmbCountry.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountry.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCountry.Location = New System.Drawing.Point(317, 121)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCountry.Size = New System.Drawing.Size(235, 19)
        Me.cmbCountry.Sorted = True
        Me.cmbCountry.TabIndex = 3
        '
        '_txtInfo_10
        '
        Me._txtInfo_10.AcceptsReturn = True
        Me._txtInfo_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_10.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_10, CType(10, Short))
        Me._txtInfo_10.Location = New System.Drawing.Point(317, 258)
        Me._txtInfo_10.MaxLength = 50
        Me._txtInfo_10.Name = "_txtInfo_10"
        Me._txtInfo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_10.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_10.TabIndex = 13
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Black
        Me.Picture1.Controls.Add(Me.imaHallLogo)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(3, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(234, 60)
        Me.Picture1.TabIndex = 15
        '
        'imaHallLogo
        '
        Me.imaHallLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imaHallLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imaHallLogo.Location = New System.Drawing.Point(0, 0)
        Me.imaHallLogo.Name = "imaHallLogo"
        Me.imaHallLogo.Size = New System.Drawing.Size(234, 60)
        Me.imaHallLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imaHallLogo.TabIndex = 0
        Me.imaHallLogo.TabStop = False
        '
        '_txtInfo_12
        '
        Me._txtInfo_12.AcceptsReturn = True
        Me._txtInfo_12.BackColor = System.Drawing.Color.White
        Me._txtInfo_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_12.Enabled = False
        Me._txtInfo_12.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_12.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_12, CType(12, Short))
        Me._txtInfo_12.Location = New System.Drawing.Point(317, 299)
        Me._txtInfo_12.MaxLength = 50
        Me._txtInfo_12.Name = "_txtInfo_12"
        Me._txtInfo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_12.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_12.TabIndex = 15
        '
        '_txtInfo_11
        '
        Me._txtInfo_11.AcceptsReturn = True
        Me._txtInfo_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_11.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_11, CType(11, Short))
        Me._txtInfo_11.Location = New System.Drawing.Point(317, 278)
        Me._txtInfo_11.MaxLength = 50
        Me._txtInfo_11.Name = "_txtInfo_11"
        Me._txtInfo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_11.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_11.TabIndex = 14
        '
        '_txtInfo_9
        '
        Me._txtInfo_9.AcceptsReturn = True
        Me._txtInfo_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_9.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_9, CType(9, Short))
        Me._txtInfo_9.Location = New System.Drawing.Point(317, 238)
        Me._txtInfo_9.MaxLength = 12
        Me._txtInfo_9.Name = "_txtInfo_9"
        Me._txtInfo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_9.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_9.TabIndex = 12
        '
        '_txtInfo_8
        '
        Me._txtInfo_8.AcceptsReturn = True
        Me._txtInfo_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_8.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_8, CType(8, Short))
        Me._txtInfo_8.Location = New System.Drawing.Point(317, 218)
        Me._txtInfo_8.MaxLength = 50
        Me._txtInfo_8.Name = "_txtInfo_8"
        Me._txtInfo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_8.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_8.TabIndex = 11
        '
        '_txtInfo_7
        '
        Me._txtInfo_7.AcceptsReturn = True
        Me._txtInfo_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_7.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_7, CType(7, Short))
        Me._txtInfo_7.Location = New System.Drawing.Point(476, 198)
        Me._txtInfo_7.MaxLength = 5
        Me._txtInfo_7.Name = "_txtInfo_7"
        Me._txtInfo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_7.Size = New System.Drawing.Size(75, 18)
        Me._txtInfo_7.TabIndex = 10
        '
        '_txtInfo_6
        '
        Me._txtInfo_6.AcceptsReturn = True
        Me._txtInfo_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_6.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_6, CType(6, Short))
        Me._txtInfo_6.Location = New System.Drawing.Point(367, 198)
        Me._txtInfo_6.MaxLength = 12
        Me._txtInfo_6.Name = "_txtInfo_6"
        Me._txtInfo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_6.Size = New System.Drawing.Size(96, 18)
        Me._txtInfo_6.TabIndex = 9
        '
        '_txtInfo_5
        '
        Me._txtInfo_5.AcceptsReturn = True
        Me._txtInfo_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_5.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_5, CType(5, Short))
        Me._txtInfo_5.Location = New System.Drawing.Point(317, 198)
        Me._txtInfo_5.MaxLength = 3
        Me._txtInfo_5.Name = "_txtInfo_5"
        Me._txtInfo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_5.Size = New System.Drawing.Size(39, 18)
        Me._txtInfo_5.TabIndex = 8
        '
        '_txtInfo_4
        '
        Me._txtInfo_4.AcceptsReturn = True
        Me._txtInfo_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_4.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_4, CType(4, Short))
        Me._txtInfo_4.Location = New System.Drawing.Point(317, 164)
        Me._txtInfo_4.MaxLength = 8
        Me._txtInfo_4.Name = "_txtInfo_4"
        Me._txtInfo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_4.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_4.TabIndex = 7
        '
        '_txtInfo_3
        '
        Me._txtInfo_3.AcceptsReturn = True
        Me._txtInfo_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_3.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_3, CType(3, Short))
        Me._txtInfo_3.Location = New System.Drawing.Point(317, 142)
        Me._txtInfo_3.MaxLength = 20
        Me._txtInfo_3.Name = "_txtInfo_3"
        Me._txtInfo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_3.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_3.TabIndex = 6
        '
        '_txtInfo_2
        '
        Me._txtInfo_2.AcceptsReturn = True
        Me._txtInfo_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_2.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_2, CType(2, Short))
        Me._txtInfo_2.Location = New System.Drawing.Point(317, 101)
        Me._txtInfo_2.MaxLength = 20
        Me._txtInfo_2.Name = "_txtInfo_2"
        Me._txtInfo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_2.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_2.TabIndex = 2
        '
        '_txtInfo_1
        '
        Me._txtInfo_1.AcceptsReturn = True
        Me._txtInfo_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_1.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_1, CType(1, Short))
        Me._txtInfo_1.Location = New System.Drawing.Point(317, 81)
        Me._txtInfo_1.MaxLength = 30
        Me._txtInfo_1.Name = "_txtInfo_1"
        Me._txtInfo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_1.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_1.TabIndex = 1
        '
        '_txtInfo_0
        '
        Me._txtInfo_0.AcceptsReturn = True
        Me._txtInfo_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtInfo_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtInfo_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInfo_0.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInfo_0.ForeColor = System.Drawing.Color.Black
        Me.txtInfo.SetIndex(Me._txtInfo_0, CType(0, Short))
        Me._txtInfo_0.Location = New System.Drawing.Point(317, 61)
        Me._txtInfo_0.MaxLength = 30
        Me._txtInfo_0.Name = "_txtInfo_0"
        Me._txtInfo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInfo_0.Size = New System.Drawing.Size(234, 18)
        Me._txtInfo_0.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(148, 333)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(154, 60)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "Use these 4 lines (60 chars each) for misc. ""House"" info to publish on the Web " &
    "and print on tourney flyer.  (Business hours, special nights...)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblidhall_14
        '
        Me._lblidhall_14.BackColor = System.Drawing.Color.White
        Me._lblidhall_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_14.ForeColor = System.Drawing.Color.Black
        Me.lblidhall.SetIndex(Me._lblidhall_14, CType(14, Short))
        Me._lblidhall_14.Location = New System.Drawing.Point(487, 184)
        Me._lblidhall_14.Name = "_lblidhall_14"
        Me._lblidhall_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_14.Size = New System.Drawing.Size(58, 15)
        Me._lblidhall_14.TabIndex = 84
        Me._lblidhall_14.Text = "Extension"
        '
        '_lblidhall_13
        '
        Me._lblidhall_13.BackColor = System.Drawing.Color.White
        Me._lblidhall_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_13, CType(13, Short))
        Me._lblidhall_13.Location = New System.Drawing.Point(147, 123)
        Me._lblidhall_13.Name = "_lblidhall_13"
        Me._lblidhall_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_13.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_13.TabIndex = 82
        Me._lblidhall_13.Text = "Country:"
        '
        '_lblidhall_11
        '
        Me._lblidhall_11.BackColor = System.Drawing.Color.White
        Me._lblidhall_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_11, CType(11, Short))
        Me._lblidhall_11.Location = New System.Drawing.Point(320, 183)
        Me._lblidhall_11.Name = "_lblidhall_11"
        Me._lblidhall_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_11.Size = New System.Drawing.Size(149, 15)
        Me._lblidhall_11.TabIndex = 30
        Me._lblidhall_11.Text = "Area                 Number"
        '
        '_lblidhall_10
        '
        Me._lblidhall_10.BackColor = System.Drawing.Color.White
        Me._lblidhall_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_10, CType(10, Short))
        Me._lblidhall_10.Location = New System.Drawing.Point(147, 297)
        Me._lblidhall_10.Name = "_lblidhall_10"
        Me._lblidhall_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_10.Size = New System.Drawing.Size(148, 15)
        Me._lblidhall_10.TabIndex = 29
        Me._lblidhall_10.Text = "Upload URL"
        Me._lblidhall_10.UseMnemonic = False
        '
        '_lblidhall_9
        '
        Me._lblidhall_9.BackColor = System.Drawing.Color.White
        Me._lblidhall_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_9, CType(9, Short))
        Me._lblidhall_9.Location = New System.Drawing.Point(147, 257)
        Me._lblidhall_9.Name = "_lblidhall_9"
        Me._lblidhall_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_9.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_9.TabIndex = 28
        Me._lblidhall_9.Text = "Tournament manager:"
        '
        '_lblidhall_8
        '
        Me._lblidhall_8.BackColor = System.Drawing.Color.White
        Me._lblidhall_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_8, CType(8, Short))
        Me._lblidhall_8.Location = New System.Drawing.Point(147, 277)
        Me._lblidhall_8.Name = "_lblidhall_8"
        Me._lblidhall_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_8.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_8.TabIndex = 27
        Me._lblidhall_8.Text = "Organization Website:"
        '
        '_lblidhall_7
        '
        Me._lblidhall_7.BackColor = System.Drawing.Color.White
        Me._lblidhall_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_7, CType(7, Short))
        Me._lblidhall_7.Location = New System.Drawing.Point(147, 237)
        Me._lblidhall_7.Name = "_lblidhall_7"
        Me._lblidhall_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_7.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_7.TabIndex = 26
        Me._lblidhall_7.Text = "Fax:"
        '
        '_lblidhall_6
        '
        Me._lblidhall_6.BackColor = System.Drawing.Color.White
        Me._lblidhall_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_6.ForeColor = System.Drawing.Color.Navy
        Me.lblidhall.SetIndex(Me._lblidhall_6, CType(6, Short))
        Me._lblidhall_6.Location = New System.Drawing.Point(147, 217)
        Me._lblidhall_6.Name = "_lblidhall_6"
        Me._lblidhall_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_6.Size = New System.Drawing.Size(164, 15)
        Me._lblidhall_6.TabIndex = 25
        Me._lblidhall_6.Text = "Email: (Required for Texting)"
        '
        '_lblidhall_5
        '
        Me._lblidhall_5.BackColor = System.Drawing.Color.White
        Me._lblidhall_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_5, CType(5, Short))
        Me._lblidhall_5.Location = New System.Drawing.Point(147, 197)
        Me._lblidhall_5.Name = "_lblidhall_5"
        Me._lblidhall_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_5.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_5.TabIndex = 24
        Me._lblidhall_5.Text = "Phone:"
        '
        '_lblidhall_4
        '
        Me._lblidhall_4.BackColor = System.Drawing.Color.White
        Me._lblidhall_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_4, CType(4, Short))
        Me._lblidhall_4.Location = New System.Drawing.Point(147, 163)
        Me._lblidhall_4.Name = "_lblidhall_4"
        Me._lblidhall_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_4.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_4.TabIndex = 23
        Me._lblidhall_4.Text = "Zip or Postal code:"
        '
        '_lblidhall_3
        '
        Me._lblidhall_3.BackColor = System.Drawing.Color.White
        Me._lblidhall_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_3, CType(3, Short))
        Me._lblidhall_3.Location = New System.Drawing.Point(147, 143)
        Me._lblidhall_3.Name = "_lblidhall_3"
        Me._lblidhall_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_3.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_3.TabIndex = 22
        Me._lblidhall_3.Text = "State or Province:"
        '
        '_lblidhall_2
        '
        Me._lblidhall_2.BackColor = System.Drawing.Color.White
        Me._lblidhall_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_2, CType(2, Short))
        Me._lblidhall_2.Location = New System.Drawing.Point(147, 103)
        Me._lblidhall_2.Name = "_lblidhall_2"
        Me._lblidhall_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_2.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_2.TabIndex = 21
        Me._lblidhall_2.Text = "City:"
        '
        '_lblidhall_1
        '
        Me._lblidhall_1.BackColor = System.Drawing.Color.White
        Me._lblidhall_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_1, CType(1, Short))
        Me._lblidhall_1.Location = New System.Drawing.Point(147, 83)
        Me._lblidhall_1.Name = "_lblidhall_1"
        Me._lblidhall_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_1.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_1.TabIndex = 20
        Me._lblidhall_1.Text = "Street:"
        '
        '_lblidhall_0
        '
        Me._lblidhall_0.BackColor = System.Drawing.Color.White
        Me._lblidhall_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblidhall_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblidhall_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblidhall.SetIndex(Me._lblidhall_0, CType(0, Short))
        Me._lblidhall_0.Location = New System.Drawing.Point(147, 63)
        Me._lblidhall_0.Name = "_lblidhall_0"
        Me._lblidhall_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblidhall_0.Size = New System.Drawing.Size(146, 15)
        Me._lblidhall_0.TabIndex = 19
        Me._lblidhall_0.Text = "Organization:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(141, 408)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(174, 92)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(44, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(419, 27)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Evledor"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLink
        '
        Me.lblLink.BackColor = System.Drawing.Color.Transparent
        Me.lblLink.Location = New System.Drawing.Point(146, 41)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(350, 16)
        Me.lblLink.TabIndex = 116
        Me.lblLink.TabStop = True
        Me.lblLink.Text = " Weblink to your organization"
        Me.lblLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(130, 42)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox1.TabIndex = 121
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.Picture1)
        Me.Panel1.Location = New System.Drawing.Point(314, 425)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 68)
        Me.Panel1.TabIndex = 122
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(314, 408)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(104, 14)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Native size:  234 x 60"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicFlagHold
        '
        Me.PicFlagHold.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PicFlagHold.Location = New System.Drawing.Point(78, 34)
        Me.PicFlagHold.Name = "PicFlagHold"
        Me.PicFlagHold.Size = New System.Drawing.Size(24, 18)
        Me.PicFlagHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicFlagHold.TabIndex = 616
        Me.PicFlagHold.TabStop = False
        Me.PicFlagHold.Visible = False
        '
        'picFlag
        '
        Me.picFlag.BackColor = System.Drawing.Color.Transparent
        Me.picFlag.Location = New System.Drawing.Point(262, 119)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(40, 25)
        Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFlag.TabIndex = 615
        Me.picFlag.TabStop = False
        '
        'picHold
        '
        Me.picHold.BackColor = System.Drawing.Color.Transparent
        Me.picHold.Location = New System.Drawing.Point(63, 363)
        Me.picHold.Name = "picHold"
        Me.picHold.Size = New System.Drawing.Size(27, 24)
        Me.picHold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHold.TabIndex = 617
        Me.picHold.TabStop = False
        Me.picHold.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.Color.Black
        Me.Command1.Location = New System.Drawing.Point(447, 407)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(104, 14)
        Me.Command1.TabIndex = 641
        Me.Command1.Text = "Reset to Default Logo"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labURL
        '
        Me.labURL.BackColor = System.Drawing.Color.Transparent
        Me.labURL.Location = New System.Drawing.Point(25, 164)
        Me.labURL.Name = "labURL"
        Me.labURL.Size = New System.Drawing.Size(23, 18)
        Me.labURL.TabIndex = 642
        '
        'frmHall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(592, 536)
        Me.Controls.Add(Me.labURL)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.lblPrtScreen)
        Me.Controls.Add(Me.picHold)
        Me.Controls.Add(Me.PicFlagHold)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me._txtInfo_11)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPublish)
        Me.Controls.Add(Me._lblidhall_13)
        Me.Controls.Add(Me._lblidhall_4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._lblidhall_3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PicPubWeb)
        Me.Controls.Add(Me.PicMyHall)
        Me.Controls.Add(Me.lblLink)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PicGuard)
        Me.Controls.Add(Me._txtInfo_16)
        Me.Controls.Add(Me._txtInfo_15)
        Me.Controls.Add(Me._txtInfo_14)
        Me.Controls.Add(Me._txtInfo_13)
        Me.Controls.Add(Me.cmbProvince)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.cmbCountry)
        Me.Controls.Add(Me._txtInfo_10)
        Me.Controls.Add(Me._txtInfo_12)
        Me.Controls.Add(Me._txtInfo_9)
        Me.Controls.Add(Me._txtInfo_8)
        Me.Controls.Add(Me._txtInfo_7)
        Me.Controls.Add(Me._txtInfo_6)
        Me.Controls.Add(Me._txtInfo_5)
        Me.Controls.Add(Me._txtInfo_4)
        Me.Controls.Add(Me._txtInfo_3)
        Me.Controls.Add(Me._txtInfo_2)
        Me.Controls.Add(Me._txtInfo_1)
        Me.Controls.Add(Me._txtInfo_0)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me._lblidhall_14)
        Me.Controls.Add(Me._lblidhall_11)
        Me.Controls.Add(Me._lblidhall_10)
        Me.Controls.Add(Me._lblidhall_9)
        Me.Controls.Add(Me._lblidhall_8)
        Me.Controls.Add(Me._lblidhall_7)
        Me.Controls.Add(Me._lblidhall_6)
        Me.Controls.Add(Me._lblidhall_5)
        Me.Controls.Add(Me._lblidhall_2)
        Me.Controls.Add(Me._lblidhall_1)
        Me.Controls.Add(Me._lblidhall_0)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(204, 47)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHall"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "on Load"
        CType(Me.PicMyHall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPubWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGuard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        CType(Me.imaHallLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblidhall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PicFlagHold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblLink As System.Windows.Forms.LinkLabel
    Friend WithEvents PicMyHall As System.Windows.Forms.PictureBox
    Friend WithEvents PicPubWeb As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPublish As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PicFlagHold As System.Windows.Forms.PictureBox
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents picHold As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrtScreen As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Label
    Friend WithEvents labURL As Label
End Class
