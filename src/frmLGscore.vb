Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkVisiPaid As System.Windows.Forms.CheckBox
    Friend WithEvents txtMgrCom As System.Windows.Forms.TextBox
    Friend WithEvents lblChar As System.Windows.Forms.Label
    Friend WithEvents LabHdum1Win As System.Windows.Forms.Label
    Friend WithEvents LabHdum2Win As System.Windows.Forms.Label
    Friend WithEvents panFocus As System.Windows.Forms.Panel
    Friend WithEvents labPrinter As System.Windows.Forms.Label
    Friend WithEvents chkRosterConfirmed As System.Windows.Forms.CheckBox
    Friend WithEvents panAssociation As System.Windows.Forms.Panel
    Friend WithEvents labCCS As System.Windows.Forms.Label
    Friend WithEvents labCall As System.Windows.Forms.Label
    Friend WithEvents panTB As System.Windows.Forms.Panel
    Friend WithEvents txtVTB As System.Windows.Forms.TextBox
    Friend WithEvents txtHTB As System.Windows.Forms.TextBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents labCancelled As System.Windows.Forms.Label
    Friend WithEvents labTeam As System.Windows.Forms.Label
    Friend WithEvents lblToHtml As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblSaveJPG As System.Windows.Forms.Label
    Friend WithEvents lab125 As System.Windows.Forms.Label
    Friend WithEvents lblPrintBlank As System.Windows.Forms.Label
    Friend WithEvents labPBL As System.Windows.Forms.Label

#Region "General Declarations"

    ''' <summary>
    ''' Declare Auto lets the runtime pick the ANSI or Unicode entry point, and the handles are
    ''' passed as IntPtr so they fit both 32-bit and 64-bit processes.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" Alias "BitBlt" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As _
            Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc _
            As Integer, ByVal dwRop As Integer) As Boolean

    'we needs dese in order to get teh screen kapture to worke
    Private Declare Auto Function GetWindowDC Lib "user32" (ByVal hwnd As IntPtr) As IntPtr

    ''' <summary>
    ''' This is the GDI raster code that tells BitBlt to copy source pixels straight onto the
    ''' destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = 13369376
    Private SystemValueUsed As Boolean = False 'used to see if Sytem values have been changed for Revised Measure
    Private blankMe As Boolean = False
    Private TxtLocKeyDown As Boolean = False
    Private TeamWasReplaced As String = "" 'need a way to know when Verify Roster ios getting a Replace Roster Command
    Private RefreshScrollingStatOnExit As Boolean = False 'we only start and end it in Score method - make sure np other calls can mess with it.

    Private BadDataBaseCrash As Boolean = False

    Private CompleteWasON As Boolean

    Private AVGTeamName As String
    Private TopTeamHeader As String
    Private BotTeamHeader As String

    Private CardDataRR As Module1.RaceCard

    Private EditAllowed As Boolean = False

    Private MynextMatch As Short

    Private MynextRound As Short

    Private Timer2Flash As Short = 0

    Private TxtLocationHasBeenOpen As Boolean = False

    Private UpBracket As Boolean = False

    Private LoadFiledTeam As Boolean 'used only by ShowFight

    ''' <summary>
    ''' This has five slots, 0 to 4.
    ''' </summary>
    Private Xdesc(4) As String

    ''' <summary>
    ''' This has five slots, 0 to 4.
    ''' </summary>
    Private CXdesc(4) As String

    Private SystemValue As Char = "*"

    Private ScoringComplete As Boolean = False
    ''' <summary>
    ''' This has six flags, 0 to 5, all False until set.
    ''' </summary>
    Private RecompAVGforSub(5) As Boolean
    Private RoundMatchNUmber As Short
    Private VStoPointsOffset As Short = 0
    Private LoadingLG As Boolean = True
    Private RosterLock As Boolean = False

#End Region

#Region "LG GUI Arrays"
    ''' <summary>
    ''' Each GUI array starts as an empty array, not Nothing, so Length and For Each work before any
    ''' labels are created.
    ''' </summary>
    Private LabMidInfo() As Label = {} 'used to show Middle Data which may be edited.

    Private LabRTTLH() As Label = {} 'used for Subtotal area of score when it is needed
    Private LabRTTLV() As Label = {} 'used for Subtotal area of score when it is needed

    Private LabHcpH() As Label = {} 'used for Subtotal area of score when it is needed

    Private LabHcpV() As Label = {} 'used for Subtotal area of score when it is needed

    Private LabTotalRowH() As Label = {} 'used for Subtotal area of score when it is needed

    Private LabTotalRowV() As Label = {} 'used for Subtotal area of score when it is needed

    Private LabWinXH() As Label = {} 'used to show Totals of score when it is needed

    Private LabWinXV() As Label = {} 'used to show Totals of score when it is needed

    Private LabCumulH() As Label = {} 'used to show Cumulative info of score when it is needed
    Private LabCumulV() As Label = {} 'used to show Cumulative info of score when it is needed

    Private LabBreak() As Label = {} 'used to show Break Point in middle of cell: only Vrows at the moment

    Private LabMatch() As Label = {} 'used to show Match Info at end of Team Name, in 3 areas as Row Headers

    Private PanMatch() As Panel = {} 'used to show Match Areas in each TTL area, as well as total top of ledger area

    Private PanTotalH() As Panel = {} 'used to show Match Areas in each TTL area, as well as total top of ledger area

    Private PanTotalV() As Panel = {} 'used to show Match Areas in each TTL area, as well as total top of ledger area


#End Region

#Region "Creation Arrays to store definitions of GUI elements"
    'we need a Labels and panels arrays big enough to capture all stats.
    Private CardLabH() As Label = {}
    ''' <summary>
    ''' This starts empty (Length 0) rather than Nothing, so it can be grown or looped over before
    ''' the card is first built.
    ''' </summary>
    Private CardLabV() As Label = {}

    Private CardLabHID() As Label = {}
    Private CardLabVID() As Label = {}

    Private CardLabHAVG() As Label = {}
    Private CardLabVAVG() As Label = {}

#End Region

#Region "Variables dealing with selecting Cells in LG grid"


    ''' <summary>
    ''' This is used as a field default, so it is set before InitializeComponent runs.
    ''' </summary>
    Private ForfeitCol As Color = System.Drawing.Color.PaleVioletRed
    Private RowHTeam As Short 'everything in H and A courses get modified if the table is expanded or contracted.
    Private RowHTheader As Short 'these are always declared by the CourseType Class
    Private RowHMheader As Short
    Private RowH(10) As Short
    Private RowHavgTotal As Short 'used in team calculation to tell when we have gone through the Home column
    Private RowHSUBheader As Short
    Private RowHTotal As Short
    Private RowH2Total As Short 'TTL is calc on top and this is calc on bottom
    Private DropFailed As Boolean

    Private RowVTeam As Short 'everything in V course gets modified if the table is expanded or contracted.
    Private RowVTheader As Short 'these are always declared by the CourseType Class
    Private RowVMheader As Short
    Private RowV(10) As Short
    Private RowVavgTotal As Short 'used in team calculation to tell when we have gone through the Home column
    Private RowVSUBheader As Short
    Private RowVTotal As Short
    Private RowV2Total As Short 'TTL is calc on top and this is calc on bottom

    ''' <summary>
    ''' Field initializers run in the order written, so this must stay above the arrays sized from
    ''' it. If it moved below them, it would still be 0 when they are created, and each would get a
    ''' single slot. Changing it at run time does not resize arrays already created.
    ''' </summary>
    Private MaxSizeTeam As Short = 10 'maximum (for now) number of members on team - if changed, this needs to also add to Table in constructor file.

    ''' <summary>
    ''' A VB bound is the top index, not the count, so with MaxSizeTeam = 10 this holds 11 entries,
    ''' 0 to 10.
    ''' </summary>
    Private ColVS(MaxSizeTeam) As Short 'Vsys is not quite necessary
    ''' <summary>
    ''' This is 11 by 5 (0 to 10 by 0 to 4) while MaxSizeTeam is 10, so the second index only
    ''' reaches 4.
    ''' </summary>
    Private ColExploit(MaxSizeTeam, 4) As Short
    ''' <summary>
    ''' Label and box heights share this one value, so changing it changes both.
    ''' </summary>
    Private HVlabHeight As Short = 16 'labels and box always same height
    Private RW As Short = 0

    Private ColHVAVG As Short
    Private ColHVNumber As Short
    Private ColHVTeam As Short
    Private ColHVID As Short

    Private colwinsTTL As Short
    Private colptsTTL As Short
    Private colXploitTTL(4) As Short

    ''' <summary>
    ''' This is sized from MaxSizeTeam when the form is built, giving 11 entries, 0 to 10.
    ''' </summary>
    Private ColPoints(MaxSizeTeam) As Short

    Private ColForfeit As Short
    Private VisiCol As Color
    Private HomeCol As Color

    Private ColBlank As Short
    ''' <summary>
    ''' This is sized from MaxSizeTeam when the form is built, giving 11 entries, 0 to 10.
    ''' </summary>
    Private ColBlankE(MaxSizeTeam) As Short
    Private ColBreak As Short

    ''' <summary>
    ''' This starts at -1 so it cannot equal a real cell index before any cell has been acted on.
    ''' Short limits indexes to 32767.
    ''' </summary>
    Private LastActionRowIndex As Short = -1 'used to retain location so we can lock it when opening the score modifier
    Private LastActionColIndex As Short = -1

#End Region

#Region "Variables dealing with dragging and dropping a cell"
    Private PTS1 As Boolean
    Private TeamNum As Short
    Private DR As Short 'for Drag rows and columns now represent given cell
    Private DC As Short
    Private PR As Short 'for picture grid rows and columns now represent given cell
    Private PC As Short
    Private HVdrag As Short 'this allow the ScrollQuitTEam to detect 
    Private HVdrop As Short 'V is set down = 1, dropped into home = 2
#End Region

#Region "Variable for doing screen capture"

    ''' <summary>
    ''' This bitmap holds the captured sheet image between capture and printing or saving.
    ''' </summary>
    Private m_PrintBitmap As Bitmap

#End Region


    ''' <summary>
    ''' Because of WithEvents, any Handles clause for this field follows whatever document is
    ''' assigned to it. Assigning a new document moves the handlers over, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Dim WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Field initializers above have already run when this starts. The designer controls stay
    ''' Nothing until InitializeComponent returns, so nothing may touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


End Class
