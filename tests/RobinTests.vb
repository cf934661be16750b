' Pool's round-robin members (Pool.Robin.vb) that the tournament setup and the roster rest on.
<Collection("program")>
Public Class RobinTests

    ' Break-pool tickets: at a fixed 1 a ticket 6 go for 5 (the rebate WrapBreakBought offers); other prices are
    ' n times the fee, and the roster's amount due takes the ticket cost in.
    <Fact>
    Public Sub TicketCostFollowsRebateAndFeedsAmountDue()
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Dim fee = Tour.TBreakFee, r11 = Tour.TRaceArr(3, 11)
                           Try
                               Tour.TRaceArr(3, 11) = 0 : Tour.TBreakFee = 1
                               Dim a = w.RTticketCost(6, False, False, False, False)
                               Dim b = w.RTticketCost(13, False, False, False, False)
                               Tour.TBreakFee = 2
                               Dim c = w.RTticketCost(6, False, False, False, False)
                               Dim d = w.RTticketCost(0, False, False, False, False)
                               Return {a, b, c, d}
                           Finally
                               Tour.TBreakFee = fee : Tour.TRaceArr(3, 11) = r11
                           End Try
                       End Function)
        Assert.Equal(New Double() {5, 11, 12, 0}, got)
    End Sub

    ' Equalizer 9-Ball (3) and the score tables (8-10) play to a target score, not a race.
    <Fact>
    Public Sub TargetScoreTablesAreNotRaceDriven()
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Dim keep = Tour.TPassTable
                           Try
                               Return {0, 1, 3, 8, 10, 14, 15}.Select(Function(t)
                                                                        Tour.TPassTable = t
                                                                        Return w.RaceDrivenHandicap()
                                                                    End Function).ToArray()
                           Finally
                               Tour.TPassTable = keep
                           End Try
                       End Function)
        Assert.Equal(New Boolean() {True, True, False, False, False, True, True}, got)
    End Sub

    ' A round robin of n players drawn the way frmMemTour.AssignGo draws one (after its prompts and gates).
    Private Shared Sub DrawRR(n As Short)
        Dim w As Pool = Window()
        OnUI(Sub()
                 Dim K As Short
                 w.ResetOperatingVariable()
                 PassUboundWheel = 0 : RobinRound = 0
                 Tour.Tname = "RobinTest" : Tour.TourName = "RobinTest"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "RobinTest.tmn")
                 Tour.Tsingle = 5
                 For K = 1 To n
                     Tour.TPlayName(K) = "R" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Robin " & K : Tour.Tsex(K) = 1
                 Next
                 Seat(w, n)
                 GoRound = 1
                 w.GoRoundRobin(GoRound)
                 w.AssignBye(False)
                 w.SessionInfo(False)
                 w.CloseAllTable()
             End Sub)
    End Sub

    ' Pairs of the round on screen, as their first slots, and the names of a pair.
    Private Shared Function Pairs() As List(Of Short)
        Dim w As Pool = Window()
        Return OnUI(Function()
                        Dim L As New List(Of Short)
                        For s As Short = 1 To PassUboundWheel Step 2
                            If w.PlayRoot(s).Visible And w.PlayRoot(s + 1).Visible Then L.Add(s)
                        Next
                        Return L
                    End Function)
    End Function

    ' Round robin of 6: 5 rounds of 3 matches, each a race to the round robin's default 7; each result is recorded
    ' from the bracket and counted on the round's line, the rounds change through the round selector, every pair
    ' meets once and the rounds read as complete.
    <Fact>
    Public Sub RoundRobinOfSixIsPlayedRoundByRound()
        Dim w As Pool = Window()
        DrawRR(6)
        Assert.Equal(5, OnUI(Function() w.cmbRound.Items.Count))
        Assert.Equal({7S, 7S, 7S, 7S, 7S}, TourRR.RoundRace.Skip(1).Take(5).ToArray())
        Assert.True(OnUI(Function() w.cmbRound.Visible And w.labRaceHead.Text.StartsWith("Round #1")))
        Dim Met As New HashSet(Of String)
        For r As Short = 1 To 5
            Dim rr As Short = r
            If r > 1 Then OnUI(Sub() w.cmbRound.SelectedIndex = rr - 1)
            If r = 3 Then ReviewReady()
            Assert.Equal(r, RoundInPlay)
            Dim L As List(Of Short) = Pairs()
            Assert.Equal(3, L.Count)
            For Each s As Short In L
                Met.Add(String.Join("-", OnUI(Function() {w.PlayRoot(s).Text, w.PlayRoot(s + 1).Text}).OrderBy(Function(x) x)))
                Assert.Equal(SchemeCol(2), OnUI(Function() w.PlayRoot(s).BackColor))
                OnUI(Sub() w.mnuWinGo(False, s, False))
                Assert.Equal(SchemeCol(4), OnUI(Function() w.PlayRoot(s).BackColor))
                Assert.Equal("Round #" & r & " of 5: " & (L.IndexOf(s) + 1) & " of 3 match(es) completed", OnUI(Function() w.labMiddleRobInfo.Text))
            Next
            Assert.Equal(2S, OnUI(Function() w.RTroundStatus(rr, False)))
        Next
        Assert.Equal(15, Met.Count)
        Assert.Equal(5S, OnUI(Function() w.RTlastCompletedRound()))
        Assert.Equal(5S, OnUI(Function() w.LastRobinRoundWithSomeCompleted()))
        ' Back to round 2: its results are still there.
        OnUI(Sub() w.cmbRound.SelectedIndex = 1)
        Assert.True(OnUI(Function() Pairs().All(Function(s) w.PlayRoot(s).BackColor = SchemeCol(4))))
        ' The finished round robin's FargoRate CSV: a header and the 15 matches.
        Dim csv As String = Path.Combine(GamePath & HTMLPath, "RRT6_Submitted.csv")
        OnUI(Sub()
                 Tour.Tid = "RRT6"
                 w.FargoOut(False, False, True, True)
             End Sub)
        Dim lines() As String = File.ReadAllLines(csv)
        File.Delete(csv)
        Assert.Equal(16, lines.Length)
        Assert.StartsWith("player1, Player2, Won1, Won2", lines(0))
        Assert.Equal(15, lines.Skip(1).Select(Function(x) String.Join("-", x.Split(","c).Take(2).OrderBy(Function(y) y))).Distinct().Count())
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' FargoRate's review of the completed rounds (frmFargo.ReviewReady) while round 3, not yet played, is on screen:
    ' rounds 1 and 2, won without their games recorded, are not ready for submission, and round 3 stays on screen.
    Private Shared Sub ReviewReady()
        Dim was As Object() = OnUI(Function() New Object() {FarGOenabled, RobinFargoReady, Tour.TDefinition(3), Tour.TRecordGame, MinPlayerForSubmission})
        Try
            OnUI(Sub()
                     FarGOenabled = True : RobinFargoReady = True : Tour.TDefinition(3) = CShort(FargoRoundRobinReadyVersion) : Tour.TRecordGame = True : MinPlayerForSubmission = 6
                 End Sub)
            Dim said As List(Of String) = MemTourTests.Run(Sub() Fargo.GetType().GetMethod("ReviewReady", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fargo, Nothing))
            Assert.Equal({"The following rounds are ready for submission: None"}, said)
        Finally
            OnUI(Sub()
                     FarGOenabled = CBool(was(0)) : RobinFargoReady = CBool(was(1)) : Tour.TDefinition(3) = CShort(was(2)) : Tour.TRecordGame = CBool(was(3)) : MinPlayerForSubmission = CInt(was(4))
                 End Sub)
        End Try
    End Sub

    ' Five players: the wheel's last slot is the bye, so one player sits out each round and is no match; split
    ' sessions on one open table put each match in its own session; a withdrawn result puts the match back in play.
    <Fact>
    Public Sub OddRoundRobinSessionsAndWithdrawnResult()
        Dim w As Pool = Window()
        DrawRR(5)
        Assert.Equal(5, OnUI(Function() w.cmbRound.Items.Count))
        Dim L As List(Of Short) = Pairs()
        Assert.Equal(2, L.Count)
        Assert.Equal(SchemeCol(0), OnUI(Function() w.PlayRoot(5).BackColor))
        Assert.False(OnUI(Function() w.PlayRoot(6).Visible))
        OnUI(Sub()
                 TourRR.NeedSessions(1) = True : TourRR.TableOn(1, 1) = True
                 w.SessionInfo(True)
             End Sub)
        Assert.Equal({2S, 1S}, OnUI(Function() New Short() {w.WhichSessionAmI(1, True, 0), w.WhichSessionAmI(4, True, 0)}))
        Assert.StartsWith("Session #2", OnUI(Function() w.RTSessionInfo(1, 1)))
        Dim a As String = OnUI(Function() w.PlayRoot(1).Text), b As String = OnUI(Function() w.PlayRoot(2).Text)
        OnUI(Sub()
                 Tour.TWinScore(1) = 5 : Tour.TLoseScore(1) = 3
                 w.mnuWinGo(False, 2, False)
             End Sub)
        Assert.Equal({3S, 5S}, OnUI(Function() New Short() {w.RTgameWon(1, 1, a, False), w.RTgameWon(1, 1, b, False)}))
        Assert.Equal(1S, OnUI(Function() w.RTroundStatus(1, False)))
        Assert.Equal(1S, OnUI(Function() w.RTroundForMatchPair(b, a, 0)))
        Assert.Equal(0S, OnUI(Function() w.RTlastCompletedRound()))
        OnUI(Sub() w.RTgameTOprogress(2, False, True))
        Assert.Equal(SchemeCol(2), OnUI(Function() w.PlayRoot(1).BackColor))
        Assert.Equal(0S, OnUI(Function() w.RTroundStatus(1, False)))
        Assert.Equal(0S, OnUI(Function() w.LastRobinRoundWithSomeCompleted()))
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' Late entry into a round robin of 4 with a result in round 1: the database's Late Entry stages the player, a
    ' click on his name confirms him; round 1 keeps its result and he sits it out, the rounds to come (now 5) take
    ' him in and every pair still meets once.
    <Fact>
    Public Sub LateEntryJoinsTheRoundsToCome()
        Dim w As Pool = Window()
        DrawRR(4)
        OnUI(Sub()
                 Tour.TMen = True : Tour.Twomen = True
                 w.mnuWinGo(False, 1, False)
                 w.SaveTour(False, False, False)
             End Sub)
        Assert.True(OnUI(Function() w.lblGuyLate.Visible And w.imaPay.Visible))
        Assert.Contains(StageLate(w, "R5", "Robin Five", "Yes", "Yes"), Function(x) x.Contains("Click on the cue ball"))
        ' The click on R5 comes once the database's dialog has ended (see SqlDataTests.OpenDb).
        WaitFor(Function() OnUI(Function() Not SQLbase.Visible AndAlso Not SQLbase.Modal))
        Assert.Contains(MemTourTests.Run(Sub() MemTourTests.Click(w.lblGuyLate), "Yes"), Function(x) x.Contains("Enter R5"))
        Assert.Equal("R5", Trim(Tour.TPlayName(5)))
        Assert.Equal(5, OnUI(Function() w.cmbRound.Items.Count))
        Assert.Equal(SchemeCol(4), OnUI(Function() w.PlayRoot(1).BackColor))
        Assert.Equal("Select Player...", OnUI(Function() w.lblGuyLate.Text))
        OnUI(Sub() w.cmbRound.SelectedIndex = 1)
        Assert.Contains(Pairs(), Function(s) OnUI(Function() w.PlayRoot(s).Text = "R5" Or w.PlayRoot(s + 1).Text = "R5"))
        Dim Met = OnUI(Function() Enumerable.Range(1, 5).SelectMany(Function(r) Enumerable.Range(0, 3).Select(Function(k) {Trim(TourRR.GridIDNick(r, 2 * k + 1)), Trim(TourRR.GridIDNick(r, 2 * k + 2))})).Where(Function(p) p(0) <> "" And p(1) <> "").Select(Function(p) String.Join("-", p.OrderBy(Function(x) x))).ToList())
        Assert.Equal(10, Met.Distinct().Count())
        Assert.Equal(10, Met.Count)
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

End Class
