' Holds the designer half of the frmPoints form: it disposes the component container, declares the
' WithEvents controls, and declares the form-level fields that hold counters, flags and arrays.
' Construction builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form tears down.
#Region "Imports"
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Net.Mail

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The component container is released only when disposing is True. It can be Nothing
            ' if no designer component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents picPrint2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHtml1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblHtml3 As System.Windows.Forms.Label
    Friend WithEvents panNDD As System.Windows.Forms.Panel
    Friend WithEvents butDefD As System.Windows.Forms.Button
    Friend WithEvents butRecompD As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents labBR As System.Windows.Forms.Label
    Friend WithEvents picErase As System.Windows.Forms.PictureBox
    Friend WithEvents labTicket As System.Windows.Forms.Label
    Friend WithEvents CBleague As System.Windows.Forms.CheckBox

#Region "declarations"

    ''' <summary>
    ''' GridPlayIndex starts at -1, which lies outside any zero-based index.
    ''' </summary>
    Dim GridPlayIndex As Short = -1
    Dim SkipRC As Boolean = False
    Dim ShowLeague As Boolean
    Dim EloDanOut As Boolean = False
    Dim CorruptCount As Short
    Dim SGLlatestPart As String
    Dim BusyCompiling As Boolean = False
    Dim SGLtopPer As Double = 0
    Dim SGLtopData As Short = 0
    Dim BadTMNFile As Boolean = False
    Dim SGLTTLPoint As Integer = 0
    Dim SGLTTLParticipate As Short = 0
    Dim SGLTtlTourneySearched As Short

    ''' <summary>
    ''' A VB array bound is the last index, so CurComp has 9 elements (0 to 8) and CurCompD has 15
    ''' (0 to 14).
    ''' </summary>
    Dim CurComp(8) As Short
    Dim CurCompD(14) As Short
    ''' <summary>
    ''' A bound of -1 declares empty arrays with zero elements, so ND and NDD must be ReDim'd before
    ''' any element is indexed.
    ''' </summary>
    Public ND(-1) As NumericUpDown
    Public NDD(-1) As NumericUpDown
    ''' <summary>
    ''' NDvalue and NDDvalue use the same bounds as CurComp and CurCompD, 0 to 8 and 0 to 14.
    ''' </summary>
    Dim NDvalue(8) As Short
    Dim NDDvalue(14) As Short
    Dim CurPoint As Integer
    Dim CurMoney As Double
    Dim FoundPlay As Boolean = False
    Dim PrizeIs As String
    Dim FirstPosNum As Short = 0
    Dim CompFolder As String = ""
    Dim Dumass As String
    Dim X As Short
    Dim A As Short
    Dim Y As Short
    Dim Z As Short
    ''' <summary>
    ''' LineUpRank has 129 slots, indices 0 to 128.
    ''' </summary>
    Dim LineUpRank(128) As Short
    Dim BestRank As Short
    Dim PointEarned As Integer = 0
    Dim PlayCount As Short = 0
    Dim PageNum As Short
    Dim CrashStop As Boolean = False
    Dim MostRecent As Short = 0
    Dim HistNotCenterStart As Short
    Dim HistFirstRootVisible As Short
    Dim Brack As Short = 0
    Dim AliasOn As String = ""
    Dim HowMany As Short
    Dim FoundPLayerRecord As Boolean = False
    Dim LoadingMe As Boolean = True
    Dim PassLevel As String
    Dim PlisMale As Boolean
    Dim SQLT As SQL

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so that the controls exist before any other code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
