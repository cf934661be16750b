Imports System.Drawing

' Bracket jobs of the main window: draw, record winners to a champion, byes, the final's second set,
' switch a player, buy-backs, dispatch to a table.
<Collection("program")>
Public Class BracketTests

    ' A tournament of n players drawn the way frmMemTour.AssignGo draws it (after its prompts).
    Friend Shared Sub Draw(n As Short, Optional tsingle As Short = 2, Optional flow As Double = 0)
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 Dim K As Short
                 Tour = New TourDetail
                 Tour.Initialize()
                 Tour.Tname = "BrackTest" : Tour.TourName = "BrackTest"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "BrackTest.tmn")
                 Tour.Tsingle = tsingle : Tour.Flow = flow
                 For K = 1 To n
                     Tour.TPlayName(K) = "P" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Player " & K : Tour.Tsex(K) = 1
                 Next
                 ' Its pre-draw copy first, for Setup > Return Tourney to Pre-draw Status.
                 w.SaveTour(False, False, False) : FileCopy(Tour.TourFullPath, GamePath & BackupPath & "BU" & Trim(Tour.Tname) & ".tmn")
                 Seat(w, n, True)
                 w.AssignBye(False)
                 w.mnuPreDraw.Enabled = True
             End Sub)
    End Sub

    ' Slots of the games ready to play (both players there, no result).
    Friend Shared Function Ready() As List(Of Short)
        Dim w As Pool = Program.Window()
        Return OnUI(Function()
                        Dim L As New List(Of Short)
                        For s As Short = 1 To 510
                            If w.PlayRoot(s).Visible AndAlso w.PlayRoot(s).BackColor = SchemeCol(2) AndAlso (s Mod 2 = 1 Or s = 256) AndAlso s <> 509 Then L.Add(s)
                        Next
                        Return L
                    End Function)
    End Function

    Private Shared Function Txt(s As Short) As String
        Return OnUI(Function() Program.Window().PlayRoot(s).Text)
    End Function

    ' Clicks the button of a message box or dialog whose text starts with caption.
    Friend Shared Sub Click(f As Form, caption As String)
        Assert.NotNull(f)
        f.Invoke(Sub()
                     Dim b As Button = AllControls(f).OfType(Of Button)().First(Function(x) x.Text.StartsWith(caption))
                     b.PerformClick()
                 End Sub)
    End Sub

    ' The input box the program opened (a window with a text box).
    Private Shared Function Asking() As Form
        Dim f As Form = Nothing
        Dim limit As Date = Now.AddSeconds(10)
        Do While f Is Nothing And Now < limit
            Thread.Sleep(100)
            f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso Not TypeOf x Is Pool AndAlso AllControls(x).OfType(Of TextBox)().Any())
        Loop
        Assert.NotNull(f)
        Return f
    End Function

    ' Right-clicks a bracket slot and picks an item of its menu.
    Friend Shared Function FromMenu(s As Short, item As Func(Of Pool, ToolStripMenuItem)) As Form
        Dim w As Pool = Program.Window()
        OnUI(Sub() w.GetType().GetMethod("PlayRoot_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {w.PlayRoot(s), New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)}))
        Return Opens(Sub() item(w).PerformClick())
    End Function

    ' Records the game of slot s, won by its player, through the bracket menu: Record Result, Yes, and the score.
    Friend Shared Sub Record(s As Short, score As String)
        Click(FromMenu(s, Function(p) p.mnuRecord), "Yes")
        Dim ask As Form = Asking()
        ask.Invoke(Sub()
                       AllControls(ask).OfType(Of TextBox)().First().Text = score
                       AllControls(ask).OfType(Of Button)().First(Function(x) x.Text.Contains("OK")).PerformClick()
                   End Sub)
        WaitFor(Function() OnUI(Function() Program.Window().PlayRoot(s).BackColor <> SchemeCol(2)))
    End Sub

    <Fact>
    Public Sub DoubleElimination16RunsToAChampion()
        Draw(16)
        Dim w As Pool = Program.Window()
        Assert.Equal(8, Ready().Count)
        Assert.True(OnUI(Function() w.PlayRoot(225).Visible And w.PlayRoot(481).Visible And w.PlayRoot(511).Visible And Not w.PlayRoot(1).Visible))
        ' The first game through the bracket menu: Record Result, Yes, and its score 7-5.
        Record(225, "7-5")
        Assert.Equal(7, OnUI(Function() Tour.TWinScore(113)))
        Assert.Equal(5, OnUI(Function() Tour.TLoseScore(113)))
        Assert.Equal("7-5", OnUI(Function() w.PlayTime(225).Text))
        ' The result stays with the game for frmFargo and frmRace: winner, loser, games won and lost.
        Assert.Matches("^ {42}," & Txt(241) & ",P\d+,7,5,Table Size,", OnUI(Function() Tour.MachStartAt(113)))
        Dim games As Integer = 1
        ' The top player wins, until the champion stands; in the final the losers' champion wins both sets.
        Do While Txt(511) = "" And games < 40
            Dim L As List(Of Short) = Ready()
            Assert.NotEmpty(L)
            OnUI(Sub() w.mnuWinGo(False, IIf(L(0) >= 255, w.Partner(L(0)), L(0)), False))
            games += 1
        Loop
        ' 16 players: 15 losses end everyone but the champion; the losers' champion won the first final, so a second set.
        Assert.Equal(31, games)
        Assert.NotEqual("", Txt(256))
        Assert.Equal(Txt(510), Txt(511))
        Assert.True(OnUI(Function() w.imaTroph.Visible))
        ' The champion's slot is saved finished, as the points and the history read it.
        Assert.Equal(6S, OnUI(Function() Tour.GridPos(511)))
        Assert.Empty(Ready())
        ' The event is completed; confirming the winner from his menu closes it.
        Assert.Equal(2S, OnUI(Function() Tour.Tstatus))
        Click(FromMenu(511, Function(p) p.mnuCloseTour), "Yes")
        WaitFor(Function() OnUI(Function() Tour.Tclose))
        Assert.True(OnUI(Function() Tour.Tclose))
        Assert.Equal("BrackTest", OnUI(Function() w.lblTourID.Text))
    End Sub

    <Fact>
    Public Sub WinnersAndLosersMoveToTheirSlots()
        Draw(16)
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 ' Winners go up the tree; losers of the first round fill the losers' first round in order,
                 ' later rounds drop to the second slot of a losers' pair; the losers' final winner meets 255.
                 Assert.Equal(241S, w.WinNext(225, False)) : Assert.Equal(255S, w.WinNext(253, False))
                 Assert.Equal(481S, w.Losenext(225, False, False, False, False)) : Assert.Equal(488S, w.Losenext(239, False, False, False, False))
                 Assert.Equal(490S, w.Losenext(241, False, False, False, False)) : Assert.Equal(508S, w.Losenext(253, False, False, False, False))
                 Assert.Equal(489S, w.WinNext(481, False)) : Assert.Equal(497S, w.WinNext(489, False))
                 Assert.Equal(501S, w.WinNext(497, False)) : Assert.Equal(509S, w.WinNext(507, False))
                 Assert.Equal(256S, w.Losenext(255, False, False, False, False))
                 Assert.Equal(481S, w.Losenext(FirstRootVisible, False, False, False, False))
                 Dim a As String = w.PlayRoot(225).Text, b As String = w.PlayRoot(226).Text
                 w.mnuWinGo(False, 226, False)
                 Assert.Equal(b, w.PlayRoot(241).Text)
                 Assert.Equal(a, w.PlayRoot(481).Text)
                 Assert.Equal(SchemeCol(4), w.PlayRoot(225).BackColor)
                 Assert.Equal(SchemeCol(3), w.PlayRoot(241).BackColor)
                 ' A finished game cannot be recorded twice.
                 w.mnuWinGo(False, 225, False)
                 Assert.Equal(b, w.PlayRoot(241).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ByesWinWithoutPlayAndTheFinalTwin()
        ' 10 players in 16: six play a bye and wait in the second round; the byes drop to the losers' side
        ' and lose there too.
        Draw(10)
        Dim w As Pool = Program.Window()
        ' Two first-round games, and two second-round games between players who both had a bye.
        Assert.Equal(4, Ready().Count)
        OnUI(Sub()
                 Dim n As Integer = 0
                 For s As Short = 241 To 248
                     If w.PlayRoot(s).Text <> "" And w.PlayRoot(s).Text <> ByeName Then n += 1
                 Next
                 Assert.Equal(6, n)
                 Assert.Equal(ByeName, w.PlayRoot(483).Text)
                 Assert.Equal(0, Tour.TWinScore(w.GameID(231)))
             End Sub)
        ' Single final (TkickOut): the winner of 255 v 509 is champion whoever wins.
        Draw(4)
        OnUI(Sub()
                 Tour.TkickOut = True
                 w.Bracket(True, False)
             End Sub)
        Do While Txt(511) = ""
            Dim L As List(Of Short) = Ready()
            Assert.NotEmpty(L)
            OnUI(Sub() w.mnuWinGo(False, w.Partner(L(0)), False))
        Loop
        Assert.Equal("", Txt(256))
        Assert.Equal(Txt(509), Txt(511))
    End Sub

    ' The first final won on the losers' side opens the second set; the first final's result withdrawn from its menu
    ' (Return to In-Progress), the second set is cleared and the first final is recorded again.
    <Fact>
    Public Sub AFirstFinalWithItsSecondSetIsWithdrawn()
        Draw(6)
        Dim w As Pool = Program.Window()
        Do Until Ready().Contains(255)
            Dim L As List(Of Short) = Ready()
            OnUI(Sub() w.mnuWinGo(False, L(0), False))
        Loop
        OnUI(Sub() w.mnuWinGo(False, 509, False))
        Assert.Equal(Txt(509), Txt(510))
        Click(FromMenu(255, Function(p) p.mnuToProgress), "Yes")
        WaitFor(Function() Txt(256) = "")
        Assert.Equal("", Txt(256) & Txt(510) & Txt(511))
        Assert.Equal({255S}, Ready())
        OnUI(Sub() w.mnuWinGo(False, 255, False))
        Assert.Equal(Txt(255), Txt(511))
    End Sub

    <Fact>
    Public Sub SwitchPlayerFromTheBracketMenu()
        Draw(16)
        Dim w As Pool = Program.Window()
        Dim old As String = Txt(227)
        Dim f As Form = FromMenu(227, Function(p) p.mnuSwithPlayer)
        Assert.NotNull(f)
        Thread.Sleep(1000)
        f.Invoke(Sub()
                     ReplacementData.TPlayName = "NEWGUY" : ReplacementData.TPlayFullName = "New Guy" : ReplacementData.TPlayNameMainID = 77
                     w.mnuSwithPlayer.Tag = 77
                     f.Close()
                 End Sub)
        WaitFor(Function() Txt(227) = "NEWGUY")
        Assert.Equal("NEWGUY", Txt(227))
        Assert.Equal("NEWGUY", OnUI(Function() Trim(Tour.TPlayName(Array.IndexOf(Tour.TPlayName, "NEWGUY")))))
        Assert.DoesNotContain(old, OnUI(Function() Tour.TPlayName.Select(Function(x) Trim(x)).ToList()))
    End Sub

    <Fact>
    Public Sub BuyBackBoughtAndDeclined()
        Draw(16, 2, 20)
        Dim w As Pool = Program.Window()
        ' The loser of 225 drops to 481 and answers the buy-back there: he pays.
        OnUI(Sub() w.mnuWinGo(False, 226, False))
        Dim loser As String = Txt(481)
        Dim bb As Form = FromMenu(481, Function(p) p.mnuBuyBack)
        Assert.Equal("frmBuyBack", bb.GetType().Name)
        Dim ok As Form = Opens(Sub() CType(bb.Controls.Find("butBB", True)(0), Button).PerformClick())
        Click(ok, "OK")
        Answered(ok)
        Assert.Equal(20, TTLbuyB)
        Assert.True(OnUI(Function() Tour.TbyEmail(Array.IndexOf(Tour.TPlayName, loser))))
        ' The loser of 227 waits at 482 and declines: blocked, and the paid player wins the game without play.
        OnUI(Sub() w.mnuWinGo(False, 228, False))
        bb = FromMenu(482, Function(p) p.mnuBuyBack)
        ok = Opens(Sub() CType(bb.Controls.Find("ButDec", True)(0), Button).PerformClick())
        Click(ok, "OK")
        Thread.Sleep(500)
        Assert.Equal(SchemeCol(6), OnUI(Function() w.PlayRoot(482).BackColor))
        Assert.Equal(loser, Txt(489))
        Assert.Equal(-2, OnUI(Function() Tour.TWinScore(w.GameID(481))))
        ' Opened again where a new start leaves no pot shown, the pot of the one paid buy-back shows.
        OnUI(Sub()
                 w.ResetOperatingVariable() : w.lblBBP.Visible = False : TTLbuyB = 0
             End Sub)
        Assert.True(OnUI(Function() w.OpenTour(Path.Combine(Path.GetTempPath(), "BrackTest.tmn"))))
        Assert.True(OnUI(Function() w.lblBBP.Visible And w.lblBBP.Text = "BB " & DolSign & "20"))
    End Sub

    ' 6 players: the losers of the second round meet byes on the losers' side. The loser waits there for his answer:
    ' declined, he is blocked and the byes go on; accepted, he goes on past the byes and pays the pot.
    <Fact>
    Public Sub BuyBackAnsweredAgainstByes()
        Draw(6, 2, 20)
        Dim w As Pool = Program.Window()
        Dim bb As Form = Opens(Sub() w.mnuWinGo(True, 241, False))
        Assert.Equal("frmBuyBack", bb.GetType().Name)
        MemTourTests.Run(Sub() CType(bb.Controls.Find("ButDec", True)(0), Button).PerformClick(), "OK", "OK")
        Assert.Equal(SchemeCol(6), OnUI(Function() w.PlayRoot(490).BackColor))
        Assert.Equal(ByeName, Txt(501))
        bb = Opens(Sub() w.mnuWinGo(True, 245, False))
        MemTourTests.Run(Sub() CType(bb.Controls.Find("butBB", True)(0), Button).PerformClick(), "OK")
        Assert.Equal("P6", Txt(503))
        Assert.Equal(20, TTLbuyB)
    End Sub

    ' Setup > Return Tourney to Pre-draw Status leaves nothing of the old draw on screen: its buy-back pot reads 0 and
    ' its call windows are closed (a call of the same players on the new draw would only bring up the old one).
    <Fact>
    Public Sub PreDrawDropsTheOldPotAndCalls()
        Draw(16, 2, 20)
        Dim w As Pool = Program.Window()
        OnUI(Sub() w.mnuWinGo(False, 226, False))
        Dim bb As Form = FromMenu(481, Function(p) p.mnuBuyBack)
        MemTourTests.Run(Sub() CType(bb.Controls.Find("butBB", True)(0), Button).PerformClick(), "OK")
        Dim g As frmGang = RaceCalcuttaTests.ClickSlot(227, MouseButtons.Left)
        Assert.True(TTLbuyB = 20 And OnUI(Function() g.Visible))
        MemTourTests.Run(Sub() w.mnuPreDraw.PerformClick(), "Yes")
        Assert.Equal(0S, Tour.Tstatus)
        Assert.Equal("BB " & DolSign & "0", OnUI(Function() w.lblBBP.Text))
        Assert.Equal(0, TTLbuyB)
        Assert.True(OnUI(Function() FDC.Skip(1).All(Function(x) x.IsFree And Not x.Visible)))
    End Sub

    <Fact>
    Public Sub DispatchToATableAndClearIt()
        Draw(16)
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 CardData.MenuSelectX = 229
                 w.DoCallNEW(w.PlayRoot(229).Text, w.PlayRoot(230).Text, -1, w.HornTime, 0, False, False)
             End Sub)
        Assert.True(OnUI(Function() FDC(1).Visible And w.labCHorn.Visible))
        ' The rack of game 229 is dropped on table 3.
        OnUI(Sub()
                 Dim ev As New DragEventArgs(New DataObject(DataFormats.Text, "RACK:229"), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
                 GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.TabNum(3), {ev})
             End Sub)
        OnUI(Sub()
                 Assert.True(Tour.TableOn(3))
                 Assert.Equal(229S, Tour.TableMatch(3))
                 Assert.Equal(w.PlayRoot(229).Text, w.lblP1(3).Text)
                 Assert.Equal("T3", w.PlayTime(229).Text)
                 Assert.False(w.ImaRack(229).Visible)
                 Assert.True(FDC(1).IsFree)
                 ' The result frees the table.
                 w.mnuWinGo(False, 229, False)
                 Assert.False(Tour.TableOn(3))
                 Assert.Equal("", w.lblP1(3).Text)
             End Sub)
    End Sub
    ' A CHIP session of n players drawn the way frmMemTour.AssignGo draws one: the wheel, the chips, the start.
    Private Shared Sub DrawChip(n As Short, chips As Short, Optional flow As Double = 0, Optional byTable As Short = 1)
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 Dim K As Short
                 w.ResetOperatingVariable()
                 PassUboundWheel = 0 : RobinRound = 0
                 Tour.Tname = "ChipTest" : Tour.TourName = "ChipTest"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "ChipTest.tmn")
                 Tour.Tsingle = 5 : Tour.Flow = flow : Tour.TcalcRando = 1
                 Tour.TRaceArr(3, 1) = 1 : Tour.TRaceArr(3, 2) = chips : Tour.TRaceArr(3, 3) = byTable : Tour.TRaceArr(3, 16) = 0
                 For K = 1 To n
                     Tour.TPlayName(K) = "C" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Chip " & K : Tour.Tsex(K) = 1 : Tour.Tskill(K) = K
                 Next
                 Seat(w, n)
                 GoRound = 1
                 w.GoRoundRobin(GoRound)
                 Tour.EnableScheduling = True : Tour.TimeLock = 2
                 w.CHIPassignment("", 0, 0)
                 w.AssignBye(False)
                 SkipCode = True : w.OptBW.Checked = True : SkipCode = False
                 w.BattleUpdate()
             End Sub)
    End Sub

    ' Chips the tooltip of the player's slot tells ("C1: 2 of 3 Chip(s) left" or "ELIMINATED").
    Private Shared Function Chips(who As String) As String
        Dim w As Pool = Program.Window()
        Return OnUI(Function()
                        For s As Short = 1 To 511
                            If w.PlayRoot(s).Text = who Then Return Mid(w.ToolTip1.GetToolTip(w.PlayRoot(s)), Len(who) + 3)
                        Next
                        Return ""
                    End Function)
    End Function

    ' CHIP session of 4 with 2 chips each: every recorded loss costs a chip, a player out of chips is eliminated
    ' and blocked (his later matches are won without play); the last player with chips wins.
    <Fact>
    Public Sub ChipSessionPlaysToItsWinner()
        Dim w As Pool = Program.Window()
        DrawChip(4, 2)
        Assert.True(OnUI(Function() w.OptBW.Visible And w.lblWaitingCHIP.Visible And Tour.Tstatus = 1))
        Assert.Equal("2 of 2 Chip(s) left", Chips("C1"))
        ' The player on the left (odd slot) wins each match in progress; he stays, the loser goes to the waiting line.
        Dim games As Integer = 0
        Do While Not OnUI(Function() w.imaTroph.Visible) And games < 20
            Dim L As List(Of Short) = Ready()
            Assert.NotEmpty(L)
            OnUI(Sub() w.mnuWinGo(False, L(0), False))
            games += 1
            If games = 1 Then
                Assert.Equal("1 of 2 Chip(s) left", Chips(Txt(257)))
                Assert.Equal(SchemeCol(3), OnUI(Function() w.PlayRoot(1).BackColor))
                ' Saved with each match; closed and opened again, the stacks, the seats and the waiting line come back
                ' (the loser waiting alone does not go back to the table he left while the other one plays).
                Dim Seen As Func(Of String()) = Function() {"C1", "C2", "C3", "C4"}.Select(Function(c) Chips(c)).Concat({1S, 2S, 3S, 4S, 257S}.Select(Function(s) Txt(s))).ToArray()
                Dim Before As String() = Seen()
                OnUI(Sub() w.ResetOperatingVariable())
                Assert.True(OnUI(Function() w.OpenTour(Path.Combine(Path.GetTempPath(), "ChipTest.tmn"))))
                Assert.Equal(Before, Seen())
            End If
        Loop
        ' 3 players lose both chips: 6 losses.
        Assert.Equal(6, games)
        Assert.Equal(3, {"C1", "C2", "C3", "C4"}.Count(Function(c) Chips(c) = "ELIMINATED"))
        Assert.True(OnUI(Function() w.imaTroph.Visible))
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' CHIP session of 5 on three tables: the loser of a game does not sit down again at the table he left while another
    ' player waits alone at a table; the session won, it reads closed and counts its games done.
    <Fact>
    Public Sub ChipSessionEndsClosedWithItsGamesDone()
        Dim w As Pool = Program.Window()
        DrawChip(5, 2)
        Dim games As Integer = 0
        Do While Not OnUI(Function() w.imaTroph.Visible) And games < 20
            Dim L As List(Of Short) = Ready()
            Assert.NotEmpty(L)
            Dim Loser As String = Txt(L(0) + 1)
            OnUI(Sub() w.mnuWinGo(False, L(0), False))
            games += 1
            If Txt(L(0) + 1) = Loser Then Assert.DoesNotContain({1S, 3S, 5S}, Function(s) Txt(s) <> "" And Txt(s + 1) = "")
        Loop
        Assert.Equal(8, games)
        Assert.True(OnUI(Function() Tour.Tstatus = 2 And Tour.Tclose))
        Assert.Equal("ChipTest", OnUI(Function() w.lblTourID.Text))
        Assert.EndsWith("[0 in progress, 0 waiting, 8 done]", OnUI(Function() w.Text))
        ' Opened again (no session before it shows no legend), it shows its winner, the eliminated, the legend and the trophy.
        Dim Shown As Func(Of String) = Function() OnUI(Function() String.Join(",", Enumerable.Range(1, 300).Where(Function(s) w.PlayRoot(s).Visible).Select(Function(s) s & w.PlayRoot(s).Text)) & w.lblCommitCHIP.Visible & w.imaTroph.Visible)
        Dim Before As String = Shown()
        OnUI(Sub()
                 w.ResetOperatingVariable() : w.BattleUpdate()
             End Sub)
        Assert.True(OnUI(Function() w.OpenTour(Path.Combine(Path.GetTempPath(), "ChipTest.tmn"))))
        Assert.Equal(Before, Shown())
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' Chips go by the distribution of section 11: the skill table (Skill-A 1 and 2: 8, 3: 7, 4: 6 by default), a late
    ' entry gets his share at once; out of chips with a buy-back in play, the buy-back offers 50% of the chips issued.
    <Fact>
    Public Sub ChipsFollowTheTableAndTheBuyBack()
        Dim w As Pool = Program.Window()
        DrawChip(4, 3, 20, 2)
        Assert.Equal({"8 of 8 Chip(s) left", "8 of 8 Chip(s) left", "7 of 7 Chip(s) left", "6 of 6 Chip(s) left"}, {"C1", "C2", "C3", "C4"}.Select(Function(c) Chips(c)).ToArray())
        OnUI(Sub()
                 Tour.TPlayName(5) = "C5" : Tour.TPlayNameMainID(5) = 5 : Tour.Tskill(5) = 5
                 w.CHIPassignment("C5", 5, 5)
                 w.PlayRoot(6).Text = "C5"
                 w.ChipUpdate("", 0)
             End Sub)
        Assert.Equal("5 of 5 Chip(s) left", Chips("C5"))
        ' Takes that many chips from a player; returns his seat.
        Dim Lose As Func(Of String, Integer, Short) =
            Function(Player, Times) OnUI(Function()
                                             Dim Seat As Short = CShort(Enumerable.Range(1, 4).First(Function(s) w.PlayRoot(s).Text = Player))
                                             For k As Integer = 1 To Times
                                                 w.AddRemChip(Seat, False, False, False, False)
                                             Next
                                             Return Seat
                                         End Function)
        ' C4 loses 5 chips and is out of chips on the 6th: the buy-back window offers 3 (50% of 6).
        Dim s4 As Short = Lose("C4", 5)
        Assert.Equal("1 of 6 Chip(s) left", Chips("C4"))
        Dim bb As Form = Opens(Sub() w.AddRemChip(s4, False, False, False, False))
        Assert.Equal("frmBuyBack", bb.GetType().Name)
        Assert.Equal(3, ProcessingCHIPBB)
        Dim ok As Form = Opens(Sub() CType(bb.Controls.Find("butBB", True)(0), Button).PerformClick())
        Click(ok, "OK")
        WaitFor(Function() Chips("C4") = "3 of 9 Chip(s) left")
        Assert.Equal("3 of 9 Chip(s) left", Chips("C4"))
        Assert.Equal(20, TTLbuyB)
        ' Bought once: out of chips again, he is eliminated.
        Lose("C4", 3)
        Assert.Equal("ELIMINATED", Chips("C4"))
        Assert.Equal(SchemeCol(6), OnUI(Function() w.PlayRoot(s4).BackColor))
        ' C3, out of chips, declines: he keeps his seat, no result is written, and the next Commit eliminates him.
        Dim s3 As Short = Lose("C3", 6)
        bb = Opens(Sub() w.AddRemChip(s3, False, False, False, False))
        MemTourTests.Run(Sub() CType(bb.Controls.Find("ButDec", True)(0), Button).PerformClick(), "OK")
        Assert.Equal("0 of 7 Chip(s) left", Chips("C3"))
        Assert.Equal(SchemeCol(2), OnUI(Function() w.PlayRoot(s3).BackColor))
        Assert.DoesNotContain(-2S, Tour.TWinScore)
        OnUI(Sub() w.mnuWinGo(False, Ready().First(Function(s) Txt(s + 1) <> "C3"), False))
        Assert.Equal("ELIMINATED", Chips("C3"))
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' A late sign-up while the CHIP session is in progress: "Select Player..." opens the player database, Late Entry and
    ' its confirmation sign the player up at once; he has his chips and waits at the back of the line.
    <Fact>
    Public Sub ChipLateSignUpJoinsTheLine()
        Dim w As Pool = Program.Window()
        DrawChip(4, 2)
        OnUI(Sub()
                 Tour.TMen = True : Tour.Twomen = True
                 w.SaveTour(False, False, False)
             End Sub)
        Assert.True(OnUI(Function() w.lblGuyLate.Visible And w.imaPay.Visible))
        Assert.Contains(StageLate(w, "C5", "Chip Five", "Yes", "Yes", "Yes"), Function(x) x.Contains("C5 is verified"))
        WaitFor(Function() Txt(257) = "C5")
        Assert.Equal("2 of 2 Chip(s) left", Chips("C5"))
        Assert.Equal(SchemeCol(3), OnUI(Function() w.PlayRoot(257).BackColor))
        Assert.True(OnUI(Function() w.lblGuyLate.Text = "Select Player..." And Not w.lblWAIT.Visible))
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub

    ' Modified double elimination (Pro Finals, cut at 249): losers before the cut drop to the losers' side, from
    ' the cut on they are out; the cut round's winners meet the losers' side survivors in the landing round, whose
    ' winners play the final at 253, the champion is at 255; the final places rank him first, the runner-up second.
    <Fact>
    Public Sub ModifiedDoubleElimination16()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 w.SetModCutoff(2, 0, 64, 0)
                 Assert.Equal({225, 240, 449, 464, 465, 480}, {MODAfter1, MODAfter2, MODLast1, MODLast2, MODLanding1, MODLanding2})
                 w.SetModCutoff(1, 0, 16, 0)
                 Assert.Equal({249, 252, 497, 500, 501, 504}, {MODAfter1, MODAfter2, MODLast1, MODLast2, MODLanding1, MODLanding2})
             End Sub)
        Draw(16, 4)
        OnUI(Sub()
                 Assert.Equal(490S, w.LoseNextBreak(241, False, False))
                 Assert.Equal(0S, w.LoseNextBreak(249, False, False))
                 Assert.Equal(502S, w.WinNextBreak(250, False))
                 Assert.Equal(254S, w.WinNextBreak(503, False))
                 Assert.False(w.PlayRoot(505).Visible Or w.PlayRoot(511).Visible)
                 ' The losers' side is laid out under the winners' side.
                 Assert.True(w.PlayRoot(481).Visible And w.PlayRoot(481).Top > w.PlayRoot(240).Top)
             End Sub)
        Dim games As Integer = 0
        Do While Not OnUI(Function() w.imaTroph.Visible) And games < 40
            Dim L As List(Of Short) = Ready()
            Assert.NotEmpty(L)
            OnUI(Sub() w.mnuWinGo(False, L(0), False))
            games += 1
        Loop
        ' Winners' side 8 + 4 + 2 + the final, losers' side 4 + 4 + 2, landing 2.
        Assert.Equal(27, games)
        Assert.NotEqual("", Txt(255))
        Assert.Equal("", Txt(505) & Txt(511))
        OnUI(Sub() w.GetRankString(True, False, False))
        Assert.Equal({Txt(255), Txt(IIf(Txt(253) = Txt(255), 254, 253))}, OnUI(Function() New String() {w.first8(1), w.first8(2)}))
        Assert.Contains("WINNER", OnUI(Function() RankList))
    End Sub
End Class
