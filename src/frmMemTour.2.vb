' Declares this partial form's controls as public WithEvents fields. Option Strict Off allows late
' binding and implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' WithEvents lets methods with Handles clauses bind these controls' events, and assigning a
	''' new control to a field moves those handlers to it.
	''' </summary>
	Public WithEvents txtFee As System.Windows.Forms.TextBox
	Public WithEvents cmbBreak As System.Windows.Forms.ComboBox
	Public WithEvents lblBreakWin As System.Windows.Forms.Label
	Public WithEvents picBreak As System.Windows.Forms.Panel
	Public WithEvents lblBC As System.Windows.Forms.Label
	Public WithEvents lblTC As System.Windows.Forms.Label
	Public WithEvents lblTB As System.Windows.Forms.Label
	Public WithEvents lblBD As System.Windows.Forms.Label
	Public WithEvents panTtl As System.Windows.Forms.Panel
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
