<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReview))
        Me.picStar = New System.Windows.Forms.PictureBox()
        Me.picStarOn = New System.Windows.Forms.PictureBox()
        Me.txtReview = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPD = New System.Windows.Forms.Label()
        Me.lblSubmit = New System.Windows.Forms.Label()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CropBitmap = New System.Windows.Forms.PictureBox()
        Me.chkAuth = New System.Windows.Forms.CheckBox()
        Me.lblPromo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSelPic = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFailedImage = New System.Windows.Forms.Label()
        Me.labInfo2 = New System.Windows.Forms.Label()
        Me.labConn = New System.Windows.Forms.Label()
        Me.lblSubmitDisabled = New System.Windows.Forms.Label()
        Me.txtHall = New System.Windows.Forms.TextBox()
        Me.lblReviewedby = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.labSpecial = New System.Windows.Forms.Label()
        Me.lblLoadCurrent = New System.Windows.Forms.Label()
        CType(Me.picStar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CropBitmap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picStar
        '
        Me.picStar.BackColor = System.Drawing.Color.Transparent
        Me.picStar.BackgroundImage = CType(resources.GetObject("picStar.BackgroundImage"), System.Drawing.Image)
        Me.picStar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStar.Location = New System.Drawing.Point(165, 30)
        Me.picStar.Name = "picStar"
        Me.picStar.Size = New System.Drawing.Size(251, 58)
        Me.picStar.TabIndex = 2
        Me.picStar.TabStop = False
        '
        'picStarOn
        '
        Me.picStarOn.BackColor = System.Drawing.Color.Transparent
        Me.picStarOn.BackgroundImage = CType(resources.GetObject("picStarOn.BackgroundImage"), System.Drawing.Image)
        Me.picStarOn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStarOn.Image = CType(resources.GetObject("picStarOn.Image"), System.Drawing.Image)
        Me.picStarOn.Location = New System.Drawing.Point(165, 30)
        Me.picStarOn.Name = "picStarOn"
        Me.picStarOn.Size = New System.Drawing.Size(251, 58)
        Me.picStarOn.TabIndex = 3
        Me.picStarOn.TabStop = False
        '
        'txtReview
        '
        Me.txtReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtReview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReview.ForeColor = System.Drawing.Color.Black
        Me.txtReview.Location = New System.Drawing.Point(16, 13)
        Me.txtReview.Multiline = True
        Me.txtReview.Name = "txtReview"
        Me.txtReview.Size = New System.Drawing.Size(469, 87)
        Me.txtReview.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(165, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Select a rating..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(28, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 27)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Your Review / Suggestion(s)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtReview)
        Me.Panel1.Location = New System.Drawing.Point(27, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(502, 110)
        Me.Panel1.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(209, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPD
        '
        Me.lblPD.BackColor = System.Drawing.Color.Transparent
        Me.lblPD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPD.Location = New System.Drawing.Point(27, 5)
        Me.lblPD.Name = "lblPD"
        Me.lblPD.Size = New System.Drawing.Size(106, 83)
        Me.lblPD.TabIndex = 9
        Me.lblPD.Text = "PD/Member info"
        Me.lblPD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubmit
        '
        Me.lblSubmit.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSubmit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmit.ForeColor = System.Drawing.Color.White
        Me.lblSubmit.Image = CType(resources.GetObject("lblSubmit.Image"), System.Drawing.Image)
        Me.lblSubmit.Location = New System.Drawing.Point(422, 262)
        Me.lblSubmit.Name = "lblSubmit"
        Me.lblSubmit.Size = New System.Drawing.Size(97, 32)
        Me.lblSubmit.TabIndex = 12
        '
        'picPreview
        '
        Me.picPreview.BackColor = System.Drawing.Color.DimGray
        Me.picPreview.Location = New System.Drawing.Point(530, 124)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(234, 110)
        Me.picPreview.TabIndex = 13
        Me.picPreview.TabStop = False
        Me.picPreview.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CropBitmap
        '
        Me.CropBitmap.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.CropBitmap.Location = New System.Drawing.Point(693, -130)
        Me.CropBitmap.Name = "CropBitmap"
        Me.CropBitmap.Size = New System.Drawing.Size(147, 153)
        Me.CropBitmap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CropBitmap.TabIndex = 72
        Me.CropBitmap.TabStop = False
        Me.CropBitmap.Visible = False
        '
        'chkAuth
        '
        Me.chkAuth.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.chkAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAuth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuth.ForeColor = System.Drawing.Color.White
        Me.chkAuth.Location = New System.Drawing.Point(28, 254)
        Me.chkAuth.Name = "chkAuth"
        Me.chkAuth.Size = New System.Drawing.Size(377, 49)
        Me.chkAuth.TabIndex = 73
        Me.chkAuth.Text = resources.GetString("chkAuth.Text")
        Me.chkAuth.UseVisualStyleBackColor = False
        '
        'lblPromo
        '
        Me.lblPromo.BackColor = System.Drawing.Color.Transparent
        Me.lblPromo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromo.ForeColor = System.Drawing.Color.Black
        Me.lblPromo.Location = New System.Drawing.Point(42, 338)
        Me.lblPromo.Name = "lblPromo"
        Me.lblPromo.Size = New System.Drawing.Size(687, 72)
        Me.lblPromo.TabIndex = 74
        Me.lblPromo.Text = resources.GetString("lblPromo.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label5.Location = New System.Drawing.Point(144, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 16)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "1)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label6.Location = New System.Drawing.Point(8, 270)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 16)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "3)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label7.Location = New System.Drawing.Point(9, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 16)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "2)"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(531, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(233, 41)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Organization Logo, Pool hall (indoor or street-view), hosting location.  "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelPic
        '
        Me.lblSelPic.BackColor = System.Drawing.Color.Transparent
        Me.lblSelPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelPic.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelPic.ForeColor = System.Drawing.Color.White
        Me.lblSelPic.Location = New System.Drawing.Point(611, 239)
        Me.lblSelPic.Name = "lblSelPic"
        Me.lblSelPic.Size = New System.Drawing.Size(96, 21)
        Me.lblSelPic.TabIndex = 79
        Me.lblSelPic.Text = "Select Image..."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label9.Location = New System.Drawing.Point(590, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 16)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "4)"
        '
        'lblFailedImage
        '
        Me.lblFailedImage.BackColor = System.Drawing.Color.Transparent
        Me.lblFailedImage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFailedImage.ForeColor = System.Drawing.Color.Red
        Me.lblFailedImage.Location = New System.Drawing.Point(553, 166)
        Me.lblFailedImage.Name = "lblFailedImage"
        Me.lblFailedImage.Size = New System.Drawing.Size(164, 20)
        Me.lblFailedImage.TabIndex = 81
        Me.lblFailedImage.Text = "Invalid Image"
        Me.lblFailedImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFailedImage.Visible = False
        '
        'labInfo2
        '
        Me.labInfo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labInfo2.Image = CType(resources.GetObject("labInfo2.Image"), System.Drawing.Image)
        Me.labInfo2.Location = New System.Drawing.Point(572, 240)
        Me.labInfo2.Name = "labInfo2"
        Me.labInfo2.Size = New System.Drawing.Size(15, 15)
        Me.labInfo2.TabIndex = 643
        '
        'labConn
        '
        Me.labConn.BackColor = System.Drawing.Color.Transparent
        Me.labConn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConn.ForeColor = System.Drawing.Color.Tomato
        Me.labConn.Location = New System.Drawing.Point(30, 230)
        Me.labConn.Name = "labConn"
        Me.labConn.Size = New System.Drawing.Size(496, 27)
        Me.labConn.TabIndex = 644
        Me.labConn.Text = "Seldato cannot detect a valid Internet connection.  Please verify and retry."
        Me.labConn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labConn.Visible = False
        '
        'lblSubmitDisabled
        '
        Me.lblSubmitDisabled.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmitDisabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubmitDisabled.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitDisabled.ForeColor = System.Drawing.Color.White
        Me.lblSubmitDisabled.Image = CType(resources.GetObject("lblSubmitDisabled.Image"), System.Drawing.Image)
        Me.lblSubmitDisabled.Location = New System.Drawing.Point(432, 240)
        Me.lblSubmitDisabled.Name = "lblSubmitDisabled"
        Me.lblSubmitDisabled.Size = New System.Drawing.Size(97, 32)
        Me.lblSubmitDisabled.TabIndex = 645
        '
        'txtHall
        '
        Me.txtHall.BackColor = System.Drawing.Color.Gainsboro
        Me.txtHall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHall.ForeColor = System.Drawing.Color.Black
        Me.txtHall.Location = New System.Drawing.Point(537, 98)
        Me.txtHall.Name = "txtHall"
        Me.txtHall.Size = New System.Drawing.Size(217, 20)
        Me.txtHall.TabIndex = 646
        Me.txtHall.Text = "Your Pool-Hall"
        '
        'lblReviewedby
        '
        Me.lblReviewedby.BackColor = System.Drawing.Color.Transparent
        Me.lblReviewedby.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReviewedby.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblReviewedby.Location = New System.Drawing.Point(534, 77)
        Me.lblReviewedby.Name = "lblReviewedby"
        Me.lblReviewedby.Size = New System.Drawing.Size(194, 19)
        Me.lblReviewedby.TabIndex = 647
        Me.lblReviewedby.Text = "Reviewed by;"
        Me.lblReviewedby.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblLeft.Image = CType(resources.GetObject("lblLeft.Image"), System.Drawing.Image)
        Me.lblLeft.Location = New System.Drawing.Point(5, 344)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(32, 32)
        Me.lblLeft.TabIndex = 648
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.Transparent
        Me.lblRight.Image = CType(resources.GetObject("lblRight.Image"), System.Drawing.Image)
        Me.lblRight.Location = New System.Drawing.Point(726, 367)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(32, 32)
        Me.lblRight.TabIndex = 649
        '
        'labSpecial
        '
        Me.labSpecial.BackColor = System.Drawing.Color.Transparent
        Me.labSpecial.Image = CType(resources.GetObject("labSpecial.Image"), System.Drawing.Image)
        Me.labSpecial.Location = New System.Drawing.Point(10, 334)
        Me.labSpecial.Name = "labSpecial"
        Me.labSpecial.Size = New System.Drawing.Size(48, 60)
        Me.labSpecial.TabIndex = 650
        Me.labSpecial.Visible = False
        '
        'lblLoadCurrent
        '
        Me.lblLoadCurrent.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLoadCurrent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadCurrent.ForeColor = System.Drawing.Color.Silver
        Me.lblLoadCurrent.Location = New System.Drawing.Point(599, 290)
        Me.lblLoadCurrent.Name = "lblLoadCurrent"
        Me.lblLoadCurrent.Size = New System.Drawing.Size(96, 21)
        Me.lblLoadCurrent.TabIndex = 651
        Me.lblLoadCurrent.Text = "(Use current logo)"
        Me.lblLoadCurrent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmReview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(766, 413)
        Me.Controls.Add(Me.lblLoadCurrent)
        Me.Controls.Add(Me.labSpecial)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblReviewedby)
        Me.Controls.Add(Me.txtHall)
        Me.Controls.Add(Me.lblSubmitDisabled)
        Me.Controls.Add(Me.labInfo2)
        Me.Controls.Add(Me.lblFailedImage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPromo)
        Me.Controls.Add(Me.chkAuth)
        Me.Controls.Add(Me.CropBitmap)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.lblSubmit)
        Me.Controls.Add(Me.lblPD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picStarOn)
        Me.Controls.Add(Me.picStar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSelPic)
        Me.Controls.Add(Me.labConn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReview"
        Me.Opacity = 0R
        Me.Text = "frmReview"
        CType(Me.picStar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CropBitmap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picStar As System.Windows.Forms.PictureBox
    Friend WithEvents picStarOn As System.Windows.Forms.PictureBox
    Friend WithEvents txtReview As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPD As System.Windows.Forms.Label
    Friend WithEvents lblSubmit As System.Windows.Forms.Label
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CropBitmap As System.Windows.Forms.PictureBox
    Friend WithEvents chkAuth As System.Windows.Forms.CheckBox
    Friend WithEvents lblPromo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSelPic As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblFailedImage As System.Windows.Forms.Label
    Friend WithEvents labInfo2 As System.Windows.Forms.Label
    Friend WithEvents labConn As System.Windows.Forms.Label
    Friend WithEvents lblSubmitDisabled As System.Windows.Forms.Label
    Friend WithEvents txtHall As System.Windows.Forms.TextBox
    Friend WithEvents lblReviewedby As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents labSpecial As System.Windows.Forms.Label
    Friend WithEvents lblLoadCurrent As Label
End Class
