' Holds the module's shared, program-wide state and a few helpers that read or write it: flags,
' counters, lookup arrays, colours and fonts are created once at load and read by every form. The
' helpers fall into three groups. Some format values for display: a byte size, and the screen's
' aspect ratio. One posts a review message to the program's website. The rest use explicit FTPS
' through FluentFTP to download startup notices and arbitrary text files, or to rename a remote
' file. Each FTPS helper opens its own connection, disconnects on every exit path, and turns any
' failure into a plain return value instead of an exception. The startup reader resets four shared
' result strings to the sentinel "XXX" before downloading, so callers test for that sentinel.
Imports System.Text
Imports System.Text.RegularExpressions
Imports FluentFTP
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Net
Imports System.IO
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.Constants
Imports Microsoft.VisualBasic.Strings
Partial Module Module1
    Public JoePicHolder As System.Windows.Forms.Label() = {}

    Public ShowAVG As Boolean = False
    Public ShowIndividualAvg As Boolean = False
    Public TempBlack As Boolean = False
    Public MinPlaywidth As Integer = 0
    Public TwinHigh As Boolean = True
    Public PtimeDBLheight As Integer = 22
    Public BryanVenue As Boolean = True
    Public TimerColor As Color = Color.White
    Public TimerColorHot As Color = Color.Yellow
    Public PremClosing As Boolean = False
    Public WhoIsLeft As String = ""
    Public TimerOnline As Boolean = False
    Public NewSpotHandling As Boolean = True
    Public DonLiebe As Boolean = True
    Public JasonD As Boolean = True
    Public ShaylaFR As Boolean = True
    Public Shayla As Boolean = True
    Public FargoFetch As Boolean = False
    ''' <summary>
    ''' Prefix of every remote path that FTPSReadStartup builds, so it must start with "/" and carry
    ''' no trailing slash, because the built paths add "/update/" and "/license/..." directly after
    ''' it.
    ''' </summary>
    Public ServerRoot As String = "/public_html"
    Public FluentUp As Boolean = True
    Public NoFussError As Boolean = False
    Public FTPSdownloadErrmessage As String = ""
    Public FTPSuploadErrmessage As String = ""
    Public FTPSfileexistMessage As String = ""
    Public FTPSnewUpdate As Boolean = False
    Public DownloadDone As Integer = 0
    Public FTPSLastModified As String = ""
    Public FTPSLastBUModified As String = ""
    Public PassingSize As Long = 0
    ''' <summary>
    ''' These four fields hold the sentinel "XXX" until FTPSReadStartup replaces them with
    ''' downloaded text; that method resets all four to "XXX" at the start of every call, so a stale
    ''' value never survives a new read.
    ''' </summary>
    Public NEWFEATUREread As String = "XXX"
    Public BLOCKINGread As String = "XXX"
    Public REGMESSread As String = "XXX"
    Public NREGMESSread As String = "XXX"
    Public PhilCHIP As Boolean = True
    Public CHIPmemWarn As Boolean = False
    Public StopBUretrieve As Boolean = False
    Public LongName As Boolean = False
    Public LongNameFirstRelease As Integer = 4100
    Public ELOsupME As Boolean = False
    Public IsEloLogEmpty As Boolean = False
    Public DetailStr As String = ""
    Public WarnELOcopied As Boolean = False
    Public CleanCell1 As String = ""
    Public CleanCell2 As String = ""
    Public PUnewSkillwhenSetup As Boolean = True
    Public LoadLongUpgradeForce As Boolean = False
    Public GivenName As String = ""
    Public FamName As String = ""
    Public NewWinUpOption As Boolean = True
    Public TellOnceNegPrize As Boolean = False
    Public TellErr As Boolean = False
    Public MoveUpCHIP As Boolean = True
    Public AppendELOdenied As Boolean = False
    Public Test180527 As Boolean = True
    Public IngX As String = ".csv"
    Public FargoSubmissionProblem As Integer = 0
    Public MgrPLRreplace As Boolean = False
    Public ForcePicOff As Boolean = False
    Public ForceFlagOff As Boolean = False
    Public BannerPrep1 As Integer = 0
    Public BannerPrep2 As Integer = 0
    Public HelpFromMyBox As Boolean = False
    Public ServerUnderMaintenance As Boolean = False
    Public FarWarn As String = "IMPORTANT: This action only corrects the Winner/Loser data submitted to Fargo for this match, and does not adjust the CHIP count or position of the players, which can be done manually using drag-n-drop and the right-click management menu.  Note that changes are no longer permitted once the event results are submitted to Fargo."
    Public CloudZip As Boolean = True
    Public NewUp As Boolean = True
    Public ImBanner1 As String = ""
    Public ImBanner2 As String = ""
    Public MinPlayerForSubmission As Integer = 7
    Public CHIPtwosome As Boolean = True
    Public ChipStyleInUse As Integer = 0
    Public LogoFromPoolHall As String = ""
    Public ProcessingCHIPBB As Integer = -1
    Public CHIPhighStack As Boolean = False
    Public MaxBuyBackChips As Integer = 6
    Public CHIPBBack As Boolean = True
    Public MatchStartDimension As Integer = 1300
    Public MaxChip As Integer = 12
    Public TextCost As String = ""
    Public MySMSgateway As String = ""
    Public MySMSadvanced As Boolean = False
    Public MySMSHideAuto As Boolean = False
    Public OptINwarning As Boolean = False
    Public MakingNewBluePrint As Boolean = False
    Public BATTLEready As Boolean = True
    Public LoadingSet As Boolean = False
    Public FargoRoundRobinReadyVersion As Integer = 4100
    Public FargoSubmit_FailMessage As String = ""
    Public UploadFile_FailMessage As String = ""
    Public AutoScrollOn As Boolean = True
    Public AutoScrollActive As Boolean = False
    Public CurStat As Integer = -1
    Public StatLock As Integer = -1
    Public DatabaseUpdateHit As Boolean = False
    Public MinScreenWidth As Integer = 1024
    Public TIDjustEmailed As String = ""
    Public QAtested As Integer = 0
    Public QuickUpdateCheck As Boolean = True
    Public BusySwitchingRound As Boolean = False
    Public FrmFindSuccess As Boolean = False
    ''' <summary>
    ''' Visual Basic array declarations give the upper bound, not the count, so ingParam has 15
    ''' slots (0 to 14) and ingComm has 11; the same holds for every sized array in this module.
    ''' </summary>
    Public ingParam(14) As String
    Public ingComm(10) As String
    Public WaitIsHidden As Boolean = False
    Public CheckInFromPool As Boolean = False
    Public CheckIn As Boolean = False
    Public DoCallSoundOn As Boolean = True
    Public SplittingScreen As Boolean = False
    Public ManualWidthInfo As Boolean = False
    Public ManualWidth As Double = 0
    Public TheStack As String = ""
    Public DidYouSee(29) As Boolean
    Public Rebuilding As Boolean = False
    Public CancelMonitorMove As Boolean = False
    Public LastNoticeSessionUpload As String = ""
    Public CHIPpos(8) As String
    Public WelcomeReport As String = ""
    Public Single5Name As String = ""
    Public HTTPTimeOut As Integer = 5000
    Public FirstDatabaseIssue As String = ""
    Public FromBlueCard As Boolean = False
    Public XPerf1 As String = ""
    Public XPerf2 As String = ""
    Public APerf1 As String = ""
    Public APerf2 As String = ""
    Public LegacyHelp As Boolean = True
    Public ChipName As String = "Chip"
    Public ChipNameC As String = "CHIP"
    Public RecordedCHIPMatchCount As Integer = 0
    Public RecordedMatchCount As Integer = 0
    Public FargoAccessedFromPreviousLog As Boolean = False
    Public UploadDebugMessage As String = ""
    Public FromDataB As Boolean = False
    Public WarnNewElo As Boolean = True
    ''' <summary>
    ''' Fixed-size lookup tables like this one start zero-filled; nothing in this module fills them.
    ''' </summary>
    Public SKAtoElo(11) As Short
    Public WantMembership As Boolean = False
    Public FarGO_ON As Boolean = False
    Public CSVpath As String = ""
    Public EloForce As Boolean = True
    Public InjectAlt As Boolean = True
    Public IPhasFixRotation As Boolean = False
    Public EloLogAll As String = ""
    Public EloReport As String = ""
    Public EloGamesLogged As Integer = 0
    Public EloStartupValue As Integer = 0
    Public EloLastGameLogged As Integer = 0
    Public EloLastEvent As String = ""
    Public ELO_ON As Boolean = True
    Public EloHasChangedSinceREG As String = ""
    Public TopODDS(6) As Short
    Public TopODDSname(6) As String
    Public KeepOnTop As Boolean = True
    Public DisplaySkill As Boolean = True
    Public KeyFactorConstant As Integer = 30
    Public NewEloChar As Char = "≈"c
    Public ForceEloChar As Char = "!"c
    Public CanScoreBeEdited As Boolean = False
    Public frmRaceFromMenuMess As Boolean = False
    Public VersionForSubmit As Integer = 0
    Public FRQAtestedTO As String = ""
    Public VersionNote As String = ""
    Public VersionStop As String = ""
    Public SMSkeyID As String = ""
    Public SMSkeyID2WUSA As String = ""
    Public PARAMFREE12 As String = ""
    Public REVIEWPROMOTION As String = ""
    Public KeepLabMid As String = ""
    Public MaxSubmitDelay As Integer = 10
    Public TTLbuyB As Integer = 0
    Public TableSizeSelectionON As Boolean = False
    Public EloRateON As Boolean = True
    Public FargoBackOk As Color = Color.Silver
    Public FargoBackBad As Color = Color.IndianRed
    Public FargoOnlineFRreset As Boolean = False
    Public UploadingFinalFargo As Boolean = False
    Public UploadingFinalFailed As Boolean = False
    Public SubmitFargoFailed As Boolean = False
    Public FairMatchPrep As Boolean = False
    Public EqualMatchPrep As Boolean = False
    Public EloUpdateSkill As Boolean = False
    Public RunningCHIPsim As Boolean = False
    Public RunningCHIP20sim As Boolean = False
    Public DoubleID As String = "Twosome"
    Public ShowLogin As Boolean = False
    Public NewFeature As String = ""
    Public IDnotRecordedAtBudtour As Boolean = False
    Public Suspicious As Boolean = False
    Public BringLog As Boolean = False
    Public TrueReg As Boolean = False
    Public ParticipationTicket As Boolean = True
    Public PrintingBlankSS As Boolean = False
    Public MinBuyBack As Integer = 2
    Public DolSign As String = ""
    Public ScreenBreak As Boolean = False
    Public AllowSkillInScotch As Boolean = True
    Public WinNextWithWinnerCall As Boolean = False
    Public ScotchEnabled As Object = True
    Public Pop19Text As String = ""
    Public RRjustAssigned As Boolean = False
    Public HasCustomRatingLetter As Boolean = False
    Public FargoLink As String = ""
    Public IsConnectedAtStartup As Boolean = False
    Public ConnectionIsSlow As Long = 0
    Public AutoRegisterEnabled As Boolean = True
    Public UseNewPrinterNameSetting As Boolean = True
    Public SkillVar(6) As String
    Public SkillVarShort(6) As String
    Public IHaveMasterDatabaseCopy As Boolean = False
    Public SmallCStatHead(24) As String
    Public SkipSound As Boolean = False
    Public CorrectDatabase As Boolean = True
    Public PointScoringSingleAvailable As Boolean = True
    Public Substitutes As Integer = 2
    Public LoadingDataRR As Boolean = False
    Public LastSheetOpen As String = ""
    Public CorruptedTourney As String = ""
    Public HistoryFail As Boolean = False
    Public KeepFlashing3 As Boolean = False
    Public FromMNUcall As Boolean = False
    Public MaxRaceAllowed As Integer = 39
    Public FromRRsheet As Integer = 0
    Public LogIgnoreByeTable As Boolean = False
    Public SkipVirginCheck As Boolean = False
    Public LoserSideMessage As String = ""
    Public PointedNextByeIndex As Integer = 0
    Public CarryingGuyLate As Boolean = False
    Public RRdefaultRace As Integer = 7
    Public RRredrawing As Boolean = False
    Public GameCommentInfo As Boolean = True
    Public RRPlayFore As Color = Color.White
    Public ScoreColor As Color = Color.White
    Public WarnDataUserOnce As Boolean = False
    Public FTPSaccess As String = "Prm\Birs\.3--"
    Public DatabaseIDwith As String = ""
    Public PassCar_Name As String = ""
    Public UseNewPoint As Boolean = True
    Public MyAuction As String = ""
    Public TellMiniPanLeft As Boolean = False
    Public ShuffleAutoUpload As Boolean = True
    Public BusyShuffling As Boolean = False
    Public CheckFailMessage As String = ""
    Public BadDPI As Boolean = False
    Public CantLoadLogo As Boolean = False
    Public FetchedLogoPoolhall As Boolean = False
    Public BringWelcome As Boolean = False
    Public HTMLmore As String = ""
    Public WhoIsRightCaller As Boolean = False
    Public TotalSchedLine As Integer = 0
    Public TotalMatchWEB As Integer = 0
    Public CountMatchEnded As Integer = 0
    Public CountGamePlayed As Integer = 0
    Public SimPicVariety As Integer = 17
    Public GrantByeToTop As Boolean = True
    Public UpLine(128) As Short
    Public TomPic(128) As Short
    Public AlwaysSingle As Boolean = False
    Public GettingNewHelp As Boolean = False
    Public TextShort As String = ""
    Public Loading As Boolean = True
    Public TableSponsorClick As Integer = 0
    Public BBDecline As String = "Buy-Back" & vbCrLf & "Decline"
    Public BBuyYetFalseMess As String = ""
    Public RunningTest As Boolean = False
    Public LoserToBB As Integer = 0
    Public BrackTop(20, 2) As Short
    Public ModName As String = "Modified"
    Public CountFlag As New Countries
    Public FC As New System.Drawing.FontConverter
    Public AutoUpload As Boolean = False
    Public TextOptionThisSession As Integer = 0
    Public MODcutAt As Integer = 0
    Public MODcutoff As Integer = 0
    Public MODAfter1 As Integer = 0
    Public MODAfter2 As Integer = 0
    Public MODLanding1 As Integer = 0
    Public MODLanding2 As Integer = 0
    Public MODLast1 As Integer = 0
    Public MODLast2 As Integer = 0
    Public ModStartLabNumber As Integer = 0
    Public ModTopLabQty As Integer = 0
    Public FlipMessage As String = ""
    Public OldTourType As Integer = 0
    Public PanPattern As Integer = 0
    Public ByeName As String = "Bye"
    ''' <summary>
    ''' One shared Random instance for the whole program; reusing it avoids the repeated sequences
    ''' that creating several Random objects in quick succession can give, because each is seeded
    ''' from the clock.
    ''' </summary>
    Public objRandom As New System.Random
    Public WhoIsXTop As Integer = 0
    Public WhoIsRight As Boolean = False
    Public SinglePosTOP As Integer = 0
    Public FirstRootPast493 As Integer = 0
    Public RankPosX(21) As Short
    Public DBLRankMOD(21) As Short
    Public GetRankMOD(21) As Short
    Public PosiMOD(21) As String
    Public PosiHEAD(21) As String
    Public PosiMODT(21) As Short
    Public RackPrio(24, 2) As Short
    Public HistFirstRootPast493 As Integer = 0
    Public HistRankPosX(21) As Short
    Public HistDBLRankMOD(21) As Short
    Public HistGetRankMOD(21) As Short
    Public HistPosiMOD(21) As String
    Public HistPosiHEAD(21) As String
    Public HistPosiMODT(21) As Short
    Public FirstRootVisible As Integer = 0
    Public BuildHTML As Boolean = False
    Public PromoOn As Boolean = False
    Public MemberFeatures As String = ""
    Public ShootUpResponse As String = ""
    Public Outof16 As Boolean = False
    ''' <summary>
    ''' Shared form-field collection reused by FireEmail, which clears it before adding its two
    ''' fields; anything else that fills it must expect FireEmail to wipe it.
    ''' </summary>
    Public myNameValueCollection As New System.Collections.Specialized.NameValueCollection
    Public DebugCount As Integer = 0
    Public GangX As Integer = 0
    Public GangXOffset As Integer = 0
    Public CommitOffset As Integer = 0
    Public SeenIt As Boolean = False
    Public SCgang(6, 20, 20) As Short
    ''' <summary>
    ''' Declared with upper bound -1, so it starts as an empty, non-null array of frmGang that can
    ''' be grown later.
    ''' </summary>
    Public FDC(-1) As frmGang
    Public ContextTable As Integer = 0
    Public Texting As String = ""
    Public HAScarrier As Boolean = True
    Public MaxBPOOLticket As Integer = 25
    Public SMScellOnly As String = ""
    Public SMScountry As String = ""
    Public SMSserving As String = ""
    Public PARAMFREE8 As String = ""
    Public RRSheetIsUp As Boolean = False
    Public LGscoreIsUp As Boolean = False
    ''' <summary>
    ''' Machine name with a leading "*", for example "*FRONTDESK" on a computer named FRONTDESK.
    ''' </summary>
    Public MyComp As String = "*" & System.Environment.MachineName.ToString
    Public SkipCheckBase As Boolean = False
    Public ShowSkill As Boolean = True
    Public BuffBot As Integer = 32
    Public PickLate As Boolean = False
    Public MultiMonitor As Boolean = False
    Public RaceX As Integer = 0
    Public RaceY As Integer = 0
    Public FontOn As Integer = 0
    Public FontCount As Integer = 10
    Public RRGX As Integer = 0
    Public RRGY As Integer = 0
    Public LGX As Integer = 0
    Public LGY As Integer = 0
    Public SQLX As Integer = 0
    Public SQLY As Integer = 0
    Public TourX As Integer = 0
    Public TourY As Integer = 0
    Public CalcX As Integer = 0
    Public CalcY As Integer = 0
    Public SQLloading As Boolean = False
    Public FromAliasCheck As Boolean = False
    Public IDvalid As Boolean = False
    Public UploadFromIFrame As Boolean = False
    Public VarStat As String = ""
    Public BotMin As Boolean = False
    Public StopScr As Boolean = False
    Public TourIsUp As Boolean = False
    Public Frozen As Color = Color.Snow
    ''' <summary>
    ''' Alpha 200 of 255 makes these backgrounds partly transparent over whatever is painted behind
    ''' them.
    ''' </summary>
    Public FrozenBack As Color = Color.FromArgb(200, 64, 0, 64)
    Public NonFrozenBack As Color = Color.FromArgb(200, 58, 58, 58)
    ''' <summary>
    ''' Initialised from NonFrozenBack, which works because module fields are initialised in
    ''' declaration order and NonFrozenBack is declared above; Color is a structure, so later
    ''' changes to NonFrozenBack do not carry over.
    ''' </summary>
    Public PlaytimeRRBackColor As Color = NonFrozenBack
    Public BrandNew As Boolean = False
    Public League(6) As Short
    Public TipOn As Boolean = False
    Public beepCounter As Integer = 0
    Public TabOX(64) As Short
    Public NewTourney As Boolean = False
    Public FromFirstTime As Boolean = False
    Public FromDoWeRegisterNow As Boolean = False
    Public InSqueezeMode As Boolean = False
    Public PosLblIndex(21) As Short
    Public IsDud As Boolean = False
    Public IamScrolling As Boolean = False
    Public TabSCLow As Boolean = False
    Public ResultReadWeb As Boolean = False
    Public GoodLoad As Boolean = False
    Public LASTADOBE As Integer = 0
    Public ShowRound As Boolean = False
    Public ShowPrize As Boolean = False
    Public ConnTypeOnline As Boolean = False
    Public ModifiedON As Boolean = True
    Public SqueezeEnabled As Boolean = False
    Public TabNumOff As Color = Color.LightGray
    Public TabNumOn As Color = Color.OrangeRed
    Public GoodUpload As Boolean = False
    Public CrampLevel As Integer = 2
    Public ShowSchedule As Boolean = True
    Public CheckRegRemoteOnly As Boolean = False
    Public SneekErr As Boolean = False
    Public GamePlay(3) As String
    Public TeamON As Boolean = True
    Public TimeFont As Font = CustomFont.GetInstance(8.0F, FontStyle.Bold)
    Public TimeFontSM As Font = CustomFont.GetInstance(7.0F, FontStyle.Bold)
    Public ClockChar As Char = "T"c
    Public TeamArray(10) As String
    Public MaxTable As Integer = 64
    Public TableOff As Integer = 0
    Public PostStripVersion As String = ""
    Public strIPVersion As String = System.Windows.Forms.Application.ProductVersion
    Public strIPVersionShort As Integer = 0
    Public FromPoolBulletClick As Boolean = False
    Public CompileEmergencyCut As Boolean = False
    Public ResultList As String = ""
    Public RankList As String = ""
    Public RosterList As String = ""
    Public SchedList As String = "NA"
    Public FromTest As Boolean = False
    Public OneCallError As Boolean = False
    Public PopFargo As Boolean = False
    Public FromWelcome As Boolean = False
    Public LastSQL As Integer = 0
    Public PassConnState As Boolean = False
    ''' <summary>
    ''' Index 0 is blank so a finishing-group number can index the table directly. DR splits places
    ''' into finer groups (DR(7) is "9 to 12th"). DS doubles each group (DS(4) is "5 to 8th") and
    ''' leaves indexes 9 to 14 empty, so both arrays have the same length, 15.
    ''' </summary>
    Public DR() As String = {"", "1st place", "2nd place", "3rd place", "4th place", "5th - 6th", "7th - 8th", "9 to 12th", "13 to 16th", "17th to 24th", "25th to 32nd", "33rd to 48th", "49th to 64th", "65th to 96th", "97th to 128th"}
    Public DS() As String = {"", "1st place", "2nd place", "3rd - 4th", "5 to 8th", "9 to 16th", "17 to 32nd", "33 to 64th", "65 to 128th", "", "", "", "", "", ""}
    Public Dev As Boolean = True
    Public LoadingComp As Boolean = False
    Public UpdateHandicap As Boolean = False
    Public WeHaveBorder As Boolean = False
    Public IsValidTemp As Boolean = False
    Public FromTour As Boolean = False
    Public CurUpdate As String = ""
    Public AbortSQL As Boolean = False
    Public UserFileLogged As Boolean = False
    Public ExpiryNum As Integer = 0
    Public IngDyn(7) As Short
    ''' <summary>
    ''' These fonts are built once and shared by every form that uses them; disposing one through
    ''' any control would break all other users, so callers must not dispose them.
    ''' </summary>
    Public Consolas8 As New Font("CONSOLAS", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Consolas8B As New Font("CONSOLAS", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Consolas9B As New Font("CONSOLAS", 9.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Consolas10B As New Font("CONSOLAS", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Consolas12B As New Font("CONSOLAS", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Courier7B As New Font("Courier New", 6.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Courier7 As New Font("Courier New", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Courier8 As New Font("Courier New", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Courier8B As New Font("Courier New", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Courier9 As New Font("Courier New", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Courier9B As New Font("Courier New", 9.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public Courier10 As New Font("Courier New", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Courier10B As New Font("Courier New", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontA7 As New Font("Arial", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA7B As New Font("Arial", 6.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontA7S As New Font("Arial", 6.75F, FontStyle.Strikeout, GraphicsUnit.Point, CType(0, Byte))
    Public FontA8 As New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA8B As New Font("Arial", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontA9 As New Font("Arial", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA9B As New Font("Arial", 9.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontA10 As New Font("Arial", 10.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA10U As New Font("Arial", 10.0F, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
    Public FontA10B As New Font("Arial", 10.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontA12 As New Font("Arial", 12.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA12B As New Font("Arial", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' If a named family such as "Small Font" or "Terminal Font" is not installed, System.Drawing
    ''' quietly substitutes a default family instead of throwing, so these fonts may render in a
    ''' different face.
    ''' </summary>
    Public FontA6 As New Font("Small Font", 6.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA5 As New Font("Small Font", 5.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontA4 As New Font("Small Font", 4.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontSM7 As New Font("Small Font", 7.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontSMB7 As New Font("Small Font", 7.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontTM6 As New Font("Terminal Font", 7.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontTM7 As New Font("Terminal Font", 7.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public FontTM8 As New Font("Terminal Font", 8.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public narrowFont As New Font("Arial Narrow", 8.25F, FontStyle.Bold)
    Public PlaytimeFontSM As New Font("Arial Narrow", 6.75F, FontStyle.Bold)
    Public FontVER14B As New Font("Verdana", 14.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public FontVER10B As New Font("Verdana", 10.0F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
    Public SkipFire As Boolean = False
    Public KnockIm(64) As Short
    Public KeepTime(255, 2) As Short
    Public Grim(65) As Short
    Public WeekDN(7) As String
    Public ABC(6) As String
    Public ColParse(15, 2) As Short
    Public ColHead(14) As String
    Public ColStatic(14) As String
    Public FromLGscore As Boolean = False
    Public XP(32) As String
    Public offSQL As Boolean = False
    Public SQLbase As New SQLdata
    Public Fargo As New frmFargo
    Public PassUboundWheel As Integer = 0
    Public RaceDesc(16) As String
    Public RaceDescShort(16) As String
    Public HouseCutPer(7) As Short
    Public WRating(11) As String
    Public WRatingX(11) As String
    Public SchemeCol(7) As Color
    Public FntFC As New PrivateFontCollection
    Public ColHolder(7) As Color
    Public Dprize(14) As String
    Public Dplace(14) As String
    Public Dplayer(14) As String
    Public Wave(9) As String
    Public ShortWave(9) As String
    Public b(8) As String
    Public A(8) As String
    Public SetStringVal As Boolean = False
    Public GetR(14) As Short
    Public MonthID(12) As String
    Public ColS(7) As Color
    Public FennerenCalcD(7, 8) As Double
    Public FennerenCalcS(5, 8) As Double
    Public SEX(3) As String
    Public PlayManTL(10) As Short
    Public PlayMTL(10) As Short
    Public PMINT(10) As Short
    Public RobinSpin As Integer = 0
    Public RobinRound As Integer = 0
    Public StartList(128) As Short
    Public Tom(128) As String

    ''' <summary>
    ''' Formats a byte count as KB with two decimals. It switches to MB once the size reaches 900
    ''' KB, so a value never shows as four-digit KB.
    ''' </summary>
    Public Function ReadableSize(ByVal MySize As Long) As String
        Dim RS As String = ""
        ' The / operator does Double division, so no rounding happens before the test. Example:
        ' 921600 bytes is exactly 900 KB and gives "0.88 MB", while 500000 bytes is about 488.3 KB
        ' and gives "488.28 KB". Zero or negative sizes fall through to the KB branch.
        If MySize / 1024 >= 900 Then
            RS = Strings.Format(MySize / 1024 / 1024, "0.00") + " MB"
        Else
            RS = Strings.Format(MySize / 1024, "0.00") + " KB"
        End If
        Return RS
    End Function

    ''' <summary>
    ''' Compares a width and height against a 16 : 7.4 shape and pops a message naming the value to
    ''' reduce; when the pair already matches exactly, no message appears.
    ''' </summary>
    Public Function RTNeedratio(ByVal TW As Short, ByVal TH As Short) As String
        ' Example: with TW 1600, the target height is 1600 / 16 * 7.4 = 740. A TH of 800 asks to
        ' reduce height to 740. A TH of 700 asks to reduce width to 700 / 7.4 * 16, about 1513.5.
        If TH > TW / 16 * 7.4 Then
            RC = MsgBox("Reduce height to " + CStr(TW / 16 * 7.4))
        ElseIf TH < TW / 16 * 7.4 Then
            RC = MsgBox("Reduce width to " + CStr(TH / 7.4 * 16))
        End If
    End Function

    ''' <summary>
    ''' Describes the drawing area to the right of the table panel as a pixel size plus a "16:x"
    ''' ratio. Any runtime error makes it fall back to the size-only text.
    ''' </summary>
    Public Function RTratio() As String

        On Error GoTo L1
        Dim W As Integer = Lwidth - Pool.panTable.Width
        Dim H As Integer = Pool.PanScreen.Height
        ' FirstRatio is the number of pixels per sixteenth of the width, and SecondRatio is the
        ' height measured in those units. Example: W 1600 and H 900 give FirstRatio 100 and
        ' SecondRatio 9.0, shown as "Ratio: 16:9".
        Dim FirstRatio As Decimal = System.Math.Round((W / 16) * 1, 1)
        ' A width under 0.05 pixels per sixteenth rounds FirstRatio to 0, so Decimal.Divide
        ' throws. The error handler then jumps to L1 and resumes at L0, which returns the text
        ' without a ratio.
        Dim SecondRatio As Decimal = System.Math.Round(Decimal.Divide(H, FirstRatio), 1)
        Return W & " pixels wide by " & H & " pixels high (Ratio: 16:" & Trim(SecondRatio.ToString) & ")."
L0:
        Return W & " pixels wide by " & H & " pixels high."
' Resume clears the pending error before L0 returns. If the error struck before W and H were set,
' L0 reports them as 0.
L1:
        Resume L0
    End Function

    ''' <summary>
    ''' Posts a review message and subject as form fields to the website's Rvw.php script. It
    ''' returns "SUCCESS" only when the server body is exactly that word. Any other body becomes
    ''' "FAILED " followed by that body, and any exception becomes "FAILED " with the error number
    ''' and description.
    ''' </summary>
    Public Function FireEmail(ByVal MyBody As String, ByVal TheSubject As String) As String
        Dim Answer As String = ""
        ' Prefixes the caller's body with version and program identifiers and the session user, so
        ' the server side can tell who sent each review.
        Dim RVWbody As String = MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & " " & SessionUser & " " & MyBody
        On Error GoTo SendMail
        ' The collection is module-wide, so it is cleared first; otherwise fields from an earlier
        ' call would be posted again as duplicates.
        myNameValueCollection.Clear()
        myNameValueCollection.Add("RVW_Review", RVWbody)
        myNameValueCollection.Add("MY_Subject", TheSubject)
        Using Client As New System.Net.WebClient()

            ' PubWebsite is joined directly with "sms/Rvw.php", so it must supply the host and the
            ' separator that precedes "sms/".
            TempURL = "https://" & PubWebsite & "sms/Rvw.php"
            Dim ResponseBytes() As Byte = Client.UploadValues(TempURL, "POST", myNameValueCollection)
            ' The raw reply is also kept in ShootUpResponse, so other code can inspect the last
            ' server answer after this call.
            ShootUpResponse = New System.Text.UTF8Encoding().GetString(ResponseBytes)
            Select Case ShootUpResponse
                ' The match is exact and case-sensitive, so a reply with trailing whitespace or a
                ' newline counts as a failure.
                Case "SUCCESS"
                    Answer = "SUCCESS"
                Case Else
                    Answer = "FAILED " & ShootUpResponse
            End Select
            Return Answer
        End Using
' Reached only through On Error. Leaving the Using block this way still disposes the WebClient.
SendMail:
        Return "FAILED " & CStr(Err.Number) & " " & Err.Description
    End Function

    ''' <summary>
    ''' Connects once over explicit FTPS and downloads up to three small text files into shared
    ''' fields: feature notes for this version, a blocking notice keyed by a scrambled id, and a
    ''' registration message. Each fetch checks existence before downloading.
    ''' </summary>
    Public Function FTPSReadStartup() As Boolean
        Dim GetFiles(5) As String

        ' Slot 0 is never used, so the paths sit at indexes 1 through 4.
        GetFiles(1) = ServerRoot & "/update/" & strIPVersion & ".txt"
        GetFiles(2) = ServerRoot & "/license/licensex/" & Trim(Scramble(hidenum, False)) + "X.txt"

        GetFiles(3) = ServerRoot & "/license/licensex/REGMESS.txt"
        GetFiles(4) = ServerRoot & "/license/licensex/NREGMESS.txt"

        NEWFEATUREread = "XXX"
        BLOCKINGread = "XXX"
        REGMESSread = "XXX"
        NREGMESSread = "XXX"
        Dim Content As Byte()
        Content = Nothing
        ' The host and both credentials come from module-level values passed through decrypt; this
        ' method only passes them on to FtpClient.
        Using client As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3))
            Try

                ' Explicit mode starts on the plain control port and upgrades to TLS, which is
                ' what the server is expected to accept.
                client.Config.EncryptionMode = FtpEncryptionMode.Explicit
                client.Config.ValidateAnyCertificate = False

                client.Connect()
                ' Feature notes are fetched only while no local copy for this version exists under
                ' GamePath & MediaPath, so they stop being downloaded once a local file is
                ' present.
                If File.Exists(GamePath & MediaPath & strIPVersion & ".txt") = False Then
                    Content = Nothing
                    If client.FileExists(GetFiles(1)) Then
                        ' DownloadBytes fills Content by reference and returns False on failure,
                        ' in which case the field keeps its "XXX" sentinel.
                        If client.DownloadBytes(Content, GetFiles(1), 0) = True Then
                            NEWFEATUREread = Encoding.UTF8.GetString(Content)
                        End If
                    End If

                End If
                ' Content is reset before each download so one file's bytes can never be decoded
                ' in place of another's.
                Content = Nothing
                If client.FileExists(GetFiles(2)) Then

                    If client.DownloadBytes(Content, GetFiles(2), 0) = True Then
                        BLOCKINGread = Encoding.UTF8.GetString(Content)
                    End If
                End If
                Content = Nothing
                If client.FileExists(GetFiles(3)) Then
                    If client.DownloadBytes(Content, GetFiles(3), 0) = True Then
                        REGMESSread = Encoding.UTF8.GetString(Content)
                    End If
                End If
                client.Disconnect()
                ' True means the session finished without an exception. It does not mean any file
                ' was found; callers must check each field for "XXX".
                Return True
            Catch ex As Exception
                client.Disconnect()
                Return False
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Downloads one remote file over FTPS and returns its text decoded as UTF-8. The path in
    ''' FileURI is used exactly as given.
    ''' </summary>
    Public Function FTPSReadOnline(ByVal FileURI As String) As String

        Dim Content As Byte()
        Content = Nothing
        Using client As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3))
            Try

                client.Config.EncryptionMode = FtpEncryptionMode.Explicit
                client.Config.ValidateAnyCertificate = False

                client.Connect()

                ' A missing file, a failed download and an exception all return "XXX". A file
                ' whose real content is exactly "XXX" therefore cannot be told apart from a
                ' failure.
                If client.FileExists(FileURI) Then
                    If client.DownloadBytes(Content, FileURI, 0) = True Then
                        ' Disconnect is called on each branch before returning, so the connection
                        ' is closed even though Using would also dispose the client.
                        client.Disconnect()
                        Return Encoding.UTF8.GetString(Content)
                    Else
                        client.Disconnect()
                        Return "XXX"
                    End If
                Else
                    client.Disconnect()
                    Return "XXX"
                End If

            Catch ex As Exception
                ' For one specific debug account, compared case-insensitively through UCase, the
                ' full exception text is shown in a message box before the "XXX" return; other
                ' users see nothing.
                If UCase(SessionUser) = "INGENLAB" Then
                    RC = MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "INGENLAB debug")
                End If
                client.Disconnect()
                Return "XXX"
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Renames a remote file within a single directory over FTPS. _URL is prepended unchanged to
    ''' both names, so it must end with the path separator; for example "/public_html/data/" plus
    ''' "a.txt" gives "/public_html/data/a.txt".
    ''' </summary>
    Public Function FTPSrenameFile(ByVal _URL As String, ByVal _Olname As String, ByVal _NewName As String) As Boolean
        Using client As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3))
            Try

                client.Config.EncryptionMode = FtpEncryptionMode.Explicit
                client.Config.ValidateAnyCertificate = False

                client.Connect()
                ' The old file is checked for existence first, so a missing source returns False
                ' instead of raising a server error.
                If client.FileExists(_URL & _Olname) Then
                    client.Rename(_URL & _Olname, _URL & _NewName)
                Else
                    client.Disconnect()
                    Return False
                End If

                client.Disconnect()
                ' True means Rename completed without throwing. Any exception during connect or
                ' rename is caught and returns False.
                Return True
            Catch ex As Exception
                client.Disconnect()
                Return False
            End Try
        End Using
    End Function

End Module
