<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttend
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttend))
        Me.lblHead = New System.Windows.Forms.Label()
        Me.lstAttend = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labAllIn = New System.Windows.Forms.Label()
        Me.labAllOut = New System.Windows.Forms.Label()
        Me.labPrinter = New System.Windows.Forms.Label()
        Me.labInfoAtt = New System.Windows.Forms.Label()
        Me.labData = New System.Windows.Forms.Label()
        Me.panMemFargo = New System.Windows.Forms.Panel()
        Me.lblMemFargo = New System.Windows.Forms.Label()
        Me.labName = New System.Windows.Forms.Label()
        Me.labOwed = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.labCarrier = New System.Windows.Forms.Label()
        Me.lavVidText = New System.Windows.Forms.Label()
        Me.labVid = New System.Windows.Forms.Label()
        Me.panMemFargo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(262, 18)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(344, 25)
        Me.lblHead.TabIndex = 20
        Me.lblHead.Text = "Player Attendance Check-In Log"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstAttend
        '
        Me.lstAttend.BackColor = System.Drawing.Color.White
        Me.lstAttend.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAttend.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAttend.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstAttend.FormattingEnabled = True
        Me.lstAttend.Location = New System.Drawing.Point(145, 82)
        Me.lstAttend.Name = "lstAttend"
        Me.lstAttend.Size = New System.Drawing.Size(590, 420)
        Me.lstAttend.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(146, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(621, 19)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "    FULL NAME                    ALIAS            DAY TIME #           CELL         OWED"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAllIn
        '
        Me.labAllIn.BackColor = System.Drawing.Color.Transparent
        Me.labAllIn.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAllIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labAllIn.Image = CType(resources.GetObject("labAllIn.Image"), System.Drawing.Image)
        Me.labAllIn.Location = New System.Drawing.Point(710, 3)
        Me.labAllIn.Name = "labAllIn"
        Me.labAllIn.Size = New System.Drawing.Size(62, 76)
        Me.labAllIn.TabIndex = 23
        Me.labAllIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labAllIn.Visible = False
        '
        'labAllOut
        '
        Me.labAllOut.BackColor = System.Drawing.Color.Transparent
        Me.labAllOut.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAllOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labAllOut.Image = CType(resources.GetObject("labAllOut.Image"), System.Drawing.Image)
        Me.labAllOut.Location = New System.Drawing.Point(710, 3)
        Me.labAllOut.Name = "labAllOut"
        Me.labAllOut.Size = New System.Drawing.Size(62, 76)
        Me.labAllOut.TabIndex = 24
        Me.labAllOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labAllOut.Visible = False
        '
        'labPrinter
        '
        Me.labPrinter.BackColor = System.Drawing.Color.Transparent
        Me.labPrinter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPrinter.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrinter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labPrinter.Image = CType(resources.GetObject("labPrinter.Image"), System.Drawing.Image)
        Me.labPrinter.Location = New System.Drawing.Point(663, 15)
        Me.labPrinter.Name = "labPrinter"
        Me.labPrinter.Size = New System.Drawing.Size(32, 32)
        Me.labPrinter.TabIndex = 25
        Me.labPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInfoAtt
        '
        Me.labInfoAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfoAtt.ForeColor = System.Drawing.Color.Silver
        Me.labInfoAtt.Location = New System.Drawing.Point(12, 531)
        Me.labInfoAtt.Name = "labInfoAtt"
        Me.labInfoAtt.Size = New System.Drawing.Size(750, 61)
        Me.labInfoAtt.TabIndex = 26
        Me.labInfoAtt.Text = resources.GetString("labInfoAtt.Text")
        Me.labInfoAtt.UseMnemonic = False
        '
        'labData
        '
        Me.labData.BackColor = System.Drawing.Color.Transparent
        Me.labData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labData.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labData.Image = CType(resources.GetObject("labData.Image"), System.Drawing.Image)
        Me.labData.Location = New System.Drawing.Point(202, 16)
        Me.labData.Name = "labData"
        Me.labData.Size = New System.Drawing.Size(32, 32)
        Me.labData.TabIndex = 27
        Me.labData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.labData, "Open selected player's database record")
        Me.labData.Visible = False
        '
        'panMemFargo
        '
        Me.panMemFargo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.panMemFargo.BackgroundImage = CType(resources.GetObject("panMemFargo.BackgroundImage"), System.Drawing.Image)
        Me.panMemFargo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panMemFargo.Controls.Add(Me.lblMemFargo)
        Me.panMemFargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.panMemFargo.Location = New System.Drawing.Point(8, 45)
        Me.panMemFargo.Name = "panMemFargo"
        Me.panMemFargo.Size = New System.Drawing.Size(90, 16)
        Me.panMemFargo.TabIndex = 654
        Me.panMemFargo.Visible = False
        '
        'lblMemFargo
        '
        Me.lblMemFargo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.lblMemFargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemFargo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemFargo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMemFargo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMemFargo.Location = New System.Drawing.Point(60, -3)
        Me.lblMemFargo.Name = "lblMemFargo"
        Me.lblMemFargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemFargo.Size = New System.Drawing.Size(27, 18)
        Me.lblMemFargo.TabIndex = 651
        Me.lblMemFargo.Text = "N/A"
        Me.lblMemFargo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labName
        '
        Me.labName.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.labName.Cursor = System.Windows.Forms.Cursors.Default
        Me.labName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labName.Location = New System.Drawing.Point(5, 7)
        Me.labName.Name = "labName"
        Me.labName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labName.Size = New System.Drawing.Size(120, 35)
        Me.labName.TabIndex = 655
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labOwed
        '
        Me.labOwed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labOwed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOwed.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labOwed.Image = CType(resources.GetObject("labOwed.Image"), System.Drawing.Image)
        Me.labOwed.Location = New System.Drawing.Point(122, 12)
        Me.labOwed.Name = "labOwed"
        Me.labOwed.Size = New System.Drawing.Size(76, 34)
        Me.labOwed.TabIndex = 656
        Me.labOwed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.labOwed, "Click to record/edit fee payment")
        Me.labOwed.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'labCarrier
        '
        Me.labCarrier.BackColor = System.Drawing.Color.Transparent
        Me.labCarrier.Image = CType(resources.GetObject("labCarrier.Image"), System.Drawing.Image)
        Me.labCarrier.Location = New System.Drawing.Point(236, 27)
        Me.labCarrier.Name = "labCarrier"
        Me.labCarrier.Size = New System.Drawing.Size(20, 20)
        Me.labCarrier.TabIndex = 657
        Me.ToolTip1.SetToolTip(Me.labCarrier, "Text Message")
        Me.labCarrier.Visible = False
        '
        'lavVidText
        '
        Me.lavVidText.BackColor = System.Drawing.Color.Transparent
        Me.lavVidText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lavVidText.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lavVidText.ForeColor = System.Drawing.Color.Silver
        Me.lavVidText.Location = New System.Drawing.Point(37, 465)
        Me.lavVidText.Name = "lavVidText"
        Me.lavVidText.Size = New System.Drawing.Size(75, 40)
        Me.lavVidText.TabIndex = 669
        Me.lavVidText.Text = "Attendance Manager Tutorial Video"
        Me.lavVidText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labVid
        '
        Me.labVid.BackColor = System.Drawing.Color.Transparent
        Me.labVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labVid.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVid.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labVid.Image = CType(resources.GetObject("labVid.Image"), System.Drawing.Image)
        Me.labVid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labVid.Location = New System.Drawing.Point(13, 476)
        Me.labVid.Name = "labVid"
        Me.labVid.Size = New System.Drawing.Size(26, 20)
        Me.labVid.TabIndex = 668
        Me.labVid.Text = " "
        Me.labVid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmAttend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(784, 597)
        Me.Controls.Add(Me.lavVidText)
        Me.Controls.Add(Me.labVid)
        Me.Controls.Add(Me.labCarrier)
        Me.Controls.Add(Me.labOwed)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.panMemFargo)
        Me.Controls.Add(Me.labData)
        Me.Controls.Add(Me.labInfoAtt)
        Me.Controls.Add(Me.labPrinter)
        Me.Controls.Add(Me.labAllOut)
        Me.Controls.Add(Me.labAllIn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstAttend)
        Me.Controls.Add(Me.lblHead)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttend"
        Me.Text = "frmAttend"
        Me.panMemFargo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents lstAttend As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labAllIn As System.Windows.Forms.Label
    Friend WithEvents labAllOut As System.Windows.Forms.Label
    Friend WithEvents labPrinter As System.Windows.Forms.Label
    Friend WithEvents labInfoAtt As System.Windows.Forms.Label
    Friend WithEvents labData As System.Windows.Forms.Label
    Friend WithEvents panMemFargo As System.Windows.Forms.Panel
    Public WithEvents lblMemFargo As System.Windows.Forms.Label
    Public WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labOwed As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labCarrier As System.Windows.Forms.Label
    Friend WithEvents lavVidText As System.Windows.Forms.Label
    Friend WithEvents labVid As System.Windows.Forms.Label
End Class
