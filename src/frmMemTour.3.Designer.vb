Partial Class frmMemTour
    Inherits System.Windows.Forms.Form

    Friend WithEvents labDual As Label
    Friend WithEvents lblPayHtml As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents NextMonitorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkRoster As CheckBox
    Friend WithEvents NextMonitorToolStripMenuItem1 As ToolStripMenuItem
    Public WithEvents LabREADME As Label
    Friend WithEvents panMOD As Panel
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents RMB4 As RadioButton
    Friend WithEvents RMB3 As RadioButton
    Friend WithEvents RMB2 As RadioButton
    Friend WithEvents RMB1 As RadioButton
    Friend WithEvents CKX As CheckBox
    Public WithEvents Label37 As Label
    Friend WithEvents PictureBox11 As PictureBox
    Public WithEvents Label40 As Label
    Public WithEvents txtBBACK As TextBox
    Friend WithEvents Timer1 As Timer
    Public WithEvents chkMaleUpCharge As CheckBox
    Public WithEvents labSelHandicap As Label
    Public WithEvents labManager As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents PictureBox13 As PictureBox
    Friend WithEvents OptSD4 As RadioButton
    Public WithEvents Label42 As Label
    Friend WithEvents PictureBox14 As PictureBox
    Friend WithEvents labOpenTxt As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents lblExtra As Label
    Friend WithEvents labRR As Label
    Friend WithEvents OptRandom3 As RadioButton
    Friend WithEvents lblBPool As Label
    Friend WithEvents chkBP As CheckBox
    Friend WithEvents panNew As Panel
    Friend WithEvents lblPBprint As Label
    Friend WithEvents labPBdraw As Label
    Friend WithEvents lblResetPB As Label
    Friend WithEvents lblBPmanager As Label
    Friend WithEvents panBPdol As Panel
    Friend WithEvents labMonImg As Label
    Friend WithEvents labShowImg As Label
    Friend WithEvents labPig As Label
    Public WithEvents ckSSchoice1 As CheckBox
    Friend WithEvents PictureBox15 As PictureBox
    Friend WithEvents panFlyerInfo As Panel
    Friend WithEvents panSSchoice As Panel
    Public WithEvents lblSSchoice As Label

End Class
