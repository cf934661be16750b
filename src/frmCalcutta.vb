' Declares the designer-created controls of a Windows Forms window and the form-level state its
' code shares: a drawing pen, font and brush, grid size constants, position and selection
' counters, flags, a table of doubles and a two-dimensional array of labels. The constructor must
' run InitializeComponent before any control is used. Dispose frees the component container and
' then passes control to the base form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmCalcutta
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when disposal is explicit (Disposing is True); on
        ' the finalizer path they are left alone.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs on both paths, so the form's own window resources are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers in the class attach to this button's events through Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents PicGrid As System.Windows.Forms.Panel
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents txtGridPay As System.Windows.Forms.TextBox
    Friend WithEvents picGuard As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents butAuction As System.Windows.Forms.Button
    Friend WithEvents lblHtmlSQL As System.Windows.Forms.Label
    Friend WithEvents picPerson As System.Windows.Forms.PictureBox
    Friend WithEvents picRep As System.Windows.Forms.PictureBox
    Friend WithEvents labDual As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents NextMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picPR As System.Windows.Forms.PictureBox
    Friend WithEvents LabBidNow As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents labHammer As System.Windows.Forms.Label
#End Region

  Dim HouseAbsorb As Integer
  Dim AlwaysSingle As Boolean = False
  Private HornCount As Short
  Private MyX As Short
  ''' <summary>
  ''' Bounds of -1 make an empty array with no elements in either dimension, so GetUpperBound
  ''' returns -1 and loops over it do nothing until it is re-dimensioned.
  ''' </summary>
  Private PY(,) As Label = New Label(-1, -1) {}
  Private gridXY As String
  Private TempIn As String
  Private CapGo As Boolean
  Private MyY As Short
  Private PMG As Graphics
  ''' <summary>
  ''' The pen, font and brush are created once per form instance and are shared by the drawing code.
  ''' </summary>
  Private LinePen As New Pen(Color.Black, 1)
  Private MyFont As New Font("Small Font", 7, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
  Private myBrush As New SolidBrush(Color.Blue)
  Private StepLoad As Short
  Private b1 As Bitmap
  Const C As Short = 2
  Const L As Short = 1
  Const R As Short = 3
  Const L1 As Short = 4
  Const L2 As Short = 5
  '' Define the grid parameters
  Const PW As Short = 615
  Const PH As Short = 225
  Dim Clicking As Boolean
  Private BlaOnce As Boolean
  Private CalcLoading As Boolean
  Private EditKill As Boolean
  Private CurSelect As Short
  Private NoTrigger As Boolean
  Private CatYou As Short
  Private SaveWarn As Boolean
  Dim BOK As Boolean
  Dim RCE As Short
  Private SX As Short
  Dim xx As Short, yy As Short
  Dim Tfee As Double
  Private mCol As Short
  Private Mrow As Short
  Dim DumDbl As Double
  Dim GridHeight As Short
  Private GridWidth As Short
  Private CurCol As Short
  Private CurRow As Short
  ''' <summary>
  ''' VB bounds are inclusive, so (9, 8) gives indices 0–9 by 0–8, which is 10 × 9 = 90 cells, all
  ''' starting at 0.0.
  ''' </summary>
  Private TempTable(,) As Double = New Double(9, 8) {}
  Private CountReg As Short

End Class
