' Holds the application-wide shared state as public fields of one module, so every form and
' routine reads and writes the same variables instead of passing values along. The fields cover
' flags, counters, paths, fonts, table names and references to forms and settings objects. The
' module also declares Win32 and GDI entry points, through Declare and DllImport, for direct calls
' elsewhere. Apart from the constants, nothing here assigns a value, so each field holds its type
' default (False, 0 or Nothing) until some other routine sets it. Any read made before that
' assignment sees the default.
Imports FluentFTP
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Runtime.InteropServices
Imports System.Collections.Specialized
Imports Microsoft.Win32


Partial Module Module1
    Public PritaNor As Boolean
    Public BelveNix As Boolean
    Public CaltaLin As Boolean
    Public SollevelFR As Boolean

    ''' <summary>
    ''' A Date left unassigned holds Date.MinValue (midnight, 1 January of year 1), not Nothing, so
    ''' a test for "not set" has to compare against that value.
    ''' </summary>
    Public PassingDate As Date
    Public ElvoRix As Boolean
    ''' <summary>
    ''' Short fields hold -32768 to 32767. VB arithmetic is overflow-checked by default, so pushing
    ''' a Short past 32767 raises OverflowException rather than wrapping around.
    ''' </summary>
    Public SelectedFromHold As Short
    Public PlayHolder As Short

    Public USAindex As Short
    Public CNDindex As Short

    Public LoadedParametersOK As Boolean
    Public GangDrag As Boolean
    Public GangDragRight As Boolean
    Public HideTableNumOnSched As Boolean
    Public PrimeWidth As Short
    Public PrimeHeight As Short

    Public PayoutOptionPref As Short
    Public CHIPlastGameID As Short
    Public TourIsReadyToSubmit As Boolean

    Public RobinFargoReady As Boolean
    Public OpenFargoReady As Boolean
    Public HeadCount As Short
    Public AdjustElo1 As Short
    Public AdjustElo2 As Short
    Public MyAnswer As Short
    Public MainScreenWidth As Short
    ''' <summary>
    ''' A single StringReader is shared module-wide and keeps its own read position. Any routine
    ''' that reads from it advances that position for every other user, until a new reader is
    ''' assigned.
    ''' </summary>
    Public strReader As StringReader
    ''' <summary>
    ''' In VB.NET an As clause applies to every name before it in the declarator list, so both
    ''' KFactor1 and KFactor2 are Short.
    ''' </summary>
    Public KFactor1, KFactor2 As Short
    Public EloLogNeedCorrection As Boolean

    ''' <summary>
    ''' The array stays Nothing until some routine assigns it, for example the result of Split.
    ''' Indexing it before then throws NullReferenceException.
    ''' </summary>
    Public TrueStrSplit() As String
    Public FarGOenabled As Boolean

    Public AutoTry As String
    Public EmailRegis As String
    Public AddInfoRegis As String
    Public Sollevel As Boolean
    Public Participation As Boolean

    Public StrToPrintBU As String
    Public ScotchLineUp1, ScotchLineUp2 As Short
    Public labBPmoneyValue As Short
    Public NewBP As Boolean
    Public IsBeta As Boolean

    Public CheckSMSMsgReturn As String
    Public MyPreviousMatch, MyPreviousRound As Short

    ''' <summary>
    ''' Public constants are inlined at compile time into each place that uses them. Changing a
    ''' value therefore takes effect only in code rebuilt against the new value.
    ''' </summary>
    Public Const MRP As Short = 64
    Public Const MRPMATCH As Short = 32

    Public RandoListCount As Short

    Public ReturnMe As String
    Public Return2Me As String
    Public ReturnMe1 As String
    Public ReturnMe2 As String

    Public GuyLateToRootNum As Short
    Public JoeRRspace As Short
    Public OriginTop As Short
    Public TopRoot As Short
    Public FirstRoot As Short
    Public GoRound As Short
    Public FirstSaveAfterAssign As Boolean
    Public RoundInPlay As Short
    Public JoeRRHeight As Short
    Public colser As String
    Public colass As String
    Public EloSer As String
    Public EloAss As String
    Public FargoSer As String
    Public FargoAss As String
    Public BUbaseser As String
    Public BUbaseass As String
    Public MainAss As String
    Public MainSer As String
    Public SuppAss As String
    Public SuppSer As String
    Public ImData64 As String
    Public RawData64 As String
    Public HowManyRecordInDatabase As Short
    Public TempURL As String
    Public JoeWidth As Short
    Public JoeHeight As Short
    Public OffMe As Short
    ''' <summary>
    ''' Object-typed fields such as these start as Nothing. Member access before a New or an
    ''' assignment throws NullReferenceException.
    ''' </summary>
    Public SponsorSet As SponsorCollection
    Public Newset As NewSettings
    Public MaxCallWindow As Short
    Public PassTextingRecord As Short
    Public Teller As Dialoguer
    Public L1Width As Short
    Public L1Height As Short
    Public IsTourSim As Boolean
    Public InstanceNumber As Short
    Public Pheight As Short
    Public timeAt As Short
    Public WatchSignal As Boolean
    Public XrangeS As Short
    Public XrangeE As Short
    Public SearchFromMenu As Short
    Public MultiSkip As Boolean
    Public AlCount As Short
    Public SpotKeep As Short
    Public BlkPrt As Short
    ''' <summary>
    ''' Long is 64-bit in VB.NET. An Integer value such as a locale identifier from
    ''' GetUserDefaultLCID widens into it without loss.
    ''' </summary>
    Public Locale As Long
    Public _UserFile As String
    Public SportAcro As String
    Public PlayLab1Top As Short
    Public PlayLab2Top As Short
    Public PlayLabCol As Color
    Public PlayLabAl As Short
    Public ScreenCount As Short
    Public ExpKey As String
    Public Adviser As String
    Public CoreGamePath As String
    Public Cramped As Boolean
    Public ToMatch As Integer
    Public UpdaterName As String
    Public ZipperName As String
    Public HelpName As String
    Public CARName As String
    Public TableLog As String
    Public TableTour As String
    Public TablePlayer As String
    Public TableHall As String
    ''' <summary>
    ''' Each Font wraps a GDI+ resource, and here one shared instance serves every user. Disposing
    ''' it anywhere leaves every other holder with an unusable font.
    ''' </summary>
    Public MyArial7 As Font
    Public MyArial8 As Font
    Public MyArial9 As Font
    Public MyArial10 As Font
    Public MyArial12 As Font
    Public MyArial7B As Font
    Public MyArial8B As Font
    Public MyArial9B As Font
    Public MyArial10B As Font
    Public MyArial12B As Font
    Public AliasCheck As String

    ''' <summary>
    ''' Declare statements without Ansi or Unicode default to Ansi marshalling. The user32 helpers
    ''' below take a window handle: IsIconic reports whether the window is minimized, OpenIcon
    ''' restores a minimized window, ShowWindow applies a show command, and SetForegroundWindow
    ''' brings the window to the front.
    ''' </summary>
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer
    Public Declare Function IsIconic Lib "user32" (ByVal hwnd As Integer) As Boolean
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' Binds to HtmlHelpA, the ANSI entry of the HTML Help control. Passing HH_DISPLAY_TOC as
    ''' wCommand opens the help file at its table of contents.
    ''' </summary>
    Public Declare Function HTMLHelp_BaseCall Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hWnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    ''' <summary>
    ''' The S suffix types the literal &amp;H1 as Short, matching the declared constant type.
    ''' </summary>
    Public Const HH_DISPLAY_TOC As Short = &H1S


    Public BugTracer As Short

    Public NotCenterStart As Short
    Public FirstLoserSide As Short

    Public StringToPrint As String

    Public MyPlaces As String
    Public ErrMess As String
    Public GetRankID As Short
    Public LastSkill As Double
    Public CurUpdateNum As Short
    Public Topics As String
    Public GetFileID As Short
    Public GetLineID As Short
    Public CountReg As Short
    Public UploadID As String
    Public SessionUser As String
    Public PubWebsite As String
    Public PubWebName As String
    Public UploadHeader As String
    Public AllTimeOff As Boolean
    Public IngNow As String
    Public IngOn As Short
    Public IngCut As Short
    Public MinCount As Short
    Public RaceSet As String
    Public PlaytimeFont As Font
    Public FontTime As Font
    Public FontTimeSM As Font
    Public Paper128Tabloid As Boolean
    Public Paper128Legal As Boolean
    Public Paper2x8x11_128 As Boolean
    Public SplashWarning As String
    Public LoadSchedule As Boolean
    Public NewUpdate As Boolean
    Public PreviewOnly As Boolean
    Public Comma As Boolean
    Public LoadHall As Boolean
    Public EnteringLate As Boolean
    Public Replacement As Boolean
    Public baseBackground As LinearGradientBrush
    Public RunningSim As Boolean
    Public picPass As PictureBox
    Public PassTable As Short
    Public PassRaceTable As Short
    Public PassRace As Short
    Public PassTune1 As Short
    Public RaceLoaded As Boolean
    Public RaceVar As Short
    Public PaintIt As Boolean
    Public Bk As Short
    Public CalcLoaded As Boolean
    Public LoadStop As Boolean
    Public Looping As Boolean
    Public TheTop As Short
    Public resourceStream As Stream
    Public HasChanged As Boolean
    Public regKey As RegistryKey
    Public MainHead As String
    Public DayOn As Short
    Public FontSM6 As Font
    Public HoldWeb As String
    Public PWkey As String
    Public LGkey As String
    Public Sponsor As Short
    Public WebStat As Short
    Public EnterLateRegistration As Short
    Public NewListDefstart As Short
    Public ReportID As Short
    Public LateGuy As Short
    Public EnterLate As Boolean
    Public Switcher As Boolean
    Public B128Keeper As Boolean
    Public B64Keeper As Boolean
    Public CardStyle As Short
    Public B16 As Boolean
    Public B32 As Boolean
    Public frmtour As frmMemTour
    Public frmTable As frmRace
    Public TableOnCard As String
    Public RetRating As Short
    Public ProMe As Boolean
    ''' <summary>
    ''' These values match GDI's background modes. TRANSPARENT (1) leaves the background untouched
    ''' behind text and hatches, while OPAQUE (2) fills it with the background colour.
    ''' </summary>
    Public Const TRANSPARENT As Short = 1
    Public Const OPAQUE As Short = 2
    Public SaveAuto As Boolean
    Public OkCon As Boolean
    Public ReturnResult As Integer
    ''' <summary>
    ''' As ExtFloodFill's wFillType, 1 selects surface mode: filling spreads outward from the point
    ''' for as long as pixels equal crColor. The other mode, 0, fills up to a border of that colour.
    ''' </summary>
    Public Const FLOODFILLSURFACE As Short = 1
    ''' <summary>
    ''' These Private fields can be reached only from code inside Module1. Being module-level, they
    ''' keep their values between calls and are shared by every routine that uses them.
    ''' </summary>
    Private hKey As Integer
    Private MainKeyHandle As Integer
    Private rtn As Integer
    Private lBuffer As Integer
    Private sBuffer As String
    Private lBufferSize As Integer
    Private lDataSize As Integer
    Public CurrentBackGround As Short
    Public RCard As RobinCard
    Public MainSet As GamPath
    Public FargoCSV As FargoCSVout
    Public CardData As RaceCard
    Public Setting As Settings
    Public GameType As Short
    Public GameApparatus As String
    Public GameDrag As String
    Public PrintPass As Short
    Public CutOff As Short
    Public WhiteB As Integer
    Public BudTourAdvertising As Boolean
    Public MyTwip As Short
    Public CalcPP As Short
    Public PassingLabel As String
    Public PTID As Short
    Public DBID As String
    Public DBIDok As Boolean
    Public SoundPrio As Boolean
    Public NoClick As Boolean
    ''' <summary>
    ''' ByteArray stays Nothing until some routine allocates it with ReDim or assigns an array to
    ''' it.
    ''' </summary>
    Private ByteArray() As Byte
    Public d As String
    Public e As String
    Public m As String
    Public q As String
    Public hidenum As String
    Public BackHideNum As String
    Public RanType As Short
    Public RanNumOne As Short
    Public RanNumTwo As Short
    Public RanNumThree As Short
    Public NumDayC As String
    Public WavePos As Short
    Public WaveC As String
    Public PuBtourStop As Boolean
    Public SOFTIDV3 As Integer
    Public DataSheet As Boolean
    Public TL As Short
    Public Const TourCount As Short = 5
    Public Const TourDemCount As Short = 5
    Public Firstshot As Boolean
    ''' <summary>
    ''' Standard MsgBoxResult values run from 1 to 7. 501, 502 and 503 lie outside that range, so a
    ''' result holding one of them can be told apart from a standard button result.
    ''' </summary>
    Public Const VBretry As Short = 501
    Public Const VBemail As Short = 502
    Public Const VBend As Short = 503
    Public MsgRecord As String
    Public WittyBoxReturn As Integer
    Public EmailError As String

    '////////////////////////////////////////////////////////////////////////////
    Const DisplayErrorMsg As Boolean = False
    Public RC As Short
    Public DoFirstTime As Boolean

    Public Player As Short
    Public MyLogo As Boolean
    Public SaveCount As Short
    Public KillAll As Boolean
    Public SelectedFromMenu As Short
    Public UploadType As Short

    ''' <summary>
    ''' With no As clause, OutP is typed Object. Member calls on it are late-bound and resolved only
    ''' at run time.
    ''' </summary>
    Public OutP
    Public prtPaper As Boolean
    Public DrawW As Integer
    Public DrawH As Integer

    Public WhereIsPlayer As Short
    Public LoadingTour As Boolean
    Public UnLoadingTour As Boolean

    ''' <summary>
    ''' Double stores binary fractions, so totals built by repeated addition can drift from the
    ''' decimal sum. For example, 0.1 + 0.2 yields 0.30000000000000004, which fails an exact
    ''' equality test against 0.3.
    ''' </summary>
    Public AllDue As Double
    Public AllPaid As Double

    Public recordLenght As Short
    Public HallDetail As Boolean
    Public PrintType As Short
    Public PlayMove As Short
    Public OutputIndex As Short
    Public PlayerRecord As Short
    Public SelectedRecord As Short
    Public SkipCode As Boolean
    Public LastRec As Short

    Public Sand As Boolean
    Public VBYN As Short
    Public MaxMatch As Short
    Public MyHall As LocSet
    Public TeamEdit As Short
    Public TeamGender As Short

    Public Qdate As String

    Public TourRR As RobinDetail
    Public TeamData As Tdata
    Public ManSelectCol As Color
    Public ManNonSelectCol As Color
    ''' <summary>
    ''' A Char holds exactly one character. Unassigned, it is ChrW(0), which is not the same as a
    ''' space or an empty string.
    ''' </summary>
    Public MAINVERSION As Char
    Public MAINPOSTFIX As Char

    Public ReplacementData As Shuffle
    Public Tour As TourDetail
    Public Tourd As TourDetail

    Public PlayMan As PlInfo
    Public PlayM As PlInfo
    ''' <summary>
    ''' The single As String at the end of each list types every name in that list as String, and
    ''' each one is Nothing until assigned.
    ''' </summary>
    Public FennerenRootPath, GamePath, AppDataPath, PicPathEnv As String
    Public templatePath, TourBUPath, BackgdPath, MediaPath, PoolPath, DataPath, RobinPath, BannerPath, EloLogPath, EloSubPath As String
    Public BackupPath, HTMLPath, CSVimportPath, PicPath As String
    Public TodayDateShort As String
    Public TodayNum As Short

    ''' <summary>
    ''' All seven names share the trailing As String, so each is a separate String field that starts
    ''' as Nothing.
    ''' </summary>
    Public S1316, S912, S78, S56, S4, S3, P2 As String
    Public Lwidth As Integer
    Public Lheight As Integer

    ''' <summary>
    ''' GDI objects made by CreateSolidBrush must be released with DeleteObject, or they leak.
    ''' SelectObject returns the object it replaced, and that object should go back into the device
    ''' context before the brush is deleted.
    ''' </summary>
    Public Declare Function DeleteObject Lib "gdi32" (ByVal hObject As Integer) As Integer
    ''' <summary>
    ''' ExtFloodFill paints with whichever brush is currently selected into hDC. Its result is zero
    ''' when the fill cannot be done, for example when the start point lies outside the clipping
    ''' region.
    ''' </summary>
    Public Declare Function ExtFloodFill Lib "gdi32" (ByVal hDC As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal crColor As Integer, ByVal wFillType As Integer) As Integer
    Public Declare Function SelectObject Lib "gdi32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Public Declare Function CreateSolidBrush Lib "gdi32" (ByVal crColor As Integer) As Integer
    ''' <summary>
    ''' Ellipse and Pie draw inside the bounding rectangle X1,Y1 to X2,Y2, outlined with the
    ''' selected pen and filled with the selected brush. For Pie, the wedge runs counter-clockwise
    ''' from the radial through X3,Y3 to the radial through X4,Y4.
    ''' </summary>
    Public Declare Function Ellipse Lib "gdi32" (ByVal hDC As Integer, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer
    Public Declare Function Pie Lib "gdi32" (ByVal hDC As Integer, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal X3 As Integer, ByVal Y3 As Integer, ByVal X4 As Integer, ByVal Y4 As Integer) As Integer
    Public Declare Function GetUserDefaultLCID Lib "kernel32" () As Integer

    ''' <summary>
    ''' AddFontMemResourceEx installs font data from an unmanaged memory block for this process only
    ''' and writes the number of fonts added into pcFonts. It returns IntPtr.Zero on failure.
    ''' SetLastError:=True lets Marshal.GetLastWin32Error report the cause, and being Private, only
    ''' code in Module1 can call it.
    ''' </summary>
    <DllImport("Gdi32.dll", EntryPoint:="AddFontMemResourceEx", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function AddFontMemResourceEx(ByVal pbFont As IntPtr, ByVal cbFont As Integer, ByVal pdv As Integer, ByRef pcFonts As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' ShellExecuteA opens a file or document with its associated action. A return value greater
    ''' than 32 means success, while 32 or less is an error code.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' GetDesktopWindow returns the handle of the desktop window, a valid top-level handle that can
    ''' serve as the hWnd owner argument for calls such as ShellExecute.
    ''' </summary>
    Public Declare Function GetDesktopWindow Lib "user32" () As Integer

End Module
