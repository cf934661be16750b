<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSponsor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSponsor))
        Me.lblName = New System.Windows.Forms.Label()
        Me.panSet = New System.Windows.Forms.Panel()
        Me.LabelNUm = New System.Windows.Forms.Label()
        Me.panCol = New System.Windows.Forms.Panel()
        Me.labFore = New System.Windows.Forms.Label()
        Me.labBack = New System.Windows.Forms.Label()
        Me.picR = New System.Windows.Forms.PictureBox()
        Me.picL = New System.Windows.Forms.PictureBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkWidth = New System.Windows.Forms.CheckBox()
        Me.butApply = New System.Windows.Forms.Button()
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.labFont = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabVid = New System.Windows.Forms.Label()
        Me.lblClear = New System.Windows.Forms.Label()
        Me.labTable = New System.Windows.Forms.Label()
        Me.labelFont = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWhere = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.cmbSPX = New System.Windows.Forms.ComboBox()
        Me.panFocus = New System.Windows.Forms.Panel()
        Me.panSet.SuspendLayout()
        Me.panCol.SuspendLayout()
        CType(Me.picR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Gray
        Me.lblName.Font = New System.Drawing.Font("Franklin Gothic Medium", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(-2, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(92, 13)
        Me.lblName.TabIndex = 20
        Me.lblName.Text = "Coca-Cola"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblName.UseMnemonic = False
        '
        'panSet
        '
        Me.panSet.BackColor = System.Drawing.Color.Maroon
        Me.panSet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSet.Controls.Add(Me.lblName)
        Me.panSet.Controls.Add(Me.LabelNUm)
        Me.panSet.Location = New System.Drawing.Point(4, 48)
        Me.panSet.Name = "panSet"
        Me.panSet.Size = New System.Drawing.Size(88, 58)
        Me.panSet.TabIndex = 21
        '
        'LabelNUm
        '
        Me.LabelNUm.BackColor = System.Drawing.Color.Black
        Me.LabelNUm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNUm.ForeColor = System.Drawing.Color.White
        Me.LabelNUm.Location = New System.Drawing.Point(0, 0)
        Me.LabelNUm.Name = "LabelNUm"
        Me.LabelNUm.Size = New System.Drawing.Size(22, 13)
        Me.LabelNUm.TabIndex = 23
        Me.LabelNUm.Text = "2"
        Me.LabelNUm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panCol
        '
        Me.panCol.BackColor = System.Drawing.Color.Transparent
        Me.panCol.Controls.Add(Me.labFore)
        Me.panCol.Controls.Add(Me.labBack)
        Me.panCol.Location = New System.Drawing.Point(467, 12)
        Me.panCol.Name = "panCol"
        Me.panCol.Size = New System.Drawing.Size(153, 75)
        Me.panCol.TabIndex = 22
        '
        'labFore
        '
        Me.labFore.BackColor = System.Drawing.Color.Transparent
        Me.labFore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFore.ForeColor = System.Drawing.Color.Black
        Me.labFore.Location = New System.Drawing.Point(36, 38)
        Me.labFore.Name = "labFore"
        Me.labFore.Size = New System.Drawing.Size(116, 11)
        Me.labFore.TabIndex = 1
        Me.labFore.Text = "Select Text Color"
        '
        'labBack
        '
        Me.labBack.BackColor = System.Drawing.Color.Transparent
        Me.labBack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBack.ForeColor = System.Drawing.Color.Black
        Me.labBack.Location = New System.Drawing.Point(35, 0)
        Me.labBack.Name = "labBack"
        Me.labBack.Size = New System.Drawing.Size(117, 11)
        Me.labBack.TabIndex = 0
        Me.labBack.Text = "Select Back Color"
        '
        'picR
        '
        Me.picR.BackColor = System.Drawing.Color.Transparent
        Me.picR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picR.Image = CType(resources.GetObject("picR.Image"), System.Drawing.Image)
        Me.picR.Location = New System.Drawing.Point(54, 0)
        Me.picR.Name = "picR"
        Me.picR.Size = New System.Drawing.Size(20, 20)
        Me.picR.TabIndex = 576
        Me.picR.TabStop = False
        '
        'picL
        '
        Me.picL.BackColor = System.Drawing.Color.Transparent
        Me.picL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picL.Image = CType(resources.GetObject("picL.Image"), System.Drawing.Image)
        Me.picL.Location = New System.Drawing.Point(30, 0)
        Me.picL.Name = "picL"
        Me.picL.Size = New System.Drawing.Size(20, 20)
        Me.picL.TabIndex = 577
        Me.picL.TabStop = False
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(467, 107)
        Me.txtName.MaxLength = 16
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(150, 22)
        Me.txtName.TabIndex = 578
        '
        'chkWidth
        '
        Me.chkWidth.AutoSize = True
        Me.chkWidth.BackColor = System.Drawing.Color.Transparent
        Me.chkWidth.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWidth.ForeColor = System.Drawing.Color.White
        Me.chkWidth.Location = New System.Drawing.Point(11, 111)
        Me.chkWidth.Name = "chkWidth"
        Me.chkWidth.Size = New System.Drawing.Size(72, 15)
        Me.chkWidth.TabIndex = 579
        Me.chkWidth.Text = "Full Width"
        Me.ToolTip1.SetToolTip(Me.chkWidth, "Hide/Show Table #")
        Me.chkWidth.UseVisualStyleBackColor = False
        '
        'butApply
        '
        Me.butApply.BackColor = System.Drawing.Color.LightGray
        Me.butApply.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butApply.ForeColor = System.Drawing.Color.ForestGreen
        Me.butApply.Location = New System.Drawing.Point(467, 135)
        Me.butApply.Name = "butApply"
        Me.butApply.Size = New System.Drawing.Size(57, 25)
        Me.butApply.TabIndex = 580
        Me.butApply.Text = "Apply"
        Me.butApply.UseVisualStyleBackColor = False
        '
        'NUD
        '
        Me.NUD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD.ForeColor = System.Drawing.Color.White
        Me.NUD.Location = New System.Drawing.Point(93, 42)
        Me.NUD.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(18, 26)
        Me.NUD.TabIndex = 582
        Me.ToolTip1.SetToolTip(Me.NUD, "Move Text Up/Down")
        '
        'labFont
        '
        Me.labFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFont.Image = CType(resources.GetObject("labFont.Image"), System.Drawing.Image)
        Me.labFont.Location = New System.Drawing.Point(93, 9)
        Me.labFont.Name = "labFont"
        Me.labFont.Size = New System.Drawing.Size(20, 20)
        Me.labFont.TabIndex = 590
        Me.ToolTip1.SetToolTip(Me.labFont, "Select Font")
        Me.labFont.UseMnemonic = False
        '
        'LabVid
        '
        Me.LabVid.BackColor = System.Drawing.Color.Transparent
        Me.LabVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabVid.Image = CType(resources.GetObject("LabVid.Image"), System.Drawing.Image)
        Me.LabVid.Location = New System.Drawing.Point(2, 6)
        Me.LabVid.Name = "LabVid"
        Me.LabVid.Size = New System.Drawing.Size(24, 24)
        Me.LabVid.TabIndex = 597
        Me.ToolTip1.SetToolTip(Me.LabVid, "Advertising and Sponsorship / Online Video")
        '
        'lblClear
        '
        Me.lblClear.BackColor = System.Drawing.Color.Transparent
        Me.lblClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClear.Image = CType(resources.GetObject("lblClear.Image"), System.Drawing.Image)
        Me.lblClear.Location = New System.Drawing.Point(620, 110)
        Me.lblClear.Name = "lblClear"
        Me.lblClear.Size = New System.Drawing.Size(15, 15)
        Me.lblClear.TabIndex = 601
        Me.ToolTip1.SetToolTip(Me.lblClear, "Clear Sponsor")
        Me.lblClear.UseMnemonic = False
        '
        'labTable
        '
        Me.labTable.BackColor = System.Drawing.Color.Transparent
        Me.labTable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTable.ForeColor = System.Drawing.Color.White
        Me.labTable.Location = New System.Drawing.Point(3, 31)
        Me.labTable.Name = "labTable"
        Me.labTable.Size = New System.Drawing.Size(88, 14)
        Me.labTable.TabIndex = 591
        Me.labTable.Text = "Table #"
        Me.labTable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labelFont
        '
        Me.labelFont.BackColor = System.Drawing.Color.Transparent
        Me.labelFont.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelFont.ForeColor = System.Drawing.Color.Black
        Me.labelFont.Location = New System.Drawing.Point(28, 125)
        Me.labelFont.Name = "labelFont"
        Me.labelFont.Size = New System.Drawing.Size(284, 11)
        Me.labelFont.TabIndex = 592
        Me.labelFont.Text = "Font name"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.panSet)
        Me.Panel1.Controls.Add(Me.labTable)
        Me.Panel1.Controls.Add(Me.labFont)
        Me.Panel1.Controls.Add(Me.chkWidth)
        Me.Panel1.Controls.Add(Me.picR)
        Me.Panel1.Controls.Add(Me.picL)
        Me.Panel1.Controls.Add(Me.NUD)
        Me.Panel1.Location = New System.Drawing.Point(329, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(122, 150)
        Me.Panel1.TabIndex = 593
        '
        'lblWhere
        '
        Me.lblWhere.BackColor = System.Drawing.Color.Transparent
        Me.lblWhere.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblWhere.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhere.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblWhere.Location = New System.Drawing.Point(52, 9)
        Me.lblWhere.Name = "lblWhere"
        Me.lblWhere.Size = New System.Drawing.Size(150, 12)
        Me.lblWhere.TabIndex = 594
        Me.lblWhere.Text = "More on table Sponsorship"
        Me.lblWhere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(464, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 14)
        Me.Label1.TabIndex = 595
        Me.Label1.Text = "Sponsor:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(133, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(95, 65)
        Me.Panel2.TabIndex = 596
        Me.Panel2.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(75, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 44)
        Me.Label2.TabIndex = 0
        '
        'chkAll
        '
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAll.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAll.ForeColor = System.Drawing.Color.Black
        Me.chkAll.Location = New System.Drawing.Point(530, 133)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(107, 32)
        Me.chkAll.TabIndex = 598
        Me.chkAll.Text = "Apply these settings to all open table"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'cmbSPX
        '
        Me.cmbSPX.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSPX.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSPX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSPX.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSPX.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSPX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSPX.Location = New System.Drawing.Point(224, 5)
        Me.cmbSPX.Name = "cmbSPX"
        Me.cmbSPX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSPX.Size = New System.Drawing.Size(88, 20)
        Me.cmbSPX.TabIndex = 599
        Me.cmbSPX.TabStop = False
        '
        'panFocus
        '
        Me.panFocus.Location = New System.Drawing.Point(6, 119)
        Me.panFocus.Name = "panFocus"
        Me.panFocus.Size = New System.Drawing.Size(16, 9)
        Me.panFocus.TabIndex = 600
        '
        'frmSponsor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(642, 163)
        Me.Controls.Add(Me.lblClear)
        Me.Controls.Add(Me.panFocus)
        Me.Controls.Add(Me.cmbSPX)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.LabVid)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWhere)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.labelFont)
        Me.Controls.Add(Me.butApply)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.panCol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSponsor"
        Me.Text = "Table Sponsors"
        Me.TopMost = True
        Me.panSet.ResumeLayout(False)
        Me.panCol.ResumeLayout(False)
        CType(Me.picR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As Label
    Friend WithEvents panSet As Panel
    Friend WithEvents panCol As Panel
    Friend WithEvents LabelNUm As Label
    Friend WithEvents picR As PictureBox
    Friend WithEvents picL As PictureBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents chkWidth As CheckBox
    Friend WithEvents butApply As Button
    Friend WithEvents NUD As NumericUpDown
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents labFont As Label
    Friend WithEvents labFore As Label
    Friend WithEvents labBack As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents labTable As Label
    Friend WithEvents labelFont As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblWhere As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents LabVid As Label
    Friend WithEvents chkAll As CheckBox
    Public WithEvents cmbSPX As ComboBox
    Friend WithEvents panFocus As Panel
    Friend WithEvents lblClear As Label
End Class
