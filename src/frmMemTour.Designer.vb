Partial Class frmMemTour
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInquiry As System.Windows.Forms.Label
    Friend WithEvents lblEntry As System.Windows.Forms.Label
    Friend WithEvents labCust1 As System.Windows.Forms.Label
    Friend WithEvents lblCalc As System.Windows.Forms.Label
    Friend WithEvents lblBreak As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblHandi As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblXfee As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblAssign As System.Windows.Forms.Label
    Friend WithEvents picUnlock As PictureBox
    Friend WithEvents picLock As PictureBox
    Friend WithEvents txtPZ0 As TextBox
    Friend WithEvents txtPZ7 As TextBox
    Friend WithEvents txtPZ6 As TextBox
    Friend WithEvents txtPZ5 As TextBox
    Friend WithEvents txtPZ4 As TextBox
    Friend WithEvents txtPZ3 As TextBox
    Friend WithEvents txtPZ2 As TextBox
    Friend WithEvents txtPZ1 As TextBox
    Friend WithEvents RBman As RadioButton
    Friend WithEvents RBcomp As RadioButton
    Public WithEvents OPtDP12 As Label
    Public WithEvents OPtDP11 As Label
    Public WithEvents OPtDP10 As Label
    Public WithEvents OPtDP9 As Label
    Public WithEvents OPtDP8 As Label
    Friend WithEvents txtPZ12 As TextBox
    Friend WithEvents txtPZ11 As TextBox
    Friend WithEvents txtPZ10 As TextBox
    Friend WithEvents txtPZ9 As TextBox
    Friend WithEvents txtPZ8 As TextBox
    Friend WithEvents panInfo As Panel
    Public WithEvents lblFlyerInfo As Label
    Friend WithEvents txtAI5 As TextBox
    Friend WithEvents txtAI4 As TextBox
    Friend WithEvents txtAI3 As TextBox
    Friend WithEvents txtAI2 As TextBox
    Friend WithEvents txtAI1 As TextBox
End Class
