' Declares the controls, state flags and grid-position fields of a Windows Forms form, builds its
' controls in the constructor, and releases the component container when the form is disposed.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RRsheet
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and Friend makes
    ''' them reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents labZIPpoints As Label
    Friend WithEvents labOptHelp11 As Label
    Friend WithEvents NUDero As NumericUpDown
    Friend WithEvents labWait As Label
    Friend WithEvents panWait As Panel
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents lblToHtml As Label
    Friend WithEvents lblLockIm As Label
    Friend WithEvents labIM As Label
    Friend WithEvents labOptHelp12 As Label
    Friend WithEvents NUrPm As NumericUpDown
    Friend WithEvents labRndPerMatch As Label
    Friend WithEvents NUDgpr As NumericUpDown
    Friend WithEvents labGamesPerRND As Label
    Friend WithEvents labOptHelp13 As Label
    Friend WithEvents PictureBox14 As PictureBox
    Friend WithEvents labOptHelp14 As Label
    Friend WithEvents ckZOOM As CheckBox

    Dim fsIMG As FileStream
    Dim ProcToStart As String
    ''' <summary>
    ''' Declared as Object, so any member called through it is resolved at run time rather than
    ''' checked against Random.
    ''' </summary>
    Dim SimrandObj As Object = New Random

    Dim LoadingRRsheet As Boolean = True

    ''' <summary>
    ''' Both start at -1, below any zero-based row or column index.
    ''' </summary>
    Dim LastActionRowIndex As Int16 = -1
    Dim LastActionColIndex As Int16 = -1

    ''' <summary>
    ''' Field initializers run during construction before InitializeComponent, so FontA9 must
    ''' already hold a font by then.
    ''' </summary>
    Dim SheetFont As Font = FontA9

    Dim PrecedingRow As Int16 = -1

    Dim DimmedCol As Color = Color.Gray

    ''' <summary>
    ''' Like the other unassigned Int16 fields, this starts at zero.
    ''' </summary>
    Dim CStatRound As Int16
    Dim CStatTeam1 As Int16
    Dim CStatDue1 As Int16
    Dim CStatRating1 As Int16
    Dim CStatBPoints1 As Int16
    Dim CStatGameWon1 As Int16
    Dim CStatTPoints1 As Int16

    Dim CStatTeam2 As Int16
    Dim CStatDue2 As Int16
    Dim CStatRating2 As Int16
    Dim CStatBPoints2 As Int16
    Dim CStatGameWon2 As Int16
    Dim CStatTPoints2 As Int16

    Dim CStatSession As Int16


    Dim ColSRound As Int16
    Dim ColSHiddenRound As Int16
    Dim ColSRace As Int16

    Dim ColSHand As Int16
    Dim ColSOPen As Int16
    Dim ColSLock As Int16
    Dim ColSSplit As Int16
    Dim ColSSessionNum As Int16

    Dim ColSGameTime As Int16


    Dim LoadingGrid As Boolean

    Dim CellH As Int16

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since until then they are
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose, not from finalization,
            ' and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
