<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInData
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
	Public WithEvents lblProg As System.Windows.Forms.Label
	Public WithEvents picBar As System.Windows.Forms.Panel
	Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents _chkClause_0 As System.Windows.Forms.CheckBox
	Public WithEvents cmdImport As System.Windows.Forms.Button
	Public WithEvents _chkClause_2 As System.Windows.Forms.CheckBox
	Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents imaSide As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents chkClause As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picBar = New System.Windows.Forms.Panel
        Me.lblProg = New System.Windows.Forms.Label
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me._chkClause_0 = New System.Windows.Forms.CheckBox
        Me.cmdImport = New System.Windows.Forms.Button
        Me._chkClause_2 = New System.Windows.Forms.CheckBox
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.imaSide = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.chkClause = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.butSearch = New System.Windows.Forms.Button
        Me.butIwill = New System.Windows.Forms.Button
        Me.imaLog = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.picBar.SuspendLayout()
        CType(Me.imaSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imaLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picBar
        '
        Me.picBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBar.Controls.Add(Me.lblProg)
        Me.picBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picBar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picBar.Location = New System.Drawing.Point(33, 228)
        Me.picBar.Name = "picBar"
        Me.picBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBar.Size = New System.Drawing.Size(177, 9)
        Me.picBar.TabIndex = 9
        Me.picBar.TabStop = True
        Me.picBar.Visible = False
        '
        'lblProg
        '
        Me.lblProg.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProg.Location = New System.Drawing.Point(2, 1)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProg.Size = New System.Drawing.Size(4, 5)
        Me.lblProg.TabIndex = 10
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.Color.White
        Me.Dir1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(243, 56)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(154, 141)
        Me.Dir1.TabIndex = 6
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.Color.White
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(243, 36)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(154, 21)
        Me.Drive1.TabIndex = 5
        '
        '_chkClause_0
        '
        Me._chkClause_0.BackColor = System.Drawing.Color.Black
        Me._chkClause_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkClause_0.Enabled = False
        Me._chkClause_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkClause_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkClause.SetIndex(Me._chkClause_0, CType(0, Short))
        Me._chkClause_0.Location = New System.Drawing.Point(194, 59)
        Me._chkClause_0.Name = "_chkClause_0"
        Me._chkClause_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkClause_0.Size = New System.Drawing.Size(14, 13)
        Me._chkClause_0.TabIndex = 3
        Me._chkClause_0.UseVisualStyleBackColor = False
        Me._chkClause_0.Visible = False
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Enabled = False
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.Color.Blue
        Me.cmdImport.Location = New System.Drawing.Point(62, 131)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(118, 22)
        Me.cmdImport.TabIndex = 2
        Me.cmdImport.Text = "Import Data"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        '_chkClause_2
        '
        Me._chkClause_2.BackColor = System.Drawing.Color.Black
        Me._chkClause_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkClause_2.Enabled = False
        Me._chkClause_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkClause_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkClause.SetIndex(Me._chkClause_2, CType(2, Short))
        Me._chkClause_2.Location = New System.Drawing.Point(194, 79)
        Me._chkClause_2.Name = "_chkClause_2"
        Me._chkClause_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkClause_2.Size = New System.Drawing.Size(16, 13)
        Me._chkClause_2.TabIndex = 1
        Me._chkClause_2.UseVisualStyleBackColor = False
        Me._chkClause_2.Visible = False
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.SystemColors.Window
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.FormattingEnabled = True
        Me.File1.Location = New System.Drawing.Point(433, 221)
        Me.File1.Name = "File1"
        Me.File1.Pattern = "*.*"
        Me.File1.Size = New System.Drawing.Size(105, 158)
        Me.File1.TabIndex = 0
        Me.File1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(26, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Click here to select a different location"
        Me.Label2.Visible = False
        '
        'imaSide
        '
        Me.imaSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaSide.Image = CType(resources.GetObject("imaSide.Image"), System.Drawing.Image)
        Me.imaSide.Location = New System.Drawing.Point(210, 0)
        Me.imaSide.Name = "imaSide"
        Me.imaSide.Size = New System.Drawing.Size(32, 244)
        Me.imaSide.TabIndex = 11
        Me.imaSide.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(27, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(188, 54)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Importing Database"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(179, 135)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(24, 15)
        Me.Image1.TabIndex = 12
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(179, 135)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(24, 15)
        Me.Image2.TabIndex = 13
        Me.Image2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label3.Location = New System.Drawing.Point(48, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Read note for skill range in V3.0 "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butSearch
        '
        Me.butSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butSearch.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSearch.ForeColor = System.Drawing.Color.Blue
        Me.butSearch.Location = New System.Drawing.Point(37, 100)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(82, 24)
        Me.butSearch.TabIndex = 15
        Me.butSearch.Text = "Auto Search"
        Me.butSearch.UseVisualStyleBackColor = False
        '
        'butIwill
        '
        Me.butIwill.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butIwill.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butIwill.ForeColor = System.Drawing.Color.Blue
        Me.butIwill.Location = New System.Drawing.Point(125, 100)
        Me.butIwill.Name = "butIwill"
        Me.butIwill.Size = New System.Drawing.Size(82, 24)
        Me.butIwill.TabIndex = 16
        Me.butIwill.Text = "Manual Search"
        Me.butIwill.UseVisualStyleBackColor = False
        '
        'imaLog
        '
        Me.imaLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaLog.Location = New System.Drawing.Point(62, 29)
        Me.imaLog.Name = "imaLog"
        Me.imaLog.Size = New System.Drawing.Size(121, 37)
        Me.imaLog.TabIndex = 17
        Me.imaLog.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(48, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "VISTA user, please read"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'FrmInData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(453, 244)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.imaLog)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.butIwill)
        Me.Controls.Add(Me.butSearch)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picBar)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me._chkClause_0)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me._chkClause_2)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.imaSide)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Import Player Data"
        Me.picBar.ResumeLayout(False)
        CType(Me.imaSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents butIwill As System.Windows.Forms.Button
    Public WithEvents imaLog As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
#End Region
End Class
