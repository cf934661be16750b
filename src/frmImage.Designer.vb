<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImage))
        Me.PicMain = New System.Windows.Forms.Panel()
        Me.PicIma = New System.Windows.Forms.Panel()
        Me.imaPic = New System.Windows.Forms.PictureBox()
        Me.HScroll1 = New System.Windows.Forms.HScrollBar()
        Me.VScroll1 = New System.Windows.Forms.VScrollBar()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.picPanPre = New System.Windows.Forms.Panel()
        Me.lblCancel = New System.Windows.Forms.Label()
        Me.lblDone = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.lblZoomIn = New System.Windows.Forms.Label()
        Me.lblZoomOut = New System.Windows.Forms.Label()
        Me.lblZoomPerc = New System.Windows.Forms.Label()
        Me.labBooth = New System.Windows.Forms.Label()
        Me.labPhotoBooth = New System.Windows.Forms.Label()
        Me.labHelp = New System.Windows.Forms.Label()
        Me.panContrast = New System.Windows.Forms.Panel()
        Me.labContrast = New System.Windows.Forms.Label()
        Me.labContLess = New System.Windows.Forms.Label()
        Me.labContPlus = New System.Windows.Forms.Label()
        Me.PicMain.SuspendLayout()
        Me.PicIma.SuspendLayout()
        CType(Me.imaPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picPanPre.SuspendLayout()
        Me.panContrast.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicMain
        '
        Me.PicMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PicMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicMain.Controls.Add(Me.PicIma)
        Me.PicMain.Location = New System.Drawing.Point(2, 52)
        Me.PicMain.Name = "PicMain"
        Me.PicMain.Size = New System.Drawing.Size(497, 337)
        Me.PicMain.TabIndex = 0
        '
        'PicIma
        '
        Me.PicIma.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PicIma.Controls.Add(Me.imaPic)
        Me.PicIma.Location = New System.Drawing.Point(42, 61)
        Me.PicIma.Name = "PicIma"
        Me.PicIma.Size = New System.Drawing.Size(392, 236)
        Me.PicIma.TabIndex = 0
        '
        'imaPic
        '
        Me.imaPic.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.imaPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imaPic.Cursor = System.Windows.Forms.Cursors.Cross
        Me.imaPic.Location = New System.Drawing.Point(0, 0)
        Me.imaPic.Name = "imaPic"
        Me.imaPic.Size = New System.Drawing.Size(254, 164)
        Me.imaPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imaPic.TabIndex = 0
        Me.imaPic.TabStop = False
        Me.imaPic.Visible = False
        '
        'HScroll1
        '
        Me.HScroll1.Location = New System.Drawing.Point(14, 562)
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.Size = New System.Drawing.Size(833, 21)
        Me.HScroll1.TabIndex = 1
        '
        'VScroll1
        '
        Me.VScroll1.Location = New System.Drawing.Point(846, 47)
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(19, 515)
        Me.VScroll1.TabIndex = 2
        '
        'PicPreview
        '
        Me.PicPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PicPreview.Location = New System.Drawing.Point(10, 12)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(90, 120)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 3
        Me.PicPreview.TabStop = False
        '
        'picPanPre
        '
        Me.picPanPre.BackgroundImage = CType(resources.GetObject("picPanPre.BackgroundImage"), System.Drawing.Image)
        Me.picPanPre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picPanPre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPanPre.Controls.Add(Me.lblCancel)
        Me.picPanPre.Controls.Add(Me.lblDone)
        Me.picPanPre.Controls.Add(Me.Label3)
        Me.picPanPre.Controls.Add(Me.Label1)
        Me.picPanPre.Controls.Add(Me.PicPreview)
        Me.picPanPre.Location = New System.Drawing.Point(882, 46)
        Me.picPanPre.Name = "picPanPre"
        Me.picPanPre.Size = New System.Drawing.Size(114, 179)
        Me.picPanPre.TabIndex = 4
        '
        'lblCancel
        '
        Me.lblCancel.AutoSize = True
        Me.lblCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCancel.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancel.ForeColor = System.Drawing.Color.White
        Me.lblCancel.Location = New System.Drawing.Point(51, 155)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(51, 14)
        Me.lblCancel.TabIndex = 9
        Me.lblCancel.Text = "CANCEL"
        '
        'lblDone
        '
        Me.lblDone.AutoSize = True
        Me.lblDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDone.Enabled = False
        Me.lblDone.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDone.ForeColor = System.Drawing.Color.White
        Me.lblDone.Location = New System.Drawing.Point(10, 155)
        Me.lblDone.Name = "lblDone"
        Me.lblDone.Size = New System.Drawing.Size(35, 14)
        Me.lblDone.TabIndex = 8
        Me.lblDone.Text = "DONE"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 28)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "PREVIEW"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 92)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Info"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblZoomIn
        '
        Me.lblZoomIn.BackColor = System.Drawing.Color.Transparent
        Me.lblZoomIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZoomIn.ForeColor = System.Drawing.Color.Black
        Me.lblZoomIn.Image = CType(resources.GetObject("lblZoomIn.Image"), System.Drawing.Image)
        Me.lblZoomIn.Location = New System.Drawing.Point(709, 7)
        Me.lblZoomIn.Name = "lblZoomIn"
        Me.lblZoomIn.Size = New System.Drawing.Size(35, 35)
        Me.lblZoomIn.TabIndex = 577
        '
        'lblZoomOut
        '
        Me.lblZoomOut.BackColor = System.Drawing.Color.Transparent
        Me.lblZoomOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZoomOut.ForeColor = System.Drawing.Color.Black
        Me.lblZoomOut.Image = CType(resources.GetObject("lblZoomOut.Image"), System.Drawing.Image)
        Me.lblZoomOut.Location = New System.Drawing.Point(671, 7)
        Me.lblZoomOut.Name = "lblZoomOut"
        Me.lblZoomOut.Size = New System.Drawing.Size(35, 35)
        Me.lblZoomOut.TabIndex = 578
        '
        'lblZoomPerc
        '
        Me.lblZoomPerc.BackColor = System.Drawing.Color.Transparent
        Me.lblZoomPerc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblZoomPerc.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblZoomPerc.Location = New System.Drawing.Point(747, 15)
        Me.lblZoomPerc.Name = "lblZoomPerc"
        Me.lblZoomPerc.Size = New System.Drawing.Size(60, 21)
        Me.lblZoomPerc.TabIndex = 579
        Me.lblZoomPerc.Text = "ZOOM"
        '
        'labBooth
        '
        Me.labBooth.BackColor = System.Drawing.Color.Transparent
        Me.labBooth.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBooth.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labBooth.Image = CType(resources.GetObject("labBooth.Image"), System.Drawing.Image)
        Me.labBooth.Location = New System.Drawing.Point(13, 2)
        Me.labBooth.Name = "labBooth"
        Me.labBooth.Size = New System.Drawing.Size(40, 40)
        Me.labBooth.TabIndex = 580
        '
        'labPhotoBooth
        '
        Me.labPhotoBooth.BackColor = System.Drawing.Color.Transparent
        Me.labPhotoBooth.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPhotoBooth.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labPhotoBooth.Image = CType(resources.GetObject("labPhotoBooth.Image"), System.Drawing.Image)
        Me.labPhotoBooth.Location = New System.Drawing.Point(507, 29)
        Me.labPhotoBooth.Name = "labPhotoBooth"
        Me.labPhotoBooth.Size = New System.Drawing.Size(96, 12)
        Me.labPhotoBooth.TabIndex = 581
        '
        'labHelp
        '
        Me.labHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.labHelp.Image = CType(resources.GetObject("labHelp.Image"), System.Drawing.Image)
        Me.labHelp.Location = New System.Drawing.Point(60, 15)
        Me.labHelp.Name = "labHelp"
        Me.labHelp.Size = New System.Drawing.Size(15, 15)
        Me.labHelp.TabIndex = 649
        '
        'panContrast
        '
        Me.panContrast.Controls.Add(Me.labContrast)
        Me.panContrast.Controls.Add(Me.labContLess)
        Me.panContrast.Controls.Add(Me.labContPlus)
        Me.panContrast.Location = New System.Drawing.Point(164, 9)
        Me.panContrast.Name = "panContrast"
        Me.panContrast.Size = New System.Drawing.Size(130, 32)
        Me.panContrast.TabIndex = 650
        '
        'labContrast
        '
        Me.labContrast.BackColor = System.Drawing.Color.Transparent
        Me.labContrast.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContrast.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labContrast.Location = New System.Drawing.Point(0, 6)
        Me.labContrast.Name = "labContrast"
        Me.labContrast.Size = New System.Drawing.Size(60, 21)
        Me.labContrast.TabIndex = 580
        Me.labContrast.Text = "Contrast"
        Me.labContrast.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labContLess
        '
        Me.labContLess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labContLess.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContLess.ForeColor = System.Drawing.Color.White
        Me.labContLess.Image = CType(resources.GetObject("labContLess.Image"), System.Drawing.Image)
        Me.labContLess.Location = New System.Drawing.Point(63, 1)
        Me.labContLess.Name = "labContLess"
        Me.labContLess.Size = New System.Drawing.Size(30, 30)
        Me.labContLess.TabIndex = 1
        Me.labContLess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labContPlus
        '
        Me.labContPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labContPlus.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContPlus.ForeColor = System.Drawing.Color.White
        Me.labContPlus.Image = CType(resources.GetObject("labContPlus.Image"), System.Drawing.Image)
        Me.labContPlus.Location = New System.Drawing.Point(98, 1)
        Me.labContPlus.Name = "labContPlus"
        Me.labContPlus.Size = New System.Drawing.Size(30, 30)
        Me.labContPlus.TabIndex = 0
        Me.labContPlus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1008, 602)
        Me.Controls.Add(Me.panContrast)
        Me.Controls.Add(Me.labHelp)
        Me.Controls.Add(Me.labPhotoBooth)
        Me.Controls.Add(Me.labBooth)
        Me.Controls.Add(Me.lblZoomPerc)
        Me.Controls.Add(Me.lblZoomOut)
        Me.Controls.Add(Me.lblZoomIn)
        Me.Controls.Add(Me.picPanPre)
        Me.Controls.Add(Me.VScroll1)
        Me.Controls.Add(Me.HScroll1)
        Me.Controls.Add(Me.PicMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImage"
        Me.Text = "Form1"
        Me.TopMost = True
        Me.PicMain.ResumeLayout(False)
        Me.PicIma.ResumeLayout(False)
        Me.PicIma.PerformLayout()
        CType(Me.imaPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picPanPre.ResumeLayout(False)
        Me.picPanPre.PerformLayout()
        Me.panContrast.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicMain As System.Windows.Forms.Panel
    Friend WithEvents PicIma As System.Windows.Forms.Panel
    Friend WithEvents imaPic As System.Windows.Forms.PictureBox
    Friend WithEvents HScroll1 As System.Windows.Forms.HScrollBar
    Friend WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents picPanPre As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCancel As System.Windows.Forms.Label
    Friend WithEvents lblDone As System.Windows.Forms.Label
    Friend WithEvents lblZoomIn As System.Windows.Forms.Label
    Friend WithEvents lblZoomOut As System.Windows.Forms.Label
    Friend WithEvents lblZoomPerc As System.Windows.Forms.Label
    Friend WithEvents labBooth As System.Windows.Forms.Label
    Friend WithEvents labPhotoBooth As System.Windows.Forms.Label
    Friend WithEvents labHelp As System.Windows.Forms.Label
    Friend WithEvents panContrast As System.Windows.Forms.Panel
    Friend WithEvents labContLess As System.Windows.Forms.Label
    Friend WithEvents labContPlus As System.Windows.Forms.Label
    Friend WithEvents labContrast As System.Windows.Forms.Label
End Class
