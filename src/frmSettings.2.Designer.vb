Partial Class frmSettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton0 As System.Windows.Forms.RadioButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblSoundOpt As System.Windows.Forms.Label
    Friend WithEvents chkSapplause As System.Windows.Forms.CheckBox
    Friend WithEvents chkSbuzzexceed As System.Windows.Forms.CheckBox
    Friend WithEvents chkSbleepdispatch As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlaySound As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoAnnounce As System.Windows.Forms.CheckBox
    Public WithEvents chkKO As System.Windows.Forms.CheckBox
    Public WithEvents cmbSkill As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PayBack As System.Windows.Forms.Panel
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents panPay As System.Windows.Forms.Panel
    Friend WithEvents txtGridPay As System.Windows.Forms.TextBox
    Public WithEvents txtAD As System.Windows.Forms.TextBox
    Public WithEvents txtSP As System.Windows.Forms.TextBox
    Public WithEvents _lblSPF_1 As System.Windows.Forms.Label
    Public WithEvents lblEx As System.Windows.Forms.Label
    Public WithEvents _lblSPF_0 As System.Windows.Forms.Label
    Public WithEvents txtPerP As System.Windows.Forms.TextBox
    Public WithEvents _Label5_1 As System.Windows.Forms.Label
    Public WithEvents _Label5_0 As System.Windows.Forms.Label
    Friend WithEvents picGuard As System.Windows.Forms.Panel
    Friend WithEvents TBspeed1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents fraSim As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents chkSched As System.Windows.Forms.CheckBox
    Friend WithEvents panInfo As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAI5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAI4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAI3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAI2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAI1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents chkAlready As System.Windows.Forms.CheckBox
    Friend WithEvents lblFeature As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
#End Region
End Class
