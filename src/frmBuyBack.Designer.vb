<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuyBack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuyBack))
        Me.labDelay = New System.Windows.Forms.Label()
        Me.lblPlayBB = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.labD = New System.Windows.Forms.Label()
        Me.labB = New System.Windows.Forms.Label()
        Me.ButDec = New System.Windows.Forms.Button()
        Me.butBB = New System.Windows.Forms.Button()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.lblWhatBB = New System.Windows.Forms.Label()
        Me.labBBoption = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'labDelay
        '
        Me.labDelay.BackColor = System.Drawing.Color.Transparent
        Me.labDelay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDelay.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.labDelay.Location = New System.Drawing.Point(108, 180)
        Me.labDelay.Name = "labDelay"
        Me.labDelay.Size = New System.Drawing.Size(312, 102)
        Me.labDelay.TabIndex = 0
        Me.labDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPlayBB
        '
        Me.lblPlayBB.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayBB.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayBB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblPlayBB.Location = New System.Drawing.Point(116, 45)
        Me.lblPlayBB.Name = "lblPlayBB"
        Me.lblPlayBB.Size = New System.Drawing.Size(301, 58)
        Me.lblPlayBB.TabIndex = 4
        Me.lblPlayBB.Text = "Label1"
        Me.lblPlayBB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.Silver
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Black
        Me.butClose.Location = New System.Drawing.Point(340, 309)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(107, 26)
        Me.butClose.TabIndex = 5
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = False
        '
        'labD
        '
        Me.labD.BackColor = System.Drawing.Color.Red
        Me.labD.Location = New System.Drawing.Point(267, 112)
        Me.labD.Name = "labD"
        Me.labD.Size = New System.Drawing.Size(145, 68)
        Me.labD.TabIndex = 6
        Me.labD.Visible = False
        '
        'labB
        '
        Me.labB.BackColor = System.Drawing.Color.ForestGreen
        Me.labB.Location = New System.Drawing.Point(116, 112)
        Me.labB.Name = "labB"
        Me.labB.Size = New System.Drawing.Size(145, 68)
        Me.labB.TabIndex = 7
        Me.labB.Visible = False
        '
        'ButDec
        '
        Me.ButDec.BackColor = System.Drawing.Color.PaleVioletRed
        Me.ButDec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButDec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDec.ForeColor = System.Drawing.Color.Black
        Me.ButDec.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButDec.Location = New System.Drawing.Point(271, 117)
        Me.ButDec.Name = "ButDec"
        Me.ButDec.Size = New System.Drawing.Size(137, 59)
        Me.ButDec.TabIndex = 8
        Me.ButDec.Text = "Button1"
        Me.ButDec.UseVisualStyleBackColor = False
        '
        'butBB
        '
        Me.butBB.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.butBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBB.ForeColor = System.Drawing.Color.Black
        Me.butBB.Location = New System.Drawing.Point(120, 117)
        Me.butBB.Name = "butBB"
        Me.butBB.Size = New System.Drawing.Size(137, 59)
        Me.butBB.TabIndex = 9
        Me.butBB.Text = "Button1"
        Me.butBB.UseVisualStyleBackColor = False
        '
        'lblTop
        '
        Me.lblTop.BackColor = System.Drawing.Color.Transparent
        Me.lblTop.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTop.ForeColor = System.Drawing.Color.Silver
        Me.lblTop.Image = CType(resources.GetObject("lblTop.Image"), System.Drawing.Image)
        Me.lblTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTop.Location = New System.Drawing.Point(177, 0)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(163, 30)
        Me.lblTop.TabIndex = 21
        Me.lblTop.Text = "Buy-back Options"
        Me.lblTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWhatBB
        '
        Me.lblWhatBB.BackColor = System.Drawing.Color.Transparent
        Me.lblWhatBB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWhatBB.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhatBB.ForeColor = System.Drawing.Color.Maroon
        Me.lblWhatBB.Location = New System.Drawing.Point(95, 280)
        Me.lblWhatBB.Name = "lblWhatBB"
        Me.lblWhatBB.Size = New System.Drawing.Size(195, 21)
        Me.lblWhatBB.TabIndex = 22
        Me.lblWhatBB.Text = "What is this Buy-back window??"
        Me.lblWhatBB.Visible = False
        '
        'labBBoption
        '
        Me.labBBoption.BackColor = System.Drawing.Color.Transparent
        Me.labBBoption.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBBoption.ForeColor = System.Drawing.Color.Silver
        Me.labBBoption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labBBoption.Location = New System.Drawing.Point(83, 306)
        Me.labBBoption.Name = "labBBoption"
        Me.labBBoption.Size = New System.Drawing.Size(236, 30)
        Me.labBBoption.TabIndex = 25
        Me.labBBoption.Text = "Buy-back Options"
        Me.labBBoption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmBuyBack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(469, 347)
        Me.ControlBox = False
        Me.Controls.Add(Me.labBBoption)
        Me.Controls.Add(Me.lblWhatBB)
        Me.Controls.Add(Me.lblTop)
        Me.Controls.Add(Me.butBB)
        Me.Controls.Add(Me.ButDec)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.lblPlayBB)
        Me.Controls.Add(Me.labDelay)
        Me.Controls.Add(Me.labD)
        Me.Controls.Add(Me.labB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuyBack"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmBuyBack"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents labDelay As System.Windows.Forms.Label
    Friend WithEvents lblPlayBB As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents labD As System.Windows.Forms.Label
    Friend WithEvents labB As System.Windows.Forms.Label
    Friend WithEvents ButDec As System.Windows.Forms.Button
    Friend WithEvents butBB As System.Windows.Forms.Button
    Friend WithEvents lblTop As Label
    Friend WithEvents lblWhatBB As Label
    Friend WithEvents labBBoption As Label
End Class
