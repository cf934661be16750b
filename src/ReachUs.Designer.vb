<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReachUs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReachUs))
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblLink3 = New System.Windows.Forms.Label
        Me.lblLink2 = New System.Windows.Forms.Label
        Me.lblLink1 = New System.Windows.Forms.Label
        Me.lblLink4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(274, 218)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(125, 108)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblLink3
        '
        Me.lblLink3.BackColor = System.Drawing.Color.Transparent
        Me.lblLink3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLink3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLink3.Location = New System.Drawing.Point(236, 160)
        Me.lblLink3.Name = "lblLink3"
        Me.lblLink3.Size = New System.Drawing.Size(52, 14)
        Me.lblLink3.TabIndex = 13
        Me.lblLink3.Text = "SUPPORT"
        '
        'lblLink2
        '
        Me.lblLink2.BackColor = System.Drawing.Color.Transparent
        Me.lblLink2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLink2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLink2.Location = New System.Drawing.Point(244, 135)
        Me.lblLink2.Name = "lblLink2"
        Me.lblLink2.Size = New System.Drawing.Size(39, 17)
        Me.lblLink2.TabIndex = 12
        Me.lblLink2.Text = "SALES"
        '
        'lblLink1
        '
        Me.lblLink1.BackColor = System.Drawing.Color.Transparent
        Me.lblLink1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLink1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLink1.Location = New System.Drawing.Point(246, 112)
        Me.lblLink1.Name = "lblLink1"
        Me.lblLink1.Size = New System.Drawing.Size(32, 13)
        Me.lblLink1.TabIndex = 11
        Me.lblLink1.Text = "INFO"
        '
        'lblLink4
        '
        Me.lblLink4.BackColor = System.Drawing.Color.Transparent
        Me.lblLink4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLink4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLink4.Location = New System.Drawing.Point(229, 185)
        Me.lblLink4.Name = "lblLink4"
        Me.lblLink4.Size = New System.Drawing.Size(65, 14)
        Me.lblLink4.TabIndex = 19
        Me.lblLink4.Text = "WEBMASTER"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(90, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 38)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "We welcome any suggestion for improvements, comments, errata, flames, or any othe" & _
            "r communication that you care to send our way. "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(35, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(33, 30)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(86, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 29)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "For Support please click here to use our online form and receive the fastest repl" & _
            "y"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReachUs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(370, 289)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLink4)
        Me.Controls.Add(Me.lblLink3)
        Me.Controls.Add(Me.lblLink2)
        Me.Controls.Add(Me.lblLink1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReachUs"
        Me.Text = "Reach Us"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblLink3 As System.Windows.Forms.Label
    Friend WithEvents lblLink2 As System.Windows.Forms.Label
    Friend WithEvents lblLink1 As System.Windows.Forms.Label
    Friend WithEvents lblLink4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
