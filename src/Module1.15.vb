Imports System.IO
Imports QRCoder
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports FluentFTP
Imports FluentFTP.Rules

Partial Module Module1
	''' <summary>
	''' Main runs startup in a fixed order. It fills lookup tables, settles the install, app-data
	''' and data folders, loads or creates settings, checks connectivity and updates, and then shows
	''' Pool modally. Main ends when Pool closes. DebugCount is bumped at checkpoints, so the error
	''' handler at Error1 can report roughly how far startup got before failing.
	''' </summary>
	Public Sub Main()
10360:	On Error GoTo Error1
		' winf and hinf hold how many 251-by-166 pixel cells fit across and down one screen's
		' working area; i walks the columns.
		Dim i, winf, hinf As Short
		' QuickVal walks AllScreens from zero, so it doubles as the first index of SCgang for each
		' screen.
		Dim QuickVal As Integer
		' GrabS collects the digits of the version string, and GrabN holds the one character under
		' test.
		Dim GrabS, GrabN As String
		' AllScreens is read once; its Length sets MultiMonitor and bounds the seat loop, so both
		' agree on the screen count.
		Dim AllScreens() As System.Windows.Forms.Screen
		' qp counts the seats marked free on each screen, and is later reused as the write index
		' into Grim.
		Dim qp As Short
		' DoubleToInt holds the current year, then is stepped up to name the following years'
		' Tourney folders.
		Dim DoubleToInt As Integer
		' r is reused three times: as the character index over the version string, as the outer
		' index when clearing seats, and finally to hold the whole seconds elapsed today.
		Dim r As Integer
		' a and b are the inner indexes used only to clear SCgang.
		Dim a, b As Short
70:		IsBeta = False
80:		AlCount = 0
		ScreenCount = 0

480:	MemberFeatures = ""


690:	If Len(MyComp) > 8 Then MyComp = Mid(MyComp, 1, 8)

700:	For i = 1 To 29 : DidYouSee(i) = False : Next i

850:	SkillVar(0) = ""
860:	SkillVar(1) = "SKILL-A"
870:	SkillVar(2) = "SKILL-B"
880:	SkillVar(3) = "8BL AVG"
890:	SkillVar(4) = "RTG"
900:	SkillVar(5) = "FARGO"
		' Index 6 is the Elo entry in both skill-label arrays.
		SkillVar(6) = "EloRate"

910:	SkillVarShort(0) = ""
920:	SkillVarShort(1) = "SKL-A"
930:	SkillVarShort(2) = "SKL-B"
940:	SkillVarShort(3) = "8BAVG"
950:	SkillVarShort(4) = "RTG"
960:	SkillVarShort(5) = "FARGO"
		' Every SkillVarShort label is at most five characters, while the SkillVar labels run up
		' to seven.
		SkillVarShort(6) = "Elo-R"


1030:	CHIPpos(1) = "Winner"
1040:	CHIPpos(2) = "Second"
1050:	CHIPpos(3) = "Third"
1060:	CHIPpos(4) = "4th"
1070:	CHIPpos(5) = "5th"
1080:	CHIPpos(6) = "6th"
1090:	CHIPpos(7) = "7th"
1100:	CHIPpos(8) = "8th"

1110:	TopODDS(0) = 50
1120:	TopODDS(1) = 55
1130:	TopODDS(2) = 60
1140:	TopODDS(3) = 65
1150:	TopODDS(4) = 70
1160:	TopODDS(5) = 75

1170:	TopODDSname(0) = "HOT"
1180:	TopODDSname(1) = "PAR"
1190:	TopODDSname(2) = "MED"
1200:	TopODDSname(3) = "FAIR"
1210:	TopODDSname(4) = "MILD"
1220:	TopODDSname(5) = "SOFT"


1240:	SKAtoElo(1) = 0
1250:	SKAtoElo(2) = 160
1260:	SKAtoElo(3) = 230
1270:	SKAtoElo(4) = 320
1280:	SKAtoElo(5) = 410
1290:	SKAtoElo(6) = 500
1300:	SKAtoElo(7) = 580
1310:	SKAtoElo(8) = 650
1320:	SKAtoElo(9) = 710
1330:	SKAtoElo(10) = 760
1340:	SKAtoElo(11) = 1200

		' GrabS must start empty because the loop below only appends to it.
		GrabS = ""

		'	FILTERING OUT LETTERS IN VERSION NUMBER FOR ONLINE VERIFICATION
1490:	For r = 1 To Len(strIPVersion)
1500:		GrabN = Mid(strIPVersion, r, 1)
1510:		Select Case GrabN
					' Only digits are kept; for example, "V3.1.2b" would leave "312".
					Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9" : GrabS = GrabS & Mid(strIPVersion, r, 1)
					' Letters, dots and any other characters are dropped without effect.
					Case Else
1520:		End Select
1530:	Next r
1540:	If Val(GrabS) > 30000 Then strIPVersionShort = 9999 Else strIPVersionShort = CShort(Val(GrabS))

1550:	OpenFargoReady = False
		' The digit string is capped before conversion so CShort cannot overflow. For example,
		' digits "31111" exceed 30000 and become 9999, while "3111" stays 3111. Round-robin Fargo
		' support is then turned on only when that number reaches FargoRoundRobinReadyVersion.
		If strIPVersionShort >= FargoRoundRobinReadyVersion Then RobinFargoReady = True Else RobinFargoReady = False

6000:	DebugCount += 1

6017:	AllScreens = System.Windows.Forms.Screen.AllScreens
6020:	If AllScreens.Length > 1 Then MultiMonitor = True

6021:	MaxCallWindow = 64



		'	CLEAR SEAT POSITIONS
6405:	For r = 1 To 6
6410:		For b = 1 To 20
6420:			For a = 1 To 20
6433:				SCgang(r, b, a) = 0
6440:			Next a
6450:		Next b
6460:	Next r
6465:	qp = 0


6470:	DebugCount += 1


		'	MANAGE SCREEN WIDTH AND HEIGHT ARRAY
		'	INITIATE AVAILABLE SEAT LIST
6500:	For QuickVal = 0 To AllScreens.Length - 1
6503:		qp = 0
6504:		winf = CShort(AllScreens(QuickVal).WorkingArea.Width \ 251) : hinf = CShort(AllScreens(QuickVal).WorkingArea.Height \ 166)
6505:		For i = 1 To CShort(IIf(winf > 20, 20, winf))
6510:			For r = 1 To CShort(IIf(hinf > 20, 20, hinf))
6540:				SCgang(QuickVal, i, r) = -1 : qp += 1
6666:			Next r
6667:		Next i
6668:	Next QuickVal


6670:	Comma = False


6900:	DebugCount += 1


6910:	Locale = If(Environment.OSVersion.Platform = PlatformID.Win32NT, GetUserDefaultLCID(), Globalization.CultureInfo.CurrentCulture.LCID)

7002:	League(1) = 759
7003:	League(2) = 2579
7004:	League(3) = 6809
7005:	League(4) = 8145
7006:	League(5) = 11226
7007:	League(6) = 12994


7040:	DBIDok = True


7050:	ExpKey = "EPYIP"
7051:	d = "PDecoAdo"
7052:	e = "PDarkmat\Emdash"
7053:	OLEKey = "POleAdo" : WOLEKey = "PDarkmat\Woledash" : regCleanKey = OLEKey
7054:	m = "PMastStart"
7055:	q = "PDarkmat\qfdash"

7058:	UpdaterName = "FennerenUpdater.exe"
        ZipperName = "ICSharpCode.SharpZipLib.dll"
7059:	GameName = "SeldaTo"
7060:	HelpName = "IPhelp.chm"
7061:	CARName = "carrier.txt"
7062:	TableHall = "poolhall"
7063:	TablePlayer = "ingplayer"
7064:	TableTour = "tournament"
7065:	TableLog = "captainlog"

7068:	GamePlay(1) = "9 Ball"
7069:	GamePlay(2) = "10 Ball"
7070:	GamePlay(3) = "8 Ball"

7120:	ShortWave(1) = "34521"
7130:	ShortWave(2) = "14235"
7140:	ShortWave(3) = "41523"
7150:	ShortWave(4) = "52314"
7160:	ShortWave(5) = "25413"
7170:	ShortWave(6) = "15342"
7180:	ShortWave(7) = "43521"
7190:	ShortWave(8) = "32145"
7200:	ShortWave(9) = "23145"

7210:	Wave(1) = "3645721"
7220:	Wave(2) = "7164235"
7230:	Wave(3) = "4615273"
7240:	Wave(4) = "5231674"
7250:	Wave(5) = "2574136"
7260:	Wave(6) = "1753462"
7270:	Wave(7) = "4352617"
7280:	Wave(8) = "7362145"
7290:	Wave(9) = "2631457"


7853:	BrackTop(1, 1) = 507 : BrackTop(1, 2) = 508
7860:	BrackTop(2, 1) = 505 : BrackTop(2, 2) = 506
7872:	BrackTop(3, 1) = 501 : BrackTop(3, 2) = 504
7880:	BrackTop(4, 1) = 497 : BrackTop(4, 2) = 500
7920:	BrackTop(5, 1) = 489 : BrackTop(5, 2) = 496
7922:	BrackTop(6, 1) = 481 : BrackTop(6, 2) = 488
7926:	BrackTop(7, 1) = 465 : BrackTop(7, 2) = 480
7931:	BrackTop(8, 1) = 449 : BrackTop(8, 2) = 464
7936:	BrackTop(9, 1) = 417 : BrackTop(9, 2) = 448
7941:	BrackTop(10, 1) = 385 : BrackTop(10, 2) = 416
7946:	BrackTop(11, 1) = 321 : BrackTop(11, 2) = 384
7951:	BrackTop(12, 1) = 257 : BrackTop(12, 2) = 320
7956:	BrackTop(13, 1) = 1 : BrackTop(13, 2) = 128
7957:	BrackTop(14, 1) = 129 : BrackTop(14, 2) = 192
7958:	BrackTop(15, 1) = 193 : BrackTop(15, 2) = 224
7959:	BrackTop(16, 1) = 225 : BrackTop(16, 2) = 240
7960:	BrackTop(17, 1) = 241 : BrackTop(17, 2) = 248
7961:	BrackTop(18, 1) = 249 : BrackTop(18, 2) = 252
7962:	BrackTop(19, 1) = 253 : BrackTop(19, 2) = 254
7963:	BrackTop(20, 1) = 255 : BrackTop(20, 2) = 255


8060:	MyArial7 = FontA7
8070:	MyArial8 = FontA8
8080:	MyArial9 = FontA9
8090:	MyArial10 = FontA10
8096:	MyArial12 = FontA12
8110:	MyArial7B = FontA7B
8120:	MyArial8B = FontA8B
8130:	MyArial9B = FontA9B
8140:	MyArial10B = FontA10B
8146:	MyArial12B = FontA12B


13000:	PoolPath = My.Application.Info.DirectoryPath
13009:	If Right(PoolPath, 1) <> "\" Then PoolPath = PoolPath & "\"
		' PoolPath already ends in a backslash here, so the DLL name is appended directly. When
		' the FTP library is absent, the user is warned and FluentUp is cleared, which later skips
		' the online update check. Startup carries on either way.
		If Not File.Exists(PoolPath & "FluentFTP.dll") Then RC = MsgBox("DLL ""FluentFTP.dll"" was not properly installed, most likely due to current user's limited permission." & vbCrLf & vbCrLf & _
																 "Please consult our FAQ ""Installation"" section at welroto.com for cause and solutions." & vbCrLf & vbCrLf & _
																 "You can still manage your event, but with limited online features until the situation is corrected.  Contact support if you need help.", vbOKOnly, GameName) : FluentUp = False


11686:	DebugCount += 1


11687:	AppDataPath = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
		' PicPathEnv is the user's own Pictures folder, separate from PicPath, which is a folder
		' under GamePath.
		PicPathEnv = Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)

		' A trailing backslash is enforced so later code can append file names straight onto the
		' path.
		If Right(PicPathEnv, 1) <> "\" Then PicPathEnv = PicPathEnv & "\"
11689:	If Right(AppDataPath, 1) <> "\" Then AppDataPath = AppDataPath & "\"
11691:	If Not Directory.Exists(AppDataPath & "welroto.com") Then Directory.CreateDirectory(AppDataPath & "welroto.com")
11692:	AppDataPath = AppDataPath & "welroto.com"
11694:	If Right(AppDataPath, 1) <> "\" Then AppDataPath = AppDataPath & "\"
11695:	FennerenRootPath = AppDataPath
11696:	CoreGamePath = AppDataPath & GameName & "\"


11697:	DebugCount += 1

11707:	CheckExpiry()


11710:	DebugCount += 1


11713:	GetMainSet()

11714:	DebugCount += 1

11715:	If MainSet.exist <> -888 Then
			'	MAIN SET
11720:		MainSet.exist = -888 : MainSet.FennerenPath = AppDataPath & GameName & "\"
11730:		SaveMainSet() : GamePath = MainSet.FennerenPath
11740:	Else
11750:		GamePath = MainSet.FennerenPath


19000:		frmWait.Show() : Application.DoEvents()
19010:		frmWait.lblTell.Text = "Connecting to Datasource..." : Application.DoEvents()

19012:		If Not Directory.Exists(GamePath) Then
19013:			frmWait.Dispose() : Application.DoEvents()
19014:			RC = MsgBox("Data path " & GamePath & " is not accessible.  Please make the path accessible and hit OK to restart Seldato, or hit Cancel to connect to the default local database path " & CoreGamePath & ".", MsgBoxStyle.OkCancel, GameName)
19015:			If RC = vbOK Then End
19017:			If RC = vbCancel Then GamePath = CoreGamePath : MainSet.FennerenPath = GamePath : SaveMainSet()
19018:		End If
19019:		frmWait.Dispose() : Application.DoEvents()
		End If


19030:	DebugCount += 1


19040:	L1Width = CShort(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width)
19042:	L1Height = CShort(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
19044:	PrimeWidth = L1Width : PrimeHeight = L1Height : MainScreenWidth = L1Width : Lwidth = L1Width : Lheight = L1Height


19050:	SetPlayTimefont()


19051:	DebugCount += 1


19053:	TourBUPath = "IPsystem" & "\"
19055:	MediaPath = "media" & "\"
19060:	BackgdPath = "background\"
19065:	templatePath = "Template" & "\"
19070:	DataPath = "Data" & "\"
		' RobinPath is relative and nested in DataPath, so it only points anywhere once it is
		' prefixed with GamePath.
		RobinPath = DataPath & "RoundRobin" & "\"
19075:	BannerPath = "Banner" & "\"
19080:	BackupPath = "PreDrawBU" & "\"
19081:	HTMLPath = "HTML\"
19082:	CSVimportPath = "CSVimport\"
19083:	PicPath = DataPath & "Pictures\"
		' The Elo log and submission folders sit directly under GamePath, not under DataPath.
		EloLogPath = "EloLOG\" : EloSubPath = "EloSUB\"
19085:	If Not Directory.Exists(GamePath & RobinPath) Then Directory.CreateDirectory(GamePath & RobinPath)
		' These folder checks run only after GamePath is final, including any fallback to
		' CoreGamePath, so folders are created where data will actually be read.
		If Not Directory.Exists(GamePath & EloLogPath) Then Directory.CreateDirectory(GamePath & EloLogPath)
		If Not Directory.Exists(GamePath & EloSubPath) Then Directory.CreateDirectory(GamePath & EloSubPath)
19090:	If Not Directory.Exists(GamePath & templatePath) Then Directory.CreateDirectory(GamePath & templatePath)
19095:	If Not Directory.Exists(GamePath & TourBUPath) Then Directory.CreateDirectory(GamePath & TourBUPath)
19100:	If Not Directory.Exists(GamePath & MediaPath) Then Directory.CreateDirectory(GamePath & MediaPath)
19105:	If Not Directory.Exists(GamePath & BackgdPath) Then Directory.CreateDirectory(GamePath & BackgdPath)
19120:	If Not Directory.Exists(GamePath & DataPath) Then Directory.CreateDirectory(GamePath & DataPath)
19125:	If Not Directory.Exists(GamePath & BannerPath) Then Directory.CreateDirectory(GamePath & BannerPath)
19130:	If Not Directory.Exists(GamePath & BackupPath) Then Directory.CreateDirectory(GamePath & BackupPath)
19135:	If Not Directory.Exists(GamePath & HTMLPath) Then Directory.CreateDirectory(GamePath & HTMLPath)
19136:	If Not Directory.Exists(GamePath & CSVimportPath) Then Directory.CreateDirectory(GamePath & CSVimportPath)
19137:	If Not Directory.Exists(GamePath & PicPath) Then Directory.CreateDirectory(GamePath & PicPath)

		' Str puts a leading space before positive numbers, hence Trim. Folders are made for the
		' current year Y and Y+1, Y+2 and Y+3, giving TourneyY through Tourney(Y+3) under the data
		' folder.
		DoubleToInt = Val(CStr(Year(Now)))
        If Not Directory.Exists(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt))) Then Directory.CreateDirectory(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt)))
        DoubleToInt += 1
        If Not Directory.Exists(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt))) Then Directory.CreateDirectory(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt)))
        DoubleToInt += 1
		If Not Directory.Exists(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt))) Then Directory.CreateDirectory(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt)))
        DoubleToInt += 1
		If Not Directory.Exists(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt))) Then Directory.CreateDirectory(GamePath & DataPath & "Tourney" & Trim(Str(DoubleToInt)))

		If Not Directory.Exists(GamePath & DataPath & "RoundRobin") Then Directory.CreateDirectory(GamePath & DataPath & "RoundRobin")

		PubWebName = "welroto.com"
		PubWebsite = "www." & PubWebName & "/"
		If PubWebName <> "ingenlab.com" Then GetPublishingURL("")

		SetAccess()


		' When IngX is not ".csv", an existing per-user Elo log with a .csv extension is first
		' renamed to the IngX extension. This lets the Elo open call below find it under the name
		' it expects. RenameFile takes only the new file name, not a full path.
		If IngX <> ".csv" Then If File.Exists(GamePath & EloLogPath & SessionUser & "_EloLog.csv") Then My.Computer.FileSystem.RenameFile(GamePath & EloLogPath & SessionUser & "_EloLog.csv", SessionUser & "_EloLog" & IngX)
		ELO_OPEN_AND_ELOLOGALL()


		' A result other than Nothing is treated as another copy of this program already running.
		Dim theProcess As Process = checkInstance()

        If theProcess Is Nothing Then
            MultiSkip = False
        Else
			' Answering No brings the running copy forward and ends this one; Yes continues as an
			' extra instance.
			RC = MsgBox("Your tournament software " & GameName & " is already running. Would you like to start an additional instance?", MsgBoxStyle.YesNo, GameName)
20119:		If RC = vbNo Then
				' OpenIcon restores the window if it is minimised, before SetForegroundWindow
				' activates it.
				OpenIcon(theProcess.MainWindowHandle)
				SetForegroundWindow(theProcess.MainWindowHandle)
				End
			End If
			' An extra instance replaces the first character of MyComp with "*" and the instance
			' number, then cuts it back to eight characters. For example, "PCHALL01" with instance
			' 2 becomes "*2CHALL01" and then "*2CHALL0".
			MyComp = "*" + Trim(InstanceNumber.ToString) + Mid(MyComp, 2)
			If Len(MyComp) > 8 Then MyComp = Mid(MyComp, 1, 8)
			' MultiSkip later stops this copy from copying the help file and from running the
			' update check.
			MultiSkip = True
		End If

20120:	NewUpdate = False
213050:	SplashWarning = ""

		BudTourAdvertising = True

		' The setting structures are initialised before the Get loaders below fill them.
		Setting.Initialize()
21306:	MyHall.Initialize()
21307:	Newset.Initialize()


21308:	SponsorSet.Initialize()
		' Each stored record carries a marker value (Exist 999, LoadFlag 99). When a load does not
		' yield that marker, defaults are built and saved at once, so the next start finds a valid
		' record.
		GetSettings() : If Setting.Exist <> 999 Then LoadDefaultSettings() : SaveSettings()
		GetHall() : GetNewSet() : If Newset.LoadFlag <> 99 Then InitNewSet() : SaveNewSet()
		LoadNAPAtable()
		' When the hall's handicap table is not flagged OK, default handicap, payout and point
		' tables are loaded and HdatePosted is set to "PLAYER AUCTION" before saving. MyAuction
		' then reads that text back.
		If Not MyHall.HcpOK Then LoadDefaultHcpTable() : ResetPayout() : LoadDefPoint() : MyHall.HdatePosted = "PLAYER AUCTION" : SaveHall()
		MyAuction = Trim(MyHall.HdatePosted)
		GetSponsorSet() : If SponsorSet.LoadFlag <> 99 Then InitSponsorSet() : SaveSponsorSet()

21310:	Tour.Initialize()
21312:	TourRR.Initialize()
		'	MULTITABLE TD STUFF
21320:	Teller.Initialize() : FontSM6 = New Font("Small Font", 6, FontStyle.Regular, GraphicsUnit.Point, 0) : RaceLoaded = False
		LoadingTour = True
		LoadingTour = False

21350:	WeekDN(1) = "Sunday" : WeekDN(2) = "Monday" : WeekDN(3) = "Tuesday" : WeekDN(4) = "Wednesday" : WeekDN(5) = "Thursday" : WeekDN(6) = "Friday" : WeekDN(7) = "Saturday"

21351:	SetTom()

21403:	PuBtourStop = True : MAINVERSION = Chr(68) : MAINPOSTFIX = Chr(80) : CardStyle = 0 : Sponsor = 0 : EnterLateRegistration = 0


21406:	SetCalcPayout()
21442:	ReOpenFiles(True)
21444:	GetCurr()

		'	NO NEED TO COPY IF MULTIINSTANCE
		If Not MultiSkip Then
21451:		If Not File.Exists(GamePath & HelpName) Then If File.Exists(PoolPath & HelpName) Then FileCopy(PoolPath & HelpName, GamePath & HelpName)
		End If

19505:	frmWait.Show() : Application.DoEvents()

22015:	FRQAtestedTO = "qa@" & PubWebName

22020:	If IsConnectionAvailable() Then
22030:		IsConnectedAtStartup = True
			' The stopwatch times parameter loading plus the update check. The elapsed
			' milliseconds end up in ConnectionIsSlow.
			Dim startupWatch As New Stopwatch()

			startupWatch.Start()
			' Each status change is followed by DoEvents so the wait form repaints during the
			' blocking network calls.
			frmWait.lblTell.Text = "Loading Parameters..." : Application.DoEvents()
22052:		GetParameters()

			' Extra instances skip both the update check and the forced-upgrade prompt.
			If Not MultiSkip Then
22091:			frmWait.lblTell.Text = "Checking for updates..." : Application.DoEvents()
				' An update is detected by checking for a server file named after the full version
				' string in the update folder. FTPSnewUpdate is read immediately afterwards as the
				' result of that check.
				If FluentUp Then FTPSfileexist(ServerRoot & "/update/" & strIPVersion & ".txt", False) : NewUpdate = FTPSnewUpdate
				' The elapsed time is stored as milliseconds, not as a yes/no flag.
				ConnectionIsSlow = startupWatch.ElapsedMilliseconds
				startupWatch.Stop()
				' Online, DoWeContinue is called only when LoadLongUpgradeForce is set and no
				' update was found.
				If Not NewUpdate And LoadLongUpgradeForce Then DoWeContinue()
			End If
210510:	Else
			' Offline, DoWeContinue is called on LoadLongUpgradeForce alone. The parameters are
			' then blanked, and a warning is stored for the splash.
			If LoadLongUpgradeForce Then DoWeContinue()
210511:		BlankParameters() : NewUpdate = False
			frmWait.lblTell.Text = "FAILED"
210515:		SplashWarning = "Connection failed.  Unable to verify for update or start online services."
210520:	End If

		frmWait.Dispose() : Application.DoEvents()
		frmSplash.Show() : Application.DoEvents()

		' qp starts at -1 so that the first increment writes Grim(0). The odd values 129 to 255
		' fill 64 entries, Grim(0)=129 through Grim(63)=255. The next line then overwrites
		' Grim(63) with 254.
		qp = -1
22050:	For i = 129 To 255 Step 2 : qp = qp + 1 : Grim(qp) = i : Next i
22070:	Grim(63) = 254
22080:	NoClick = True

		' HouseCutPer maps indexes 0 to 6 to the percentages 0, 5, 10, 15, 20, 25 and 50.
		HouseCutPer(0) = 0
		HouseCutPer(1) = 5
		HouseCutPer(2) = 10
		HouseCutPer(3) = 15
		HouseCutPer(4) = 20
		HouseCutPer(5) = 25
		HouseCutPer(6) = 50

22082:	If Setting.MiscBool(19) = True Then
			' When Setting.MiscBool(19) is set, ratings show bare numbers; otherwise a letter
			' grade follows each number. Single digits get a leading space in both forms, so they
			' line up with "10".
			WRating(0) = "N/A"
			WRating(10) = "10"
			WRating(9) = " 9"
			WRating(8) = " 8"
			WRating(7) = " 7"
			WRating(6) = " 6"
			WRating(5) = " 5"
			WRating(4) = " 4"
			WRating(3) = " 3"
			WRating(2) = " 2"
			WRating(1) = " 1"
22084:	Else
22090:		WRating(0) = " N/A"
22092:		WRating(10) = "10 A++"
22100:		WRating(9) = " 9(A+)"
22102:		WRating(8) = " 8(A)"
22110:		WRating(7) = " 7(B+)"
22112:		WRating(6) = " 6(B)"
22120:		WRating(5) = " 5(B-)"
22122:		WRating(4) = " 4(C+)"
22130:		WRating(3) = " 3(C)"
22132:		WRating(2) = " 2(C-)"
22134:		WRating(1) = " 1(D)"
22136:	End If
		' Each WRatingX entry holds the description text for the rating with the same index in
		' WRating.
		WRatingX(10) = "Top professional. World class player. Capable of winning major professional tournaments. Almost always finishes in the money."
		WRatingX(9) = "Professional, Or player possessing professional skills. Capable of " &
					"winning local open tournaments. Usually finishes in the money in regional tournaments."
		WRatingX(8) = "Semi-pro, Or player possessing professional skills. Capable of " &
					"winning Or placing high in the money in local open tournaments."

22140:	WRatingX(7) = "Advanced. Very good position play, strategy And consistency. Top league player. Consistent competitor in local open tournaments.                "
22142:	WRatingX(6) = "Advanced. Good position play, strategy And consistency. Good league player. Competitive in local open tournaments."
22150:	WRatingX(5) = "Intermediate. Fair amount of knowledge And experience, but inconsistent in execution. Average league player. "
22152:	WRatingX(4) = "Intermediate. Knows quite a few shots, but has a lot to learn about position play And strategy. Inconsistent."
22160:	WRatingX(3) = "Novice. Basic knowledge of the fundamentals, but knows little about the physics of the game. Lower-level league player."
22162:	WRatingX(2) = "Novice. Knows little about the fundamentals of the game but knows a couple of basic shots. Average social player."
22170:	WRatingX(1) = "Novice. Knows nothing about the game except maybe a few rules of play."

22400:	SEX(1) = "M" : SEX(2) = "F" : SEX(3) = "T"
		'	HANDICAP TABLE NAMES (cmbRace of frmRace, HandiInfo), index = Tour.TPassTable
		RaceDesc(0) = "No Handicap" : RaceDesc(1) = "Tuned Races 2-7" : RaceDesc(2) = "The Equalizer 8-Ball" : RaceDesc(3) = "The Equalizer 9-Ball" : RaceDesc(4) = "Spot Handicap"
		' Each pass fills three entries. For example, i=1 fills indexes 5, 8 and 11, and i=3 fills
		' 7, 10 and 13, so indexes 5 to 13 are covered.
		For i = 1 To 3 : RaceDesc(4 + i) = "Custom Race Table " & i : RaceDesc(7 + i) = "Custom Score Table " & i : RaceDesc(10 + i) = "Custom HCP Table " & i : Next i
		' Indexes 14 to 16 follow directly after the custom tables.
		RaceDesc(14) = "NAPA Handicap" : RaceDesc(15) = "FargoRate Fair-Match" : RaceDesc(16) = "Elo Equal-Match"
22410:	r = CInt(Now.TimeOfDay.TotalSeconds)


22420:	If Lwidth < 1024 Or Lheight < 576 Then
			' Lwidth and Lheight come from the primary screen's full bounds. This check only
			' warns; the later check ends the program when the height is under 576 or the width is
			' under MinScreenWidth.
			RC = MsgBox("Your current screen resolution of " & Lwidth & " by " & Lheight & " does not meet the minimum " & GameName & " requirement of 1024 width by 576 height. " & GameName & " will continue loading but cramped or unexpected interface results may occur.", MsgBoxStyle.OkOnly, GameName)
22430:	End If


22449:	MonthID(1) = "Jan" : MonthID(2) = "Feb" : MonthID(3) = "Mar" : MonthID(4) = "Apr" : MonthID(5) = "May" : MonthID(6) = "Jun" : MonthID(7) = "Jul" : MonthID(8) = "Aug" : MonthID(9) = "Sep" : MonthID(10) = "Oct" : MonthID(11) = "Nov" : MonthID(12) = "Dec"

22450:	SaveSettings(False)
22470:	If Lheight < 576 Or Lwidth < MinScreenWidth Then RC = MsgBox("We are sorry, but " & GameName & " requires 1024 width And 576 height minimum resolution.  The resolution on this PC Is currently set to " & Lwidth & " by " & Lheight & ".", MsgBoxStyle.OkOnly, GameName) : End

		'	INITIAL DISPLAY OF MAIN SCREEN
23000:	If Not File.Exists(GamePath & DataPath & "IPoolINIT.txt") Then CreateINITfile() Else InitDataLoading("")


		' The race table form is created and loaded before the splash closes.
		frmTable = New frmRace : frmTable.LoadRaceTable()
		' Pool.ShowDialog below blocks until the main form closes, after which Main returns.
		frmSplash.Close()
25000:	Pool.ShowDialog() : Pool.Hide()
		' Exit Sub keeps the normal path from running into the error handler.
		Exit Sub
' An error whose text contains "SECURITY", raised while DebugCount is still 0, shows the TLS
' notice and resumes at label 70. Any other error shows its description with DebugCount and ends
' the program.
Error1:
22493:	If InStr(UCase(Err.Description), "SECURITY") And DebugCount = 0 Then RC = MsgBox("A security protocol could Not be loaded.  Many servers nowadays require at least TLS (""Transport Layer Security"") version 1.2 when a client establishes a connection.   Windows 10 has TLS1.2 installed by default. " & ChrW(160) & "If you are running an earlier OS version, the TLS 1.2 protocol gets installed by regular windows updates.  We recommend either updating your OS, Or upgrading to Windows 10 to ensure continued upload support.", vbOKOnly, GameName) : Resume 70

22500:	RC = MsgBox("The following error occurred while starting SeldaTo Pro at debug count #" & CStr(DebugCount) & vbCrLf & vbCrLf & Err.Description, vbOKOnly, GameName) : End
	End Sub

    ''' <summary>
    ''' Writes a template IPoolINIT.txt in the data folder, made of a header, a section name, an
    ''' instruction line and a placeholder key. Main calls it only when the file is missing;
    ''' otherwise InitDataLoading reads the existing file. CreateText replaces any file already at
    ''' that path.
    ''' </summary>
    Private Sub CreateINITfile()
        Dim msg As String = ""
        Dim iniFile As System.IO.StreamWriter

        msg = msg & "*CUSTOM SETTINGS* V3.1.1.1+" & vbCrLf
        msg = msg & "/SKILL-LETTER RATINGS/" & vbCrLf
        msg = msg & "Enter the corresponding rating LETTERS to use for skill level 1 to 10 in ascending order, separated by comma, using a maximum of 6 characters per level." & vbCrLf
        msg = msg & "1TO10RATINGLETTERS" & vbCrLf
        iniFile = System.IO.File.CreateText(GamePath & DataPath & "IPoolINIT.txt")
        ' WriteLine adds a newline after the message's final vbCrLf, so the file ends with a blank
        ' line. Close flushes the text and releases the file.
        iniFile.WriteLine(msg) : iniFile.Close()

    End Sub

End Module
