<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEloPick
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEloPick))
        Me.lstEloPick = New System.Windows.Forms.ListBox()
        Me.lblGuy = New System.Windows.Forms.Label()
        Me.butUpElo = New System.Windows.Forms.Button()
        Me.labLogo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstEloPick
        '
        Me.lstEloPick.BackColor = System.Drawing.Color.White
        Me.lstEloPick.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEloPick.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lstEloPick.FormattingEnabled = True
        Me.lstEloPick.ItemHeight = 15
        Me.lstEloPick.Location = New System.Drawing.Point(24, 108)
        Me.lstEloPick.Name = "lstEloPick"
        Me.lstEloPick.ScrollAlwaysVisible = True
        Me.lstEloPick.Size = New System.Drawing.Size(254, 199)
        Me.lstEloPick.TabIndex = 0
        '
        'lblGuy
        '
        Me.lblGuy.BackColor = System.Drawing.Color.White
        Me.lblGuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGuy.Location = New System.Drawing.Point(1, 47)
        Me.lblGuy.Name = "lblGuy"
        Me.lblGuy.Size = New System.Drawing.Size(295, 52)
        Me.lblGuy.TabIndex = 1
        Me.lblGuy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butUpElo
        '
        Me.butUpElo.BackColor = System.Drawing.Color.White
        Me.butUpElo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butUpElo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butUpElo.ForeColor = System.Drawing.Color.Green
        Me.butUpElo.Location = New System.Drawing.Point(24, 320)
        Me.butUpElo.Name = "butUpElo"
        Me.butUpElo.Size = New System.Drawing.Size(254, 36)
        Me.butUpElo.TabIndex = 2
        Me.butUpElo.Text = "Update Elo"
        Me.butUpElo.UseVisualStyleBackColor = False
        '
        'labLogo
        '
        Me.labLogo.BackColor = System.Drawing.Color.White
        Me.labLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLogo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labLogo.Image = CType(resources.GetObject("labLogo.Image"), System.Drawing.Image)
        Me.labLogo.Location = New System.Drawing.Point(79, 4)
        Me.labLogo.Name = "labLogo"
        Me.labLogo.Size = New System.Drawing.Size(202, 41)
        Me.labLogo.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 47)
        Me.Label1.TabIndex = 5
        '
        'frmEloPick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(297, 368)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labLogo)
        Me.Controls.Add(Me.butUpElo)
        Me.Controls.Add(Me.lblGuy)
        Me.Controls.Add(Me.lstEloPick)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEloPick"
        Me.Text = "frmEloPick"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstEloPick As System.Windows.Forms.ListBox
    Friend WithEvents lblGuy As System.Windows.Forms.Label
    Friend WithEvents butUpElo As System.Windows.Forms.Button
    Friend WithEvents labLogo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
