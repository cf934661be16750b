<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> 
Partial Class frmTDblog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTDblog))
        Me.txtBlog = New System.Windows.Forms.TextBox()
        Me.lblTDhead = New System.Windows.Forms.Label()
        Me.panGuard = New System.Windows.Forms.Panel()
        Me.lblBlogWarn = New System.Windows.Forms.Label()
        Me.labInfo2 = New System.Windows.Forms.Label()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtBlog
        '
        Me.txtBlog.BackColor = System.Drawing.Color.White
        Me.txtBlog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBlog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlog.Location = New System.Drawing.Point(107, 60)
        Me.txtBlog.MaxLength = 2000
        Me.txtBlog.Multiline = True
        Me.txtBlog.Name = "txtBlog"
        Me.txtBlog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBlog.Size = New System.Drawing.Size(328, 196)
        Me.txtBlog.TabIndex = 0
        Me.txtBlog.TabStop = False
        '
        'lblTDhead
        '
        Me.lblTDhead.BackColor = System.Drawing.Color.Transparent
        Me.lblTDhead.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTDhead.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTDhead.Image = CType(resources.GetObject("lblTDhead.Image"), System.Drawing.Image)
        Me.lblTDhead.Location = New System.Drawing.Point(51, 4)
        Me.lblTDhead.Name = "lblTDhead"
        Me.lblTDhead.Size = New System.Drawing.Size(424, 34)
        Me.lblTDhead.TabIndex = 294
        Me.lblTDhead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panGuard
        '
        Me.panGuard.BackColor = System.Drawing.Color.Transparent
        Me.panGuard.Location = New System.Drawing.Point(36, 4)
        Me.panGuard.Name = "panGuard"
        Me.panGuard.Size = New System.Drawing.Size(20, 17)
        Me.panGuard.TabIndex = 295
        Me.panGuard.TabStop = True
        '
        'lblBlogWarn
        '
        Me.lblBlogWarn.BackColor = System.Drawing.Color.Transparent
        Me.lblBlogWarn.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlogWarn.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblBlogWarn.Location = New System.Drawing.Point(75, 270)
        Me.lblBlogWarn.Name = "lblBlogWarn"
        Me.lblBlogWarn.Size = New System.Drawing.Size(393, 28)
        Me.lblBlogWarn.TabIndex = 296
        Me.lblBlogWarn.Text = "(Any comment entered here can be viewed online in the  ""More Info"" section.)"
        Me.lblBlogWarn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInfo2
        '
        Me.labInfo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labInfo2.Image = CType(resources.GetObject("labInfo2.Image"), System.Drawing.Image)
        Me.labInfo2.Location = New System.Drawing.Point(78, 276)
        Me.labInfo2.Name = "labInfo2"
        Me.labInfo2.Size = New System.Drawing.Size(15, 15)
        Me.labInfo2.TabIndex = 642
        '
        'lblChar
        '
        Me.lblChar.BackColor = System.Drawing.Color.Transparent
        Me.lblChar.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChar.Location = New System.Drawing.Point(337, 260)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(98, 14)
        Me.lblChar.TabIndex = 643
        Me.lblChar.Text = "0/2000"
        Me.lblChar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmTDblog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(472, 297)
        Me.Controls.Add(Me.lblChar)
        Me.Controls.Add(Me.labInfo2)
        Me.Controls.Add(Me.lblBlogWarn)
        Me.Controls.Add(Me.panGuard)
        Me.Controls.Add(Me.lblTDhead)
        Me.Controls.Add(Me.txtBlog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTDblog"
        Me.Text = "frmTDblog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtBlog As System.Windows.Forms.TextBox
    Friend WithEvents lblTDhead As System.Windows.Forms.Label
    Friend WithEvents panGuard As System.Windows.Forms.Panel
    Friend WithEvents lblBlogWarn As System.Windows.Forms.Label
    Friend WithEvents labInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblChar As System.Windows.Forms.Label
End Class
