' Collects shared helpers for the program. It maps registry root names to handles, fills and
' shuffles a 128-entry roster of stock names with picture indices, sets colour schemes and default
' settings, and loads the hall logo. It also tests connectivity, turns day numbers into date
' strings, totals what an entrant owes, opens mail links and checks running processes. Much of it
' works through module-wide state: SetTom fills Tom and TomPic, and RandoTom must run after it
' because it swaps both arrays together. SetScheme writes ColHolder, which LoadDefaultSettings
' copies into SchemeCol and then into the Setting colour fields that scheme 5 reads back; MakeDate
' reads Setting.MiscBool(6), and Mydue leaves its totals in AllDue and AllPaid.
Imports FluentFTP
Imports QRCoder
Imports System.Net
Imports System.Drawing.Printing
Imports System.Net.NetworkInformation
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO

Partial Module Module1


    ''' <summary>
    ''' Maps a root key name to a fixed handle value; the ByRef argument is only read. VB types a
    ''' hex literal such as &amp;H80000000 as a 32-bit Integer, so the results are negative, e.g.
    ''' "HKEY_CLASSES_ROOT" gives -2147483648. Any other name falls through the Select and returns
    ''' the Integer default 0.
    ''' </summary>
    Public Function GetMainKeyHandle(ByRef MainKeyName As String) As Integer
        Select Case MainKeyName
            Case "HKEY_CLASSES_ROOT"
                Return &H80000000
            Case "HKEY_CURRENT_USER"
                Return &H80000001
            Case "HKEY_LOCAL_MACHINE"
                Return &H80000002
            Case "HKEY_USERS"
                Return &H80000003
            Case "HKEY_PERFORMANCE_DATA"
                Return &H80000004
            Case "HKEY_CURRENT_CONFIG"
                Return &H80000005
            Case "HKEY_DYN_DATA"
                Return &H80000006
        End Select
    End Function

    ''' <summary>
    ''' Fills Tom(1..128) with a fixed list and gives each entry a picture index in TomPic. Entries
    ''' whose trimmed text ends in a period form one group and all others a second group, so the
    ''' grouping follows the period and not the name itself.
    ''' </summary>
    Private Sub SetTom()

        Tom(1) = "Jacob." : Tom(2) = "Emily"
        Tom(3) = "Michael." : Tom(4) = "Joshua."
        Tom(5) = "Madison" : Tom(6) = "Matthew."
        Tom(7) = "Abigail" : Tom(8) = "Ethan."
        Tom(9) = "Olivia" : Tom(10) = "Andrew."
        Tom(11) = "Isabella" : Tom(12) = "Daniel."
        Tom(13) = "Hannah" : Tom(14) = "Anthony."
        Tom(15) = "Samantha" : Tom(16) = "Bryan."
        Tom(17) = "Autumn" : Tom(18) = "Joseph."
        Tom(19) = "Ashley" : Tom(20) = "William."
        Tom(21) = "Sophia" : Tom(22) = "Julian."
        Tom(23) = "Avery" : Tom(24) = "Ryan."
        Tom(25) = "Alexis" : Tom(26) = "David."
        Tom(27) = "Grace" : Tom(28) = "Nicholas."
        Tom(29) = "Sarah" : Tom(30) = "Tyler."
        Tom(31) = "Alyssa" : Tom(32) = "James."
        Tom(33) = "Marissa" : Tom(34) = "John."
        Tom(35) = "Natalie" : Tom(36) = "Jonathan."
        Tom(37) = "Chloe" : Tom(38) = "Nathan."
        Tom(39) = "Brianna" : Tom(40) = "Samuel."
        Tom(41) = "Lauren" : Tom(42) = "Carlos."
        Tom(43) = "Ella" : Tom(44) = "Noah."
        Tom(45) = "Anna" : Tom(46) = "Dylan."
        Tom(47) = "Taylor" : Tom(48) = "Benjamin."
        Tom(49) = "Kayla" : Tom(50) = "Logan."
        Tom(51) = "Hailey" : Tom(52) = "Brandon."
        Tom(53) = "Jessica" : Tom(54) = "Gabriel."
        Tom(55) = "Victoria" : Tom(56) = "Zachary."
        Tom(57) = "Jasmine" : Tom(58) = "Jose."
        Tom(59) = "Sydney" : Tom(60) = "Elijah."
        Tom(61) = "Julia" : Tom(62) = "Angel"
        Tom(63) = "Destiny" : Tom(64) = "Kevin."
        Tom(65) = "Morgan." : Tom(66) = "Jack."
        Tom(67) = "Kaitlyn" : Tom(68) = "Caleb."
        Tom(69) = "Savannah" : Tom(70) = "Justin."
        Tom(71) = "Madeline" : Tom(72) = "Austin."
        Tom(73) = "Michelle" : Tom(74) = "Evan."
        Tom(75) = "Rachel" : Tom(76) = "Robert."
        Tom(77) = "Lily" : Tom(78) = "Thomas."
        Tom(79) = "Megan" : Tom(80) = "Luke."
        Tom(81) = "Kaylee" : Tom(82) = "Mason."
        Tom(83) = "Jennifer" : Tom(84) = "Aidan."
        Tom(85) = "Angelina" : Tom(86) = "Jackson."
        Tom(87) = "Makayla" : Tom(88) = "Isaiah."
        Tom(89) = "Allison" : Tom(90) = "Jordan."
        Tom(91) = "Brooke" : Tom(92) = "Gavin."
        Tom(93) = "Maria" : Tom(94) = "Connor."
        Tom(95) = "Trinity" : Tom(96) = "Aiden."
        Tom(97) = "Lillian" : Tom(98) = "Isaac."
        Tom(99) = "Hayden" : Tom(100) = "Jason."
        Tom(101) = "Faith" : Tom(102) = "Cameron"
        Tom(103) = "Sofia" : Tom(104) = "Hunter."
        Tom(105) = "Riley." : Tom(106) = "Jayden"
        Tom(107) = "Haley" : Tom(108) = "Juan."
        Tom(109) = "Brooklyn" : Tom(110) = "Charles."
        Tom(111) = "Nicole" : Tom(112) = "Aaron."
        Tom(113) = "Kylie" : Tom(114) = "Lucas."
        Tom(115) = "Katelyn" : Tom(116) = "Luis."
        Tom(117) = "Amber" : Tom(118) = "Owen."
        Tom(119) = "Paige" : Tom(120) = "Landon."
        Tom(121) = "Vanessa" : Tom(122) = "Diego."
        Tom(123) = "Jenna" : Tom(124) = "Brian."
        Tom(125) = "Kimberly" : Tom(126) = "Adam."
        Tom(127) = "Caroline" : Tom(128) = "Adrian."
        ' Both counters start at -1 so the first entry of each group gets index 0.
        Dim m As Short = -1 : Dim f As Short = -1
        For c As Integer = 1 To 128
            If RRight(Trim(Tom(c)), 1) = "." Then
                ' The counter wraps to 0 once it passes SimPicVariety - 1; with SimPicVariety = 3
                ' the dotted entries get 0, 1, 2, 0, 1, ... in list order, independent of the
                ' undotted group's own sequence.
                m += 1 : If m > SimPicVariety - 1 Then m = 0
                TomPic(c) = m
            Else
                f += 1 : If f > SimPicVariety - 1 Then f = 0
                TomPic(c) = f
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shuffles the roster by swapping each position r from 1 to 128 with a random position j, so
    ''' every name keeps its picture index; it expects SetTom to have filled both arrays first.
    ''' </summary>
    Public Sub RandoTom()
        Dim d As String = "" : Dim j, k As Short : k = 0
        For r As Integer = 1 To 128
            ' Rnd returns a value in [0, 1), so Int(128 * Rnd() + 1) lies in 1 to 128; Rnd = 0.5
            ' gives j = 65. Randomize reseeds from the system timer on every pass.
            Randomize() : j = CShort(Int((128 * Rnd()) + 1))
            ' d and k hold position r's name and index while position j's values are copied in,
            ' then both go to j; when j equals r the entry is left unchanged.
            d = Tom(r) : k = TomPic(r) : Tom(r) = Tom(j) : TomPic(r) = TomPic(j)
            Tom(j) = d : TomPic(j) = k
        Next
    End Sub

    ''' <summary>
    ''' Loads the seven scheme colours into ColHolder. Slots 0, 1, 5 and 6 get base colours first,
    ''' cases 0 to 4 change only slots 2 to 4, case 5 reads all seven from ARGB integers stored in
    ''' Setting, and cases 6 to 13 reset every slot to the defaults. Any other value keeps the base
    ''' slots and whatever slots 2 to 4 held before.
    ''' </summary>
    Public Sub SetScheme(ByVal SchemeType As Integer)
        ColHolder(0) = Color.LightGray : ColHolder(1) = Color.WhiteSmoke
        ColHolder(5) = Color.FromArgb(255, 50, 50, 50) : ColHolder(6) = Color.DarkGray
        Select Case SchemeType
            Case 0 : ColHolder(2) = Color.Orange 'color done games
                ColHolder(3) = Color.LightGreen 'color not done
                ColHolder(4) = Color.Yellow 'color in progess
            Case 1 : ColHolder(2) = Color.FromArgb(246, 129, 181) 'city lights
                ColHolder(3) = Color.FromArgb(242, 215, 216)
                ColHolder(4) = Color.FromArgb(241, 62, 91)
            Case 2 : ColHolder(2) = Color.FromArgb(11, 224, 205) 'prime green
                ColHolder(3) = Color.FromArgb(211, 222, 137)
                ColHolder(4) = Color.FromArgb(9, 191, 214)
            Case 3 : ColHolder(2) = Color.FromArgb(97, 194, 242) 'light blue
                ColHolder(3) = Color.FromArgb(213, 231, 243)
                ColHolder(4) = Color.FromArgb(39, 138, 255)
            Case 4 : ColHolder(2) = Color.FromArgb(255, 1, 0) 'summer favorite
                ColHolder(3) = Color.FromArgb(249, 175, 148)
                ColHolder(4) = Color.FromArgb(243, 119, 95)
            ' The Setting fields hold Color.ToArgb values, which LoadDefaultSettings seeds from
            ' scheme 6, so passing them back through FromArgb restores the same colours.
            Case 5 : ColHolder(0) = Color.FromArgb(Setting.ByePlayer)
                ColHolder(1) = Color.FromArgb(Setting.MatchToCome)
                ColHolder(2) = Color.FromArgb(Setting.MatchInProgress)
                ColHolder(3) = Color.FromArgb(Setting.Waiting)
                ColHolder(4) = Color.FromArgb(Setting.Finished)
                ColHolder(5) = Color.FromArgb(Setting.NoDraw)
                ColHolder(6) = Color.FromArgb(Setting.ByeGuy)
            Case 6, 7, 8, 9, 10, 11, 12, 13
                ColHolder(0) = Color.LightGray : ColHolder(1) = Color.WhiteSmoke
                ColHolder(2) = Color.Orange 'color done games
                ColHolder(3) = Color.LightGreen 'color not done
                ColHolder(4) = Color.Yellow 'color in progess
                ColHolder(5) = Color.FromArgb(255, 50, 50, 50) 'color draw
                ColHolder(6) = Color.DarkGray 'color excused
        End Select
        ' Runs after the Select, so slot 5 always ends as this dark grey, even for scheme 5 where
        ' it replaces the colour loaded from Setting.NoDraw.
        ColHolder(5) = Color.FromArgb(255, 50, 50, 50) 'color draw
    End Sub

    ''' <summary>
    ''' Resets the Setting structure to its defaults and sets SaveAuto; because it calls
    ''' SetScheme(6) and copies that scheme out, it overwrites any custom colours stored earlier.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        Setting.Exist = 999 ' add 101,102 for existing g. open 5
        For j As Integer = 1 To 50 : Setting.LearnFlag(j) = False : Next
        Setting.MemExp = 0 ' 0 = expirada / 1 = pooler / 2 = director
        Setting.GameStyle = 13 'select game style
        Setting.DKO = True 'double knockout
        Setting.ManualReseed = False : Setting.SoundOn = True
        Setting.BleepAnnounce = True : Setting.Applause = True
        Setting.ScrollSpeed = 50 : Setting.Buzzer = True : Setting.ProCut = 8
        Setting.Hrules(1) = "" : Setting.Hrules(2) = "" : Setting.Hrules(3) = ""
        Setting.Hrules(4) = "" : Setting.Hrules(5) = ""
        Setting.ProxyServer = "000000000008FFFFFF1024"
        Setting.NotPassive = False : Setting.SchedOn = False : Setting.SQLon = False
        Setting.Announce = True
        Setting.AlreadyTable = False : Setting.DrawRace = True : Setting.Confirm = True
        Setting.HideBanner = False : Setting.HideCalc = True
        Setting.Credits = False
        ' Scheme 6 fills all seven ColHolder slots; they go to SchemeCol and are stored as ARGB
        ' integers, so choosing scheme 5 later starts from these same colours.
        SetScheme(6)
        For b As Integer = 0 To 6 : SchemeCol(b) = ColHolder(b) : Next
        Setting.ByePlayer = SchemeCol(0).ToArgb() : Setting.MatchToCome = SchemeCol(1).ToArgb()
        Setting.MatchInProgress = SchemeCol(2).ToArgb() : Setting.Waiting = SchemeCol(3).ToArgb()
        Setting.Finished = SchemeCol(4).ToArgb() : Setting.NoDraw = SchemeCol(5).ToArgb()
        Setting.ByeGuy = SchemeCol(6).ToArgb() : Setting.Scheme = 6
        Setting.Remember = False : Setting.PassLog = "" : Setting.UserLog = ""
        Setting.RemPass = "          " : Setting.AutoSave = True : SaveAuto = True
        Setting.Mess1 = "Welcome to " & GameName & " / Customize this message in ""Tool""-""Edit Ad."""
        Setting.Mess2 = ""
        Setting.BanDelay = 5 : Setting.BanBlank = False : Setting.BackCol = 18 : Setting.ResoMess = False
        ' Each of the twenty banner slots is emptied, given a black fill and its ratio flag set
        ' True.
        For p As Integer = 1 To 20
            Setting.Banner(p) = "" : Setting.BanFil(p) = Color.Black.ToArgb()
            Setting.BanRatio(p) = True
        Next
        For j As Integer = 1 To 50
            Setting.LearnFlag(j) = False
        Next
        Setting.LearnFlag(30) = False : Setting.LearnFlag(31) = False : Setting.LearnFlag(32) = False
        Setting.LearnFlag(33) = False : Setting.LearnFlag(34) = False : Setting.LearnFlag(35) = False
        Setting.LearnFlag(36) = False : Setting.LearnFlag(37) = False : Setting.LearnFlag(38) = False
        Setting.LearnFlag(39) = False : Setting.LearnFlag(40) = False : Setting.LearnFlag(41) = False
        Setting.LearnFlag(42) = False : Setting.LearnFlag(43) = False : Setting.LearnFlag(44) = False
        Setting.LearnFlag(45) = False : Setting.LearnFlag(46) = False : Setting.LearnFlag(47) = False
        ' All twenty MiscBool flags are cleared first, so only those set True below differ from
        ' False; MiscBool(6), which MakeDate reads for bracket dates, stays False and so gives
        ' day-first order.
        For n As Integer = 1 To 20 : Setting.MiscBool(n) = False : Next
        'set options that should be different from the false (default):
        Setting.MiscBool(4) = True 'fargo monitor always on top
        Setting.MiscBool(5) = False 'remember last screen (overrides 4)
        Setting.MiscBool(7) = False 'send email if payment is late == at this build.. is off
        Setting.MiscBool(8) = False 'double tables for progressive
        Setting.MiscBool(9) = False 'volume to max on announcing
        Setting.MiscBool(10) = False 'show ESPN logo on picture overlay
        Setting.MiscBool(11) = False 'show the logo on announcing screens
        Setting.MiscBool(12) = True 'check for updates every 30 days
        Setting.MiscBool(13) = False 'One Page Tournament processed for this game
        Setting.MiscBool(14) = False 'Raw Data is shown on vidwall screen on personal tourname
        Setting.MiscBool(15) = False 'Never let New Tournament open
        Setting.MiscBool(16) = True 'Suggest Specify Table
        Setting.MiscBool(17) = True 'sort history list files by alphabetical user
        Setting.MiscBool(18) = False 'allow flash refresh after announcement
        Setting.MiscBool(19) = False 'do not show splash screen after 30 days
        Setting.MiscBool(20) = False 'show the first flash screen again after an update
    End Sub

    ''' <summary>
    ''' Shows the hall logo in Pool.imaLogo, or the built-in picLogo image when none can be had;
    ''' MyLogo ends True when the built-in image is shown and False for a hall logo. picNew is
    ''' hidden while this runs and shown again on every exit path.
    ''' </summary>
    Public Sub LoadMyLogo()
        On Error GoTo L1
        Pool.picNew.Visible = False : Pool.picNew.BackColor = Color.Black : Pool.picNew.Refresh()
        MyLogo = False

        ' With no logo path stored, a download is tried only when the hall belongs to the session
        ' user and a connection was found at startup.
        If Trim(MyHall.HHallLogo) = "" Then
            If MyHall.UserLink = SessionUser And IsConnectedAtStartup Then
                GetHallLogo()
                ' GetHallLogo leaves the logo as Base64 text in LogoFromPoolHall; it is decoded,
                ' saved as a JPEG in the picture folder, and that path is saved with the hall so
                ' later calls load the file instead of fetching again.
                If LogoFromPoolHall <> "" Then
                    Dim bytes As Byte() = Convert.FromBase64String(LogoFromPoolHall)
                    Dim ms As New MemoryStream(bytes)
                    Pool.picHold.Image = Image.FromStream(ms)
                    Dim n As String = GamePath & PicPath & "halllogo.jpg"
                    Pool.picHold.Image.Save(n, System.Drawing.Imaging.ImageFormat.Jpeg)
                    MyHall.HHallLogo = n : SaveHall() : FetchedLogoPoolhall = True
                    GoTo L0
                End If
            End If
            ' The built-in logo is placed in the top-left corner at a fixed 234 by 60 size and the
            ' web picture is cleared.
            Pool.imaLogo.Left = 0 : Pool.imaLogo.Top = 0 : Pool.imaLogo.Width = 234
            Pool.imaLogo.Height = 60 : Pool.imaLogo.BackgroundImage = Pool.picLogo.Image
            Pool.picWEB.Image = Nothing : MyLogo = True
            GoTo L2
        End If
        ' A missing or unreadable file raises an error that jumps to the handler.
        Dim FS As New System.IO.FileStream(Trim(MyHall.HHallLogo), IO.FileMode.Open, IO.FileAccess.Read)
        ' Copying into a new Bitmap lets the stream be closed right after, since an image read
        ' straight from a stream needs that stream kept open.
        Pool.picHold.Image = New Bitmap(Image.FromStream(FS))
        FS.Close()
' Both the downloaded and the file-loaded image arrive here in picHold and are fitted into picWEB
' before being shown at the same 234 by 60 size.
L0:     FitMyPic(Pool.picHold, Pool.picWEB) : Pool.imaLogo.BackgroundImage = Pool.picWEB.Image
        MyLogo = False : Pool.imaLogo.Left = 0 : Pool.imaLogo.Top = 0
        Pool.imaLogo.Width = 234 : Pool.imaLogo.Height = 60
        GoTo L2
' Any error in the routine, including a failed Base64 decode, lands here: the stream is closed if
' it was opened, the built-in logo is shown, and the stored path is cleared and saved so the next
' call takes the no-logo branch.
L1:     If FS IsNot Nothing Then FS.Close()
        CantLoadLogo = True : Pool.imaLogo.BackgroundImage = Pool.picLogo.Image
        Pool.picWEB.Image = Nothing : MyHall.HHallLogo = "" : MyLogo = True
        SaveHall()
L2:     Pool.picNew.Visible = True : Pool.picNew.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True when a stream to a fixed public web address can be opened and False on any
    ''' exception, recording the same result in ConnTypeOnline; the call blocks until the request
    ''' succeeds or fails.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Application.DoEvents()  ' needed for readunits to come out with less memory
        Try
            Using Client = New System.Net.WebClient()
                ' Only opening the stream matters; nothing is read, and the Using blocks dispose
                ' the stream and client as the return leaves them.
                Using Stream = Client.OpenRead("http://www.google.com")
                    ConnTypeOnline = True
                    Return True
                End Using
            End Using
        Catch
            ConnTypeOnline = False : Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns a day count, where day 1 is the first day of year "00", into two-digit year, month and
    ''' day parts. The year Select subtracts the days of all earlier years, counting 366 for "00",
    ''' "04", "08" and every fourth year after, and the month Select then does the same with
    ''' cumulative month ends. Example: DayNum 400 is above 366 and at most 731, so the year is "01"
    ''' with 34 days left; "01" is not a multiple of four, so 34 falls in February, leaving day 3,
    ''' and the default result is "030201".
    ''' </summary>
    Public Function MakeDate(ByVal DayNum As Integer, Optional ByVal ForDisplay As Boolean = False, Optional ByVal ForBracket As Boolean = False, Optional ByVal ForFargoMMDDYY As Boolean = False) As String
        'range of dates allowed are year 2000 to 2040
        Dim MakeYear, MakeMonth, MakeDay As String
        Dim NumDays, Mo2 As Integer
        Mo2 = 0 : MakeYear = "00"
        Select Case DayNum
            Case Is <= 366 : MakeYear = "00"
                NumDays = DayNum
            Case Is <= (365 + 366) : MakeYear = "01"
                NumDays = DayNum - (366 + 0)
            Case Is <= (365 * 2 + 366) : MakeYear = "02"
                NumDays = DayNum - (365 + 366)
            Case Is <= (365 * 3 + 366) : MakeYear = "03"
                NumDays = DayNum - (365 * 2 + 366)
            Case Is <= (365 * 3 + (366 * 2)) : MakeYear = "04"
                NumDays = DayNum - (365 * 3 + 366)
            Case Is <= (365 * 4 + (366 * 2)) : MakeYear = "05"
                NumDays = DayNum - (365 * 3 + (366 * 2))
            Case Is <= (365 * 5 + (366 * 2)) : MakeYear = "06"
                NumDays = DayNum - (365 * 4 + (366 * 2))
            Case Is <= (365 * 6 + (366 * 2)) : MakeYear = "07"
                NumDays = DayNum - (365 * 5 + (366 * 2))
            Case Is <= (365 * 6 + (366 * 3)) : MakeYear = "08"
                NumDays = DayNum - (365 * 6 + (366 * 2))
            Case Is <= (365 * 7 + (366 * 3)) : MakeYear = "09"
                NumDays = DayNum - (365 * 6 + (366 * 3))
            Case Is <= (365 * 8 + (366 * 3)) : MakeYear = "10"
                NumDays = DayNum - (365 * 7 + (366 * 3))
            Case Is <= (365 * 9 + (366 * 3)) : MakeYear = "11"
                NumDays = DayNum - (365 * 8 + (366 * 3))
            Case Is <= (365 * 9 + (366 * 4)) : MakeYear = "12"
                NumDays = DayNum - (365 * 9 + (366 * 3))
            Case Is <= (365 * 10 + (366 * 4)) : MakeYear = "13"
                NumDays = DayNum - (365 * 9 + (366 * 4))
            Case Is <= (365 * 11 + (366 * 4)) : MakeYear = "14"
                NumDays = DayNum - (365 * 10 + (366 * 4))
            Case Is <= (365 * 12 + (366 * 4)) : MakeYear = "15"
                NumDays = DayNum - (365 * 11 + (366 * 4))
            Case Is <= (365 * 12 + (366 * 5)) : MakeYear = "16"
                NumDays = DayNum - (365 * 12 + (366 * 4))
            Case Is <= (365 * 13 + (366 * 5)) : MakeYear = "17"
                NumDays = DayNum - (365 * 12 + (366 * 5))
            Case Is <= (365 * 14 + (366 * 5)) : MakeYear = "18"
                NumDays = DayNum - (365 * 13 + (366 * 5))
            Case Is <= (365 * 15 + (366 * 5)) : MakeYear = "19"
                NumDays = DayNum - (365 * 14 + (366 * 5))
            Case Is <= (365 * 15 + (366 * 6)) : MakeYear = "20"
                NumDays = DayNum - (365 * 15 + (366 * 5))
            Case Is <= (365 * 16 + (366 * 6)) : MakeYear = "21"
                NumDays = DayNum - (365 * 15 + (366 * 6))
            Case Is <= (365 * 17 + (366 * 6)) : MakeYear = "22"
                NumDays = DayNum - (365 * 16 + (366 * 6))
            Case Is <= (365 * 18 + (366 * 6)) : MakeYear = "23"
                NumDays = DayNum - (365 * 17 + (366 * 6))
            Case Is <= (365 * 18 + (366 * 7)) : MakeYear = "24"
                NumDays = DayNum - (365 * 18 + (366 * 6))
            Case Is <= (365 * 19 + (366 * 7)) : MakeYear = "25"
                NumDays = DayNum - (365 * 18 + (366 * 7))
            Case Is <= (365 * 20 + (366 * 7)) : MakeYear = "26"
                NumDays = DayNum - (365 * 19 + (366 * 7))
            Case Is <= (365 * 21 + (366 * 7)) : MakeYear = "27"
                NumDays = DayNum - (365 * 20 + (366 * 7))
            Case Is <= (365 * 21 + (366 * 8)) : MakeYear = "28"
                NumDays = DayNum - (365 * 21 + (366 * 7))
            Case Is <= (365 * 22 + (366 * 8)) : MakeYear = "29"
                NumDays = DayNum - (365 * 21 + (366 * 8))
            Case Is <= (365 * 23 + (366 * 8)) : MakeYear = "30"
                NumDays = DayNum - (365 * 22 + (366 * 8))
            Case Is <= (365 * 24 + (366 * 8)) : MakeYear = "31"
                NumDays = DayNum - (365 * 23 + (366 * 8))
            Case Is <= (365 * 24 + (366 * 9)) : MakeYear = "32"
                NumDays = DayNum - (365 * 24 + (366 * 8))
            Case Is <= (365 * 25 + (366 * 9)) : MakeYear = "33"
                NumDays = DayNum - (365 * 24 + (366 * 9))
            Case Is <= (365 * 26 + (366 * 9)) : MakeYear = "34"
                NumDays = DayNum - (365 * 25 + (366 * 9))
            Case Is <= (365 * 27 + (366 * 9)) : MakeYear = "35"
                NumDays = DayNum - (365 * 26 + (366 * 9))
            Case Is <= (365 * 27 + (366 * 10)) : MakeYear = "36"
                NumDays = DayNum - (365 * 27 + (366 * 9))
            Case Is <= (365 * 28 + (366 * 10)) : MakeYear = "37"
                NumDays = DayNum - (365 * 27 + (366 * 10))
            Case Is <= (365 * 29 + (366 * 10)) : MakeYear = "38"
                NumDays = DayNum - (365 * 28 + (366 * 10))
            Case Is <= (365 * 30 + (366 * 10)) : MakeYear = "39"
                NumDays = DayNum - (365 * 29 + (366 * 10))
            Case Is <= (365 * 30 + (366 * 11)) : MakeYear = "40"
                NumDays = DayNum - (365 * 30 + (366 * 10))
            ' A day number past the last case keeps year "00" and NumDays 0, which then gives
            ' month "01" and day "00".
            Case Else
        End Select
        MakeMonth = ""
        ' Mo2 adds a leap day to every month end from February on when the two-digit year divides
        ' by four; "00" counts as a leap year here.
        If Val(MakeYear) Mod 4 = 0 Then Mo2 = 1
        Select Case NumDays
            Case Is <= 31 : MakeMonth = "01"
                NumDays = NumDays
            Case Is <= (59 + Mo2) : MakeMonth = "02"
                NumDays = NumDays - 31
            Case Is <= (90 + Mo2) : MakeMonth = "03"
                NumDays = NumDays - 59 - (Mo2 * 1)
            Case Is <= (120 + Mo2) : MakeMonth = "04"
                NumDays = NumDays - 90 - (Mo2 * 1)
            Case Is <= (151 + Mo2) : MakeMonth = "05"
                NumDays = NumDays - 120 - (Mo2 * 1)
            Case Is <= (181 + Mo2) : MakeMonth = "06"
                NumDays = NumDays - 151 - (Mo2 * 1)
            Case Is <= (212 + Mo2) : MakeMonth = "07"
                NumDays = NumDays - 181 - (Mo2 * 1)
            Case Is <= (243 + Mo2) : MakeMonth = "08"
                NumDays = NumDays - 212 - (Mo2 * 1)
            Case Is <= (273 + Mo2) : MakeMonth = "09"
                NumDays = NumDays - 243 - (Mo2 * 1)
            Case Is <= (304 + Mo2) : MakeMonth = "10"
                NumDays = NumDays - 273 - (Mo2 * 1)
            Case Is <= (334 + Mo2) : MakeMonth = "11"
                NumDays = NumDays - 304 - (Mo2 * 1)
            Case Is <= (365 + Mo2) : MakeMonth = "12"
                NumDays = NumDays - 334 - (Mo2 * 1)
            Case Else ' error
        End Select
        ' Days below 10 get a leading zero so every part is two characters; otherwise the Integer
        ' is converted to text implicitly.
        If NumDays < 10 Then MakeDay = "0" & NumDays Else MakeDay = NumDays

        ' The flags are tested in this order, so ForFargoMMDDYY wins over ForDisplay, which wins
        ' over ForBracket; with none set the result is day, month, year with no separators.
        If ForFargoMMDDYY Then
            MakeDate = MakeMonth & "-" & MakeDay & "-" & MakeYear
        ElseIf ForDisplay Then
            ' MonthID is looked up with the month number 1 to 12; for DayNum 400 this is
            ' MonthID(2) followed by " 03/01".
            MakeDate = MonthID(Val(MakeMonth)) & " " & MakeDay & "/" & MakeYear
        ElseIf ForBracket Then
            ' MiscBool(6) True gives month first ("02/03" for DayNum 400), otherwise day first
            ' ("03/02").
            If Setting.MiscBool(6) Then MakeDate = MakeMonth & "/" & MakeDay Else MakeDate = MakeDay & "/" & MakeMonth
        Else
            MakeDate = MakeDay & MakeMonth & MakeYear
        End If
    End Function

    ''' <summary>
    ''' Totals what entrant Index owes and, unless CostIs is set, subtracts what was paid; both
    ''' figures also stay in the module-wide AllDue and AllPaid. TPlayFeePaid(Index + 128) is
    ''' counted as a charge while TPlayFeePaid(Index) is the amount paid.
    ''' </summary>
    Public Function Mydue(ByVal Index As Integer, Optional ByVal CostIs As Boolean = False) As Double
        ' A negative entry fee counts as 0. TProFee is added once when Ispro is true and once more
        ' when Tsex is 1 and TlastUpload is 1, so both together add it twice. Example: charge 5,
        ' ticket 0, entry 10, green fee 2 and no pro fee give AllDue 17; with 10 paid the result
        ' is 7.
        AllDue = Tour.TPlayFeePaid(Index + 128) + Pool.RTticketCost(Tour.TBreakBought(Index), False, False, False, False) +
            IIf(Tour.TentryFee < 0, 0, Tour.TentryFee) + Tour.TgreenFee + IIf(Ispro(Index, 0, 0), Tour.TProFee, 0) + IIf(Tour.Tsex(Index) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0)
        If CostIs Then
            Mydue = AllDue
        Else
            AllPaid = Tour.TPlayFeePaid(Index) : Mydue = AllDue - AllPaid
        End If
    End Function

    ''' <summary>
    ''' Opens the system's mail handler through a mailto link and returns False only when starting
    ''' it throws.
    ''' </summary>
    Public Function OpenEmail(ByVal EmailAddress As String, Optional ByVal Subject As String = "", Optional ByVal Body As String = "") As Boolean
        Dim t As String = EmailAddress : OpenEmail = True
        ' The prefix is added only when missing, compared without regard to case, so an address
        ' already starting with "MAILTO:" is kept as given.
        If LCase(Left(t, 7)) <> "mailto:" Then t = "mailto:" & t
        ' Subject and body are percent-escaped; the body's separator is "?" when no subject was
        ' added and "&" otherwise, so both together give "?subject=...&body=..." after the
        ' address.
        If Subject <> "" Then t = t & "?subject=" & Uri.EscapeDataString(Subject)
        If Body <> "" Then t = t & IIf(Subject = "", "?", "&") : t = t & "body=" & Uri.EscapeDataString(Body)
        Try
            Process.Start(t)
        Catch : OpenEmail = False : End Try
    End Function

    ''' <summary>
    ''' Brings to the front a running window whose title contains the text tested below, or
    ''' otherwise opens FargoLink through the shell; with FargoLink equal to "N/A" it does nothing.
    ''' </summary>
    Public Sub BringFargo()
        On Error GoTo L1
        If FargoLink = "N/A" Then Exit Sub
        For Each P As Process In Process.GetProcesses()
            ' InStr returns a 1-based position, which converts to True for any match and to False
            ' for 0.
            If P.MainWindowTitle <> "" AndAlso InStr(P.MainWindowTitle, "Fargo") Then
                ' Only the first titled match is used: with a handle it is focused and, when
                ' minimised, passed to ShowWindow before returning; without a handle the loop ends
                ' and the link is opened instead.
                Dim h = P.MainWindowHandle : If h <> Nothing Then
                    Call SetForegroundWindow(h) : If IsIconic(h) = True Then Call ShowWindow(h, 9)
                    Exit Sub
                End If : Exit For
            End If
        Next
' Reached when no window matched, when the first match had no handle, or after any error, since
' the handler resumes here.
L0:     Dim i As String = FargoLink
        RunShellExecute("open", i, 0, 0, 1) : Exit Sub
L1:     Resume L0
    End Sub

    ''' <summary>
    ''' Counts processes with this process's name, itself included, so 1 means no other copy; a
    ''' message is shown only for one particular session user when more than one is running.
    ''' </summary>
    Public Function CountInstance() As Short
        Dim t As Short = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Count
        If t > 1 And UCase(SessionUser) = "EVLEDOR" Then _
            RC = MsgBox("EVLEDOR ONLY MESSAGE. Registering more than 1 instance running.", MsgBoxStyle.OkOnly, GameName)
        CountInstance = t
    End Function

    ''' <summary>
    ''' Returns another running process with the same name and the same executable path, or Nothing
    ''' when none matches; InstanceNumber records how many same-name processes exist, this one
    ''' included.
    ''' </summary>
    Public Function checkInstance() As Process
        On Error GoTo L0
        Dim CurProc = Process.GetCurrentProcess
        Dim AllProc = Process.GetProcessesByName(CurProc.ProcessName)
        InstanceNumber = AllProc.Length
        For Each P In AllProc
            ' The current process is skipped by Id, and a same-name process started from a
            ' different path is not returned.
            If P.Id <> CurProc.Id Then
                If Reflection.Assembly.GetExecutingAssembly.Location =
                                   P.MainModule.FileName Then
                    'Process already running
                    Return P
                End If
            End If
        Next
        checkInstance = Nothing : Exit Function
' Errors, such as reading a process's main module without access, resume at the next statement
' instead of ending the search.
L0:     Resume Next
    End Function

End Module
