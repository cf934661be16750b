<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFennerenRating
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents labERtext As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdUndoChipChange As System.Windows.Forms.Button
    Public WithEvents PicGrid As System.Windows.Forms.Panel
    Friend WithEvents txtGridPay As System.Windows.Forms.TextBox
    Public WithEvents cmdSaveChipChange As System.Windows.Forms.Button
    Friend WithEvents picGuard As System.Windows.Forms.Panel
    Friend WithEvents labChipLogo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labBCA As System.Windows.Forms.Label
    Friend WithEvents labWarn As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdRelodSeldato As System.Windows.Forms.Button
    Friend WithEvents labTellIfInprogress As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOranTele As System.Windows.Forms.Label
    Friend WithEvents lblGreenTele As System.Windows.Forms.Label
    Friend WithEvents labClip As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radS As System.Windows.Forms.RadioButton
    Friend WithEvents radF As System.Windows.Forms.RadioButton
    Friend WithEvents radE As System.Windows.Forms.RadioButton
    Friend WithEvents labElim As System.Windows.Forms.Label
    Friend WithEvents labSword As System.Windows.Forms.Label
    Friend WithEvents labFish As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labSplit As System.Windows.Forms.Label
    Friend WithEvents radW As System.Windows.Forms.RadioButton
    Friend WithEvents labWing As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFennerenRating))
        Me.labERtext = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radW = New System.Windows.Forms.RadioButton()
        Me.labWing = New System.Windows.Forms.Label()
        Me.labSplit = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.radS = New System.Windows.Forms.RadioButton()
        Me.radF = New System.Windows.Forms.RadioButton()
        Me.radE = New System.Windows.Forms.RadioButton()
        Me.labElim = New System.Windows.Forms.Label()
        Me.labSword = New System.Windows.Forms.Label()
        Me.labFish = New System.Windows.Forms.Label()
        Me.labClip = New System.Windows.Forms.Label()
        Me.lblOranTele = New System.Windows.Forms.Label()
        Me.lblGreenTele = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRelodSeldato = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labBCA = New System.Windows.Forms.Label()
        Me.labChipLogo = New System.Windows.Forms.Label()
        Me.cmdUndoChipChange = New System.Windows.Forms.Button()
        Me.cmdSaveChipChange = New System.Windows.Forms.Button()
        Me.PicGrid = New System.Windows.Forms.Panel()
        Me.labWarn = New System.Windows.Forms.Label()
        Me.txtGridPay = New System.Windows.Forms.TextBox()
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labTellIfInprogress = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.PicGrid.SuspendLayout
        Me.SuspendLayout
        '
        'labERtext
        '
        Me.labERtext.BackColor = System.Drawing.Color.Transparent
        Me.labERtext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labERtext.ForeColor = System.Drawing.Color.White
        Me.labERtext.Location = New System.Drawing.Point(332, 18)
        Me.labERtext.Name = "labERtext"
        Me.labERtext.Size = New System.Drawing.Size(554, 113)
        Me.labERtext.TabIndex = 1
        Me.labERtext.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.White
        Me.Frame1.Controls.Add(Me.Panel1)
        Me.Frame1.Controls.Add(Me.labClip)
        Me.Frame1.Controls.Add(Me.lblOranTele)
        Me.Frame1.Controls.Add(Me.lblGreenTele)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.cmdRelodSeldato)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.labBCA)
        Me.Frame1.Controls.Add(Me.labChipLogo)
        Me.Frame1.Controls.Add(Me.cmdUndoChipChange)
        Me.Frame1.Controls.Add(Me.cmdSaveChipChange)
        Me.Frame1.Controls.Add(Me.PicGrid)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.Frame1.Location = New System.Drawing.Point(21, 433)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(919, 199)
        Me.Frame1.TabIndex = 22
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "CHIP Distribution"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Panel1.Controls.Add(Me.radW)
        Me.Panel1.Controls.Add(Me.labWing)
        Me.Panel1.Controls.Add(Me.labSplit)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.radS)
        Me.Panel1.Controls.Add(Me.radF)
        Me.Panel1.Controls.Add(Me.radE)
        Me.Panel1.Controls.Add(Me.labElim)
        Me.Panel1.Controls.Add(Me.labSword)
        Me.Panel1.Controls.Add(Me.labFish)
        Me.Panel1.Location = New System.Drawing.Point(800, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(107, 155)
        Me.Panel1.TabIndex = 679
        '
        'radW
        '
        Me.radW.AutoSize = true
        Me.radW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radW.Location = New System.Drawing.Point(5, 129)
        Me.radW.Name = "radW"
        Me.radW.Size = New System.Drawing.Size(13, 12)
        Me.radW.TabIndex = 688
        Me.radW.TabStop = true
        Me.radW.UseVisualStyleBackColor = true
        '
        'labWing
        '
        Me.labWing.BackColor = System.Drawing.Color.Transparent
        Me.labWing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labWing.Image = CType(resources.GetObject("labWing.Image"),System.Drawing.Image)
        Me.labWing.Location = New System.Drawing.Point(33, 125)
        Me.labWing.Name = "labWing"
        Me.labWing.Size = New System.Drawing.Size(60, 17)
        Me.labWing.TabIndex = 687
        '
        'labSplit
        '
        Me.labSplit.Cursor = System.Windows.Forms.Cursors.Help
        Me.labSplit.Image = CType(resources.GetObject("labSplit.Image"),System.Drawing.Image)
        Me.labSplit.Location = New System.Drawing.Point(90, 12)
        Me.labSplit.Name = "labSplit"
        Me.labSplit.Size = New System.Drawing.Size(15, 15)
        Me.labSplit.TabIndex = 686
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(2, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 30)
        Me.Label4.TabIndex = 685
        Me.Label4.Text = "Eliminated Icon"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radS
        '
        Me.radS.AutoSize = true
        Me.radS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radS.Location = New System.Drawing.Point(5, 103)
        Me.radS.Name = "radS"
        Me.radS.Size = New System.Drawing.Size(13, 12)
        Me.radS.TabIndex = 684
        Me.radS.TabStop = true
        Me.radS.UseVisualStyleBackColor = true
        '
        'radF
        '
        Me.radF.AutoSize = true
        Me.radF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radF.Location = New System.Drawing.Point(5, 77)
        Me.radF.Name = "radF"
        Me.radF.Size = New System.Drawing.Size(13, 12)
        Me.radF.TabIndex = 683
        Me.radF.TabStop = true
        Me.radF.UseVisualStyleBackColor = true
        '
        'radE
        '
        Me.radE.AutoSize = true
        Me.radE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radE.Location = New System.Drawing.Point(5, 51)
        Me.radE.Name = "radE"
        Me.radE.Size = New System.Drawing.Size(13, 12)
        Me.radE.TabIndex = 682
        Me.radE.TabStop = true
        Me.radE.UseVisualStyleBackColor = true
        '
        'labElim
        '
        Me.labElim.BackColor = System.Drawing.Color.Transparent
        Me.labElim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labElim.Image = CType(resources.GetObject("labElim.Image"),System.Drawing.Image)
        Me.labElim.Location = New System.Drawing.Point(24, 49)
        Me.labElim.Name = "labElim"
        Me.labElim.Size = New System.Drawing.Size(75, 17)
        Me.labElim.TabIndex = 681
        '
        'labSword
        '
        Me.labSword.BackColor = System.Drawing.Color.Transparent
        Me.labSword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSword.Image = CType(resources.GetObject("labSword.Image"),System.Drawing.Image)
        Me.labSword.Location = New System.Drawing.Point(33, 101)
        Me.labSword.Name = "labSword"
        Me.labSword.Size = New System.Drawing.Size(60, 17)
        Me.labSword.TabIndex = 680
        '
        'labFish
        '
        Me.labFish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labFish.Image = CType(resources.GetObject("labFish.Image"),System.Drawing.Image)
        Me.labFish.Location = New System.Drawing.Point(33, 74)
        Me.labFish.Name = "labFish"
        Me.labFish.Size = New System.Drawing.Size(60, 17)
        Me.labFish.TabIndex = 679
        '
        'labClip
        '
        Me.labClip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labClip.Image = CType(resources.GetObject("labClip.Image"),System.Drawing.Image)
        Me.labClip.Location = New System.Drawing.Point(5, 15)
        Me.labClip.Name = "labClip"
        Me.labClip.Size = New System.Drawing.Size(18, 18)
        Me.labClip.TabIndex = 91
        '
        'lblOranTele
        '
        Me.lblOranTele.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOranTele.Image = CType(resources.GetObject("lblOranTele.Image"),System.Drawing.Image)
        Me.lblOranTele.Location = New System.Drawing.Point(145, 72)
        Me.lblOranTele.Name = "lblOranTele"
        Me.lblOranTele.Size = New System.Drawing.Size(40, 30)
        Me.lblOranTele.TabIndex = 90
        Me.lblOranTele.Visible = false
        '
        'lblGreenTele
        '
        Me.lblGreenTele.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGreenTele.Image = CType(resources.GetObject("lblGreenTele.Image"),System.Drawing.Image)
        Me.lblGreenTele.Location = New System.Drawing.Point(145, 24)
        Me.lblGreenTele.Name = "lblGreenTele"
        Me.lblGreenTele.Size = New System.Drawing.Size(40, 30)
        Me.lblGreenTele.TabIndex = 89
        Me.lblGreenTele.Visible = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(366, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 12)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "(Navigate the tables using the arrow keys)"
        '
        'cmdRelodSeldato
        '
        Me.cmdRelodSeldato.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.cmdRelodSeldato.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRelodSeldato.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdRelodSeldato.ForeColor = System.Drawing.Color.SaddleBrown
        Me.cmdRelodSeldato.Location = New System.Drawing.Point(598, 147)
        Me.cmdRelodSeldato.Name = "cmdRelodSeldato"
        Me.cmdRelodSeldato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRelodSeldato.Size = New System.Drawing.Size(187, 32)
        Me.cmdRelodSeldato.TabIndex = 87
        Me.cmdRelodSeldato.TabStop = false
        Me.cmdRelodSeldato.Text = "Reset to Seldato's default"
        Me.cmdRelodSeldato.UseVisualStyleBackColor = false
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label1.Location = New System.Drawing.Point(188, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 14)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Fargo Rating "
        '
        'labBCA
        '
        Me.labBCA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labBCA.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.labBCA.Location = New System.Drawing.Point(188, 8)
        Me.labBCA.Name = "labBCA"
        Me.labBCA.Size = New System.Drawing.Size(204, 14)
        Me.labBCA.TabIndex = 85
        Me.labBCA.Text = "Skill A (1-10)"
        '
        'labChipLogo
        '
        Me.labChipLogo.Image = CType(resources.GetObject("labChipLogo.Image"),System.Drawing.Image)
        Me.labChipLogo.Location = New System.Drawing.Point(5, 22)
        Me.labChipLogo.Name = "labChipLogo"
        Me.labChipLogo.Size = New System.Drawing.Size(135, 162)
        Me.labChipLogo.TabIndex = 84
        '
        'cmdUndoChipChange
        '
        Me.cmdUndoChipChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.cmdUndoChipChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndoChipChange.Enabled = false
        Me.cmdUndoChipChange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdUndoChipChange.ForeColor = System.Drawing.Color.Blue
        Me.cmdUndoChipChange.Location = New System.Drawing.Point(191, 147)
        Me.cmdUndoChipChange.Name = "cmdUndoChipChange"
        Me.cmdUndoChipChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndoChipChange.Size = New System.Drawing.Size(187, 32)
        Me.cmdUndoChipChange.TabIndex = 83
        Me.cmdUndoChipChange.TabStop = false
        Me.cmdUndoChipChange.Text = "Undo change"
        Me.cmdUndoChipChange.UseVisualStyleBackColor = false
        '
        'cmdSaveChipChange
        '
        Me.cmdSaveChipChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.cmdSaveChipChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveChipChange.Enabled = false
        Me.cmdSaveChipChange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdSaveChipChange.ForeColor = System.Drawing.Color.Blue
        Me.cmdSaveChipChange.Location = New System.Drawing.Point(396, 147)
        Me.cmdSaveChipChange.Name = "cmdSaveChipChange"
        Me.cmdSaveChipChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveChipChange.Size = New System.Drawing.Size(187, 32)
        Me.cmdSaveChipChange.TabIndex = 24
        Me.cmdSaveChipChange.TabStop = false
        Me.cmdSaveChipChange.Text = "Set as new Hall default"
        Me.cmdSaveChipChange.UseVisualStyleBackColor = false
        '
        'PicGrid
        '
        Me.PicGrid.BackColor = System.Drawing.Color.White
        Me.PicGrid.Controls.Add(Me.labWarn)
        Me.PicGrid.Controls.Add(Me.txtGridPay)
        Me.PicGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicGrid.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PicGrid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.PicGrid.Location = New System.Drawing.Point(191, 22)
        Me.PicGrid.Name = "PicGrid"
        Me.PicGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicGrid.Size = New System.Drawing.Size(600, 107)
        Me.PicGrid.TabIndex = 25
        Me.PicGrid.TabStop = true
        '
        'labWarn
        '
        Me.labWarn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.labWarn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labWarn.ForeColor = System.Drawing.Color.Black
        Me.labWarn.Location = New System.Drawing.Point(3, 89)
        Me.labWarn.Name = "labWarn"
        Me.labWarn.Size = New System.Drawing.Size(594, 14)
        Me.labWarn.TabIndex = 87
        Me.labWarn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labWarn.Visible = false
        '
        'txtGridPay
        '
        Me.txtGridPay.BackColor = System.Drawing.Color.White
        Me.txtGridPay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGridPay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtGridPay.Location = New System.Drawing.Point(208, 15)
        Me.txtGridPay.Name = "txtGridPay"
        Me.txtGridPay.Size = New System.Drawing.Size(58, 13)
        Me.txtGridPay.TabIndex = 29
        Me.txtGridPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGridPay.Visible = false
        Me.txtGridPay.WordWrap = false
        '
        'picGuard
        '
        Me.picGuard.BackColor = System.Drawing.Color.Transparent
        Me.picGuard.Location = New System.Drawing.Point(927, 12)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(13, 15)
        Me.picGuard.TabIndex = 107
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'labTellIfInprogress
        '
        Me.labTellIfInprogress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labTellIfInprogress.ForeColor = System.Drawing.Color.Green
        Me.labTellIfInprogress.Location = New System.Drawing.Point(235, 614)
        Me.labTellIfInprogress.Name = "labTellIfInprogress"
        Me.labTellIfInprogress.Size = New System.Drawing.Size(611, 31)
        Me.labTellIfInprogress.TabIndex = 108
        Me.labTellIfInprogress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labTellIfInprogress.Visible = false
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"),System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(46, 403)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(813, 24)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "           The original CHIP distribution of a template is now inherited by the ne"& _ 
    "w event, with an option to keep or modify.  More info upon usage."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = false
        '
        'frmFennerenRating
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(952, 655)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.labTellIfInprogress)
        Me.Controls.Add(Me.picGuard)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.labERtext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmFennerenRating"
        Me.Text = "frmFennerenRating"
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.PicGrid.ResumeLayout(false)
        Me.PicGrid.PerformLayout
        Me.ResumeLayout(false)

End Sub
#End Region 
End Class
