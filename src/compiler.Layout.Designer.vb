Partial Public Class compiler

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Help1 = New System.Windows.Forms.PictureBox()
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RBsingle = New System.Windows.Forms.RadioButton()
        Me.RBdouble = New System.Windows.Forms.RadioButton()
        Me.OPtDP0 = New System.Windows.Forms.Label()
        Me.OPtDP1 = New System.Windows.Forms.Label()
        Me.OPtDP2 = New System.Windows.Forms.Label()
        Me.OPtDP3 = New System.Windows.Forms.Label()
        Me.OPtDP4 = New System.Windows.Forms.Label()
        Me.OPtDP5 = New System.Windows.Forms.Label()
        Me.OPtDP6 = New System.Windows.Forms.Label()
        Me.OPtDP7 = New System.Windows.Forms.Label()
        Me.OPtDP8 = New System.Windows.Forms.Label()
        Me.OPtDP9 = New System.Windows.Forms.Label()
        Me.OPtDP10 = New System.Windows.Forms.Label()
        Me.OPtDP11 = New System.Windows.Forms.Label()
        Me.OPtDP12 = New System.Windows.Forms.Label()
        Me.OPtDP13 = New System.Windows.Forms.Label()
        Me.txtPZ0 = New System.Windows.Forms.TextBox()
        Me.txtPZ1 = New System.Windows.Forms.TextBox()
        Me.txtPZ2 = New System.Windows.Forms.TextBox()
        Me.txtPZ3 = New System.Windows.Forms.TextBox()
        Me.txtPZ4 = New System.Windows.Forms.TextBox()
        Me.txtPZ5 = New System.Windows.Forms.TextBox()
        Me.txtPZ6 = New System.Windows.Forms.TextBox()
        Me.txtPZ7 = New System.Windows.Forms.TextBox()
        Me.txtPZ8 = New System.Windows.Forms.TextBox()
        Me.txtPZ9 = New System.Windows.Forms.TextBox()
        Me.txtPZ10 = New System.Windows.Forms.TextBox()
        Me.txtPZ11 = New System.Windows.Forms.TextBox()
        Me.txtPZ12 = New System.Windows.Forms.TextBox()
        Me.txtPZ13 = New System.Windows.Forms.TextBox()
        Me.picGuard = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblHead0 = New System.Windows.Forms.Label()
        Me.lblHtml1 = New System.Windows.Forms.Label()
        Me.grid1 = New System.Windows.Forms.ListBox()
        Me.lblHead1 = New System.Windows.Forms.Label()
        Me.lblHtml2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RBbyPoint = New System.Windows.Forms.RadioButton()
        Me.RBbyPrize = New System.Windows.Forms.RadioButton()
        Me.labNO = New System.Windows.Forms.Label()
        Me.Grid2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.lblHtml3 = New System.Windows.Forms.Label()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.labStop = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 22)
        '
        'Help1
        '
        Me.Help1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Help1.Image = System.Drawing.SystemIcons.Question.ToBitmap()
        Me.Help1.Location = New System.Drawing.Point(995, 2)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(32, 32)
        Me.Help1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Help1.TabStop = False
        '
        'Drive1
        '
        Me.Drive1.Location = New System.Drawing.Point(10, 35)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(200, 21)
        Me.Drive1.TabIndex = 0
        '
        'Dir1
        '
        Me.Dir1.Location = New System.Drawing.Point(10, 60)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(200, 150)
        Me.Dir1.TabIndex = 1
        '
        'File1
        '
        Me.File1.Location = New System.Drawing.Point(10, 60)
        Me.File1.Name = "File1"
        Me.File1.Size = New System.Drawing.Size(200, 150)
        Me.File1.Pattern = "*.tmn"
        Me.File1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 28)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RBsingle)
        Me.Panel1.Controls.Add(Me.RBdouble)
        Me.Panel1.Controls.Add(Me.OPtDP0)
        Me.Panel1.Controls.Add(Me.OPtDP1)
        Me.Panel1.Controls.Add(Me.OPtDP2)
        Me.Panel1.Controls.Add(Me.OPtDP3)
        Me.Panel1.Controls.Add(Me.OPtDP4)
        Me.Panel1.Controls.Add(Me.OPtDP5)
        Me.Panel1.Controls.Add(Me.OPtDP6)
        Me.Panel1.Controls.Add(Me.OPtDP7)
        Me.Panel1.Controls.Add(Me.OPtDP8)
        Me.Panel1.Controls.Add(Me.OPtDP9)
        Me.Panel1.Controls.Add(Me.OPtDP10)
        Me.Panel1.Controls.Add(Me.OPtDP11)
        Me.Panel1.Controls.Add(Me.OPtDP12)
        Me.Panel1.Controls.Add(Me.OPtDP13)
        Me.Panel1.Controls.Add(Me.txtPZ0)
        Me.Panel1.Controls.Add(Me.txtPZ1)
        Me.Panel1.Controls.Add(Me.txtPZ2)
        Me.Panel1.Controls.Add(Me.txtPZ3)
        Me.Panel1.Controls.Add(Me.txtPZ4)
        Me.Panel1.Controls.Add(Me.txtPZ5)
        Me.Panel1.Controls.Add(Me.txtPZ6)
        Me.Panel1.Controls.Add(Me.txtPZ7)
        Me.Panel1.Controls.Add(Me.txtPZ8)
        Me.Panel1.Controls.Add(Me.txtPZ9)
        Me.Panel1.Controls.Add(Me.txtPZ10)
        Me.Panel1.Controls.Add(Me.txtPZ11)
        Me.Panel1.Controls.Add(Me.txtPZ12)
        Me.Panel1.Controls.Add(Me.txtPZ13)
        Me.Panel1.Controls.Add(Me.picGuard)
        Me.Panel1.Location = New System.Drawing.Point(10, 245)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 326)
        '
        'RBsingle
        '
        Me.RBsingle.Location = New System.Drawing.Point(5, 3)
        Me.RBsingle.Name = "RBsingle"
        Me.RBsingle.Size = New System.Drawing.Size(185, 18)
        Me.RBsingle.TabIndex = 2
        Me.RBsingle.Text = "Single elimination points"
        '
        'RBdouble
        '
        Me.RBdouble.Location = New System.Drawing.Point(5, 21)
        Me.RBdouble.Name = "RBdouble"
        Me.RBdouble.Size = New System.Drawing.Size(185, 18)
        Me.RBdouble.TabIndex = 3
        Me.RBdouble.Text = "Double elimination points"
        '
        'OPtDP0
        '
        Me.OPtDP0.Location = New System.Drawing.Point(5, 45)
        Me.OPtDP0.Name = "OPtDP0"
        Me.OPtDP0.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ0
        '
        Me.txtPZ0.Location = New System.Drawing.Point(120, 43)
        Me.txtPZ0.Name = "txtPZ0"
        Me.txtPZ0.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ0.MaxLength = 6
        Me.txtPZ0.TabIndex = 4
        Me.txtPZ0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP1
        '
        Me.OPtDP1.Location = New System.Drawing.Point(5, 64)
        Me.OPtDP1.Name = "OPtDP1"
        Me.OPtDP1.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ1
        '
        Me.txtPZ1.Location = New System.Drawing.Point(120, 62)
        Me.txtPZ1.Name = "txtPZ1"
        Me.txtPZ1.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ1.MaxLength = 6
        Me.txtPZ1.TabIndex = 5
        Me.txtPZ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP2
        '
        Me.OPtDP2.Location = New System.Drawing.Point(5, 83)
        Me.OPtDP2.Name = "OPtDP2"
        Me.OPtDP2.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ2
        '
        Me.txtPZ2.Location = New System.Drawing.Point(120, 81)
        Me.txtPZ2.Name = "txtPZ2"
        Me.txtPZ2.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ2.MaxLength = 6
        Me.txtPZ2.TabIndex = 6
        Me.txtPZ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP3
        '
        Me.OPtDP3.Location = New System.Drawing.Point(5, 102)
        Me.OPtDP3.Name = "OPtDP3"
        Me.OPtDP3.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ3
        '
        Me.txtPZ3.Location = New System.Drawing.Point(120, 100)
        Me.txtPZ3.Name = "txtPZ3"
        Me.txtPZ3.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ3.MaxLength = 6
        Me.txtPZ3.TabIndex = 7
        Me.txtPZ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP4
        '
        Me.OPtDP4.Location = New System.Drawing.Point(5, 121)
        Me.OPtDP4.Name = "OPtDP4"
        Me.OPtDP4.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ4
        '
        Me.txtPZ4.Location = New System.Drawing.Point(120, 119)
        Me.txtPZ4.Name = "txtPZ4"
        Me.txtPZ4.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ4.MaxLength = 6
        Me.txtPZ4.TabIndex = 8
        Me.txtPZ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP5
        '
        Me.OPtDP5.Location = New System.Drawing.Point(5, 140)
        Me.OPtDP5.Name = "OPtDP5"
        Me.OPtDP5.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ5
        '
        Me.txtPZ5.Location = New System.Drawing.Point(120, 138)
        Me.txtPZ5.Name = "txtPZ5"
        Me.txtPZ5.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ5.MaxLength = 6
        Me.txtPZ5.TabIndex = 9
        Me.txtPZ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP6
        '
        Me.OPtDP6.Location = New System.Drawing.Point(5, 159)
        Me.OPtDP6.Name = "OPtDP6"
        Me.OPtDP6.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ6
        '
        Me.txtPZ6.Location = New System.Drawing.Point(120, 157)
        Me.txtPZ6.Name = "txtPZ6"
        Me.txtPZ6.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ6.MaxLength = 6
        Me.txtPZ6.TabIndex = 10
        Me.txtPZ6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP7
        '
        Me.OPtDP7.Location = New System.Drawing.Point(5, 178)
        Me.OPtDP7.Name = "OPtDP7"
        Me.OPtDP7.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ7
        '
        Me.txtPZ7.Location = New System.Drawing.Point(120, 176)
        Me.txtPZ7.Name = "txtPZ7"
        Me.txtPZ7.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ7.MaxLength = 6
        Me.txtPZ7.TabIndex = 11
        Me.txtPZ7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP8
        '
        Me.OPtDP8.Location = New System.Drawing.Point(5, 197)
        Me.OPtDP8.Name = "OPtDP8"
        Me.OPtDP8.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ8
        '
        Me.txtPZ8.Location = New System.Drawing.Point(120, 195)
        Me.txtPZ8.Name = "txtPZ8"
        Me.txtPZ8.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ8.MaxLength = 6
        Me.txtPZ8.TabIndex = 12
        Me.txtPZ8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP9
        '
        Me.OPtDP9.Location = New System.Drawing.Point(5, 216)
        Me.OPtDP9.Name = "OPtDP9"
        Me.OPtDP9.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ9
        '
        Me.txtPZ9.Location = New System.Drawing.Point(120, 214)
        Me.txtPZ9.Name = "txtPZ9"
        Me.txtPZ9.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ9.MaxLength = 6
        Me.txtPZ9.TabIndex = 13
        Me.txtPZ9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP10
        '
        Me.OPtDP10.Location = New System.Drawing.Point(5, 235)
        Me.OPtDP10.Name = "OPtDP10"
        Me.OPtDP10.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ10
        '
        Me.txtPZ10.Location = New System.Drawing.Point(120, 233)
        Me.txtPZ10.Name = "txtPZ10"
        Me.txtPZ10.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ10.MaxLength = 6
        Me.txtPZ10.TabIndex = 14
        Me.txtPZ10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP11
        '
        Me.OPtDP11.Location = New System.Drawing.Point(5, 254)
        Me.OPtDP11.Name = "OPtDP11"
        Me.OPtDP11.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ11
        '
        Me.txtPZ11.Location = New System.Drawing.Point(120, 252)
        Me.txtPZ11.Name = "txtPZ11"
        Me.txtPZ11.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ11.MaxLength = 6
        Me.txtPZ11.TabIndex = 15
        Me.txtPZ11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP12
        '
        Me.OPtDP12.Location = New System.Drawing.Point(5, 273)
        Me.OPtDP12.Name = "OPtDP12"
        Me.OPtDP12.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ12
        '
        Me.txtPZ12.Location = New System.Drawing.Point(120, 271)
        Me.txtPZ12.Name = "txtPZ12"
        Me.txtPZ12.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ12.MaxLength = 6
        Me.txtPZ12.TabIndex = 16
        Me.txtPZ12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OPtDP13
        '
        Me.OPtDP13.Location = New System.Drawing.Point(5, 292)
        Me.OPtDP13.Name = "OPtDP13"
        Me.OPtDP13.Size = New System.Drawing.Size(110, 15)
        '
        'txtPZ13
        '
        Me.txtPZ13.Location = New System.Drawing.Point(120, 290)
        Me.txtPZ13.Name = "txtPZ13"
        Me.txtPZ13.Size = New System.Drawing.Size(70, 18)
        Me.txtPZ13.MaxLength = 6
        Me.txtPZ13.TabIndex = 17
        Me.txtPZ13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picGuard
        '
        Me.picGuard.Location = New System.Drawing.Point(0, 0)
        Me.picGuard.Name = "picGuard"
        Me.picGuard.Size = New System.Drawing.Size(1, 1)
        Me.picGuard.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 577)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 25)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Compile Points"
        '
        'lblHead0
        '
        Me.lblHead0.Location = New System.Drawing.Point(220, 35)
        Me.lblHead0.Name = "lblHead0"
        Me.lblHead0.Size = New System.Drawing.Size(755, 28)
        '
        'lblHtml1
        '
        Me.lblHtml1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml1.ForeColor = System.Drawing.Color.Blue
        Me.lblHtml1.Location = New System.Drawing.Point(980, 35)
        Me.lblHtml1.Name = "lblHtml1"
        Me.lblHtml1.Size = New System.Drawing.Size(45, 15)
        Me.lblHtml1.Text = "HTML"
        '
        'grid1
        '
        Me.grid1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid1.HorizontalScrollbar = True
        Me.grid1.Location = New System.Drawing.Point(220, 65)
        Me.grid1.Name = "grid1"
        Me.grid1.Size = New System.Drawing.Size(805, 200)
        Me.grid1.TabIndex = 20
        '
        'lblHead1
        '
        Me.lblHead1.Location = New System.Drawing.Point(220, 270)
        Me.lblHead1.Name = "lblHead1"
        Me.lblHead1.Size = New System.Drawing.Size(755, 28)
        '
        'lblHtml2
        '
        Me.lblHtml2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml2.ForeColor = System.Drawing.Color.Blue
        Me.lblHtml2.Location = New System.Drawing.Point(980, 270)
        Me.lblHtml2.Name = "lblHtml2"
        Me.lblHtml2.Size = New System.Drawing.Size(45, 15)
        Me.lblHtml2.Text = "HTML"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(220, 300)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.Text = "Sort by:"
        Me.Label3.Visible = False
        '
        'RBbyPoint
        '
        Me.RBbyPoint.Checked = True
        Me.RBbyPoint.Location = New System.Drawing.Point(275, 298)
        Me.RBbyPoint.Name = "RBbyPoint"
        Me.RBbyPoint.Size = New System.Drawing.Size(70, 18)
        Me.RBbyPoint.Text = "Points"
        Me.RBbyPoint.Visible = False
        '
        'RBbyPrize
        '
        Me.RBbyPrize.Location = New System.Drawing.Point(350, 298)
        Me.RBbyPrize.Name = "RBbyPrize"
        Me.RBbyPrize.Size = New System.Drawing.Size(70, 18)
        Me.RBbyPrize.Text = "Money"
        Me.RBbyPrize.Visible = False
        '
        'labNO
        '
        Me.labNO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNO.ForeColor = System.Drawing.Color.Red
        Me.labNO.Location = New System.Drawing.Point(430, 300)
        Me.labNO.Name = "labNO"
        Me.labNO.Size = New System.Drawing.Size(400, 16)
        Me.labNO.Text = "No tournament found in this directory."
        Me.labNO.Visible = False
        '
        'Grid2
        '
        Me.Grid2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid2.HorizontalScrollbar = True
        Me.Grid2.Location = New System.Drawing.Point(220, 320)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.Size = New System.Drawing.Size(805, 255)
        Me.Grid2.TabIndex = 21
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(220, 320)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(200, 95)
        Me.List1.Visible = False
        '
        'lblHtml3
        '
        Me.lblHtml3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHtml3.ForeColor = System.Drawing.Color.Blue
        Me.lblHtml3.Location = New System.Drawing.Point(220, 582)
        Me.lblHtml3.Name = "lblHtml3"
        Me.lblHtml3.Size = New System.Drawing.Size(120, 15)
        Me.lblHtml3.Text = "Export data"
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(350, 582)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(600, 15)
        Me.PB1.Visible = False
        '
        'labStop
        '
        Me.labStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labStop.ForeColor = System.Drawing.Color.Blue
        Me.labStop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStop.Location = New System.Drawing.Point(960, 582)
        Me.labStop.Name = "labStop"
        Me.labStop.Size = New System.Drawing.Size(60, 15)
        Me.labStop.Text = "STOP"
        Me.labStop.Visible = False
        '
        'compiler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 610)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Help1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblHead0)
        Me.Controls.Add(Me.lblHtml1)
        Me.Controls.Add(Me.grid1)
        Me.Controls.Add(Me.lblHead1)
        Me.Controls.Add(Me.lblHtml2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RBbyPoint)
        Me.Controls.Add(Me.RBbyPrize)
        Me.Controls.Add(Me.labNO)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.lblHtml3)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.labStop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "compiler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
