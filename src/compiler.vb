' Declares part of a Windows Forms window. The constructor builds the controls that the designer
' laid out, and Dispose releases them. A set of private fields holds state shared across the
' class. The controls are declared WithEvents, so event handlers can attach to them with Handles
' clauses.
Imports System
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports MySql.Data.MySqlClient
Imports MySql.Data

Partial Public Class compiler
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        ' The language requires MyBase.New to be the first statement, so the Form base exists
        ' before InitializeComponent adds controls to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' Disposing is True only on an explicit Dispose call, not from the finalizer, so
            ' managed components are released only then.
            If Disposing Then
                ' The container can be Nothing when no designer component needed one, so it is
                ' checked before use.
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Grid3 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Grid2 As System.Windows.Forms.ListBox
    Friend WithEvents grid1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHead0 As System.Windows.Forms.Label
    Friend WithEvents lblHead1 As System.Windows.Forms.Label
    Friend WithEvents lblhead2 As System.Windows.Forms.Label
    Friend WithEvents Help1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The fourteen text boxes txtPZ0 through txtPZ13 are declared out of numeric order, but each
    ''' is a separate field.
    ''' </summary>
    Friend WithEvents txtPZ12 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ11 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPZ0 As System.Windows.Forms.TextBox
    Friend WithEvents RBdouble As System.Windows.Forms.RadioButton
    Friend WithEvents RBsingle As System.Windows.Forms.RadioButton
    Friend WithEvents txtPZ13 As System.Windows.Forms.TextBox
    Friend WithEvents picGuard As System.Windows.Forms.Panel
    Friend WithEvents lblHtml1 As System.Windows.Forms.Label
    Friend WithEvents lblHtml2 As System.Windows.Forms.Label
    Friend WithEvents RBbyPoint As System.Windows.Forms.RadioButton
    Friend WithEvents RBbyPrize As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblHtml3 As System.Windows.Forms.Label
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents labStop As System.Windows.Forms.Label
    Friend WithEvents labNO As System.Windows.Forms.Label
#End Region 

    Private CutItOut As Boolean
    Private ErrPile As String = ""
    ''' <summary>
    ''' VB array bounds give the upper index, so this holds 129 strings, indices 0 to 128.
    ''' </summary>
    Private GetMeD(128) As String
    Private HtmlLine As String = ""
    ''' <summary>
    ''' PrizeD and PrizePerD hold nine values each (indices 0 to 8), while DCentD and DperD hold
    ''' eight (0 to 7).
    ''' </summary>
    Private PrizeD(8) As Double
    Private StatLoad As Boolean = False
    Private TempOpen As String
    Private ThePrize As Double
    Private PrizePerD(8) As Double
    ''' <summary>
    ''' Short fields range from -32768 to 32767, and checked arithmetic past that raises an
    ''' OverflowException.
    ''' </summary>
    Private OFS As Short
    Private OFSS As Short
    Private CurPoint As Integer
    Private OFSSD As Short
    Private HowMany As Short
    Private DCentD(7) As Double
    Private DperD(7) As Double
    Private PurseD As Double
    Private FavPath As String
    Private History As String
    Private SQLT As SQL

End Class
