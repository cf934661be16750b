<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FargoNews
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FargoNews))
		Me.labNews = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.labPaper = New System.Windows.Forms.Label
		Me.labVNews = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.labNewsImage = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'labNews
		'
		Me.labNews.BackColor = System.Drawing.Color.Transparent
		Me.labNews.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labNews.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.labNews.Location = New System.Drawing.Point(232, 233)
		Me.labNews.Name = "labNews"
		Me.labNews.Size = New System.Drawing.Size(504, 124)
		Me.labNews.TabIndex = 0
		Me.labNews.Text = resources.GetString("labNews.Text")
		Me.labNews.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(233, 357)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(504, 24)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "The Fargorate one-click submission feature is subject to modification or cancella" & _
			"tion at any time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'labPaper
		'
		Me.labPaper.BackColor = System.Drawing.Color.Transparent
		Me.labPaper.Image = CType(resources.GetObject("labPaper.Image"), System.Drawing.Image)
		Me.labPaper.Location = New System.Drawing.Point(0, 10)
		Me.labPaper.Name = "labPaper"
		Me.labPaper.Size = New System.Drawing.Size(250, 203)
		Me.labPaper.TabIndex = 2
		'
		'labVNews
		'
		Me.labVNews.BackColor = System.Drawing.Color.Transparent
		Me.labVNews.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labVNews.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.labVNews.Location = New System.Drawing.Point(243, 85)
		Me.labVNews.Name = "labVNews"
		Me.labVNews.Size = New System.Drawing.Size(504, 144)
		Me.labVNews.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(24, 213)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(226, 16)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "(** Tutorial Video available at videohelp.example)"
		'
		'labNewsImage
		'
		Me.labNewsImage.BackColor = System.Drawing.Color.Transparent
		Me.labNewsImage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labNewsImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.labNewsImage.Image = CType(resources.GetObject("labNewsImage.Image"), System.Drawing.Image)
		Me.labNewsImage.Location = New System.Drawing.Point(453, 2)
		Me.labNewsImage.Name = "labNewsImage"
		Me.labNewsImage.Size = New System.Drawing.Size(279, 93)
		Me.labNewsImage.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
		Me.Label3.Location = New System.Drawing.Point(307, 10)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(75, 75)
		Me.Label3.TabIndex = 6
		'
		'FargoNews
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.DimGray
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(760, 376)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.labNewsImage)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.labVNews)
		Me.Controls.Add(Me.labPaper)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.labNews)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FargoNews"
		Me.Text = "What's New in this Version"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents labNews As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents labPaper As System.Windows.Forms.Label
	Friend WithEvents labVNews As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents labNewsImage As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
