<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRating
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRating))
        Me.panBot = New System.Windows.Forms.Panel()
        Me.lblFetch2 = New System.Windows.Forms.Label()
        Me.labFGelo2 = New System.Windows.Forms.Label()
        Me.lblNewInfo1 = New System.Windows.Forms.Label()
        Me.chkNew2 = New System.Windows.Forms.CheckBox()
        Me.picRec2 = New System.Windows.Forms.PictureBox()
        Me.picPlay2 = New System.Windows.Forms.PictureBox()
        Me.lblCity2 = New System.Windows.Forms.Label()
        Me.lblCP2 = New System.Windows.Forms.Label()
        Me.txtSkill2 = New System.Windows.Forms.TextBox()
        Me.lblID2 = New System.Windows.Forms.Label()
        Me.lblSkill2Head = New System.Windows.Forms.Label()
        Me.lblState2 = New System.Windows.Forms.Label()
        Me.lblFirst2 = New System.Windows.Forms.Label()
        Me.lblSkill2 = New System.Windows.Forms.Label()
        Me.lblAlias2 = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.lblFetch1 = New System.Windows.Forms.Label()
        Me.labFGelo1 = New System.Windows.Forms.Label()
        Me.lblNewInfo = New System.Windows.Forms.Label()
        Me.chkNew1 = New System.Windows.Forms.CheckBox()
        Me.picRec1 = New System.Windows.Forms.PictureBox()
        Me.lblCP1 = New System.Windows.Forms.Label()
        Me.lblCity1 = New System.Windows.Forms.Label()
        Me.picPlay1 = New System.Windows.Forms.PictureBox()
        Me.lblID1 = New System.Windows.Forms.Label()
        Me.txtSkill1 = New System.Windows.Forms.TextBox()
        Me.lblState1 = New System.Windows.Forms.Label()
        Me.lblSkill1 = New System.Windows.Forms.Label()
        Me.lblSkill1Head = New System.Windows.Forms.Label()
        Me.lblAlias1 = New System.Windows.Forms.Label()
        Me.lblFirst1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDispatch = New System.Windows.Forms.Label()
        Me.panGuard = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkPrompt = New System.Windows.Forms.CheckBox()
        Me.lblInfoFG = New System.Windows.Forms.Label()
        Me.labLink = New System.Windows.Forms.Label()
        Me.labIMER = New System.Windows.Forms.Label()
        Me.labImgFG = New System.Windows.Forms.Label()
        Me.panBot.SuspendLayout()
        CType(Me.picRec2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTop.SuspendLayout()
        CType(Me.picRec1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panBot
        '
        Me.panBot.BackColor = System.Drawing.Color.Silver
        Me.panBot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panBot.Controls.Add(Me.lblFetch2)
        Me.panBot.Controls.Add(Me.labFGelo2)
        Me.panBot.Controls.Add(Me.lblNewInfo1)
        Me.panBot.Controls.Add(Me.chkNew2)
        Me.panBot.Controls.Add(Me.picRec2)
        Me.panBot.Controls.Add(Me.picPlay2)
        Me.panBot.Controls.Add(Me.lblCity2)
        Me.panBot.Controls.Add(Me.lblCP2)
        Me.panBot.Controls.Add(Me.txtSkill2)
        Me.panBot.Controls.Add(Me.lblID2)
        Me.panBot.Controls.Add(Me.lblSkill2Head)
        Me.panBot.Controls.Add(Me.lblState2)
        Me.panBot.Controls.Add(Me.lblFirst2)
        Me.panBot.Controls.Add(Me.lblSkill2)
        Me.panBot.Controls.Add(Me.lblAlias2)
        Me.panBot.Location = New System.Drawing.Point(0, 124)
        Me.panBot.Name = "panBot"
        Me.panBot.Size = New System.Drawing.Size(378, 91)
        Me.panBot.TabIndex = 123
        '
        'lblFetch2
        '
        Me.lblFetch2.BackColor = System.Drawing.Color.Silver
        Me.lblFetch2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFetch2.Image = CType(resources.GetObject("lblFetch2.Image"), System.Drawing.Image)
        Me.lblFetch2.Location = New System.Drawing.Point(277, 63)
        Me.lblFetch2.Name = "lblFetch2"
        Me.lblFetch2.Size = New System.Drawing.Size(19, 15)
        Me.lblFetch2.TabIndex = 672
        Me.ToolTip1.SetToolTip(Me.lblFetch2, "Fetch Rating from Fargo")
        '
        'labFGelo2
        '
        Me.labFGelo2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFGelo2.Location = New System.Drawing.Point(0, 65)
        Me.labFGelo2.Name = "labFGelo2"
        Me.labFGelo2.Size = New System.Drawing.Size(26, 24)
        Me.labFGelo2.TabIndex = 670
        Me.labFGelo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNewInfo1
        '
        Me.lblNewInfo1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNewInfo1.Image = CType(resources.GetObject("lblNewInfo1.Image"), System.Drawing.Image)
        Me.lblNewInfo1.Location = New System.Drawing.Point(362, 26)
        Me.lblNewInfo1.Name = "lblNewInfo1"
        Me.lblNewInfo1.Size = New System.Drawing.Size(12, 12)
        Me.lblNewInfo1.TabIndex = 669
        '
        'chkNew2
        '
        Me.chkNew2.BackColor = System.Drawing.Color.Black
        Me.chkNew2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNew2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNew2.ForeColor = System.Drawing.Color.White
        Me.chkNew2.Location = New System.Drawing.Point(299, 24)
        Me.chkNew2.Name = "chkNew2"
        Me.chkNew2.Size = New System.Drawing.Size(75, 16)
        Me.chkNew2.TabIndex = 668
        Me.chkNew2.TabStop = False
        Me.chkNew2.Text = "Elo Rating"
        Me.chkNew2.UseVisualStyleBackColor = False
        '
        'picRec2
        '
        Me.picRec2.BackColor = System.Drawing.Color.Transparent
        Me.picRec2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRec2.Image = CType(resources.GetObject("picRec2.Image"), System.Drawing.Image)
        Me.picRec2.Location = New System.Drawing.Point(3, 3)
        Me.picRec2.Name = "picRec2"
        Me.picRec2.Size = New System.Drawing.Size(31, 19)
        Me.picRec2.TabIndex = 651
        Me.picRec2.TabStop = False
        '
        'picPlay2
        '
        Me.picPlay2.BackColor = System.Drawing.Color.Silver
        Me.picPlay2.Location = New System.Drawing.Point(26, 8)
        Me.picPlay2.Name = "picPlay2"
        Me.picPlay2.Size = New System.Drawing.Size(60, 80)
        Me.picPlay2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay2.TabIndex = 613
        Me.picPlay2.TabStop = False
        '
        'lblCity2
        '
        Me.lblCity2.AutoEllipsis = True
        Me.lblCity2.BackColor = System.Drawing.Color.Silver
        Me.lblCity2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCity2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCity2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCity2.Location = New System.Drawing.Point(90, 38)
        Me.lblCity2.Name = "lblCity2"
        Me.lblCity2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity2.Size = New System.Drawing.Size(206, 16)
        Me.lblCity2.TabIndex = 665
        Me.lblCity2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCP2
        '
        Me.lblCP2.AutoEllipsis = True
        Me.lblCP2.BackColor = System.Drawing.Color.Silver
        Me.lblCP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCP2.Location = New System.Drawing.Point(90, 23)
        Me.lblCP2.Name = "lblCP2"
        Me.lblCP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP2.Size = New System.Drawing.Size(206, 16)
        Me.lblCP2.TabIndex = 611
        Me.lblCP2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSkill2
        '
        Me.txtSkill2.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSkill2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSkill2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkill2.ForeColor = System.Drawing.Color.Black
        Me.txtSkill2.Location = New System.Drawing.Point(300, 60)
        Me.txtSkill2.MaxLength = 3
        Me.txtSkill2.Name = "txtSkill2"
        Me.txtSkill2.Size = New System.Drawing.Size(74, 22)
        Me.txtSkill2.TabIndex = 662
        Me.txtSkill2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSkill2.Visible = False
        '
        'lblID2
        '
        Me.lblID2.AutoEllipsis = True
        Me.lblID2.BackColor = System.Drawing.Color.Silver
        Me.lblID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblID2.Location = New System.Drawing.Point(90, 8)
        Me.lblID2.Name = "lblID2"
        Me.lblID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID2.Size = New System.Drawing.Size(206, 16)
        Me.lblID2.TabIndex = 620
        Me.lblID2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID2.UseMnemonic = False
        '
        'lblSkill2Head
        '
        Me.lblSkill2Head.BackColor = System.Drawing.Color.Black
        Me.lblSkill2Head.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill2Head.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill2Head.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill2Head.Image = CType(resources.GetObject("lblSkill2Head.Image"), System.Drawing.Image)
        Me.lblSkill2Head.Location = New System.Drawing.Point(299, 40)
        Me.lblSkill2Head.Name = "lblSkill2Head"
        Me.lblSkill2Head.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill2Head.Size = New System.Drawing.Size(75, 20)
        Me.lblSkill2Head.TabIndex = 660
        Me.lblSkill2Head.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblState2
        '
        Me.lblState2.AutoEllipsis = True
        Me.lblState2.BackColor = System.Drawing.Color.Silver
        Me.lblState2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblState2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblState2.Location = New System.Drawing.Point(90, 53)
        Me.lblState2.Name = "lblState2"
        Me.lblState2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState2.Size = New System.Drawing.Size(183, 16)
        Me.lblState2.TabIndex = 622
        Me.lblState2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirst2
        '
        Me.lblFirst2.BackColor = System.Drawing.Color.Transparent
        Me.lblFirst2.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblFirst2.Image = CType(resources.GetObject("lblFirst2.Image"), System.Drawing.Image)
        Me.lblFirst2.Location = New System.Drawing.Point(299, 8)
        Me.lblFirst2.Name = "lblFirst2"
        Me.lblFirst2.Size = New System.Drawing.Size(73, 14)
        Me.lblFirst2.TabIndex = 658
        '
        'lblSkill2
        '
        Me.lblSkill2.BackColor = System.Drawing.Color.DimGray
        Me.lblSkill2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill2.Location = New System.Drawing.Point(299, 59)
        Me.lblSkill2.Name = "lblSkill2"
        Me.lblSkill2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill2.Size = New System.Drawing.Size(75, 25)
        Me.lblSkill2.TabIndex = 624
        Me.lblSkill2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlias2
        '
        Me.lblAlias2.AutoEllipsis = True
        Me.lblAlias2.BackColor = System.Drawing.Color.Silver
        Me.lblAlias2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlias2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlias2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblAlias2.Location = New System.Drawing.Point(90, 68)
        Me.lblAlias2.Name = "lblAlias2"
        Me.lblAlias2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlias2.Size = New System.Drawing.Size(183, 16)
        Me.lblAlias2.TabIndex = 652
        Me.lblAlias2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Silver
        Me.panTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTop.Controls.Add(Me.lblFetch1)
        Me.panTop.Controls.Add(Me.labFGelo1)
        Me.panTop.Controls.Add(Me.lblNewInfo)
        Me.panTop.Controls.Add(Me.chkNew1)
        Me.panTop.Controls.Add(Me.picRec1)
        Me.panTop.Controls.Add(Me.lblCP1)
        Me.panTop.Controls.Add(Me.lblCity1)
        Me.panTop.Controls.Add(Me.picPlay1)
        Me.panTop.Controls.Add(Me.lblID1)
        Me.panTop.Controls.Add(Me.txtSkill1)
        Me.panTop.Controls.Add(Me.lblState1)
        Me.panTop.Controls.Add(Me.lblSkill1)
        Me.panTop.Controls.Add(Me.lblSkill1Head)
        Me.panTop.Controls.Add(Me.lblAlias1)
        Me.panTop.Controls.Add(Me.lblFirst1)
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(378, 91)
        Me.panTop.TabIndex = 122
        '
        'lblFetch1
        '
        Me.lblFetch1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFetch1.Image = CType(resources.GetObject("lblFetch1.Image"), System.Drawing.Image)
        Me.lblFetch1.Location = New System.Drawing.Point(277, 63)
        Me.lblFetch1.Name = "lblFetch1"
        Me.lblFetch1.Size = New System.Drawing.Size(19, 15)
        Me.lblFetch1.TabIndex = 671
        Me.ToolTip1.SetToolTip(Me.lblFetch1, "Fetch Rating from Fargo")
        '
        'labFGelo1
        '
        Me.labFGelo1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFGelo1.Location = New System.Drawing.Point(0, 65)
        Me.labFGelo1.Name = "labFGelo1"
        Me.labFGelo1.Size = New System.Drawing.Size(26, 24)
        Me.labFGelo1.TabIndex = 670
        Me.labFGelo1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNewInfo
        '
        Me.lblNewInfo.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblNewInfo.Image = CType(resources.GetObject("lblNewInfo.Image"), System.Drawing.Image)
        Me.lblNewInfo.Location = New System.Drawing.Point(362, 26)
        Me.lblNewInfo.Name = "lblNewInfo"
        Me.lblNewInfo.Size = New System.Drawing.Size(12, 12)
        Me.lblNewInfo.TabIndex = 669
        '
        'chkNew1
        '
        Me.chkNew1.BackColor = System.Drawing.Color.Black
        Me.chkNew1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkNew1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNew1.ForeColor = System.Drawing.Color.White
        Me.chkNew1.Location = New System.Drawing.Point(299, 24)
        Me.chkNew1.Name = "chkNew1"
        Me.chkNew1.Size = New System.Drawing.Size(75, 16)
        Me.chkNew1.TabIndex = 668
        Me.chkNew1.TabStop = False
        Me.chkNew1.Text = "Elo Rating"
        Me.chkNew1.UseVisualStyleBackColor = False
        '
        'picRec1
        '
        Me.picRec1.BackColor = System.Drawing.Color.Transparent
        Me.picRec1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRec1.Image = CType(resources.GetObject("picRec1.Image"), System.Drawing.Image)
        Me.picRec1.Location = New System.Drawing.Point(3, 2)
        Me.picRec1.Name = "picRec1"
        Me.picRec1.Size = New System.Drawing.Size(31, 19)
        Me.picRec1.TabIndex = 650
        Me.picRec1.TabStop = False
        '
        'lblCP1
        '
        Me.lblCP1.AutoEllipsis = True
        Me.lblCP1.BackColor = System.Drawing.Color.Silver
        Me.lblCP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCP1.Location = New System.Drawing.Point(90, 23)
        Me.lblCP1.Name = "lblCP1"
        Me.lblCP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP1.Size = New System.Drawing.Size(206, 16)
        Me.lblCP1.TabIndex = 610
        Me.lblCP1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity1
        '
        Me.lblCity1.AutoEllipsis = True
        Me.lblCity1.BackColor = System.Drawing.Color.Silver
        Me.lblCity1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCity1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCity1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCity1.Location = New System.Drawing.Point(90, 38)
        Me.lblCity1.Name = "lblCity1"
        Me.lblCity1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity1.Size = New System.Drawing.Size(206, 16)
        Me.lblCity1.TabIndex = 664
        Me.lblCity1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPlay1
        '
        Me.picPlay1.BackColor = System.Drawing.Color.Silver
        Me.picPlay1.Location = New System.Drawing.Point(26, 7)
        Me.picPlay1.Name = "picPlay1"
        Me.picPlay1.Size = New System.Drawing.Size(60, 80)
        Me.picPlay1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay1.TabIndex = 612
        Me.picPlay1.TabStop = False
        '
        'lblID1
        '
        Me.lblID1.AutoEllipsis = True
        Me.lblID1.BackColor = System.Drawing.Color.Silver
        Me.lblID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblID1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblID1.Location = New System.Drawing.Point(90, 8)
        Me.lblID1.Name = "lblID1"
        Me.lblID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID1.Size = New System.Drawing.Size(206, 16)
        Me.lblID1.TabIndex = 619
        Me.lblID1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID1.UseMnemonic = False
        '
        'txtSkill1
        '
        Me.txtSkill1.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSkill1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSkill1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkill1.ForeColor = System.Drawing.Color.Black
        Me.txtSkill1.Location = New System.Drawing.Point(300, 60)
        Me.txtSkill1.MaxLength = 3
        Me.txtSkill1.Name = "txtSkill1"
        Me.txtSkill1.Size = New System.Drawing.Size(74, 22)
        Me.txtSkill1.TabIndex = 661
        Me.txtSkill1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSkill1.Visible = False
        '
        'lblState1
        '
        Me.lblState1.AutoEllipsis = True
        Me.lblState1.BackColor = System.Drawing.Color.Silver
        Me.lblState1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblState1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblState1.Location = New System.Drawing.Point(90, 53)
        Me.lblState1.Name = "lblState1"
        Me.lblState1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState1.Size = New System.Drawing.Size(183, 16)
        Me.lblState1.TabIndex = 621
        Me.lblState1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkill1
        '
        Me.lblSkill1.BackColor = System.Drawing.Color.DimGray
        Me.lblSkill1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill1.Location = New System.Drawing.Point(299, 59)
        Me.lblSkill1.Name = "lblSkill1"
        Me.lblSkill1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill1.Size = New System.Drawing.Size(75, 25)
        Me.lblSkill1.TabIndex = 623
        Me.lblSkill1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSkill1Head
        '
        Me.lblSkill1Head.BackColor = System.Drawing.Color.Black
        Me.lblSkill1Head.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSkill1Head.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkill1Head.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkill1Head.Image = CType(resources.GetObject("lblSkill1Head.Image"), System.Drawing.Image)
        Me.lblSkill1Head.Location = New System.Drawing.Point(299, 40)
        Me.lblSkill1Head.Name = "lblSkill1Head"
        Me.lblSkill1Head.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkill1Head.Size = New System.Drawing.Size(75, 20)
        Me.lblSkill1Head.TabIndex = 659
        Me.lblSkill1Head.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlias1
        '
        Me.lblAlias1.AutoEllipsis = True
        Me.lblAlias1.BackColor = System.Drawing.Color.Silver
        Me.lblAlias1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlias1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlias1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblAlias1.Location = New System.Drawing.Point(90, 68)
        Me.lblAlias1.Name = "lblAlias1"
        Me.lblAlias1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlias1.Size = New System.Drawing.Size(183, 16)
        Me.lblAlias1.TabIndex = 653
        Me.lblAlias1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirst1
        '
        Me.lblFirst1.BackColor = System.Drawing.Color.Transparent
        Me.lblFirst1.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblFirst1.Image = CType(resources.GetObject("lblFirst1.Image"), System.Drawing.Image)
        Me.lblFirst1.Location = New System.Drawing.Point(299, 8)
        Me.lblFirst1.Name = "lblFirst1"
        Me.lblFirst1.Size = New System.Drawing.Size(73, 14)
        Me.lblFirst1.TabIndex = 657
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblDispatch
        '
        Me.lblDispatch.BackColor = System.Drawing.Color.Transparent
        Me.lblDispatch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDispatch.ForeColor = System.Drawing.Color.Silver
        Me.lblDispatch.Image = CType(resources.GetObject("lblDispatch.Image"), System.Drawing.Image)
        Me.lblDispatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDispatch.Location = New System.Drawing.Point(189, 97)
        Me.lblDispatch.Name = "lblDispatch"
        Me.lblDispatch.Size = New System.Drawing.Size(31, 22)
        Me.lblDispatch.TabIndex = 669
        Me.lblDispatch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblDispatch, "Announce Match")
        '
        'panGuard
        '
        Me.panGuard.Location = New System.Drawing.Point(224, 97)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(14, 13)
        Me.panGuard.TabIndex = 664
        Me.panGuard.TabStop = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label10.Location = New System.Drawing.Point(5, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(214, 13)
        Me.Label10.TabIndex = 665
        Me.Label10.Text = "Click the blue card to edit player's info"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'chkPrompt
        '
        Me.chkPrompt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPrompt.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrompt.ForeColor = System.Drawing.Color.SkyBlue
        Me.chkPrompt.Location = New System.Drawing.Point(5, 108)
        Me.chkPrompt.Name = "chkPrompt"
        Me.chkPrompt.Size = New System.Drawing.Size(180, 15)
        Me.chkPrompt.TabIndex = 668
        Me.chkPrompt.TabStop = False
        Me.chkPrompt.Text = "Prompt on 1st match if missing info"
        Me.chkPrompt.UseVisualStyleBackColor = True
        '
        'lblInfoFG
        '
        Me.lblInfoFG.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblInfoFG.Image = CType(resources.GetObject("lblInfoFG.Image"), System.Drawing.Image)
        Me.lblInfoFG.Location = New System.Drawing.Point(356, 99)
        Me.lblInfoFG.Name = "lblInfoFG"
        Me.lblInfoFG.Size = New System.Drawing.Size(15, 15)
        Me.lblInfoFG.TabIndex = 667
        '
        'labLink
        '
        Me.labLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labLink.Image = CType(resources.GetObject("labLink.Image"), System.Drawing.Image)
        Me.labLink.Location = New System.Drawing.Point(244, 99)
        Me.labLink.Name = "labLink"
        Me.labLink.Size = New System.Drawing.Size(106, 15)
        Me.labLink.TabIndex = 666
        '
        'labIMER
        '
        Me.labIMER.BackColor = System.Drawing.Color.Black
        Me.labIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.labIMER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIMER.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labIMER.Image = CType(resources.GetObject("labIMER.Image"), System.Drawing.Image)
        Me.labIMER.Location = New System.Drawing.Point(162, 112)
        Me.labIMER.Name = "labIMER"
        Me.labIMER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labIMER.Size = New System.Drawing.Size(76, 20)
        Me.labIMER.TabIndex = 671
        Me.labIMER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labIMER.Visible = False
        '
        'labImgFG
        '
        Me.labImgFG.BackColor = System.Drawing.Color.Black
        Me.labImgFG.Cursor = System.Windows.Forms.Cursors.Default
        Me.labImgFG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labImgFG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labImgFG.Image = CType(resources.GetObject("labImgFG.Image"), System.Drawing.Image)
        Me.labImgFG.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labImgFG.Location = New System.Drawing.Point(201, 111)
        Me.labImgFG.Name = "labImgFG"
        Me.labImgFG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labImgFG.Size = New System.Drawing.Size(76, 20)
        Me.labImgFG.TabIndex = 670
        Me.labImgFG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labImgFG.Visible = False
        '
        'frmRating
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(378, 215)
        Me.Controls.Add(Me.labIMER)
        Me.Controls.Add(Me.labImgFG)
        Me.Controls.Add(Me.lblDispatch)
        Me.Controls.Add(Me.chkPrompt)
        Me.Controls.Add(Me.lblInfoFG)
        Me.Controls.Add(Me.labLink)
        Me.Controls.Add(Me.panGuard)
        Me.Controls.Add(Me.panBot)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRating"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmRating"
        Me.panBot.ResumeLayout(False)
        Me.panBot.PerformLayout()
        CType(Me.picRec2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.picRec1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panBot As Panel
    Friend WithEvents picRec2 As PictureBox
    Friend WithEvents picPlay2 As PictureBox
    Public WithEvents lblCity2 As Label
    Public WithEvents lblCP2 As Label
    Friend WithEvents txtSkill2 As TextBox
    Public WithEvents lblID2 As Label
    Public WithEvents lblSkill2Head As Label
    Public WithEvents lblState2 As Label
    Friend WithEvents lblFirst2 As Label
    Public WithEvents lblSkill2 As Label
    Public WithEvents lblAlias2 As Label
    Friend WithEvents panTop As Panel
    Friend WithEvents picRec1 As PictureBox
    Public WithEvents lblCP1 As Label
    Public WithEvents lblCity1 As Label
    Friend WithEvents picPlay1 As PictureBox
    Public WithEvents lblID1 As Label
    Friend WithEvents txtSkill1 As TextBox
    Public WithEvents lblState1 As Label
    Public WithEvents lblSkill1 As Label
    Public WithEvents lblSkill1Head As Label
    Public WithEvents lblAlias1 As Label
    Friend WithEvents lblFirst1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents panGuard As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents labLink As Label
    Friend WithEvents lblInfoFG As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblNewInfo1 As Label
    Friend WithEvents chkNew2 As CheckBox
    Friend WithEvents lblNewInfo As Label
    Friend WithEvents chkNew1 As CheckBox
    Friend WithEvents chkPrompt As CheckBox
    Friend WithEvents lblDispatch As Label
    Friend WithEvents labFGelo2 As Label
    Friend WithEvents labFGelo1 As Label
    Public WithEvents labIMER As Label
    Public WithEvents labImgFG As Label
    Friend WithEvents lblFetch1 As Label
    Friend WithEvents lblFetch2 As Label
End Class
