<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarning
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
	Public WithEvents PicStop As System.Windows.Forms.PictureBox
	Public WithEvents txtlicense As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarning))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicStop = New System.Windows.Forms.PictureBox()
        Me.txtlicense = New System.Windows.Forms.Label()
        Me.butAgree = New System.Windows.Forms.Button()
        Me.butNo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicStop
        '
        Me.PicStop.BackColor = System.Drawing.Color.Black
        Me.PicStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicStop.Location = New System.Drawing.Point(89, 44)
        Me.PicStop.Name = "PicStop"
        Me.PicStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicStop.Size = New System.Drawing.Size(21, 17)
        Me.PicStop.TabIndex = 0
        Me.PicStop.TabStop = False
        '
        'txtlicense
        '
        Me.txtlicense.BackColor = System.Drawing.Color.Transparent
        Me.txtlicense.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtlicense.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlicense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtlicense.Location = New System.Drawing.Point(144, 66)
        Me.txtlicense.Name = "txtlicense"
        Me.txtlicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlicense.Size = New System.Drawing.Size(508, 135)
        Me.txtlicense.TabIndex = 1
        Me.txtlicense.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.txtlicense.UseMnemonic = False
        '
        'butAgree
        '
        Me.butAgree.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butAgree.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAgree.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAgree.Location = New System.Drawing.Point(428, 228)
        Me.butAgree.Name = "butAgree"
        Me.butAgree.Size = New System.Drawing.Size(97, 19)
        Me.butAgree.TabIndex = 4
        Me.butAgree.Text = "I Agree"
        Me.butAgree.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butAgree.UseVisualStyleBackColor = False
        '
        'butNo
        '
        Me.butNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butNo.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNo.Location = New System.Drawing.Point(530, 228)
        Me.butNo.Name = "butNo"
        Me.butNo.Size = New System.Drawing.Size(97, 19)
        Me.butNo.TabIndex = 5
        Me.butNo.Text = "No Thank You"
        Me.butNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butNo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(173, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 23)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Thank You for your interest!"
        '
        'frmWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(691, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butNo)
        Me.Controls.Add(Me.butAgree)
        Me.Controls.Add(Me.PicStop)
        Me.Controls.Add(Me.txtlicense)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWarning"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "SeldaTo Professional / BETA Release"
        CType(Me.PicStop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents butAgree As System.Windows.Forms.Button
	Friend WithEvents butNo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
