Partial Friend Class frmCalcutta
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txtpurse As System.Windows.Forms.Label
	Public WithEvents _lblDcent_7 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_6 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_5 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_4 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_3 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_2 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_1 As System.Windows.Forms.Label
	Public WithEvents _lblDcent_0 As System.Windows.Forms.Label
	Public WithEvents _lblHist_1 As System.Windows.Forms.Label
	Public WithEvents _lblHist_2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lstPLR As System.Windows.Forms.ListBox
    Public WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents lblBIG As System.Windows.Forms.Label
    Public WithEvents OptRetain As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents imaHelp As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents lblCP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDcent As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblHist As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblRank As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblWager As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents optPaid As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents txtCharity As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtDcent As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtWager As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region
End Class
