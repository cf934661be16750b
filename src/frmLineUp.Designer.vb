<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLineUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.labTeam1 = New System.Windows.Forms.Label()
        Me.labTeam2 = New System.Windows.Forms.Label()
        Me.lstTeam1 = New System.Windows.Forms.ListBox()
        Me.lstTeam2 = New System.Windows.Forms.ListBox()
        Me.butUp = New System.Windows.Forms.Button()
        Me.butDown = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labTeam1
        '
        Me.labTeam1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeam1.Location = New System.Drawing.Point(12, 9)
        Me.labTeam1.Name = "labTeam1"
        Me.labTeam1.Size = New System.Drawing.Size(260, 18)
        Me.labTeam1.TabIndex = 0
        '
        'labTeam2
        '
        Me.labTeam2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeam2.Location = New System.Drawing.Point(284, 9)
        Me.labTeam2.Name = "labTeam2"
        Me.labTeam2.Size = New System.Drawing.Size(260, 18)
        Me.labTeam2.TabIndex = 1
        '
        'lstTeam1
        '
        Me.lstTeam1.BackColor = System.Drawing.Color.Tan
        Me.lstTeam1.Location = New System.Drawing.Point(12, 30)
        Me.lstTeam1.Name = "lstTeam1"
        Me.lstTeam1.Size = New System.Drawing.Size(260, 160)
        Me.lstTeam1.TabIndex = 2
        '
        'lstTeam2
        '
        Me.lstTeam2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lstTeam2.Location = New System.Drawing.Point(284, 30)
        Me.lstTeam2.Name = "lstTeam2"
        Me.lstTeam2.Size = New System.Drawing.Size(260, 160)
        Me.lstTeam2.TabIndex = 3
        '
        'butUp
        '
        Me.butUp.Location = New System.Drawing.Point(12, 200)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(75, 23)
        Me.butUp.TabIndex = 4
        Me.butUp.Text = "Up"
        '
        'butDown
        '
        Me.butDown.Location = New System.Drawing.Point(93, 200)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(75, 23)
        Me.butDown.TabIndex = 5
        Me.butDown.Text = "Down"
        '
        'butClose
        '
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(469, 200)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 23)
        Me.butClose.TabIndex = 6
        Me.butClose.Text = "Close"
        '
        'frmLineUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(556, 235)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butDown)
        Me.Controls.Add(Me.butUp)
        Me.Controls.Add(Me.lstTeam2)
        Me.Controls.Add(Me.lstTeam1)
        Me.Controls.Add(Me.labTeam2)
        Me.Controls.Add(Me.labTeam1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLineUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Team Line-Up"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents labTeam1 As System.Windows.Forms.Label
    Friend WithEvents labTeam2 As System.Windows.Forms.Label
    Friend WithEvents lstTeam1 As System.Windows.Forms.ListBox
    Friend WithEvents lstTeam2 As System.Windows.Forms.ListBox
    Friend WithEvents butUp As System.Windows.Forms.Button
    Friend WithEvents butDown As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
