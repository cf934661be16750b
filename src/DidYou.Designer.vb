<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DidYou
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DidYou))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.lblKnow = New System.Windows.Forms.Label()
        Me.butHide = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labDrag = New System.Windows.Forms.Label()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.labReset = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblClip = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.LightGray
        Me.CheckBox1.Location = New System.Drawing.Point(114, 228)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(175, 18)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Don't show this anymore"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'lblKnow
        '
        Me.lblKnow.BackColor = System.Drawing.Color.Transparent
        Me.lblKnow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKnow.ForeColor = System.Drawing.Color.Black
        Me.lblKnow.Location = New System.Drawing.Point(143, 48)
        Me.lblKnow.Name = "lblKnow"
        Me.lblKnow.Size = New System.Drawing.Size(346, 163)
        Me.lblKnow.TabIndex = 2
        Me.lblKnow.UseMnemonic = False
        '
        'butHide
        '
        Me.butHide.BackColor = System.Drawing.Color.Silver
        Me.butHide.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHide.ForeColor = System.Drawing.Color.Black
        Me.butHide.Location = New System.Drawing.Point(458, 228)
        Me.butHide.Name = "butHide"
        Me.butHide.Size = New System.Drawing.Size(48, 19)
        Me.butHide.TabIndex = 3
        Me.butHide.Text = "Hide"
        Me.butHide.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butHide.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'labDrag
        '
        Me.labDrag.BackColor = System.Drawing.Color.Transparent
        Me.labDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDrag.Image = CType(resources.GetObject("labDrag.Image"), System.Drawing.Image)
        Me.labDrag.Location = New System.Drawing.Point(504, 8)
        Me.labDrag.Name = "labDrag"
        Me.labDrag.Size = New System.Drawing.Size(16, 16)
        Me.labDrag.TabIndex = 609
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(146, 7)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(330, 25)
        Me.lblHead.TabIndex = 612
        Me.lblHead.Text = "Seldato Pro Tips"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labReset
        '
        Me.labReset.BackColor = System.Drawing.Color.Transparent
        Me.labReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReset.ForeColor = System.Drawing.Color.Gray
        Me.labReset.Location = New System.Drawing.Point(20, 200)
        Me.labReset.Name = "labReset"
        Me.labReset.Size = New System.Drawing.Size(72, 52)
        Me.labReset.TabIndex = 613
        Me.labReset.Text = "See menu ""Help"" to reset all tips"
        Me.labReset.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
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
        Me.lblClip.TabIndex = 618
        Me.lblClip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DidYou
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(538, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblClip)
        Me.Controls.Add(Me.labReset)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.labDrag)
        Me.Controls.Add(Me.butHide)
        Me.Controls.Add(Me.lblKnow)
        Me.Controls.Add(Me.CheckBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DidYou"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SeldaTo Tips"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblKnow As System.Windows.Forms.Label
    Friend WithEvents butHide As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labDrag As System.Windows.Forms.Label
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents labReset As System.Windows.Forms.Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents lblClip As Label
End Class
