Partial Public Class Pool

#Region "Round robin"

    ' Fargo functions follow the logged account: after a login or logoff the access must be confirmed online again.
    Public Sub SetFargoAccess(ByVal FromWelcome As Boolean)
        FargoAccessedFromPreviousLog = UserFileLogged And Setting.LearnFlag(40)
        If Not UserFileLogged And Setting.LearnFlag(40) Then
            Setting.LearnFlag(40) = False
            SaveSettings(False)
        End If
        If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
    End Sub

    Public Sub CallSet()
        ' The statistics icon of the RR sheet: the next set of standings (matches won, games won) shows on the
        ' middle info line, up to the last round with a result.
        LastRoundToLookUpforStat = LastRobinRoundWithSomeCompleted()
        CurStat = IIf(CurStat >= 1, 0, CurStat + 1)
        labMiddleRobInfo.ForeColor = Color.Yellow
        labMiddleRobInfo.Text = Standings(CurStat = 1)
        labMiddleRobInfo.Visible = True
    End Sub

    Public Sub ClearFargoCSV()
        FargoCSV = New FargoCSVout
        FargoCSV.Fairmatch = "" : FargoCSV.TableType = ""
        FargoCSV.Player1ID = "" : FargoCSV.Player1Skill = "" : FargoCSV.Player1Name = "" : FargoCSV.Player1City = ""
        FargoCSV.Player1State = "" : FargoCSV.Player1Cell = "" : FargoCSV.Player1Email = ""
        FargoCSV.Player2ID = "" : FargoCSV.Player2Skill = "" : FargoCSV.Player2Name = "" : FargoCSV.Player2City = ""
        FargoCSV.Player2State = "" : FargoCSV.Player2Cell = "" : FargoCSV.Player2Email = ""
        FargoCSV.Player1Win = "" : FargoCSV.Player2Win = ""
    End Sub

    Public Function FairMatchSet(ByVal MsgTail As String, ByVal b As Boolean) As Boolean
        ' The Fair-Match race of the current match (FargoCSV.Fairmatch, set by the race screen) must be chosen first.
        If Trim(FargoCSV.Fairmatch) <> "" Then Return True
        RC = MsgBox("The Fair-Match race of this match must be set " & MsgTail, MsgBoxStyle.OkOnly, GameName)
        Return False
    End Function

    Public Sub FargoOut(ByVal ShowIt As Boolean, ByVal ForUpload As Boolean, ByVal ToFile As Boolean, ByVal RR As Boolean)
        ' The event's results in FargoRate's CSV layout: ToFile writes <TID>_Submitted.csv (its existence tells the
        ' caller it worked), ShowIt <TID>_Submitted.html and opens it, ForUpload leaves the table in ResultList.
        On Error GoTo L0
        Dim m As Object(), Csv As String, Html As String = "", Row As String, L1 As Short, L2 As Short
        Dim Out As New System.Text.StringBuilder, TableType As String = FargoCSV.TableType
        Out.AppendLine("player1, Player2, Won1, Won2,Event Date, Game, Table size, Pool Hall, Tournament, City, State, Rating1, Rating2")
        HeadCount = 0
        For Each m In PlayedMatches()
            If m(2) <> -5 Then
                ClearFargoCSV()
                GetContact(m(0), False, False, True, False, False, False, True)
                GetContact(m(1), False, False, False, True, False, False, True)
                L1 = LineOf(m(0)) : L2 = LineOf(m(1))
                Csv = IIf(FargoCSV.Player1Name = "", m(0), FargoCSV.Player1Name) & "," & IIf(FargoCSV.Player2Name = "", m(1), FargoCSV.Player2Name) & "," & IIf(m(2) > 0, m(2), 0) & "," & IIf(m(3) > 0, m(3), 0) & "," & MakeDate(Tour.EventDate, False, False, True) & "," & ReturnGame() & "," & TableType & "," & Trim(MyHall.Hall).Replace(",", " ") & "," & Trim(Tour.Tname).Replace(",", " ") & "," & Trim(MyHall.HCity).Replace(",", " ") & "," & Trim(MyHall.HState).Replace(",", " ") & "," & IIf(L1 > 0, RTskillRankToShow(L1, "", True, False, True, False), "N/A") & "," & IIf(L2 > 0, RTskillRankToShow(L2, "", True, False, True, False), "N/A")
                Out.AppendLine(Csv)
                HeadCount += 1
                Row = "<TR>" & IIf(RR, "<TD>" & m(6) & "</TD>", "") & "<TD>" & Split(Csv, ",")(0) & "</TD><TD align='center'>" & Split(Csv, ",")(2) & "-" & Split(Csv, ",")(3) & "</TD><TD>" & Split(Csv, ",")(1) & "</TD><TD>" & Split(Csv, ",")(11) & " / " & Split(Csv, ",")(12) & "</TD></TR>"
                Html = Html & Row
            End If
        Next
        ClearFargoCSV()
        Html = "<TABLE align='center' BORDER=1 CELLPADDING=2><TR>" & IIf(RR, "<TH>Round</TH>", "") & "<TH>Winner</TH><TH>Score</TH><TH>Loser</TH><TH>FargoRate</TH></TR>" & Html & "</TABLE>"
        If ForUpload Then ResultList = Html
        If ToFile Then System.IO.File.WriteAllText(GamePath & HTMLPath & RTtheTID("") & "_Submitted" & IngX, Out.ToString())
        If ShowIt Then
            System.IO.File.WriteAllText(GamePath & HTMLPath & RTtheTID("") & "_Submitted.html", "<HTML><BODY><H3>" & Trim(Tour.Tname) & " - " & MakeDate(Tour.EventDate, True, False, False) & "</H3>" & Html & "</BODY></HTML>")
            RunShellExecute("open", GamePath & HTMLPath & RTtheTID("") & "_Submitted.html", 0, 0, SW_SHOWNORMAL)
        End If
        Exit Sub
L0:
        ErrorNotice(Err.Number, "FargoOut")
        Resume Next
    End Sub

    ' Shows round TheRound of the round robin. The first call after the draw builds every round: the drawn order is
    ' the wheel of round 1 and each round turns it (frmLGscore.RTMyNextMatchNumber): odd slots step +2 and turn down
    ' at the top, even slots step -2 and 2 goes to 1; slot PassUboundWheel + 1 stays (the bye when the count is odd).
    Public Sub GoRoundRobin(ByVal TheRound As Short)
        On Error GoTo L0
        Dim s As Short, k As Short, r As Short, n As Short, Opened As Boolean
        If Trim(TourRR.GridIDNick(1, 1)) = "" Then
            Dim Names As New List(Of String)
            For k = 1 To 128
                s = StartList(k)
                If Trim(PlayRoot(s).Text) <> "" And PlayRoot(s).Text <> ByeName Then Names.Add(PlayRoot(s).Text)
            Next k
            n = Names.Count
            PassUboundWheel = n - 1 + (n Mod 2)
            RobinRound = PassUboundWheel
            If TourRR.TPointsSysCurrentSPIN < 1 Then TourRR.TPointsSysCurrentSPIN = 1
            For k = 1 To n
                TourRR.GridIDNick(1, k) = Names(k - 1)
            Next k
            For r = 2 To RobinRound
                For s = 1 To PassUboundWheel + 1
                    TourRR.GridIDNick(r, WheelNext(s)) = TourRR.GridIDNick(r - 1, s)
                Next s
            Next r
            For r = RobinRound + 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
                For s = 1 To PassUboundWheel + 1
                    TourRR.GridIDNick(r, s) = TourRR.GridIDNick(r - RobinRound, s)
                Next s
            Next r
            For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
                If TourRR.RoundRace(r) = 0 Then TourRR.RoundRace(r) = RRdefaultRace
                TourRR.TPassTable(r) = Tour.TPassTable
                TourRR.TPassTune1(r) = Tour.TPassTune1
                TourRR.TPassMinRace1(r) = Tour.TPassMinRace1
                TourRR.TRoundSkillinUse(r) = Tour.TcalcRando
            Next r
            RoundInPlay = -1
        End If
        WheelSize()
        Opened = RoundInPlay = 0
        If Opened Then LiveRound()
        If RoundInPlay < 0 Then RoundInPlay = 0
        If TheRound < 1 Then TheRound = IIf(RoundInPlay > 0, RoundInPlay, 1)
        If RoundInPlay > 0 And RoundInPlay <> TheRound Then KeepRound()
        RoundInPlay = TheRound
        GoRound = TheRound
        LoadRound(TheRound)
        If Tour.TRaceArr(3, 1) = 0 Then lblGuyLate.Visible = RobinLateOpen() : imaPay.Visible = lblGuyLate.Visible
        RoundLoading = True
        cmbRound.Items.Clear()
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            cmbRound.Items.Add("Round #" & r)
        Next r
        cmbRound.SelectedIndex = TheRound - 1
        RoundLoading = False
        cmbRound.Visible = True
        labRaceHead.Visible = True
        labSession.Visible = True
        labMiddleRobInfo.Visible = True
        labRaceHead.Text = "Round #" & CStr(RoundInPlay) & " / " & HandiInfo(RoundInPlay, False)
        SessionInfo(TourRR.NeedSessions(RoundInPlay))
        If Opened And ChipSession() Then ChipReseat()
        UpdateTableTime(RoundInPlay, False)
        Exit Sub
L0:
        RoundLoading = False
        ErrorNotice(Err.Number, "GoRoundRobin")
        Resume Next
    End Sub

    Private RoundLoading As Boolean = False

    ' Late entry in a round robin in progress stays open until a line-up of Round #2 or later is confirmed
    ' (frmLGscore.FreezeTeam: IsFrozen 888, 899, 999).
    Private Function RobinLateOpen() As Boolean
        Dim r As Short, g As Short
        If Tour.Tstatus <> 1 Or RCard.IsFrozen Is Nothing Then Return Tour.Tstatus = 1
        For r = 2 To UBound(RCard.IsFrozen, 1)
            For g = 1 To UBound(RCard.IsFrozen, 2)
                If RCard.IsFrozen(r, g) >= 888 Then Return False
            Next g
        Next r
        Return True
    End Function

    ' The staged late entry, confirmed: RegisterMe writes him to the next Tour line and he takes the next slot of the
    ' drawn order (the bye's when the count is odd). The rounds without a result are built again from it the way
    ' GoRoundRobin builds them; the played ones keep theirs, and where the wheel gives him the same slot there he
    ' gets his match (or his bye) too.
    Private Sub RobinLate()
        Dim L As String = lblGuyLate.Text, r As Short, s As Short, n As Short = 1, r0 As Short, T() As String
        RC = MsgBox("Enter " & L & " in this Round-Robin?  The rounds not yet played take him/her in.  Remember to collect Entry fee!", MsgBoxStyle.YesNo, GameName)
        If RC <> MsgBoxResult.Yes Then Exit Sub
        EnterLateRegistration = Val(lblGuyLate.Tag)
        SQLbase.RegisterMe()
        EnterLateRegistration = 0
        If LineOf(L) = 0 Then Exit Sub
        r0 = LastRobinRoundWithSomeCompleted() + 1
        Do While Trim(TourRR.GridIDNick(1, n)) <> ""
            n = n + 1
        Loop
        TourRR.GridIDNick(1, n) = L
        WheelSize()
        Dim W(PassUboundWheel + 1) As String, Nx(PassUboundWheel + 1) As String
        For s = 1 To PassUboundWheel + 1
            W(s) = TourRR.GridIDNick(1, s)
        Next s
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            If r >= r0 Then
                For s = 1 To PassUboundWheel + 1
                    TourRR.GridIDNick(r, s) = W(s)
                Next s
                TourRR.GridPos(r, 1) = 0
            ElseIf W(n) = L Then
                TourRR.GridIDNick(r, n) = L
                s = n - 1 + (n Mod 2)
                TourRR.GridPos(r, s) = IIf(Trim(TourRR.GridIDNick(r, s)) <> "" And Trim(TourRR.GridIDNick(r, s + 1)) <> "", 4, 2)
                TourRR.GridPos(r, s + 1) = TourRR.GridPos(r, s)
            End If
            If TourRR.RoundRace(r) = 0 Then TourRR.RoundRace(r) = RRdefaultRace : TourRR.TPassTable(r) = Tour.TPassTable : TourRR.TPassTune1(r) = Tour.TPassTune1 : TourRR.TPassMinRace1(r) = Tour.TPassMinRace1 : TourRR.TRoundSkillinUse(r) = Tour.TcalcRando
            For s = 1 To PassUboundWheel + 1
                Nx(WheelNext(s)) = W(s)
            Next s
            T = W : W = Nx : Nx = T
        Next r
        If RCard.HomeTeamAlias IsNot Nothing Then RcardNames(r0)
        LoadPlayList(LineOf(L), False)
        GoRoundRobin(RoundInPlay)
        lblKillLate_Click(Nothing, Nothing)
        SaveTour(False, False, False)
    End Sub

    ' Slot of the next round for the player in wheel slot s.
    Private Function WheelNext(ByVal s As Short) As Short
        If s = PassUboundWheel + 1 Then Return s
        If s Mod 2 = 1 Then Return IIf(s + 2 > PassUboundWheel, s - 1, s + 2)
        Return IIf(s - 2 = 0, 1, s - 2)
    End Function

    ' Wheel size of the round robin in memory (after opening a saved one the globals are not set yet).
    Private Sub WheelSize()
        Dim s As Short = 0
        Do While s < 128 AndAlso Trim(TourRR.GridIDNick(1, s + 1)) <> ""
            s = s + 1
        Loop
        PassUboundWheel = s - 1 + (s Mod 2)
        RobinRound = PassUboundWheel
        If TourRR.TPointsSysCurrentSPIN < 1 Then TourRR.TPointsSysCurrentSPIN = 1
    End Sub

    ' A round robin just opened: the slots saved with the tournament (Tour.GridIDNick) are the round that was on
    ' screen; that round takes them and their results. A CHIP session plays round 1 with seats of its own (ChipReseat).
    Private Sub LiveRound()
        Dim r As Short, s As Short, g As Short, Same As Boolean
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            Same = True
            For s = 1 To PassUboundWheel + 1
                If Trim(Tour.GridIDNick(s)) <> Trim(TourRR.GridIDNick(r, s)) And Not ChipSession() Then Same = False : Exit For
            Next s
            If Same Then
                RoundInPlay = r
                For s = 1 To PassUboundWheel + 1
                    TourRR.GridPos(r, s) = Tour.GridPos(s)
                Next s
                For g = 1 To (PassUboundWheel + 1) \ 2
                    TourRR.GridIDNick(r, 128 + g) = Trim(Tour.GridIDNick(128 + g))
                    TourRR.GridPos(r, 128 + g) = Tour.GridPos(128 + g)
                    KeepResult(r, g)
                Next g
                Exit Sub
            End If
        Next r
    End Sub

    ' Keeps the round on screen in TourRR: slots, winners (128 + game), results.
    Private Sub KeepRound()
        Dim s As Short, g As Short, r As Short = RoundInPlay
        If Tour.Tsingle <> 5 Or r < 1 Or PassUboundWheel < 1 Then Exit Sub
        For s = 1 To PassUboundWheel + 1
            TourRR.GridIDNick(r, s) = PlayRoot(s).Text
            TourRR.GridPos(r, s) = GridPosOf(PlayRoot(s).BackColor)
            TourRR.GridRack(r, s) = ImaRack(s).Visible
        Next s
        For g = 1 To (PassUboundWheel + 1) \ 2
            TourRR.GridIDNick(r, 128 + g) = PlayRoot(128 + g).Text
            TourRR.GridPos(r, 128 + g) = GridPosOf(PlayRoot(128 + g).BackColor)
            KeepResult(r, g)
        Next g
    End Sub

    ' Keeps game g's result and start time in round r of TourRR.
    Private Sub KeepResult(ByVal r As Short, ByVal g As Short)
        TourRR.TWinScore(r, g) = Tour.TWinScore(g)
        TourRR.TLoseScore(r, g) = Tour.TLoseScore(g)
        TourRR.TBothScore1(r, g) = Tour.TBothScore(g, 1)
        TourRR.TBothScore2(r, g) = Tour.TBothScore(g, 2)
        TourRR.MatchTime(r, g) = Tour.MachStartAt(g)
    End Sub

    ' Puts round r on screen from TourRR; a round never shown gets its pairs ready to play.
    Private Sub LoadRound(ByVal r As Short)
        Dim s As Short, g As Short
        For s = 1 To 512
            PlayRoot(s).Visible = False
            PlayRoot(s).Text = ""
        Next s
        For s = 1 To 509 Step 2
            PlayTime(s).Visible = False
        Next s
        For s = 1 To 511
            ImaRack(s).Visible = False
        Next s
        For s = 1 To PassUboundWheel + 1
            PlayRoot(s).Text = Trim(TourRR.GridIDNick(r, s))
            SetRootPos(s, TourRR.GridPos(r, s))
        Next s
        For g = 1 To (PassUboundWheel + 1) \ 2
            PlayRoot(128 + g).Text = Trim(TourRR.GridIDNick(r, 128 + g))
            SetRootPos(128 + g, TourRR.GridPos(r, 128 + g))
            Tour.TWinScore(g) = TourRR.TWinScore(r, g)
            Tour.TLoseScore(g) = TourRR.TLoseScore(r, g)
            Tour.TBothScore(g, 1) = TourRR.TBothScore1(r, g)
            Tour.TBothScore(g, 2) = TourRR.TBothScore2(r, g)
            Tour.MachStartAt(g) = TourRR.MatchTime(r, g)
        Next g
        If TourRR.GridPos(r, 1) = 0 Then
            For s = 1 To PassUboundWheel Step 2
                If PlayRoot(s).Text <> "" And PlayRoot(s + 1).Text <> "" Then
                    SetRoot(s, 2) : SetRoot(s + 1, 2)
                Else
                    SetRoot(s, IIf(PlayRoot(s).Text = "", 5, 0))
                    SetRoot(s + 1, IIf(PlayRoot(s + 1).Text = "", 5, 0))
                End If
            Next s
            For g = 1 To (PassUboundWheel + 1) \ 2
                SetRoot(128 + g, 5)
            Next g
        End If
        RobinLayout()
    End Sub

    Private Sub SetRootPos(ByVal s As Short, ByVal Pos As Short)
        Select Case Pos
            Case 1 : SetRoot(s, 5)
            Case 2 : SetRoot(s, 0)
            Case 3 : SetRoot(s, 1)
            Case 4 : SetRoot(s, 2)
            Case 5 : SetRoot(s, 3)
            Case 6 : SetRoot(s, 4)
            Case 7 : SetRoot(s, 6)
        End Select
    End Sub

    ' A match a row: the two players side by side, the line between them (RRlblLine), the table or score after.
    ' Only the slots of the round show; the winner slots (128 + game) stay hidden. The bye of an odd count is no player.
    Private Sub RobinLayout()
        Dim s As Short, y As Integer, x2 As Integer
        Dim Off As Point = PanScreen.AutoScrollPosition
        labWidth = IIf(CrampOn, 90, 120)
        x2 = 40 + labWidth + 40
        For s = 1 To 512
            If s > PassUboundWheel + 1 Then PlayRoot(s).Visible = False
        Next s
        For s = 1 To 258
            BL(s).Visible = False : BR(s).Visible = False
        Next s
        For s = 1 To 21
            lblPos(s).Visible = False : lblLine(s).Visible = False
        Next s
        imaTroph.Visible = False
        For s = 1 To PassUboundWheel Step 2
            y = 60 + (s \ 2) * 24
            PlayRoot(s).SetBounds(40 + Off.X, y + Off.Y, labWidth, 16)
            PlayRoot(s + 1).SetBounds(x2 + Off.X, y + Off.Y, labWidth, 16)
            PlayRoot(s).Visible = True
            If PlayRoot(s + 1).Text = ByeName Or PlayRoot(s + 1).Text = "" Then
                PlayRoot(s + 1).Text = "" : PlayRoot(128 + GameID(s)).Text = "" : SetRoot(s, 0)
            End If
            PlayRoot(s + 1).Visible = PlayRoot(s + 1).Text <> ""
            RRlblLine(s).SetBounds(40 + labWidth + Off.X, y + 8 + Off.Y, 40, 1)
            RRlblLine(s).BackColor = Color.White
            RRlblLine(s).Visible = PlayRoot(s + 1).Visible
            PlayTime(s).SetBounds(x2 + labWidth + 4 + Off.X, y + Off.Y, 60, 14)
        Next s
        For s = PassUboundWheel + 2 To 63 Step 2
            RRlblLine(s).Visible = False
        Next s
        panFlyer.Visible = False
        UpTime()
    End Sub

    Public Sub InitializeRcard()
        ' Empty score cards, each match of each round with its home and visitor.
        RCard = New RobinCard
        RCard.initialize()
        RcardNames(1)
    End Sub

    ' Home and visitor of each match of the rounds from r0 on (odd rounds: first slot at home).
    Private Sub RcardNames(ByVal r0 As Short)
        Dim r As Short, s As Short, g As Short, h As Short
        For r = r0 To RobinRound * TourRR.TPointsSysCurrentSPIN
            For s = 1 To PassUboundWheel Step 2
                g = GameID(s)
                h = IIf(r Mod 2 <> 0, s, s + 1)
                RCard.HomeTeamAlias(r, g) = Trim(TourRR.GridIDNick(r, h))
                RCard.VisiTeamAlias(r, g) = Trim(TourRR.GridIDNick(r, IIf(h = s, s + 1, s)))
                RCard.HomeTeamID(r, g) = MainIDof(RCard.HomeTeamAlias(r, g))
                RCard.VisiTeamID(r, g) = MainIDof(RCard.VisiTeamAlias(r, g))
            Next s
        Next r
    End Sub

    Public Function IsFirstMatch() As Short
        ' 1: player 1 of the current match plays his first match of the event, 2: player 2, 3: both.
        Dim t As Short = TopOf(CardData.MenuSelectX)
        Return IIf(NoMatchYet(PlayRoot(t).Text, t), 1, 0) + IIf(NoMatchYet(PlayRoot(Partner(t)).Text, t), 2, 0)
    End Function

    Public Function LastRobinRoundWithSomeCompleted() As Short
        Dim r As Short
        KeepRound()
        For r = RobinRound * TourRR.TPointsSysCurrentSPIN To 1 Step -1
            If RoundDone(r) > 0 Then Return r
        Next r
        Return 0
    End Function

    Public Sub LockTable(ByVal LockIt As Boolean)
        ' The tables of the sessions of the round in play are locked (no switching) or free.
        If RoundInPlay < 1 Then Exit Sub
        TourRR.TableLock(RoundInPlay) = LockIt
        picFieldLock.Visible = TourRR.NeedSessions(RoundInPlay)
        picFieldLock.BackColor = IIf(LockIt, Color.Red, Color.Transparent)
        ToolTip1.SetToolTip(picFieldLock, GameApparatus & "s of Round #" & RoundInPlay & IIf(LockIt, " are locked to their sessions.", " may be switched."))
        SaveTour(False, False, False)
    End Sub

    Public Function RaceDrivenHandicap() As Boolean
        ' The Equalizer 9-Ball and the custom score tables play to a target score; the other tables set races.
        Select Case Tour.TPassTable
            Case 3, 8, 9, 10
                Return False
            Case Is < 0
                Return False
            Case Else
                Return True
        End Select
    End Function

    Public Sub RaiseEloFlag(ByVal Raised As Boolean)
        ' The Elo monitor (on while Settings' "stop monitor" LearnFlag(38) is off) shows its flag; raised, it calls
        ' for a look at the ratings; lowered, it only tells that the monitor runs.
        labRedFlag.Visible = Not Setting.LearnFlag(38)
        labRedFlag.BackColor = IIf(Raised And labRedFlag.Visible, Color.Red, Color.Transparent)
        ToolTip1.SetToolTip(labRedFlag, IIf(Raised, "Elo monitor: ratings changed, see the Elo standing.", "Elo monitor is on."))
    End Sub

    Public Function ResultsRR(ByVal b1 As Boolean, ByVal CountPrefix As Boolean) As String
        ' The results of every round as an HTML table (the upload's result list); CountPrefix numbers the matches.
        Dim r As Short, s As Short, g As Short, n As Short = 0, Win As String, Lose As String
        Dim Html As String = "<TABLE align='center' BORDER=0 FONTSIZE=2 CELLPADDING=2>"
        KeepRound()
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            Html = Html & "<TR><TD colspan=" & IIf(CountPrefix, 5, 4) & "><B>Round #" & r & "</B></TD></TR>"
            For s = 1 To PassUboundWheel Step 2
                g = GameID(s)
                If Trim(TourRR.GridIDNick(r, s)) <> "" And Trim(TourRR.GridIDNick(r, s + 1)) <> "" Then
                    n = n + 1
                    Win = Trim(TourRR.GridIDNick(r, 128 + g))
                    If Win = "" Then
                        Html = Html & "<TR>" & IIf(CountPrefix, "<TD>" & n & "</TD>", "") & "<TD>" & Trim(TourRR.GridIDNick(r, s)) & "</TD><TD>-</TD><TD>" & Trim(TourRR.GridIDNick(r, s + 1)) & "</TD><TD>" & RTSessionInfo(s, r) & "</TD></TR>"
                    Else
                        Lose = IIf(Win = Trim(TourRR.GridIDNick(r, s)), Trim(TourRR.GridIDNick(r, s + 1)), Trim(TourRR.GridIDNick(r, s)))
                        Html = Html & "<TR>" & IIf(CountPrefix, "<TD>" & n & "</TD>", "") & "<TD><B>" & Win & "</B></TD><TD>" & IIf(TourRR.TWinScore(r, g) > 0, TourRR.TWinScore(r, g) & "-" & IIf(TourRR.TLoseScore(r, g) > 0, TourRR.TLoseScore(r, g), 0), "W") & "</TD><TD>" & Lose & "</TD><TD>" & RTSessionInfo(s, r) & "</TD></TR>"
                    End If
                End If
            Next s
        Next r
        Return Html & "</TABLE>"
    End Function

    Public Sub RetrieveEloBU(ByVal TellUser As Boolean)
        ' The ELO log backup (ELO_<user><ID#>.zip that the ELO backup puts under /budataelo/) replaces the local log.
        On Error GoTo L0
        Dim FN As String = "ELO_" & Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".zip"
        Dim LogFile As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        If Not FluentUp Then
            RC = MsgBox("The online backup is not available at this time.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If Not FTPSdownload(ServerRoot & "/budataelo/" & FN, GamePath & EloLogPath & FN, Nothing) Then
            RC = MsgBox("No ELO backup could be retrieved. " & FTPSdownloadErrmessage, MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If System.IO.File.Exists(LogFile) Then System.IO.File.Copy(LogFile, GamePath & EloLogPath & Format(Now, "yyyyMMddHHmmss") & "_" & SessionUser & "_EloLog" & IngX, True)
        unzip(GamePath & EloLogPath & FN, LogFile, True)
        Kill(GamePath & EloLogPath & FN)
        ELO_OPEN_AND_ELOLOGALL()
        If TellUser Then RC = MsgBox("Your ELO log was retrieved from the backup.", MsgBoxStyle.OkOnly, GameName)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "RetrieveEloBU")
    End Sub

    Public Function RTCHIPelimYet() As Boolean
        ' A CHIP player is out once his chips are gone (his order of elimination is set).
        Dim i As Short
        For i = 1 To 128
            If ChipOutOrder(i) > 0 Then Return True
        Next i
        Return False
    End Function

    Public Function RTcurrentBPWins(ByVal b As Boolean) As Double
        Dim i As Short, Won As Double = 0
        For i = 1 To 128
            If Tour.TBreakWon(i) > 0 Then Won = Won + Tour.TBreakWon(i)
        Next i
        Return Won
    End Function

    Public Sub RTgameTOprogress(ByVal Slot As Short, ByVal b2 As Boolean, ByVal b3 As Boolean)
        ' The result of the match at Slot is withdrawn: both players are back in play and the winner's move is undone
        ' (a first final won on the losers' side: its second set, 256 and 510, is cleared).
        On Error GoTo L0
        Dim t As Short = TopOf(Slot), p As Short = Partner(TopOf(Slot)), d As Short, ld As Short = 0
        If t = 255 Or t = 256 Then d = 511 Else d = WinNext(t, False)
        If t = 255 And Filled(256) Then d = 256 : ld = 510
        If Tour.Tsingle <> 5 Then
            If Tour.Tsingle >= 2 And Tour.Tsingle <= 4 And t < 255 Then ld = IIf(Tour.Tsingle = 4, LoseNextBreak(p, False, False), Losenext(p, False, False, False, False))
            If (Filled(d) And d <> 511 AndAlso GameDone(TopOf(d))) Or (ld > 0 AndAlso Filled(ld) AndAlso GameDone(TopOf(ld))) Then
                RC = MsgBox("The next match of these players already has its result: withdraw that one first.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If
            If ld > 0 Then PlayRoot(ld).Text = "" : SetRoot(ld, 5)
            If Filled(Partner(d)) And d <> 511 Then SetRoot(Partner(d), 3)
        End If
        PlayRoot(d).Text = "" : SetRoot(d, 5)
        If d = 511 Or (d = 255 And (Tour.Tsingle < 2 Or Tour.Tsingle = 4)) Then imaTroph.Visible = False : Tour.Tstatus = 1 : Tour.Tclose = False
        SetRoot(t, 2) : SetRoot(p, 2)
        Tour.TWinScore(GameID(t)) = 0 : Tour.TLoseScore(GameID(t)) = 0
        UpTime()
        SaveTour(False, False, False)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "RTgameTOprogress")
        Resume Next
    End Sub

    Public Function RTgameWon(ByVal TheRound As Short, ByVal TheGame As Short, ByVal TheAlias As String, ByVal b As Boolean) As Short
        ' Games the player won in the match: the winner's score or the loser's (no score kept: none).
        If TheRound = RoundInPlay Then KeepRound()
        If Trim(TourRR.GridIDNick(TheRound, 128 + TheGame)) = "" Or Trim(TheAlias) = "" Then Return 0
        If Trim(TourRR.GridIDNick(TheRound, 128 + TheGame)) = Trim(TheAlias) Then
            Return IIf(TourRR.TWinScore(TheRound, TheGame) > 0, TourRR.TWinScore(TheRound, TheGame), 0)
        End If
        Return IIf(TourRR.TLoseScore(TheRound, TheGame) > 0, TourRR.TLoseScore(TheRound, TheGame), 0)
    End Function

    Public Function RTlastCompletedRound() As Short
        Dim r As Short
        KeepRound()
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            If RTroundStatus(r, False) <> 2 Then Exit For
        Next r
        Return r - 1
    End Function

    Public Function RTroundForMatchPair(ByVal a1 As String, ByVal a2 As String, ByVal n As Short) As Short
        Dim r As Short, s As Short, h As String, v As String
        For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
            For s = 1 To PassUboundWheel Step 2
                h = Trim(TourRR.GridIDNick(r, s)) : v = Trim(TourRR.GridIDNick(r, s + 1))
                If (h = Trim(a1) And v = Trim(a2)) Or (h = Trim(a2) And v = Trim(a1)) Then Return r
            Next s
        Next r
        Return 0
    End Function

    Public Function RTroundStatus(ByVal TheRound As Short, ByVal b As Boolean) As Short
        ' 0 nothing played yet, 1 under way, 2 every match of the round has its result.
        If Tour.Tsingle <> 5 Or TheRound < 1 Or PassUboundWheel < 1 Then Return 0
        If TheRound = RoundInPlay Then KeepRound()
        Dim Done As Short = RoundDone(TheRound)
        If Done = 0 Then Return 0
        Return IIf(Done = RoundMatches(TheRound), 2, 1)
    End Function

    Public Function RTSessionInfo(ByVal Slot As Short, ByVal TheRound As Short) As String
        ' Session of the match at Slot and where/when it plays (RRsheet's session rows).
        Dim n As Short = SessionOf(TheRound, Slot)
        If n < 1 Then n = 1
        If Not TourRR.NeedSessions(TheRound) Then Return Trim(TourRR.SessionLocation(TheRound, 1))
        Return "Session #" & n & IIf(Trim(TourRR.SessionLocation(TheRound, n)) = "", "", ": " & Trim(TourRR.SessionLocation(TheRound, n)))
    End Function

    Public Function RTskillRankToShow(ByVal TheLine As Short, ByVal s As String, ByVal ValueOnly As Boolean, ByVal WithShortName As Boolean, ByVal FargoOfComment As Boolean, ByVal b6 As Boolean) As String
        ' The Fargo rating is held at 126 of the line's GameComment.
        Dim TheSkill As Integer
        If FargoOfComment Then
            TheSkill = Val(Mid(Tour.GameComment(TheLine), 126, 3))
            Return IIf(TheSkill = 0, "N/A", CStr(TheSkill))
        End If
        TheSkill = Tour.Tskill(TheLine)
        If TheSkill = 0 Then
            s = "N/A"
        ElseIf Tour.TcalcRando <= 2 And TheSkill <= 10 Then
            s = Trim(WRating(TheSkill))
        Else
            s = CStr(TheSkill)
        End If
        If ValueOnly Then Return IIf(WithShortName, RTskillVar(True) & ":", "") & s
        Return RTskillVar(False) & ": " & s
    End Function

    Public Function RTskillVar(ByVal ShortName As Boolean) As String
        Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
            Case 2 : Return IIf(ShortName, "SkB", "Skill-B")
            Case 3 : Return IIf(ShortName, "AVG", "Average")
            Case 4 : Return IIf(ShortName, "RTG", "Rating")
            Case 5 : Return IIf(ShortName, "Fargo", "FargoRate")
            Case 6 : Return IIf(ShortName, "Elo", "Elo-Rating")
            Case Else : Return IIf(ShortName, "SkA", "Skill-A")
        End Select
    End Function

    Public Function RTticketCost(ByVal Tickets As Short, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As Double
        ' Tickets sell at TBreakFee each; at a fixed 1 a ticket (TRaceArr(3, 11) = 0) 6 tickets go for 5.
        Dim Rebate As Boolean = (Tour.TRaceArr(3, 11) = 0 And Tour.TBreakFee = 1)
        If b2 Or b5 Then
            DetailStr = " " & DolSign & Format(Tour.TBreakFee, "0.00") & IIf(Rebate, " (6 for " & DolSign & "5)", "")
        End If
        If b3 Or b4 Then
            If Rebate Then
                RC = MsgBox("Rebate structure for " & DolSign & "1 ticket: 6 tickets for " & DolSign & "5, 12 for " & DolSign & "10, 18 for " & DolSign & "15, 24 for " & DolSign & "20.", MsgBoxStyle.OkOnly, GameName)
            Else
                RC = MsgBox("No rebate: " & Tour.Tweb & " tickets sell at" & " " & DolSign & Format(Tour.TBreakFee, "0.00") & " each.  (The rebate applies to " & DolSign & "1 tickets)", MsgBoxStyle.OkOnly, GameName)
            End If
        End If
        If Tickets <= 0 Or Tour.TBreakFee <= 0 Then Return 0
        If Rebate Then Return (Tickets \ 6) * 5 + (Tickets Mod 6)
        Return Tickets * Tour.TBreakFee
    End Function

    Public Function RTtimeOptionEntry(ByVal i As Short) As String
        ' Alias of the i-th entry that answered no to the buy-back (TbyEmail), "" when none.
        Dim L As Short, n As Short = 0
        For L = 1 To 128
            If Tour.TPlayNameMainID(L) = 0 And Trim(Tour.TPlayName(L)) = "" Then Exit For
            If Tour.TbyEmail(L) Then
                n = n + 1
                If n = i Then Return Trim(Tour.TPlayName(L))
            End If
        Next L
        Return ""
    End Function

    Public Sub RunThroughLog(ByVal TheAlias As String, ByVal Mode As Short, ByVal TheLine As Short, ByVal b4 As Boolean, ByVal b5 As Boolean, ByVal b6 As Boolean, ByVal n As Short, ByVal b8 As Boolean)
        ' Runs through the user's ELO log in match order and recomputes every rating from the first logged Elo of each
        ' player (the step of EloCurrentFromCSV). Mode 1: the matches of TheAlias; 8: the current Elo of the event's
        ' players; 3: the event's players' recomputed Elo goes to their lines (GameComment 131) before a Fargo check.
        On Error GoTo L0
        Dim LogFile As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim Rating As New Dictionary(Of String, Double), Played As New Dictionary(Of String, Integer)
        Dim Lines As New List(Of String()), t() As String, i As Short
        Dim Html As String = "", P1 As Double, P2 As Double, W As Double, L As Double, K As Double, E1 As Double
        If System.IO.File.Exists(LogFile) Then
            For Each x As String In System.IO.File.ReadAllLines(LogFile).Skip(1)
                t = Split(x, ",")
                If t.Length > 22 Then Lines.Add(t)
            Next
        End If
        For Each t In Lines.OrderBy(Function(y) y(0)).ToList()
            Dim A1 As String = Trim(t(3)), A2 As String = Trim(t(10))
            If Not Rating.ContainsKey(A1) Then Rating(A1) = Val(t(4)) : Played(A1) = 0
            If Not Rating.ContainsKey(A2) Then Rating(A2) = Val(t(11)) : Played(A2) = 0
            P1 = Rating(A1) : P2 = Rating(A2) : W = Val(t(16)) : L = Val(t(17))
            If W + L > 0 Then
                K = 7 + (W + L) * 4
                If K > 30 Then K = 30
                E1 = 10 ^ (P1 / 333) / (10 ^ (P1 / 333) + 10 ^ (P2 / 333))
                Rating(A1) = P1 + K * (W / (W + L) - E1)
                Rating(A2) = P2 + K * (L / (W + L) - (1 - E1))
            End If
            Played(A1) += 1 : Played(A2) += 1
            If Mode = 1 And (A1 = Trim(TheAlias) Or A2 = Trim(TheAlias)) Then
                Html = Html & "<TR><TD>" & t(21) & "</TD><TD>" & t(20) & "</TD><TD>" & A1 & " (" & CInt(P1) & ")</TD><TD align='center'>" & W & "-" & L & "</TD><TD>" & A2 & " (" & CInt(P2) & ")</TD><TD align='center'>" & CInt(IIf(A1 = Trim(TheAlias), Rating(A1), Rating(A2))) & "</TD></TR>"
            End If
        Next
        Select Case Mode
            Case 1
                If Html = "" Then
                    RC = MsgBox("No match of " & Trim(TheAlias) & " is logged yet.", MsgBoxStyle.OkOnly, GameName)
                    Exit Sub
                End If
                Html = "<TABLE BORDER=1 CELLPADDING=2><TR><TH colspan=6>" & Trim(TheAlias) & ": Elo " & CInt(Rating(Trim(TheAlias))) & " after " & Played(Trim(TheAlias)) & " logged match(es)</TH></TR><TR><TH>Date</TH><TH>Event</TH><TH>Winner (Elo)</TH><TH>Score</TH><TH>Loser (Elo)</TH><TH>Elo after</TH></TR>" & Html & "</TABLE>"
            Case 3, 8
                For i = 1 To 128
                    If Tour.TPlayNameMainID(i) = 0 And Trim(Tour.TPlayName(i)) = "" Then Exit For
                    Dim Who As String = Trim(Tour.TPlayName(i))
                    If Rating.ContainsKey(Who) Then
                        If Mode = 3 Then Tour.GameComment(i) = Mid(Tour.GameComment(i).PadRight(130), 1, 130) & Trim(Str(CInt(Rating(Who)))).PadRight(5, " "c) & Mid(Tour.GameComment(i), 136)
                        Html = Html & "<TR><TD>" & Who & "</TD><TD align='center'>" & CInt(Rating(Who)) & "</TD><TD align='center'>" & Played(Who) & "</TD></TR>"
                    Else
                        Html = Html & "<TR><TD>" & Who & "</TD><TD align='center'>" & Val(Mid(Tour.GameComment(i), 131, 5)) & "</TD><TD align='center'>0</TD></TR>"
                    End If
                Next i
                If Mode = 3 Then Exit Sub
                Html = "<TABLE BORDER=1 CELLPADDING=2><TR><TH colspan=3>" & Trim(Tour.Tname) & ": Elo from the log</TH></TR><TR><TH>Player</TH><TH>Elo</TH><TH>Logged matches</TH></TR>" & Html & "</TABLE>"
            Case Else
                Exit Sub
        End Select
        System.IO.File.WriteAllText(GamePath & HTMLPath & "EloReport.html", "<HTML><BODY>" & Html & "</BODY></HTML>")
        RunShellExecute("open", GamePath & HTMLPath & "EloReport.html", 0, 0, SW_SHOWNORMAL)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "RunThroughLog")
    End Sub

    Public Sub SessionInfo(ByVal InfoOn As Boolean)
        ' The split-session state of the round in play; each match shows its session beside its players.
        Dim s As Short
        If Tour.Tsingle <> 5 Or PassUboundWheel < 1 Then Exit Sub
        labSession.Text = "Split:" & vbCrLf & IIf(InfoOn, "YES", "NO")
        picFieldLock.Visible = InfoOn
        RobinLayout()
        For s = 1 To PassUboundWheel Step 2
            ToolTip1.SetToolTip(PlayRoot(s), IIf(InfoOn And PlayRoot(s + 1).Text <> "", RTSessionInfo(s, RoundInPlay), ""))
            ToolTip1.SetToolTip(PlayRoot(s + 1), IIf(InfoOn And PlayRoot(s + 1).Text <> "", RTSessionInfo(s, RoundInPlay), ""))
        Next s
        UpdateRRCutoff(False)
    End Sub

    Public Sub SetELOimage()
        lblEloMini.Visible = ELO_ON
        lblEloMini.Image = IIf(EloRateON, labEloON.Image, labEloOFF.Image)
    End Sub

    ' After a change of table or skill on a drawn event, Elo tracking follows the rule of the draw (frmMemTour.AssignGo).
    Public Sub UpdateELOicon()
        If Tour.Tstatus > 0 Then
            EloRateON = (Tour.TDefinition(3) >= 4006 And ELO_ON = True And Tour.Tteam = False And RaceDrivenHandicap() = True And Tour.TGameType <= 3 And Tour.TRanMan <> 4)
        End If
        SetELOimage()
    End Sub

    Public Sub UpdateRankSkillDisplay(ByVal b1 As Boolean, ByVal b2 As Boolean)
        If TourON() And Tour.Tsingle <> 5 Then PrepLabel(b1, b2)
    End Sub

    Public Sub UpdateRRCutoff(ByVal b As Boolean)
        ' With split sessions a line cuts the round where the open tables are full (RRsheet.NumSession's count).
        Dim s As Short, y As Integer
        If Tour.Tsingle <> 5 Or PassUboundWheel < 1 Then Exit Sub
        KeepRound()
        For s = 1 To 64
            BR(s).Visible = False
        Next s
        Dim Tables As Short = OpenTables(RoundInPlay), Matches As Short = RoundMatches(RoundInPlay)
        Dim Info As String = "Round #" & RoundInPlay & " of " & RobinRound * TourRR.TPointsSysCurrentSPIN & ": " & RoundDone(RoundInPlay) & " of " & Matches & " match(es) completed"
        If TourRR.NeedSessions(RoundInPlay) And Tables > 0 Then
            For s = 3 To PassUboundWheel Step 2
                If SessionOf(RoundInPlay, s) <> SessionOf(RoundInPlay, s - 2) Then
                    y = (PlayRoot(s).Top + PlayRoot(s - 2).Top + 16) \ 2
                    BR(s).SetBounds(30, y, 2 * labWidth + 100, 2)
                    BR(s).BackColor = Color.Yellow
                    BR(s).Visible = True
                    BR(s).BringToFront()
                End If
            Next s
            Info = Info & " / " & SessionOf(RoundInPlay, 1) & " session(s) on " & Tables & " " & GameApparatus & "(s)"
        End If
        labMiddleRobInfo.ForeColor = Color.White
        labMiddleRobInfo.Text = Info
    End Sub

    Public Function WhichSessionAmI(ByVal Slot As Short, ByVal b As Boolean, ByVal n As Short) As Short
        Return SessionOf(RoundInPlay, Slot)
    End Function

    ' Matches of round r with their result (the winner's slot 128 + game is filled).
    Private Function RoundDone(ByVal r As Short) As Short
        Dim s As Short, n As Short = 0
        For s = 1 To PassUboundWheel Step 2
            If Trim(TourRR.GridIDNick(r, s + 1)) <> "" And Trim(TourRR.GridIDNick(r, 128 + GameID(s))) <> "" Then n = n + 1
        Next s
        Return n
    End Function

    ' Matches of round r: the pairs without the bye.
    Private Function RoundMatches(ByVal r As Short) As Short
        Dim s As Short, n As Short = 0
        For s = 1 To PassUboundWheel Step 2
            If Trim(TourRR.GridIDNick(r, s)) <> "" And Trim(TourRR.GridIDNick(r, s + 1)) <> "" Then n = n + 1
        Next s
        Return n
    End Function

    Private Function OpenTables(ByVal r As Short) As Short
        Dim f As Short, n As Short = 0
        For f = 1 To CShort(MaxTable)
            If TourRR.TableOn(r, f) Then n = n + 1
        Next f
        Return n
    End Function

    ' Session of the match at Slot in round r, counted as RRsheet.NumSession counts: from the last pair down, a new
    ' session each time the open tables are full. Without split sessions or open tables there is one.
    Private Function SessionOf(ByVal r As Short, ByVal Slot As Short) As Short
        Dim s As Short, Cnt As Short = 0, Session As Short = 1
        Dim Tables As Short = OpenTables(r)
        If r < 1 Or Not TourRR.NeedSessions(r) Or Tables = 0 Then Return 1
        For s = PassUboundWheel To 1 Step -2
            If TourRR.GridPos(r, s) <> 2 Then
                If s = Slot Or s + 1 = Slot Then Return Session
                Cnt = Cnt + 1
                If Cnt = Tables Then
                    If s > 1 Then Session = Session + 1
                    Cnt = 0
                End If
            ElseIf s = Slot Or s + 1 = Slot Then
                Return Session
            End If
        Next s
        Return Session
    End Function

    ' True when TheAlias has no match with a result other than the one at slot Here.
    Private Function NoMatchYet(ByVal TheAlias As String, ByVal Here As Short) As Boolean
        Dim m As Object
        If Trim(TheAlias) = "" Or TheAlias = ByeName Then Return False
        For Each m In PlayedMatches()
            If (m(0) = Trim(TheAlias) Or m(1) = Trim(TheAlias)) And Not (Tour.Tsingle <> 5 And m(5) = Here) And Not (Tour.Tsingle = 5 And m(6) = RoundInPlay And m(5) = Here) Then Return False
        Next
        Return True
    End Function

    ' "Standings after round n (matches won): A 3, B 2 ..." of the rounds up to LastRoundToLookUpforStat.
    Public Function Standings(ByVal GamesWon As Boolean) As String
        Dim Tally As New Dictionary(Of String, Integer), m As Object(), k As Short
        For k = 1 To 128
            If Trim(TourRR.GridIDNick(1, k)) <> "" Then Tally(Trim(TourRR.GridIDNick(1, k))) = 0
        Next k
        For Each m In PlayedMatches()
            If m(6) <= LastRoundToLookUpforStat Then
                If GamesWon Then
                    Tally(m(0)) = Tally(m(0)) + IIf(m(2) > 0, m(2), 0)
                    Tally(m(1)) = Tally(m(1)) + IIf(m(3) > 0, m(3), 0)
                Else
                    Tally(m(0)) = Tally(m(0)) + 1
                End If
            End If
        Next
        Return "Standings after Round #" & LastRoundToLookUpforStat & IIf(GamesWon, " (games won): ", " (matches won): ") & String.Join(", ", Tally.OrderByDescending(Function(x) x.Value).Select(Function(x) x.Key & " " & x.Value))
    End Function

    Private Function MainIDof(ByVal TheAlias As String) As Short
        Dim L As Short = LineOf(TheAlias)
        Return IIf(L > 0, Tour.TPlayNameMainID(L), 0)
    End Function

    ' Matches of the event with a result: {winner, loser, winner's games, loser's games, game, first slot, round}.
    Private Function PlayedMatches() As List(Of Object())
        Dim L As New List(Of Object()), r As Short, s As Short, g As Short, t As Short
        Dim W As String, Lo As String
        If Tour.Tsingle = 5 Then
            KeepRound()
            For r = 1 To RobinRound * TourRR.TPointsSysCurrentSPIN
                For s = 1 To PassUboundWheel Step 2
                    g = GameID(s)
                    W = Trim(TourRR.GridIDNick(r, 128 + g))
                    If W <> "" And Trim(TourRR.GridIDNick(r, s + 1)) <> "" Then
                        Lo = IIf(W = Trim(TourRR.GridIDNick(r, s)), Trim(TourRR.GridIDNick(r, s + 1)), Trim(TourRR.GridIDNick(r, s)))
                        L.Add(New Object() {W, Lo, TourRR.TWinScore(r, g), TourRR.TLoseScore(r, g), g, s, r})
                    End If
                Next s
            Next r
            Return L
        End If
        For Each t In GameTops()
            If Filled(t) And Filled(Partner(t)) And Not IsBye(t) And Not IsBye(Partner(t)) AndAlso GameDone(t) Then
                If t = 255 Then
                    W = IIf(Filled(256), PlayRoot(509).Text, PlayRoot(511).Text)
                ElseIf t = 256 Then
                    W = PlayRoot(511).Text
                Else
                    W = PlayRoot(WinNext(t, False)).Text
                End If
                Lo = IIf(W = PlayRoot(t).Text, PlayRoot(Partner(t)).Text, PlayRoot(t).Text)
                g = GameID(t)
                L.Add(New Object() {Trim(W), Trim(Lo), Tour.TWinScore(g), Tour.TLoseScore(g), g, t, 0})
            End If
        Next
        Return L
    End Function

    Private Sub cmbRound_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRound.SelectedIndexChanged
        If RoundLoading Or Tour.Tsingle <> 5 Or cmbRound.SelectedIndex < 0 Then Exit Sub
        If cmbRound.SelectedIndex + 1 = RoundInPlay Then Exit Sub
        GoRoundRobin(cmbRound.SelectedIndex + 1)
        ScoreANDrace()
        SaveTour(False, False, False)
    End Sub

    Private Sub mnuEditElo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditElo.Click
        ' Right-click "Edit Current Elo Rating": frmEloPick edits the Elo of the player of SelectedFromMenu.
        If Not Filled(SelectedFromMenu) Or IsBye(SelectedFromMenu) Then Exit Sub
        Dim Pick As New frmEloPick
        Pick.ShowDialog()
    End Sub

    Private Sub mnuEditFargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditFargo.Click
        ' Right-click "Edit FargoRate Info...": the player's FargoRate card (as the database screen opens it).
        Dim L As Short = LineOf(PlayRoot(SelectedFromMenu).Text)
        If L = 0 Then Exit Sub
        ClearCardData()
        CardData.Alias1 = Tour.TPlayName(L)
        CardData.Fname1 = Tour.TPlayFullName(L)
        CardData.Skill1 = Tour.Tskill(L)
        CardData.Sex1 = Tour.Tsex(L)
        CardData.Line1 = L
        CardData.FileID1 = Tour.TPlayNameMainID(L)
        frmRating.SetDetail(False, True, True, L, False, False)
    End Sub

    Private Sub mnuToProgress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToProgress.Click
        ' Right-click "return to in-progress": the match's result is withdrawn.
        Dim t As Short = TopOf(SelectedFromMenu)
        If Not (Filled(t) And Filled(Partner(t))) OrElse Not GameDone(t) Then Exit Sub
        RC = MsgBox("Return the match " & Trim(PlayRoot(t).Text) & " - " & Trim(PlayRoot(Partner(t)).Text) & " to in-progress?", MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.Yes Then RTgameTOprogress(t, False, False)
    End Sub

#End Region

End Class
