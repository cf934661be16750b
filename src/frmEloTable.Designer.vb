<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEloTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEloTable))
        Me.PanTable = New System.Windows.Forms.Panel()
        Me.labEloLogo = New System.Windows.Forms.Label()
        Me.LabElo1 = New System.Windows.Forms.Label()
        Me.labElo2 = New System.Windows.Forms.Label()
        Me.labElo3 = New System.Windows.Forms.Label()
        Me.labElo4 = New System.Windows.Forms.Label()
        Me.labHorse = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PanTable
        '
        Me.PanTable.BackgroundImage = CType(resources.GetObject("PanTable.BackgroundImage"), System.Drawing.Image)
        Me.PanTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanTable.Location = New System.Drawing.Point(6, 66)
        Me.PanTable.Name = "PanTable"
        Me.PanTable.Size = New System.Drawing.Size(1048, 330)
        Me.PanTable.TabIndex = 0
        '
        'labEloLogo
        '
        Me.labEloLogo.Image = CType(resources.GetObject("labEloLogo.Image"), System.Drawing.Image)
        Me.labEloLogo.Location = New System.Drawing.Point(349, 5)
        Me.labEloLogo.Name = "labEloLogo"
        Me.labEloLogo.Size = New System.Drawing.Size(266, 52)
        Me.labEloLogo.TabIndex = 94
        '
        'LabElo1
        '
        Me.LabElo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabElo1.ForeColor = System.Drawing.Color.Black
        Me.LabElo1.Location = New System.Drawing.Point(10, 401)
        Me.LabElo1.Name = "LabElo1"
        Me.LabElo1.Size = New System.Drawing.Size(1046, 34)
        Me.LabElo1.TabIndex = 95
        Me.LabElo1.Text = resources.GetString("LabElo1.Text")
        Me.LabElo1.UseMnemonic = False
        '
        'labElo2
        '
        Me.labElo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo2.ForeColor = System.Drawing.Color.Navy
        Me.labElo2.Location = New System.Drawing.Point(10, 440)
        Me.labElo2.Name = "labElo2"
        Me.labElo2.Size = New System.Drawing.Size(1046, 19)
        Me.labElo2.TabIndex = 96
        Me.labElo2.Text = "** The range for each bracket-level is set the same way as a normal  race.  Click" & _
    " the Horse-Racing icon at the top-right of the brackets."
        Me.labElo2.UseMnemonic = False
        '
        'labElo3
        '
        Me.labElo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo3.ForeColor = System.Drawing.Color.Maroon
        Me.labElo3.Location = New System.Drawing.Point(10, 462)
        Me.labElo3.Name = "labElo3"
        Me.labElo3.Size = New System.Drawing.Size(1046, 18)
        Me.labElo3.TabIndex = 97
        Me.labElo3.Text = "*** Any range beyond 10 follows the same pattern, but only the ""E"" column is eval" & _
    "uated.  Minimum race remains (RANGE / 2) rounded."
        Me.labElo3.UseMnemonic = False
        '
        'labElo4
        '
        Me.labElo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labElo4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labElo4.Location = New System.Drawing.Point(10, 485)
        Me.labElo4.Name = "labElo4"
        Me.labElo4.Size = New System.Drawing.Size(1046, 20)
        Me.labElo4.TabIndex = 98
        Me.labElo4.Text = "For odds detail of a match, right-click the bracket position, and right-click aga" & _
    "in the first menu-item (""Click for Elo"")"
        Me.labElo4.UseMnemonic = False
        '
        'labHorse
        '
        Me.labHorse.BackColor = System.Drawing.Color.Transparent
        Me.labHorse.Cursor = System.Windows.Forms.Cursors.Default
        Me.labHorse.Image = CType(resources.GetObject("labHorse.Image"), System.Drawing.Image)
        Me.labHorse.Location = New System.Drawing.Point(747, 430)
        Me.labHorse.Name = "labHorse"
        Me.labHorse.Size = New System.Drawing.Size(41, 24)
        Me.labHorse.TabIndex = 603
        '
        'frmEloTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1060, 517)
        Me.Controls.Add(Me.labHorse)
        Me.Controls.Add(Me.PanTable)
        Me.Controls.Add(Me.labElo4)
        Me.Controls.Add(Me.labElo3)
        Me.Controls.Add(Me.labElo2)
        Me.Controls.Add(Me.LabElo1)
        Me.Controls.Add(Me.labEloLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEloTable"
        Me.Text = "frmEloTable"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanTable As System.Windows.Forms.Panel
    Friend WithEvents labEloLogo As System.Windows.Forms.Label
    Friend WithEvents LabElo1 As System.Windows.Forms.Label
    Friend WithEvents labElo2 As System.Windows.Forms.Label
    Friend WithEvents labElo3 As System.Windows.Forms.Label
    Friend WithEvents labElo4 As System.Windows.Forms.Label
    Friend WithEvents labHorse As System.Windows.Forms.Label
End Class
