' Settings form partial holding the constructor, disposal, control declarations and private state.
' LoadingSet is raised before the designer builds the controls.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports FluentFTP
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Math

Partial Friend Class frmSettings
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Set before InitializeComponent, so LoadingSet already holds True while the designer code
		' creates controls and assigns their properties.
		LoadingSet = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Only an explicit Disposing call releases the designer container; the base form is
		' disposed either way.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Public WithEvents cmbback As System.Windows.Forms.ComboBox
	Public WithEvents _lblColor_0 As System.Windows.Forms.Label
	Public WithEvents _lblColor_1 As System.Windows.Forms.Label
	Public WithEvents _lblColor_2 As System.Windows.Forms.Label
	Public WithEvents _lblColor_3 As System.Windows.Forms.Label
	Public WithEvents _lblColor_4 As System.Windows.Forms.Label
	Public WithEvents _lblColor_5 As System.Windows.Forms.Label
	Public WithEvents _lblColor_6 As System.Windows.Forms.Label
	Public WithEvents picCol As System.Windows.Forms.Panel
	Public WithEvents chkConfirm As System.Windows.Forms.CheckBox
	''' <summary>
	''' VB6 compatibility arrays group indexed controls behind one set of events.
	''' </summary>
	Public WithEvents cmdClear As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents cmdCol As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents imHelp As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents lblColor As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtMyMess As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region

	''' <summary>
	''' These flags start False for each new form instance.
	''' </summary>
	Dim CustImageOK As Boolean = False
	Dim PlayedWithColor As Boolean = False
	Dim UnzipSuccess As Boolean = False
	''' <summary>
	''' Visual Basic bounds are inclusive, so this table is 18 by 9 and CHIPTable is 13 by 13.
	''' </summary>
	Dim SDblTable(17, 8) As Double
	Dim CHIPTable(12, 12) As Double
	''' <summary>
	''' PY starts with no elements and must be resized before any indexing.
	''' </summary>
	Dim PY(,) As Label = {}

End Class
