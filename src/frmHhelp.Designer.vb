<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHhelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHhelp))
        Me.lblMain = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butHide = New System.Windows.Forms.Button()
        Me.labDrag = New System.Windows.Forms.Label()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.labPrinter = New System.Windows.Forms.Label()
        Me.labOnce = New System.Windows.Forms.Label()
        Me.labInvoice = New System.Windows.Forms.Label()
        Me.labIn = New System.Windows.Forms.Label()
        Me.labInP = New System.Windows.Forms.Label()
        Me.lblClip = New System.Windows.Forms.Label()
        Me.labDNot = New System.Windows.Forms.Label()
        Me.labVid = New System.Windows.Forms.Label()
        Me.lavVidText = New System.Windows.Forms.Label()
        Me.labVid2 = New System.Windows.Forms.Label()
        Me.lavVidText2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblMain
        '
        Me.lblMain.BackColor = System.Drawing.Color.Transparent
        Me.lblMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMain.Font = New System.Drawing.Font("Arial", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.ForeColor = System.Drawing.Color.Silver
        Me.lblMain.Location = New System.Drawing.Point(54, 114)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(34, 41)
        Me.lblMain.TabIndex = 2
        Me.lblMain.Text = "Main Help Topic"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Location = New System.Drawing.Point(128, 48)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(378, 175)
        Me.lblHelp.TabIndex = 3
        Me.lblHelp.UseCompatibleTextRendering = True
        Me.lblHelp.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(53, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 5
        '
        'butHide
        '
        Me.butHide.BackColor = System.Drawing.Color.Silver
        Me.butHide.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHide.Location = New System.Drawing.Point(434, 226)
        Me.butHide.Name = "butHide"
        Me.butHide.Size = New System.Drawing.Size(48, 19)
        Me.butHide.TabIndex = 11
        Me.butHide.Text = "Close"
        Me.butHide.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butHide.UseVisualStyleBackColor = False
        '
        'labDrag
        '
        Me.labDrag.BackColor = System.Drawing.Color.Transparent
        Me.labDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDrag.Image = CType(resources.GetObject("labDrag.Image"), System.Drawing.Image)
        Me.labDrag.Location = New System.Drawing.Point(506, 8)
        Me.labDrag.Name = "labDrag"
        Me.labDrag.Size = New System.Drawing.Size(16, 16)
        Me.labDrag.TabIndex = 610
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(136, 1)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(354, 22)
        Me.lblHead.TabIndex = 611
        Me.lblHead.Text = "Seldato Pro Help"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labPrinter
        '
        Me.labPrinter.BackColor = System.Drawing.Color.Transparent
        Me.labPrinter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPrinter.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrinter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.labPrinter.Image = CType(resources.GetObject("labPrinter.Image"), System.Drawing.Image)
        Me.labPrinter.Location = New System.Drawing.Point(8, 5)
        Me.labPrinter.Name = "labPrinter"
        Me.labPrinter.Size = New System.Drawing.Size(32, 32)
        Me.labPrinter.TabIndex = 612
        Me.labPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labPrinter.Visible = False
        '
        'labOnce
        '
        Me.labOnce.BackColor = System.Drawing.Color.Transparent
        Me.labOnce.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOnce.ForeColor = System.Drawing.Color.Gold
        Me.labOnce.Location = New System.Drawing.Point(117, 230)
        Me.labOnce.Name = "labOnce"
        Me.labOnce.Size = New System.Drawing.Size(311, 18)
        Me.labOnce.TabIndex = 613
        Me.labOnce.Text = "THIS CAUTION COMES UP ONCE A SESSION"
        Me.labOnce.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labOnce.Visible = False
        '
        'labInvoice
        '
        Me.labInvoice.BackColor = System.Drawing.Color.White
        Me.labInvoice.Image = CType(resources.GetObject("labInvoice.Image"), System.Drawing.Image)
        Me.labInvoice.Location = New System.Drawing.Point(426, 58)
        Me.labInvoice.Name = "labInvoice"
        Me.labInvoice.Size = New System.Drawing.Size(60, 71)
        Me.labInvoice.TabIndex = 614
        Me.labInvoice.Visible = False
        '
        'labIn
        '
        Me.labIn.BackColor = System.Drawing.Color.White
        Me.labIn.Image = CType(resources.GetObject("labIn.Image"), System.Drawing.Image)
        Me.labIn.Location = New System.Drawing.Point(5, 171)
        Me.labIn.Name = "labIn"
        Me.labIn.Size = New System.Drawing.Size(60, 71)
        Me.labIn.TabIndex = 615
        Me.labIn.Visible = False
        '
        'labInP
        '
        Me.labInP.BackColor = System.Drawing.Color.White
        Me.labInP.Image = CType(resources.GetObject("labInP.Image"), System.Drawing.Image)
        Me.labInP.Location = New System.Drawing.Point(28, 152)
        Me.labInP.Name = "labInP"
        Me.labInP.Size = New System.Drawing.Size(60, 71)
        Me.labInP.TabIndex = 616
        Me.labInP.Visible = False
        '
        'lblClip
        '
        Me.lblClip.BackColor = System.Drawing.Color.Transparent
        Me.lblClip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClip.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClip.ForeColor = System.Drawing.Color.LightGray
        Me.lblClip.Image = CType(resources.GetObject("lblClip.Image"), System.Drawing.Image)
        Me.lblClip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClip.Location = New System.Drawing.Point(477, 9)
        Me.lblClip.Name = "lblClip"
        Me.lblClip.Size = New System.Drawing.Size(23, 18)
        Me.lblClip.TabIndex = 617
        Me.lblClip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDNot
        '
        Me.labDNot.BackColor = System.Drawing.Color.Transparent
        Me.labDNot.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDNot.ForeColor = System.Drawing.Color.Gold
        Me.labDNot.Location = New System.Drawing.Point(120, 25)
        Me.labDNot.Name = "labDNot"
        Me.labDNot.Size = New System.Drawing.Size(386, 12)
        Me.labDNot.TabIndex = 618
        Me.labDNot.Text = "DOES NOT APPLY TO ROUND-ROBIN, CHIP or OPEN FORMAT"
        Me.labDNot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labDNot.UseMnemonic = False
        Me.labDNot.Visible = False
        '
        'labVid
        '
        Me.labVid.BackColor = System.Drawing.Color.Transparent
        Me.labVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labVid.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVid.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labVid.Image = CType(resources.GetObject("labVid.Image"), System.Drawing.Image)
        Me.labVid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labVid.Location = New System.Drawing.Point(6, 46)
        Me.labVid.Name = "labVid"
        Me.labVid.Size = New System.Drawing.Size(26, 20)
        Me.labVid.TabIndex = 666
        Me.labVid.Text = " "
        Me.labVid.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labVid.Visible = False
        '
        'lavVidText
        '
        Me.lavVidText.BackColor = System.Drawing.Color.Transparent
        Me.lavVidText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lavVidText.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lavVidText.ForeColor = System.Drawing.Color.Silver
        Me.lavVidText.Location = New System.Drawing.Point(29, 40)
        Me.lavVidText.Name = "lavVidText"
        Me.lavVidText.Size = New System.Drawing.Size(70, 30)
        Me.lavVidText.TabIndex = 667
        Me.lavVidText.Text = "Shared WEB Database"
        Me.lavVidText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lavVidText.Visible = False
        '
        'labVid2
        '
        Me.labVid2.BackColor = System.Drawing.Color.Transparent
        Me.labVid2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labVid2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVid2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labVid2.Image = CType(resources.GetObject("labVid2.Image"), System.Drawing.Image)
        Me.labVid2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labVid2.Location = New System.Drawing.Point(6, 76)
        Me.labVid2.Name = "labVid2"
        Me.labVid2.Size = New System.Drawing.Size(26, 20)
        Me.labVid2.TabIndex = 668
        Me.labVid2.Text = " "
        Me.labVid2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labVid2.Visible = False
        '
        'lavVidText2
        '
        Me.lavVidText2.BackColor = System.Drawing.Color.Transparent
        Me.lavVidText2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lavVidText2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lavVidText2.ForeColor = System.Drawing.Color.Silver
        Me.lavVidText2.Location = New System.Drawing.Point(29, 70)
        Me.lavVidText2.Name = "lavVidText2"
        Me.lavVidText2.Size = New System.Drawing.Size(70, 30)
        Me.lavVidText2.TabIndex = 669
        Me.lavVidText2.Text = "Shared WEB Database"
        Me.lavVidText2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lavVidText2.Visible = False
        '
        'frmHhelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(531, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.lavVidText2)
        Me.Controls.Add(Me.labVid2)
        Me.Controls.Add(Me.lavVidText)
        Me.Controls.Add(Me.labVid)
        Me.Controls.Add(Me.labDNot)
        Me.Controls.Add(Me.lblClip)
        Me.Controls.Add(Me.labInP)
        Me.Controls.Add(Me.labIn)
        Me.Controls.Add(Me.labInvoice)
        Me.Controls.Add(Me.labOnce)
        Me.Controls.Add(Me.labPrinter)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.labDrag)
        Me.Controls.Add(Me.butHide)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHhelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butHide As System.Windows.Forms.Button
    Friend WithEvents labDrag As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents labPrinter As System.Windows.Forms.Label
    Friend WithEvents labOnce As System.Windows.Forms.Label
    Friend WithEvents labInvoice As System.Windows.Forms.Label
    Friend WithEvents labIn As System.Windows.Forms.Label
    Friend WithEvents labInP As System.Windows.Forms.Label
    Friend WithEvents lblClip As System.Windows.Forms.Label
    Friend WithEvents labDNot As System.Windows.Forms.Label
    Friend WithEvents labVid As System.Windows.Forms.Label
    Friend WithEvents lavVidText As System.Windows.Forms.Label
    Friend WithEvents labVid2 As System.Windows.Forms.Label
    Friend WithEvents lavVidText2 As System.Windows.Forms.Label
End Class
