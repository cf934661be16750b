<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMember
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Button1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMember))
        Me.Button1 = New System.Windows.Forms.Button
        Me.labYes = New System.Windows.Forms.Label
        Me.labNO = New System.Windows.Forms.Label
        Me.labResult = New System.Windows.Forms.Label
        Me.labSO = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblAdv = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblExp = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCodeEntry = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblCodeMess = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(13, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 19)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Check Connection"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'labYes
        '
        Me.labYes.BackColor = System.Drawing.Color.Transparent
        Me.labYes.Image = CType(resources.GetObject("labYes.Image"), System.Drawing.Image)
        Me.labYes.Location = New System.Drawing.Point(46, 90)
        Me.labYes.Name = "labYes"
        Me.labYes.Size = New System.Drawing.Size(32, 32)
        Me.labYes.TabIndex = 1
        Me.labYes.Visible = False
        '
        'labNO
        '
        Me.labNO.BackColor = System.Drawing.Color.Transparent
        Me.labNO.Image = CType(resources.GetObject("labNO.Image"), System.Drawing.Image)
        Me.labNO.Location = New System.Drawing.Point(84, 90)
        Me.labNO.Name = "labNO"
        Me.labNO.Size = New System.Drawing.Size(32, 32)
        Me.labNO.TabIndex = 2
        Me.labNO.Visible = False
        '
        'labResult
        '
        Me.labResult.BackColor = System.Drawing.Color.Transparent
        Me.labResult.Location = New System.Drawing.Point(9, 33)
        Me.labResult.Name = "labResult"
        Me.labResult.Size = New System.Drawing.Size(32, 32)
        Me.labResult.TabIndex = 3
        '
        'labSO
        '
        Me.labSO.BackColor = System.Drawing.Color.Transparent
        Me.labSO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSO.ForeColor = System.Drawing.Color.White
        Me.labSO.Location = New System.Drawing.Point(44, 32)
        Me.labSO.Name = "labSO"
        Me.labSO.Size = New System.Drawing.Size(65, 17)
        Me.labSO.TabIndex = 4
        Me.labSO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.labSO)
        Me.Panel1.Controls.Add(Me.labNO)
        Me.Panel1.Controls.Add(Me.labResult)
        Me.Panel1.Controls.Add(Me.labYes)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(523, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 114)
        Me.Panel1.TabIndex = 5
        '
        'lblAdv
        '
        Me.lblAdv.BackColor = System.Drawing.Color.Transparent
        Me.lblAdv.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdv.ForeColor = System.Drawing.Color.White
        Me.lblAdv.Location = New System.Drawing.Point(37, 173)
        Me.lblAdv.Name = "lblAdv"
        Me.lblAdv.Size = New System.Drawing.Size(492, 72)
        Me.lblAdv.TabIndex = 6
        Me.lblAdv.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(484, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 53)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Many factors may prevent a successful SQL Web-connection.  Please test your conne" & _
            "ction above prior to requesting your membership."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(39, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(53, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(67, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(39, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 48)
        Me.Label5.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(36, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Read more..."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(146, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(379, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "( Membership only available to registered users of the Fenneren serie of Tourney Sof" & _
            "tware)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblExp
        '
        Me.lblExp.BackColor = System.Drawing.Color.Transparent
        Me.lblExp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.ForeColor = System.Drawing.Color.Gold
        Me.lblExp.Location = New System.Drawing.Point(102, 98)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(116, 28)
        Me.lblExp.TabIndex = 14
        Me.lblExp.Text = "Membership expires on"
        Me.lblExp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.Location = New System.Drawing.Point(34, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 43)
        Me.Label8.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gold
        Me.Label9.Location = New System.Drawing.Point(36, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Renew your membership at Welroto.com"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(104, 351)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 24)
        Me.Label10.TabIndex = 17
        '
        'txtCodeEntry
        '
        Me.txtCodeEntry.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCodeEntry.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodeEntry.ForeColor = System.Drawing.Color.Black
        Me.txtCodeEntry.Location = New System.Drawing.Point(222, 266)
        Me.txtCodeEntry.MaxLength = 11
        Me.txtCodeEntry.Name = "txtCodeEntry"
        Me.txtCodeEntry.Size = New System.Drawing.Size(94, 18)
        Me.txtCodeEntry.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gold
        Me.Label11.Location = New System.Drawing.Point(35, 269)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(175, 15)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Enter membership code and hit enter >>"
        '
        'lblCodeMess
        '
        Me.lblCodeMess.BackColor = System.Drawing.Color.Transparent
        Me.lblCodeMess.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeMess.ForeColor = System.Drawing.Color.Red
        Me.lblCodeMess.Location = New System.Drawing.Point(221, 284)
        Me.lblCodeMess.Name = "lblCodeMess"
        Me.lblCodeMess.Size = New System.Drawing.Size(93, 15)
        Me.lblCodeMess.TabIndex = 20
        Me.lblCodeMess.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(319, 267)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox4.TabIndex = 584
        Me.PictureBox4.TabStop = False
        '
        'frmMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(671, 414)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.lblCodeMess)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCodeEntry)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblExp)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAdv)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMember"
        Me.Text = "Welroto membership Info"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents labYes As System.Windows.Forms.Label
	Friend WithEvents labNO As System.Windows.Forms.Label
	Friend WithEvents labResult As System.Windows.Forms.Label
	Friend WithEvents labSO As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblAdv As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents lblExp As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCodeEntry As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCodeMess As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
#End Region
End Class
