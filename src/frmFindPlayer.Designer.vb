<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindPlayer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindPlayer))
        Me.lstFind = New System.Windows.Forms.ListBox()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.labSearch = New System.Windows.Forms.Label()
        Me.lblFindBottom = New System.Windows.Forms.Label()
        Me.labHead = New System.Windows.Forms.Label()
        Me.lblClip = New System.Windows.Forms.Label()
        Me.labHeadAVG = New System.Windows.Forms.Label()
        Me.labHelp = New System.Windows.Forms.Label()
        Me.labInd = New System.Windows.Forms.Label()
        Me.panAverage = New System.Windows.Forms.Panel()
        Me.panAverage.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFind
        '
        Me.lstFind.BackColor = System.Drawing.Color.White
        Me.lstFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstFind.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstFind.FormattingEnabled = True
        Me.lstFind.Location = New System.Drawing.Point(70, 53)
        Me.lstFind.Name = "lstFind"
        Me.lstFind.Size = New System.Drawing.Size(404, 169)
        Me.lstFind.TabIndex = 0
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.Transparent
        Me.lblHead.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblHead.Location = New System.Drawing.Point(61, 6)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(252, 25)
        Me.lblHead.TabIndex = 18
        Me.lblHead.Text = "Locate player's current position"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFind
        '
        Me.txtFind.BackColor = System.Drawing.Color.LightGray
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(319, 7)
        Me.txtFind.MaxLength = 20
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(100, 20)
        Me.txtFind.TabIndex = 19
        '
        'labSearch
        '
        Me.labSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSearch.Image = CType(resources.GetObject("labSearch.Image"), System.Drawing.Image)
        Me.labSearch.Location = New System.Drawing.Point(421, 6)
        Me.labSearch.Name = "labSearch"
        Me.labSearch.Size = New System.Drawing.Size(23, 23)
        Me.labSearch.TabIndex = 20
        '
        'lblFindBottom
        '
        Me.lblFindBottom.BackColor = System.Drawing.Color.Transparent
        Me.lblFindBottom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFindBottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblFindBottom.Location = New System.Drawing.Point(54, 243)
        Me.lblFindBottom.Name = "lblFindBottom"
        Me.lblFindBottom.Size = New System.Drawing.Size(364, 25)
        Me.lblFindBottom.TabIndex = 21
        Me.lblFindBottom.Text = "Select a player or enter a name in the search box and hit enter."
        Me.lblFindBottom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labHead
        '
        Me.labHead.BackColor = System.Drawing.Color.Transparent
        Me.labHead.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHead.Location = New System.Drawing.Point(69, 34)
        Me.labHead.Name = "labHead"
        Me.labHead.Size = New System.Drawing.Size(405, 12)
        Me.labHead.TabIndex = 22
        Me.labHead.Text = "ALIAS        FULL NAME                      AVG Game time"
        '
        'lblClip
        '
        Me.lblClip.BackColor = System.Drawing.Color.Transparent
        Me.lblClip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClip.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClip.ForeColor = System.Drawing.Color.LightGray
        Me.lblClip.Image = CType(resources.GetObject("lblClip.Image"), System.Drawing.Image)
        Me.lblClip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClip.Location = New System.Drawing.Point(469, 5)
        Me.lblClip.Name = "lblClip"
        Me.lblClip.Size = New System.Drawing.Size(23, 18)
        Me.lblClip.TabIndex = 618
        Me.lblClip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labHeadAVG
        '
        Me.labHeadAVG.BackColor = System.Drawing.Color.Transparent
        Me.labHeadAVG.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeadAVG.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.labHeadAVG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labHeadAVG.Location = New System.Drawing.Point(41, 5)
        Me.labHeadAVG.Name = "labHeadAVG"
        Me.labHeadAVG.Size = New System.Drawing.Size(410, 24)
        Me.labHeadAVG.TabIndex = 619
        Me.labHeadAVG.Text = "Individual Game-Time Average /"
        Me.labHeadAVG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHelp
        '
        Me.labHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.labHelp.Image = CType(resources.GetObject("labHelp.Image"), System.Drawing.Image)
        Me.labHelp.Location = New System.Drawing.Point(451, 8)
        Me.labHelp.Name = "labHelp"
        Me.labHelp.Size = New System.Drawing.Size(15, 15)
        Me.labHelp.TabIndex = 650
        '
        'labInd
        '
        Me.labInd.BackColor = System.Drawing.Color.Transparent
        Me.labInd.Image = CType(resources.GetObject("labInd.Image"), System.Drawing.Image)
        Me.labInd.Location = New System.Drawing.Point(3, 0)
        Me.labInd.Name = "labInd"
        Me.labInd.Size = New System.Drawing.Size(41, 41)
        Me.labInd.TabIndex = 651
        '
        'panAverage
        '
        Me.panAverage.Controls.Add(Me.lblClip)
        Me.panAverage.Controls.Add(Me.labHelp)
        Me.panAverage.Controls.Add(Me.labInd)
        Me.panAverage.Controls.Add(Me.labHeadAVG)
        Me.panAverage.Location = New System.Drawing.Point(5, 2)
        Me.panAverage.Name = "panAverage"
        Me.panAverage.Size = New System.Drawing.Size(502, 30)
        Me.panAverage.TabIndex = 652
        '
        'frmFindPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(506, 269)
        Me.Controls.Add(Me.panAverage)
        Me.Controls.Add(Me.labHead)
        Me.Controls.Add(Me.lblFindBottom)
        Me.Controls.Add(Me.labSearch)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.lstFind)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Find Player"
        Me.panAverage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstFind As System.Windows.Forms.ListBox
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents labSearch As System.Windows.Forms.Label
    Friend WithEvents lblFindBottom As System.Windows.Forms.Label
    Friend WithEvents labHead As System.Windows.Forms.Label
    Friend WithEvents lblClip As System.Windows.Forms.Label
    Friend WithEvents labHeadAVG As System.Windows.Forms.Label
    Friend WithEvents labHelp As System.Windows.Forms.Label
    Friend WithEvents labInd As System.Windows.Forms.Label
    Friend WithEvents panAverage As System.Windows.Forms.Panel
End Class
