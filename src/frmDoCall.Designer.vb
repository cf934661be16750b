<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoCall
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDoCall))
        Me.lblSpot2 = New System.Windows.Forms.Label()
        Me.lblSpot1 = New System.Windows.Forms.Label()
        Me.picPlay1 = New System.Windows.Forms.PictureBox()
        Me.picPlay2 = New System.Windows.Forms.PictureBox()
        Me.lblRaceTo = New System.Windows.Forms.Label()
        Me.chkChimes = New System.Windows.Forms.CheckBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.lblCA2 = New System.Windows.Forms.Label()
        Me.lblCA1 = New System.Windows.Forms.Label()
        Me.lblWT = New System.Windows.Forms.Label()
        Me.imaCall = New System.Windows.Forms.PictureBox()
        Me.lblCP2 = New System.Windows.Forms.Label()
        Me.lblCP1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPrint = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblHandDesc = New System.Windows.Forms.Label()
        Me.lblH1 = New System.Windows.Forms.Label()
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imaCall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSpot2
        '
        Me.lblSpot2.BackColor = System.Drawing.Color.Transparent
        Me.lblSpot2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpot2.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpot2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSpot2.Location = New System.Drawing.Point(244, 98)
        Me.lblSpot2.Name = "lblSpot2"
        Me.lblSpot2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpot2.Size = New System.Drawing.Size(115, 30)
        Me.lblSpot2.TabIndex = 565
        Me.lblSpot2.Text = "-"
        Me.lblSpot2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSpot2.UseMnemonic = False
        '
        'lblSpot1
        '
        Me.lblSpot1.BackColor = System.Drawing.Color.Transparent
        Me.lblSpot1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpot1.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpot1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSpot1.Location = New System.Drawing.Point(129, 97)
        Me.lblSpot1.Name = "lblSpot1"
        Me.lblSpot1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpot1.Size = New System.Drawing.Size(115, 31)
        Me.lblSpot1.TabIndex = 564
        Me.lblSpot1.Text = "-"
        Me.lblSpot1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSpot1.UseMnemonic = False
        '
        'picPlay1
        '
        Me.picPlay1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.picPlay1.Location = New System.Drawing.Point(15, 40)
        Me.picPlay1.Name = "picPlay1"
        Me.picPlay1.Size = New System.Drawing.Size(90, 120)
        Me.picPlay1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay1.TabIndex = 562
        Me.picPlay1.TabStop = False
        '
        'picPlay2
        '
        Me.picPlay2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.picPlay2.Location = New System.Drawing.Point(386, 40)
        Me.picPlay2.Name = "picPlay2"
        Me.picPlay2.Size = New System.Drawing.Size(90, 120)
        Me.picPlay2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPlay2.TabIndex = 563
        Me.picPlay2.TabStop = False
        '
        'lblRaceTo
        '
        Me.lblRaceTo.BackColor = System.Drawing.Color.Transparent
        Me.lblRaceTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRaceTo.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaceTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRaceTo.Location = New System.Drawing.Point(129, 128)
        Me.lblRaceTo.Name = "lblRaceTo"
        Me.lblRaceTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRaceTo.Size = New System.Drawing.Size(230, 31)
        Me.lblRaceTo.TabIndex = 122
        Me.lblRaceTo.Text = "-"
        Me.lblRaceTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkChimes
        '
        Me.chkChimes.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkChimes.Checked = True
        Me.chkChimes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChimes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChimes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkChimes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.chkChimes.Location = New System.Drawing.Point(459, 99)
        Me.chkChimes.Name = "chkChimes"
        Me.chkChimes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChimes.Size = New System.Drawing.Size(60, 16)
        Me.chkChimes.TabIndex = 110
        Me.chkChimes.Text = "Chimes"
        Me.chkChimes.UseVisualStyleBackColor = False
        Me.chkChimes.Visible = False
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label91.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Yellow
        Me.Label91.Location = New System.Drawing.Point(170, 44)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label91.Size = New System.Drawing.Size(149, 22)
        Me.Label91.TabIndex = 117
        Me.Label91.Text = "Get ready to roll !"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCA2
        '
        Me.lblCA2.BackColor = System.Drawing.Color.Yellow
        Me.lblCA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCA2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCA2.ForeColor = System.Drawing.Color.Black
        Me.lblCA2.Location = New System.Drawing.Point(245, 160)
        Me.lblCA2.Name = "lblCA2"
        Me.lblCA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCA2.Size = New System.Drawing.Size(230, 20)
        Me.lblCA2.TabIndex = 115
        Me.lblCA2.Text = "-"
        Me.lblCA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCA1
        '
        Me.lblCA1.BackColor = System.Drawing.Color.Yellow
        Me.lblCA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCA1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCA1.ForeColor = System.Drawing.Color.Black
        Me.lblCA1.Location = New System.Drawing.Point(14, 160)
        Me.lblCA1.Name = "lblCA1"
        Me.lblCA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCA1.Size = New System.Drawing.Size(230, 20)
        Me.lblCA1.TabIndex = 114
        Me.lblCA1.Text = "-"
        Me.lblCA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWT
        '
        Me.lblWT.BackColor = System.Drawing.Color.Transparent
        Me.lblWT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWT.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblWT.Location = New System.Drawing.Point(129, 70)
        Me.lblWT.Name = "lblWT"
        Me.lblWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWT.Size = New System.Drawing.Size(230, 29)
        Me.lblWT.TabIndex = 113
        Me.lblWT.Text = "-"
        Me.lblWT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imaCall
        '
        Me.imaCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.imaCall.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaCall.Image = CType(resources.GetObject("imaCall.Image"), System.Drawing.Image)
        Me.imaCall.Location = New System.Drawing.Point(131, 44)
        Me.imaCall.Name = "imaCall"
        Me.imaCall.Size = New System.Drawing.Size(40, 24)
        Me.imaCall.TabIndex = 121
        Me.imaCall.TabStop = False
        '
        'lblCP2
        '
        Me.lblCP2.BackColor = System.Drawing.Color.Transparent
        Me.lblCP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP2.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP2.ForeColor = System.Drawing.Color.White
        Me.lblCP2.Location = New System.Drawing.Point(246, 10)
        Me.lblCP2.Name = "lblCP2"
        Me.lblCP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP2.Size = New System.Drawing.Size(230, 28)
        Me.lblCP2.TabIndex = 112
        Me.lblCP2.Text = "-"
        Me.lblCP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCP1
        '
        Me.lblCP1.BackColor = System.Drawing.Color.Transparent
        Me.lblCP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCP1.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCP1.ForeColor = System.Drawing.Color.White
        Me.lblCP1.Location = New System.Drawing.Point(15, 10)
        Me.lblCP1.Name = "lblCP1"
        Me.lblCP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCP1.Size = New System.Drawing.Size(230, 28)
        Me.lblCP1.TabIndex = 111
        Me.lblCP1.Text = "-"
        Me.lblCP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(454, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 22)
        Me.Label1.TabIndex = 568
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.Color.Transparent
        Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrint.Image = CType(resources.GetObject("lblPrint.Image"), System.Drawing.Image)
        Me.lblPrint.Location = New System.Drawing.Point(321, 43)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(21, 22)
        Me.lblPrint.TabIndex = 570
        Me.ToolTip1.SetToolTip(Me.lblPrint, "Print Scorecard")
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        '
        'lblHandDesc
        '
        Me.lblHandDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblHandDesc.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandDesc.Location = New System.Drawing.Point(14, 186)
        Me.lblHandDesc.Name = "lblHandDesc"
        Me.lblHandDesc.Size = New System.Drawing.Size(242, 11)
        Me.lblHandDesc.TabIndex = 571
        '
        'lblH1
        '
        Me.lblH1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH1.ForeColor = System.Drawing.Color.Silver
        Me.lblH1.Location = New System.Drawing.Point(338, 44)
        Me.lblH1.Name = "lblH1"
        Me.lblH1.Size = New System.Drawing.Size(48, 25)
        Me.lblH1.TabIndex = 572
        Me.lblH1.Text = "<<<  Print Scorecard"
        Me.lblH1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblH1.Visible = False
        '
        'frmDoCall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(489, 203)
        Me.Controls.Add(Me.lblHandDesc)
        Me.Controls.Add(Me.lblPrint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSpot2)
        Me.Controls.Add(Me.lblSpot1)
        Me.Controls.Add(Me.picPlay2)
        Me.Controls.Add(Me.picPlay1)
        Me.Controls.Add(Me.lblCP1)
        Me.Controls.Add(Me.lblCP2)
        Me.Controls.Add(Me.lblRaceTo)
        Me.Controls.Add(Me.imaCall)
        Me.Controls.Add(Me.lblWT)
        Me.Controls.Add(Me.chkChimes)
        Me.Controls.Add(Me.lblCA1)
        Me.Controls.Add(Me.lblCA2)
        Me.Controls.Add(Me.lblH1)
        Me.Controls.Add(Me.Label91)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDoCall"
        Me.TopMost = True
        CType(Me.picPlay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaCall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkChimes As System.Windows.Forms.CheckBox
    Public WithEvents Label91 As System.Windows.Forms.Label
    Public WithEvents lblCA2 As System.Windows.Forms.Label
    Public WithEvents lblCA1 As System.Windows.Forms.Label
    Public WithEvents lblWT As System.Windows.Forms.Label
    Public WithEvents imaCall As System.Windows.Forms.PictureBox
    Public WithEvents lblCP2 As System.Windows.Forms.Label
    Public WithEvents lblCP1 As System.Windows.Forms.Label
    Public WithEvents lblRaceTo As System.Windows.Forms.Label
    Friend WithEvents picPlay1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay2 As System.Windows.Forms.PictureBox
    Public WithEvents lblSpot2 As System.Windows.Forms.Label
    Public WithEvents lblSpot1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblHandDesc As System.Windows.Forms.Label
    Friend WithEvents lblH1 As System.Windows.Forms.Label
End Class
