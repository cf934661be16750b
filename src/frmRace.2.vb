' Holds form-level state for a Windows Forms window: flags, short rating and adjustment values,
' double working values, strings and label arrays, each starting at False, zero, empty or zero
' length. The constructor builds the designer controls, and Dispose releases the component
' container before the base form disposes itself.
Partial Public Class frmRace
  Inherits System.Windows.Forms.Form

  Dim NDchanged As Boolean = False
  Dim PacingInUse As String = ""
  Dim PacingRange As Short = 0
  Dim MyODDS As String = ""
  Dim RefreshElo As Boolean = False
  Dim User1Rating As Short = 0
  Dim User2Rating As Short = 0
  Dim NewUser1Rating As Short = 0
  Dim NewUser2Rating As Short = 0
  Dim Adjust1 As Short = 0
  Dim Adjust2 As Short = 0
  Dim sc1 As Double = 0
  Dim sc2 As Double = 0
  Dim R1 As Double = 0
  Dim R2 As Double = 0
  Dim E1 As Double = 0
  Dim E2 As Double = 0
  Dim Perf1 As Double = 0
  Dim Perf2 As Double = 0
  Dim BestOf As Short = 0
  Dim WinExpected1 As Double = 0
  Dim WinExpected2 As Double = 0
  Dim HoldSTR As String = ""
  Dim NAPAerror As String = ""
  Dim SpotRace As Short = 0
  ''' <summary>
  ''' Bounds of -1, -1 give zero elements in both dimensions, so the array must be resized before
  ''' any label is stored.
  ''' </summary>
  Public HT(-1, -1) As Label
  Dim PYL() As Label = {}
  Dim PYT() As Label = {}

  Dim MouseD As Boolean = False

  ''' <summary>
  ''' Designer controls exist only after this call returns.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Finally makes the base form dispose even if releasing the components throws.
    Try
      ' Components are released only on an explicit dispose, not finalization, and only when the
      ' container exists.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
