' Holds the form's state flags, counters and buffers, and pairs a constructor that builds the
' designer controls with a Dispose override that releases them.
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public Pop19learning As Boolean = False
    Dim HeadExtend As String = "******* NEW EXTENDED FIRST & LAST NAME FIELDS *******"
    Dim SettingCarrier As Boolean = False
    Dim FullNameIssue As Boolean = False
    Dim CountTemp As Integer = 0
    Dim CountUnused As Short = 0
    Dim CountNull As Short = 0
    Dim Registering As Boolean = False
    Dim WarnDataUserOnce As Boolean = False
    Dim HasConnectionToUserDatabase As Boolean = False
    Dim RefreshArrow As Boolean = False
    Dim CancelClosingFromButNew As Boolean = False
    Dim GoodRegister As Boolean = False
    Dim KillFocus As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 5001 strings; the attribute fixes each element
    ''' at 12 characters only for VB file and interop routines.
    ''' </summary>
    <VBFixedStringAttribute(12)> Dim AlArray(5000) As String
    Dim LoadingCarrier As Boolean = False
    Dim IsShowing As Boolean = False
    Dim PanCardLine As Short = 0
    Dim ToAliasField As Boolean = False
    Dim Table1 As DataTable = New DataTable
    Dim i As Short = 0
    Public PicUp As Boolean = False
    Public FlagUp As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added none, and is released only on
            ' explicit disposal, not finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
