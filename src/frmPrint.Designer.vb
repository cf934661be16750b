<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.RBprt0 = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.RBprt1 = New System.Windows.Forms.RadioButton()
        Me.RBprt2 = New System.Windows.Forms.RadioButton()
        Me.RBprt3 = New System.Windows.Forms.RadioButton()
        Me.RBprt4 = New System.Windows.Forms.RadioButton()
        Me.RBprt5 = New System.Windows.Forms.RadioButton()
        Me.RBprt6 = New System.Windows.Forms.RadioButton()
        Me.lblNeedReport = New System.Windows.Forms.Label()
        Me.RBprt7 = New System.Windows.Forms.RadioButton()
        Me.RBprt8 = New System.Windows.Forms.RadioButton()
        Me.RBprt9 = New System.Windows.Forms.RadioButton()
        Me.rbPRT10 = New System.Windows.Forms.RadioButton()
        Me.rbDum = New System.Windows.Forms.RadioButton()
        Me.rbPRT11 = New System.Windows.Forms.RadioButton()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.rbPRT12 = New System.Windows.Forms.RadioButton()
        Me.chkLarge = New System.Windows.Forms.CheckBox()
        Me.labFont = New System.Windows.Forms.Label()
        Me.rbPRT13 = New System.Windows.Forms.RadioButton()
        Me.butHTML = New System.Windows.Forms.Button()
        Me.RBprt21 = New System.Windows.Forms.RadioButton()
        Me.RBprt17 = New System.Windows.Forms.RadioButton()
        Me.RBprt16 = New System.Windows.Forms.RadioButton()
        Me.RBprt20 = New System.Windows.Forms.RadioButton()
        Me.RBprt19 = New System.Windows.Forms.RadioButton()
        Me.labModChart = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panButton = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CKX = New System.Windows.Forms.CheckBox()
        Me.RMB3 = New System.Windows.Forms.RadioButton()
        Me.RMB4 = New System.Windows.Forms.RadioButton()
        Me.RMB2 = New System.Windows.Forms.RadioButton()
        Me.RMB1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RBprt22 = New System.Windows.Forms.RadioButton()
        Me.chkNoSeed = New System.Windows.Forms.CheckBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.picPRT1 = New System.Windows.Forms.PictureBox()
        Me.RBprt23 = New System.Windows.Forms.RadioButton()
        Me.chkHideAlias = New System.Windows.Forms.CheckBox()
        Me.RBprt24 = New System.Windows.Forms.RadioButton()
        Me.picPRT2 = New System.Windows.Forms.PictureBox()
        Me.panButton.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRT2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RBprt0
        '
        Me.RBprt0.AutoSize = True
        Me.RBprt0.BackColor = System.Drawing.Color.Transparent
        Me.RBprt0.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt0.FlatAppearance.BorderSize = 3
        Me.RBprt0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt0.ForeColor = System.Drawing.Color.Black
        Me.RBprt0.Location = New System.Drawing.Point(309, 94)
        Me.RBprt0.Name = "RBprt0"
        Me.RBprt0.Size = New System.Drawing.Size(232, 18)
        Me.RBprt0.TabIndex = 0
        Me.RBprt0.TabStop = True
        Me.RBprt0.Text = "128 Players Grid / No Scheduling (8.5 x 14)"
        Me.RBprt0.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(139, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(65, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Printer..."
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(71, 3)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(65, 23)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Preview..."
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'RBprt1
        '
        Me.RBprt1.AutoSize = True
        Me.RBprt1.BackColor = System.Drawing.Color.Transparent
        Me.RBprt1.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt1.FlatAppearance.BorderSize = 3
        Me.RBprt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt1.ForeColor = System.Drawing.Color.Black
        Me.RBprt1.Location = New System.Drawing.Point(309, 118)
        Me.RBprt1.Name = "RBprt1"
        Me.RBprt1.Size = New System.Drawing.Size(236, 18)
        Me.RBprt1.TabIndex = 3
        Me.RBprt1.TabStop = True
        Me.RBprt1.Text = "128 Players Grid / With Scheduling (11 x 17)"
        Me.RBprt1.UseVisualStyleBackColor = False
        '
        'RBprt2
        '
        Me.RBprt2.AutoSize = True
        Me.RBprt2.BackColor = System.Drawing.Color.Transparent
        Me.RBprt2.Enabled = False
        Me.RBprt2.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt2.FlatAppearance.BorderSize = 3
        Me.RBprt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt2.ForeColor = System.Drawing.Color.Black
        Me.RBprt2.Location = New System.Drawing.Point(135, 94)
        Me.RBprt2.Name = "RBprt2"
        Me.RBprt2.Size = New System.Drawing.Size(142, 18)
        Me.RBprt2.TabIndex = 4
        Me.RBprt2.TabStop = True
        Me.RBprt2.Text = "Current Player's Ranking"
        Me.RBprt2.UseVisualStyleBackColor = False
        '
        'RBprt3
        '
        Me.RBprt3.AutoSize = True
        Me.RBprt3.BackColor = System.Drawing.Color.Transparent
        Me.RBprt3.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt3.FlatAppearance.BorderSize = 3
        Me.RBprt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt3.ForeColor = System.Drawing.Color.Black
        Me.RBprt3.Location = New System.Drawing.Point(309, 142)
        Me.RBprt3.Name = "RBprt3"
        Me.RBprt3.Size = New System.Drawing.Size(147, 18)
        Me.RBprt3.TabIndex = 5
        Me.RBprt3.TabStop = True
        Me.RBprt3.Text = "64 Players Grid (8.5 x 11)"
        Me.RBprt3.UseVisualStyleBackColor = False
        '
        'RBprt4
        '
        Me.RBprt4.AutoSize = True
        Me.RBprt4.BackColor = System.Drawing.Color.Transparent
        Me.RBprt4.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt4.FlatAppearance.BorderSize = 3
        Me.RBprt4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt4.ForeColor = System.Drawing.Color.Black
        Me.RBprt4.Location = New System.Drawing.Point(309, 166)
        Me.RBprt4.Name = "RBprt4"
        Me.RBprt4.Size = New System.Drawing.Size(147, 18)
        Me.RBprt4.TabIndex = 6
        Me.RBprt4.TabStop = True
        Me.RBprt4.Text = "32 Players Grid (8.5 x 11)"
        Me.RBprt4.UseVisualStyleBackColor = False
        '
        'RBprt5
        '
        Me.RBprt5.AutoSize = True
        Me.RBprt5.BackColor = System.Drawing.Color.Transparent
        Me.RBprt5.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt5.FlatAppearance.BorderSize = 3
        Me.RBprt5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt5.ForeColor = System.Drawing.Color.Black
        Me.RBprt5.Location = New System.Drawing.Point(309, 190)
        Me.RBprt5.Name = "RBprt5"
        Me.RBprt5.Size = New System.Drawing.Size(147, 18)
        Me.RBprt5.TabIndex = 7
        Me.RBprt5.TabStop = True
        Me.RBprt5.Text = "16 Players Grid (8.5 x 11)"
        Me.RBprt5.UseVisualStyleBackColor = False
        '
        'RBprt6
        '
        Me.RBprt6.AutoSize = True
        Me.RBprt6.BackColor = System.Drawing.Color.Transparent
        Me.RBprt6.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt6.FlatAppearance.BorderSize = 3
        Me.RBprt6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt6.ForeColor = System.Drawing.Color.Black
        Me.RBprt6.Location = New System.Drawing.Point(135, 118)
        Me.RBprt6.Name = "RBprt6"
        Me.RBprt6.Size = New System.Drawing.Size(89, 18)
        Me.RBprt6.TabIndex = 8
        Me.RBprt6.TabStop = True
        Me.RBprt6.Text = "Player Roster"
        Me.RBprt6.UseVisualStyleBackColor = False
        '
        'lblNeedReport
        '
        Me.lblNeedReport.AutoSize = True
        Me.lblNeedReport.BackColor = System.Drawing.Color.Transparent
        Me.lblNeedReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNeedReport.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNeedReport.ForeColor = System.Drawing.Color.White
        Me.lblNeedReport.Location = New System.Drawing.Point(239, 457)
        Me.lblNeedReport.Name = "lblNeedReport"
        Me.lblNeedReport.Size = New System.Drawing.Size(92, 12)
        Me.lblNeedReport.TabIndex = 9
        Me.lblNeedReport.Text = "I need another report"
        '
        'RBprt7
        '
        Me.RBprt7.AutoSize = True
        Me.RBprt7.BackColor = System.Drawing.Color.Transparent
        Me.RBprt7.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt7.FlatAppearance.BorderSize = 3
        Me.RBprt7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt7.ForeColor = System.Drawing.Color.Black
        Me.RBprt7.Location = New System.Drawing.Point(135, 310)
        Me.RBprt7.Name = "RBprt7"
        Me.RBprt7.Size = New System.Drawing.Size(119, 18)
        Me.RBprt7.TabIndex = 10
        Me.RBprt7.TabStop = True
        Me.RBprt7.Text = "Break & Run Report"
        Me.RBprt7.UseMnemonic = False
        Me.RBprt7.UseVisualStyleBackColor = False
        '
        'RBprt8
        '
        Me.RBprt8.AutoSize = True
        Me.RBprt8.BackColor = System.Drawing.Color.Transparent
        Me.RBprt8.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt8.FlatAppearance.BorderSize = 3
        Me.RBprt8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt8.ForeColor = System.Drawing.Color.Black
        Me.RBprt8.Location = New System.Drawing.Point(135, 190)
        Me.RBprt8.Name = "RBprt8"
        Me.RBprt8.Size = New System.Drawing.Size(119, 18)
        Me.RBprt8.TabIndex = 12
        Me.RBprt8.TabStop = True
        Me.RBprt8.Text = "Results and Scores"
        Me.RBprt8.UseVisualStyleBackColor = False
        '
        'RBprt9
        '
        Me.RBprt9.AutoSize = True
        Me.RBprt9.BackColor = System.Drawing.Color.Transparent
        Me.RBprt9.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt9.FlatAppearance.BorderSize = 3
        Me.RBprt9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt9.ForeColor = System.Drawing.Color.Black
        Me.RBprt9.Location = New System.Drawing.Point(135, 214)
        Me.RBprt9.Name = "RBprt9"
        Me.RBprt9.Size = New System.Drawing.Size(90, 18)
        Me.RBprt9.TabIndex = 13
        Me.RBprt9.TabStop = True
        Me.RBprt9.Text = "Tourney Flyer"
        Me.RBprt9.UseVisualStyleBackColor = False
        '
        'rbPRT10
        '
        Me.rbPRT10.AutoSize = True
        Me.rbPRT10.BackColor = System.Drawing.Color.Transparent
        Me.rbPRT10.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.rbPRT10.FlatAppearance.BorderSize = 3
        Me.rbPRT10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPRT10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRT10.ForeColor = System.Drawing.Color.Black
        Me.rbPRT10.Location = New System.Drawing.Point(135, 262)
        Me.rbPRT10.Name = "rbPRT10"
        Me.rbPRT10.Size = New System.Drawing.Size(76, 18)
        Me.rbPRT10.TabIndex = 14
        Me.rbPRT10.TabStop = True
        Me.rbPRT10.Text = "Wager List"
        Me.rbPRT10.UseVisualStyleBackColor = False
        '
        'rbDum
        '
        Me.rbDum.AutoSize = True
        Me.rbDum.BackColor = System.Drawing.Color.Transparent
        Me.rbDum.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.rbDum.FlatAppearance.BorderSize = 3
        Me.rbDum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDum.Location = New System.Drawing.Point(37, 32)
        Me.rbDum.Name = "rbDum"
        Me.rbDum.Size = New System.Drawing.Size(88, 17)
        Me.rbDum.TabIndex = 15
        Me.rbDum.TabStop = True
        Me.rbDum.Text = "Tourney Flyer"
        Me.rbDum.UseVisualStyleBackColor = False
        Me.rbDum.Visible = False
        '
        'rbPRT11
        '
        Me.rbPRT11.AutoSize = True
        Me.rbPRT11.BackColor = System.Drawing.Color.Transparent
        Me.rbPRT11.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.rbPRT11.FlatAppearance.BorderSize = 3
        Me.rbPRT11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPRT11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRT11.ForeColor = System.Drawing.Color.Black
        Me.rbPRT11.Location = New System.Drawing.Point(135, 286)
        Me.rbPRT11.Name = "rbPRT11"
        Me.rbPRT11.Size = New System.Drawing.Size(80, 18)
        Me.rbPRT11.TabIndex = 16
        Me.rbPRT11.TabStop = True
        Me.rbPRT11.Text = "Calc Report"
        Me.rbPRT11.UseVisualStyleBackColor = False
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(101, 12)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(501, 25)
        Me.lblHead.TabIndex = 17
        Me.lblHead.Text = "Help"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbPRT12
        '
        Me.rbPRT12.AutoSize = True
        Me.rbPRT12.BackColor = System.Drawing.Color.Transparent
        Me.rbPRT12.Enabled = False
        Me.rbPRT12.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.rbPRT12.FlatAppearance.BorderSize = 3
        Me.rbPRT12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPRT12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRT12.ForeColor = System.Drawing.Color.Black
        Me.rbPRT12.Location = New System.Drawing.Point(135, 334)
        Me.rbPRT12.Name = "rbPRT12"
        Me.rbPRT12.Size = New System.Drawing.Size(112, 18)
        Me.rbPRT12.TabIndex = 149
        Me.rbPRT12.TabStop = True
        Me.rbPRT12.Text = "Match Scheduling "
        Me.rbPRT12.UseVisualStyleBackColor = False
        '
        'chkLarge
        '
        Me.chkLarge.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.chkLarge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLarge.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLarge.ForeColor = System.Drawing.Color.White
        Me.chkLarge.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkLarge.Location = New System.Drawing.Point(117, 443)
        Me.chkLarge.Name = "chkLarge"
        Me.chkLarge.Size = New System.Drawing.Size(105, 36)
        Me.chkLarge.TabIndex = 152
        Me.chkLarge.Text = "Output using larger font when available"
        Me.chkLarge.UseVisualStyleBackColor = False
        '
        'labFont
        '
        Me.labFont.BackColor = System.Drawing.Color.Transparent
        Me.labFont.Image = CType(resources.GetObject("labFont.Image"), System.Drawing.Image)
        Me.labFont.Location = New System.Drawing.Point(206, 3)
        Me.labFont.Name = "labFont"
        Me.labFont.Size = New System.Drawing.Size(25, 25)
        Me.labFont.TabIndex = 153
        Me.labFont.Visible = False
        '
        'rbPRT13
        '
        Me.rbPRT13.AutoSize = True
        Me.rbPRT13.BackColor = System.Drawing.Color.Transparent
        Me.rbPRT13.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.rbPRT13.FlatAppearance.BorderSize = 3
        Me.rbPRT13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPRT13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRT13.ForeColor = System.Drawing.Color.Black
        Me.rbPRT13.Location = New System.Drawing.Point(135, 142)
        Me.rbPRT13.Name = "rbPRT13"
        Me.rbPRT13.Size = New System.Drawing.Size(96, 18)
        Me.rbPRT13.TabIndex = 154
        Me.rbPRT13.TabStop = True
        Me.rbPRT13.Text = "Roster Contact"
        Me.rbPRT13.UseVisualStyleBackColor = False
        '
        'butHTML
        '
        Me.butHTML.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butHTML.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHTML.Location = New System.Drawing.Point(3, 3)
        Me.butHTML.Name = "butHTML"
        Me.butHTML.Size = New System.Drawing.Size(65, 23)
        Me.butHTML.TabIndex = 155
        Me.butHTML.Text = "To HTML"
        Me.butHTML.UseVisualStyleBackColor = False
        Me.butHTML.Visible = False
        '
        'RBprt21
        '
        Me.RBprt21.AutoSize = True
        Me.RBprt21.BackColor = System.Drawing.Color.Transparent
        Me.RBprt21.Enabled = False
        Me.RBprt21.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt21.FlatAppearance.BorderSize = 3
        Me.RBprt21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt21.ForeColor = System.Drawing.Color.Black
        Me.RBprt21.Location = New System.Drawing.Point(309, 347)
        Me.RBprt21.Name = "RBprt21"
        Me.RBprt21.Size = New System.Drawing.Size(127, 18)
        Me.RBprt21.TabIndex = 174
        Me.RBprt21.TabStop = True
        Me.RBprt21.Text = "128 Players (11 x 17)"
        Me.RBprt21.UseVisualStyleBackColor = False
        '
        'RBprt17
        '
        Me.RBprt17.AutoSize = True
        Me.RBprt17.BackColor = System.Drawing.Color.Transparent
        Me.RBprt17.Enabled = False
        Me.RBprt17.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt17.FlatAppearance.BorderSize = 3
        Me.RBprt17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt17.ForeColor = System.Drawing.Color.Black
        Me.RBprt17.Location = New System.Drawing.Point(309, 275)
        Me.RBprt17.Name = "RBprt17"
        Me.RBprt17.Size = New System.Drawing.Size(124, 18)
        Me.RBprt17.TabIndex = 172
        Me.RBprt17.TabStop = True
        Me.RBprt17.Text = "32 Players (8.5 x 11)"
        Me.RBprt17.UseVisualStyleBackColor = False
        '
        'RBprt16
        '
        Me.RBprt16.AutoSize = True
        Me.RBprt16.BackColor = System.Drawing.Color.Transparent
        Me.RBprt16.Enabled = False
        Me.RBprt16.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt16.FlatAppearance.BorderSize = 3
        Me.RBprt16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt16.ForeColor = System.Drawing.Color.Black
        Me.RBprt16.Location = New System.Drawing.Point(309, 251)
        Me.RBprt16.Name = "RBprt16"
        Me.RBprt16.Size = New System.Drawing.Size(124, 18)
        Me.RBprt16.TabIndex = 171
        Me.RBprt16.TabStop = True
        Me.RBprt16.Text = "16 Players (8.5 x 11)"
        Me.RBprt16.UseVisualStyleBackColor = False
        '
        'RBprt20
        '
        Me.RBprt20.AutoSize = True
        Me.RBprt20.BackColor = System.Drawing.Color.Transparent
        Me.RBprt20.Enabled = False
        Me.RBprt20.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt20.FlatAppearance.BorderSize = 3
        Me.RBprt20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt20.ForeColor = System.Drawing.Color.Black
        Me.RBprt20.Location = New System.Drawing.Point(309, 323)
        Me.RBprt20.Name = "RBprt20"
        Me.RBprt20.Size = New System.Drawing.Size(131, 18)
        Me.RBprt20.TabIndex = 168
        Me.RBprt20.TabStop = True
        Me.RBprt20.Text = "128 Players (8.5 x 14)"
        Me.RBprt20.UseVisualStyleBackColor = False
        '
        'RBprt19
        '
        Me.RBprt19.AutoSize = True
        Me.RBprt19.BackColor = System.Drawing.Color.Transparent
        Me.RBprt19.Enabled = False
        Me.RBprt19.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt19.FlatAppearance.BorderSize = 3
        Me.RBprt19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt19.ForeColor = System.Drawing.Color.Black
        Me.RBprt19.Location = New System.Drawing.Point(309, 299)
        Me.RBprt19.Name = "RBprt19"
        Me.RBprt19.Size = New System.Drawing.Size(124, 18)
        Me.RBprt19.TabIndex = 167
        Me.RBprt19.TabStop = True
        Me.RBprt19.Text = "64 Players (8.5 x 11)"
        Me.RBprt19.UseVisualStyleBackColor = False
        '
        'labModChart
        '
        Me.labModChart.BackColor = System.Drawing.Color.Transparent
        Me.labModChart.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labModChart.Location = New System.Drawing.Point(321, 220)
        Me.labModChart.Name = "labModChart"
        Me.labModChart.Size = New System.Drawing.Size(94, 25)
        Me.labModChart.TabIndex = 177
        Me.labModChart.Text = "MODIFIED"
        Me.labModChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(338, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 25)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "SINGLE & DOUBLE"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(147, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 25)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "UTILITIES"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panButton
        '
        Me.panButton.BackColor = System.Drawing.Color.Transparent
        Me.panButton.Controls.Add(Me.butHTML)
        Me.panButton.Controls.Add(Me.btnPrint)
        Me.panButton.Controls.Add(Me.btnPreview)
        Me.panButton.Controls.Add(Me.labFont)
        Me.panButton.Location = New System.Drawing.Point(350, 448)
        Me.panButton.Name = "panButton"
        Me.panButton.Size = New System.Drawing.Size(238, 33)
        Me.panButton.TabIndex = 188
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox2.Controls.Add(Me.CKX)
        Me.GroupBox2.Controls.Add(Me.RMB3)
        Me.GroupBox2.Controls.Add(Me.RMB4)
        Me.GroupBox2.Controls.Add(Me.RMB2)
        Me.GroupBox2.Controls.Add(Me.RMB1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox2.Location = New System.Drawing.Point(441, 251)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(128, 93)
        Me.GroupBox2.TabIndex = 568
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "To Winner Side at..."
        Me.GroupBox2.Visible = False
        '
        'CKX
        '
        Me.CKX.AutoSize = True
        Me.CKX.BackColor = System.Drawing.Color.Transparent
        Me.CKX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKX.Location = New System.Drawing.Point(6, 66)
        Me.CKX.Name = "CKX"
        Me.CKX.Size = New System.Drawing.Size(98, 15)
        Me.CKX.TabIndex = 147
        Me.CKX.Text = "Extended Format"
        Me.CKX.UseVisualStyleBackColor = False
        '
        'RMB3
        '
        Me.RMB3.AutoSize = True
        Me.RMB3.BackColor = System.Drawing.Color.Transparent
        Me.RMB3.Enabled = False
        Me.RMB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RMB3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RMB3.Location = New System.Drawing.Point(59, 20)
        Me.RMB3.Name = "RMB3"
        Me.RMB3.Size = New System.Drawing.Size(52, 16)
        Me.RMB3.TabIndex = 3
        Me.RMB3.Text = "4 Plyrs"
        Me.RMB3.UseVisualStyleBackColor = False
        '
        'RMB4
        '
        Me.RMB4.AutoSize = True
        Me.RMB4.BackColor = System.Drawing.Color.Transparent
        Me.RMB4.Checked = True
        Me.RMB4.Enabled = False
        Me.RMB4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RMB4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RMB4.Location = New System.Drawing.Point(6, 20)
        Me.RMB4.Name = "RMB4"
        Me.RMB4.Size = New System.Drawing.Size(52, 16)
        Me.RMB4.TabIndex = 4
        Me.RMB4.TabStop = True
        Me.RMB4.Text = "2 Plyrs"
        Me.RMB4.UseVisualStyleBackColor = False
        '
        'RMB2
        '
        Me.RMB2.AutoSize = True
        Me.RMB2.BackColor = System.Drawing.Color.Transparent
        Me.RMB2.Enabled = False
        Me.RMB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RMB2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RMB2.Location = New System.Drawing.Point(6, 40)
        Me.RMB2.Name = "RMB2"
        Me.RMB2.Size = New System.Drawing.Size(52, 16)
        Me.RMB2.TabIndex = 2
        Me.RMB2.Text = "8 Plyrs"
        Me.RMB2.UseVisualStyleBackColor = False
        '
        'RMB1
        '
        Me.RMB1.AutoSize = True
        Me.RMB1.BackColor = System.Drawing.Color.Transparent
        Me.RMB1.Enabled = False
        Me.RMB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RMB1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RMB1.Location = New System.Drawing.Point(59, 40)
        Me.RMB1.Name = "RMB1"
        Me.RMB1.Size = New System.Drawing.Size(57, 16)
        Me.RMB1.TabIndex = 1
        Me.RMB1.Text = "16 Plyrs"
        Me.RMB1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(147, 361)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 25)
        Me.Label2.TabIndex = 569
        Me.Label2.Text = "Round-Robin"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RBprt22
        '
        Me.RBprt22.AutoSize = True
        Me.RBprt22.BackColor = System.Drawing.Color.Transparent
        Me.RBprt22.Enabled = False
        Me.RBprt22.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt22.FlatAppearance.BorderSize = 3
        Me.RBprt22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt22.ForeColor = System.Drawing.Color.Black
        Me.RBprt22.Location = New System.Drawing.Point(135, 389)
        Me.RBprt22.Name = "RBprt22"
        Me.RBprt22.Size = New System.Drawing.Size(139, 17)
        Me.RBprt22.TabIndex = 570
        Me.RBprt22.TabStop = True
        Me.RBprt22.Text = "Currently Loaded Round"
        Me.RBprt22.UseVisualStyleBackColor = False
        '
        'chkNoSeed
        '
        Me.chkNoSeed.BackColor = System.Drawing.Color.Transparent
        Me.chkNoSeed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNoSeed.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoSeed.ForeColor = System.Drawing.Color.DimGray
        Me.chkNoSeed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkNoSeed.Location = New System.Drawing.Point(310, 375)
        Me.chkNoSeed.Name = "chkNoSeed"
        Me.chkNoSeed.Size = New System.Drawing.Size(163, 18)
        Me.chkNoSeed.TabIndex = 571
        Me.chkNoSeed.Text = " Do no print seed sequence"
        Me.chkNoSeed.UseVisualStyleBackColor = False
        Me.chkNoSeed.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(10, 14)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox9.TabIndex = 572
        Me.PictureBox9.TabStop = False
        '
        'picPRT1
        '
        Me.picPRT1.BackColor = System.Drawing.Color.Transparent
        Me.picPRT1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPRT1.Image = CType(resources.GetObject("picPRT1.Image"), System.Drawing.Image)
        Me.picPRT1.Location = New System.Drawing.Point(251, 334)
        Me.picPRT1.Name = "picPRT1"
        Me.picPRT1.Size = New System.Drawing.Size(18, 18)
        Me.picPRT1.TabIndex = 573
        Me.picPRT1.TabStop = False
        '
        'RBprt23
        '
        Me.RBprt23.AutoSize = True
        Me.RBprt23.BackColor = System.Drawing.Color.Transparent
        Me.RBprt23.Enabled = False
        Me.RBprt23.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt23.FlatAppearance.BorderSize = 3
        Me.RBprt23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt23.ForeColor = System.Drawing.Color.Black
        Me.RBprt23.Location = New System.Drawing.Point(135, 166)
        Me.RBprt23.Name = "RBprt23"
        Me.RBprt23.Size = New System.Drawing.Size(133, 17)
        Me.RBprt23.TabIndex = 574
        Me.RBprt23.TabStop = True
        Me.RBprt23.Text = "Attendance / Check-In"
        Me.RBprt23.UseVisualStyleBackColor = False
        '
        'chkHideAlias
        '
        Me.chkHideAlias.BackColor = System.Drawing.Color.Transparent
        Me.chkHideAlias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkHideAlias.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideAlias.ForeColor = System.Drawing.Color.Black
        Me.chkHideAlias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkHideAlias.Location = New System.Drawing.Point(230, 120)
        Me.chkHideAlias.Name = "chkHideAlias"
        Me.chkHideAlias.Size = New System.Drawing.Size(66, 15)
        Me.chkHideAlias.TabIndex = 575
        Me.chkHideAlias.Text = "Hide Alias"
        Me.chkHideAlias.UseVisualStyleBackColor = False
        '
        'RBprt24
        '
        Me.RBprt24.AutoSize = True
        Me.RBprt24.BackColor = System.Drawing.Color.Transparent
        Me.RBprt24.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.RBprt24.FlatAppearance.BorderSize = 3
        Me.RBprt24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBprt24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBprt24.ForeColor = System.Drawing.Color.Black
        Me.RBprt24.Location = New System.Drawing.Point(135, 238)
        Me.RBprt24.Name = "RBprt24"
        Me.RBprt24.Size = New System.Drawing.Size(100, 18)
        Me.RBprt24.TabIndex = 576
        Me.RBprt24.TabStop = True
        Me.RBprt24.Text = "Online QR Code"
        Me.RBprt24.UseVisualStyleBackColor = False
        '
        'picPRT2
        '
        Me.picPRT2.BackColor = System.Drawing.Color.Transparent
        Me.picPRT2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPRT2.Image = CType(resources.GetObject("picPRT2.Image"), System.Drawing.Image)
        Me.picPRT2.Location = New System.Drawing.Point(251, 238)
        Me.picPRT2.Name = "picPRT2"
        Me.picPRT2.Size = New System.Drawing.Size(18, 18)
        Me.picPRT2.TabIndex = 577
        Me.picPRT2.TabStop = False
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(636, 491)
        Me.Controls.Add(Me.picPRT2)
        Me.Controls.Add(Me.RBprt24)
        Me.Controls.Add(Me.chkHideAlias)
        Me.Controls.Add(Me.RBprt23)
        Me.Controls.Add(Me.picPRT1)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.chkNoSeed)
        Me.Controls.Add(Me.RBprt22)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.labModChart)
        Me.Controls.Add(Me.RBprt19)
        Me.Controls.Add(Me.RBprt20)
        Me.Controls.Add(Me.panButton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RBprt21)
        Me.Controls.Add(Me.rbPRT13)
        Me.Controls.Add(Me.RBprt16)
        Me.Controls.Add(Me.rbPRT12)
        Me.Controls.Add(Me.RBprt17)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.rbPRT11)
        Me.Controls.Add(Me.rbDum)
        Me.Controls.Add(Me.rbPRT10)
        Me.Controls.Add(Me.RBprt9)
        Me.Controls.Add(Me.RBprt8)
        Me.Controls.Add(Me.RBprt7)
        Me.Controls.Add(Me.lblNeedReport)
        Me.Controls.Add(Me.RBprt6)
        Me.Controls.Add(Me.RBprt5)
        Me.Controls.Add(Me.RBprt4)
        Me.Controls.Add(Me.RBprt3)
        Me.Controls.Add(Me.RBprt2)
        Me.Controls.Add(Me.RBprt1)
        Me.Controls.Add(Me.RBprt0)
        Me.Controls.Add(Me.chkLarge)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPrint"
        Me.TopMost = True
        Me.panButton.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRT2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RBprt0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents RBprt1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt6 As System.Windows.Forms.RadioButton
    Friend WithEvents lblNeedReport As System.Windows.Forms.Label
    Friend WithEvents RBprt7 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt8 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbPRT10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDum As System.Windows.Forms.RadioButton
    Friend WithEvents rbPRT11 As System.Windows.Forms.RadioButton
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents rbPRT12 As System.Windows.Forms.RadioButton
    Friend WithEvents chkLarge As System.Windows.Forms.CheckBox
    Friend WithEvents labFont As System.Windows.Forms.Label
    Friend WithEvents rbPRT13 As System.Windows.Forms.RadioButton
    Friend WithEvents butHTML As System.Windows.Forms.Button
    Friend WithEvents RBprt21 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt17 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt16 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt20 As System.Windows.Forms.RadioButton
    Friend WithEvents RBprt19 As System.Windows.Forms.RadioButton
    Friend WithEvents labModChart As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents panButton As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CKX As System.Windows.Forms.CheckBox
    Friend WithEvents RMB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RMB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RMB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RMB1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RBprt22 As System.Windows.Forms.RadioButton
    Friend WithEvents chkNoSeed As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents picPRT1 As System.Windows.Forms.PictureBox
    Friend WithEvents RBprt23 As System.Windows.Forms.RadioButton
    Friend WithEvents chkHideAlias As System.Windows.Forms.CheckBox
    Friend WithEvents RBprt24 As System.Windows.Forms.RadioButton
    Friend WithEvents picPRT2 As System.Windows.Forms.PictureBox
End Class
