' Declares part of a Windows Forms form: the constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form's own cleanup. Fields hold the form's text boxes and labels, plus fonts, rectangles, a
' string format and a table of root coordinates. With Option Strict Off, implicit narrowing
' conversions and late binding are allowed throughout.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Diagnostics
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmUpload
#Region " Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The base Form must exist before InitializeComponent creates controls and adds them to
        ' it.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Windows Form Designer required by the Microsoft Windows Form Designer
    <DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose; the Nothing check
            ' covers a form whose designer added no components.
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' Holds the designer's non-visual components and stays Nothing if there are none.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves its handlers.
    ''' </summary>
    Friend WithEvents XDBL32 As System.Windows.Forms.TextBox
    Friend WithEvents XDBL64 As System.Windows.Forms.TextBox
    Friend WithEvents XSGL32 As System.Windows.Forms.TextBox
    Friend WithEvents XSGL64 As System.Windows.Forms.TextBox
    Friend WithEvents XSGL128 As System.Windows.Forms.TextBox
    Friend WithEvents XMOD16NX2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD16X2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD32NX2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD32NX4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD32X2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD32X4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64NX2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64NX4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64NX8L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64X2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64X4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD64X8L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128NX2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128NX4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128NX8L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128NX16L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128X2L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128X4L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128X8L As System.Windows.Forms.TextBox
    Friend WithEvents XMOD128X16L As System.Windows.Forms.TextBox
    Friend WithEvents RROBIN2 As System.Windows.Forms.TextBox
    Friend WithEvents lblColSampler As System.Windows.Forms.Label
    Friend WithEvents lblFiveYears As System.Windows.Forms.Label
#End Region
    Dim BluePrintText As TextBox
    ''' <summary>
    ''' These initializers run on every new instance, after MyBase.New and before
    ''' InitializeComponent.
    ''' </summary>
    Dim RootFont As Font = FontA7
    Dim RankFont As Font = FontA8
    Dim TimeFont As Font = FontA7
    Dim HeadFont As Font = FontA10B
    Dim rectDraw, rectRoot As RectangleF
    Dim strFormat As New StringFormat()
    Dim champ As String = ""
    'keeps an array of all the plotted root co-ords
    Dim RootXY(511, 2) As Short
    ''' <summary>
    ''' RootXY's bounds are inclusive, giving 512 rows of three Short values, each from -32768 to
    ''' 32767.
    ''' </summary>
    Dim RootHeight As Short = 0
    Public LoadingUp As Boolean
    Public UpCVS As String

    Dim CSVString As String = ""
    Dim PicPos As String = ""
    Dim WinPos As String = ""
    ''' <summary>
    ''' Unlike the strings above it, ErrLog has no initializer, so it starts as Nothing.
    ''' </summary>
    Dim ErrLog As String

End Class
