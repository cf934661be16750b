Imports System.Windows.Forms

Partial Class frmLGscore
    Inherits System.Windows.Forms.Form


    Friend WithEvents labDual As Label
    Friend WithEvents panSheet As Panel
    Friend WithEvents labSessionInfo As Label
    Friend WithEvents lblHID0 As Label
    Friend WithEvents lblHID3 As Label
    Friend WithEvents lblHID1 As Label
    Friend WithEvents lblHID2 As Label
    Public WithEvents imaHallLogo As PictureBox
    Friend WithEvents labTourRound As Label
    Friend WithEvents DGH As DataGridView
    Friend WithEvents panCell As Panel
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents ND1 As NumericUpDown
    Friend WithEvents panDGH As Panel
    Friend WithEvents picMatch As PictureBox
    Friend WithEvents labFontMatch As Label
    Friend WithEvents picShow As Label
    Friend WithEvents picRRperson As PictureBox
    Friend WithEvents labTeam2 As Label
    Friend WithEvents labTeam1 As Label
    Friend WithEvents labSign1 As Label
    Friend WithEvents labSign2 As Label
    Friend WithEvents LabSignLine2 As Label
    Friend WithEvents LabSignLine1 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents labBotNote As Label
    Friend WithEvents picTotal As PictureBox
    Friend WithEvents lab1Sport As Label
    Friend WithEvents lab2Sport As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents labData1 As Label
    Friend WithEvents labData2 As Label
    Friend WithEvents labSwap As Label
    Friend WithEvents lblDummy As Label
    Friend WithEvents picTTLnew As PictureBox
    Friend WithEvents picVISITttl As PictureBox
    Friend WithEvents picHOMEttl As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents CBSS2 As ComboBox
    Friend WithEvents CBSS1 As ComboBox
    Friend WithEvents labSS1 As Label
    Friend WithEvents LabSS2 As Label
    Friend WithEvents LabHdum2 As Label
    Friend WithEvents LabHdum1 As Label
    Friend WithEvents labVcolor As Label
    Friend WithEvents labHcolor As Label
    Friend WithEvents labRosterSection As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents labFlakeInfo As Label
    Friend WithEvents labSettings As Label
    Friend WithEvents labComplete As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents labTrophy2 As Label
    Friend WithEvents labTrophy1 As Label
    Friend WithEvents labError As Label
    Friend WithEvents txtAVG As TextBox
    Friend WithEvents Timer2 As Timer
    Friend WithEvents chkHomePaid As CheckBox
End Class
