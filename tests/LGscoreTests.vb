' The round-robin score card (frmLGscore), opened from a called match's window (frmGang).
<Collection("program")>
Public Class LGscoreTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown()
        OnUI(Sub()
                 If FDC.Length > 1 AndAlso Not FDC(1).IsFree Then Window().GangClose(1, False)
                 TourRR.TScoringSystem = 0
                 Window().ResetOperatingVariable()
                 Window().Present()
             End Sub)
    End Sub

    ' An 8-ball round robin of n database players, drawn the way frmMemTour.AssignGo draws one, with the
    ' 10/17 points system chosen in its settings (RRsheet).
    ' With team > 0 the entrants are teams of that many database members ("M<team>-<member>").
    Private Shared Sub DrawRR(n As Short, Optional rated As Boolean = False, Optional team As Short = 0)
        Dim w As Pool = Window()
        OnUI(Sub()
                 Dim K As Short
                 w.ResetOperatingVariable()
                 PassUboundWheel = 0 : RobinRound = 0
                 Tour.Tname = "Score League" : Tour.TourName = "Score League"
                 Tour.TourFullPath = Path.Combine(GamePath & DataPath & "Tourney" & Year(Now), "Score League.tmn")
                 For Each f As String In {"", ".rrc", ".rrb"}
                     If File.Exists(Tour.TourFullPath & f) Then File.Delete(Tour.TourFullPath & f)
                 Next
                 Tour.Tsingle = 5 : Tour.TGameType = 3 : Tour.TMen = True : Tour.Tamateur = True
                 Tour.TentryFee = 20
                 Dim r As PlInfo = Nothing
                 FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                 Dim first As Integer = CInt(LOF(41) \ Len(r)) + 1
                 Tour.Tteam = team > 0 : Tour.TteamOf = team
                 For K = 1 To n
                     Dim rec As Integer = first + (K - 1) * (team + 1)
                     Dim ids(10) As Short
                     For j As Short = 1 To team
                         r.NickName = "M" & K & "-" & j : r.FullName = "Member " & K & "-" & j : r.Male = True : r.Handicap = 3
                         r.AddInfo = "" : r.Last25match = "" : r.Street = "" : r.IsAteam = False
                         FilePut(41, r, rec + j)
                         ids(j) = rec + j
                     Next
                     r.NickName = "L" & K : r.FullName = "League " & K : r.Male = True : r.Handicap = 3
                     r.AddInfo = "" : r.Last25match = "" : r.IsAteam = team > 0
                     r.Street = StrDup(team, "/")
                     r.TL1 = ids(1) : r.TL2 = ids(2) : r.TL3 = ids(3) : r.TL4 = ids(4) : r.TL5 = ids(5)
                     r.TL6 = ids(6) : r.TL7 = ids(7) : r.TL8 = ids(8) : r.TL9 = ids(9) : r.TL10 = ids(10)
                     FilePut(41, r, rec)
                     Tour.TPlayName(K) = "L" & K : Tour.TPlayNameMainID(K) = rec : Tour.TPlayFullName(K) = "League " & K : Tour.Tsex(K) = If(team > 0, 3, 1)
                 Next
                 FileClose(41)
                 Seat(w, n)
                 GoRound = 1
                 w.GoRoundRobin(GoRound)
                 w.AssignBye(False)
                 w.SessionInfo(False)
                 w.CloseAllTable()
                 Assert.True(w.SaveTour(False, False, False))
             End Sub)
        Dim sheet As Form = Opens(Sub() w.mnuRRSettings.PerformClick())
        Assert.NotNull(sheet)
        MemTourTests.Run(Sub() CType(sheet.Controls.Find("chkChoice1", True)(0), RadioButton).Checked = True)
        ' Payment reception and sportsmanship rating, when the test asks for them.
        MemTourTests.Run(Sub()
                             CType(sheet.Controls.Find("chkPaymentReceipt", True)(0), CheckBox).Checked = rated
                             CType(sheet.Controls.Find("chkSportsmanship", True)(0), CheckBox).Checked = rated
                         End Sub)
        Assert.Equal(1S, TourRR.TScoringSystem)
        MemTourTests.Run(Sub() sheet.Close())
    End Sub

    Private Shared Function Shown() As frmLGscore
        Return OnUI(Function() Application.OpenForms.OfType(Of frmLGscore)().FirstOrDefault())
    End Function

    ' The card Card opened last. A closed card is disposed just after its dialog ends (DisposeLater); until then the
    ' window's label would show that same card again, so the next card is opened once it is gone, as a user's click
    ' comes later.
    Private Shared LastCard As Form

    ' The score card of the round's match of slot s, as the user opens it: a click on the slot calls the match (or
    ' brings its call window up again) and the window's card label opens the card; it is read once it has loaded
    ' (its grid built and the window moved on screen).
    Private Shared Function Card(Optional s As Short = 1) As frmLGscore
        If LastCard IsNot Nothing Then WaitFor(Function() OnUI(Function() LastCard.IsDisposed))
        Dim g As frmGang = RaceCalcuttaTests.ClickSlot(s, MouseButtons.Left)
        Assert.NotNull(g)
        Dim f As Form = Opens(Sub() MemTourTests.Click(g.lblPrint))
        Assert.IsType(Of frmLGscore)(f)
        LastCard = f
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0), 60)
        Assert.True(OnUI(Function() f.Visible And f.Top >= 0))
        Return f
    End Function

    Private Shared Function Field(f As frmLGscore, name As String) As Object
        Return GetType(frmLGscore).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    ' Clicks the points cell of a player's game of a round (the first home player's first game unless told) and types
    ' keys into it, then Enter.
    Private Shared Function Score(f As frmLGscore, keys As String, Optional round As Short = 1, Optional seat As Short = 1, Optional visitor As Boolean = False) As List(Of String)
        Return MemTourTests.Run(Sub()
                                    Dim c As Short = CType(Field(f, "ColPoints"), Short())(round), r As Short = CType(Field(f, If(visitor, "RowV", "RowH")), Short())(seat)
                                    Dim rc As Drawing.Rectangle = f.DGH.GetCellDisplayRectangle(c, r, False)
                                    GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DGH, New Object() {New MouseEventArgs(MouseButtons.Left, 1, rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2, 0)})
                                    f.txtLocation.Text = ""
                                    For Each ch As Char In keys
                                        Dim e As New KeyPressEventArgs(ch)
                                        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtLocation, New Object() {e})
                                        If Not e.Handled Then f.txtLocation.Text &= ch
                                    Next
                                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtLocation, New Object() {New KeyEventArgs(Windows.Forms.Keys.Return)})
                                End Sub)
    End Function

    Private Shared Function Cell(f As frmLGscore) As String
        Return OnUI(Function() CStr(f.DGH(CType(Field(f, "ColPoints"), Short())(1), CType(Field(f, "RowH"), Short())(1)).Value))
    End Function

    ' A click on a ready match calls it: its call window shows both players, the round's race and
    ' the match number; its card opens on that pair and the points entered post the result, which the round's line
    ' counts. Opened again from its file with no cards in memory (as after a restart), the next match's card opens
    ' for editing the same way.
    <Fact>
    Public Sub AReadyMatchIsCalledAndItsCardPostsTheResult()
        DrawRR(4)
        Dim w As Pool = Window()
        Dim a() As String = OnUI(Function() {w.PlayRoot(3).Text, w.PlayRoot(4).Text})
        Dim g As frmGang = RaceCalcuttaTests.ClickSlot(3, MouseButtons.Left)
        Assert.NotNull(g)
        Assert.Equal({a(0), a(1), "League " & Mid(a(0), 2), "League " & Mid(a(1), 2), "Race to " & TourRR.RoundRace(1), "#2"},
                     OnUI(Function() {g.lblCA1.Text, g.lblCA2.Text, g.lblCP1.Text, g.lblCP2.Text, g.lblRaceTo.Text, g.lblMatchNumber.Text}))
        Dim f As frmLGscore = Card(3)
        Assert.Equal({a(0), a(1)}, {CardData.Alias1, CardData.Alias2})
        ' The home player wins every game 10 to 7 (17 points a game).
        For r As Short = 1 To TourRR.TRRMatchPerRnd(1)
            For p As Short = 1 To TourRR.TRRSGLGamesPerRound(1)
                Score(f, "10", r, p)
                Score(f, "7", r, p, True)
            Next
        Next
        WaitFor(Function() OnUI(Function() w.PlayRoot(130).Text) = a(0))
        Assert.Equal(a(0), OnUI(Function() w.PlayRoot(130).Text))
        Assert.Equal("Round #1 of 3: 1 of 2 match(es) completed", OnUI(Function() w.labMiddleRobInfo.Text))
        MemTourTests.Run(Sub() f.Close())
        OnUI(Sub()
                 RCard = Nothing
                 Assert.True(w.OpenTour(Tour.TourFullPath))
             End Sub)
        Assert.Equal("Round #1 of 3: 1 of 2 match(es) completed", OnUI(Function() w.labMiddleRobInfo.Text))
        f = Card(1)
        Assert.True(CBool(OnUI(Function() Field(f, "EditAllowed"))))
        MemTourTests.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub ScoreALineupCommentAndRecord()
        DrawRR(4)
        Dim f As frmLGscore = Card()
        Assert.True(CBool(OnUI(Function() Field(f, "EditAllowed"))))
        MemTourTests.Run(Sub() f.chkRosterConfirmed.Checked = True)
        Assert.Equal("LINEUP CONFIRMED", OnUI(Function() f.chkRosterConfirmed.Text))
        ' A letter in a score cell is dropped; the digits stay.
        Score(f, "1x0")
        Assert.Equal("10", Cell(f))
        MemTourTests.Run(Sub() f.txtMgrCom.Text = "Good match")
        ' The sheet as HTML.
        MemTourTests.Run(Sub() MemTourTests.Click(f.lblToHtml))
        Dim html As String = File.ReadAllText(GamePath & HTMLPath & "DatabaseTemp.html")
        Assert.Contains("SCORE LEAGUE"" / ROUND #1", html)
        Assert.Contains(">10<", html.Replace(" ", ""))
        MemTourTests.Run(Sub() f.Close())
        Assert.False(OnUI(Function() f.Visible))
        Assert.Equal("Good match", Trim(Mid(Tour.GameComment(Window().GameID(1)), 1, 125)))
        Assert.True(File.Exists(Trim(Tour.TourFullPath) & ".rrc"))
    End Sub

    <Fact>
    Public Sub FeesPaidAndSportsmanship()
        DrawRR(4, True)
        Dim f As frmLGscore = Card()
        Assert.True(OnUI(Function() f.chkHomePaid.Visible And f.labSS1.Visible))
        Dim line As Short = CardData.Line1, match As Short = CShort(OnUI(Function() Field(f, "RoundMatchNUmber")))
        ' The home team pays its entry fee at the table.
        MemTourTests.Run(Sub() MemTourTests.Click(f.chkHomePaid))
        Assert.True(OnUI(Function() f.chkHomePaid.Checked))
        Assert.Equal(20.0, Tour.TPlayFeePaid(line))
        ' A click on the rating opens its list over it; the pick shows in its place.
        MemTourTests.Run(Sub() MemTourTests.Click(f.labSS1))
        Assert.True(OnUI(Function() f.CBSS1.Visible))
        MemTourTests.Run(Sub() f.CBSS1.SelectedIndex = 8)
        WaitFor(Function() OnUI(Function() f.labSS1.Text) = "8")
        Assert.Equal("8", OnUI(Function() f.labSS1.Text))
        Assert.False(OnUI(Function() f.CBSS1.Visible))
        MemTourTests.Run(Sub() f.Close())
        Assert.True(RCard.HasPaid(1, match, 1))
        Assert.False(RCard.HasPaid(1, match, 2))
        Assert.Equal(8S, RCard.HVsportsRating(1, match, 1))
        ' The card opened again shows what was recorded.
        f = Card()
        WaitFor(Function() OnUI(Function() f.labSS1.Text) = "8")
        Assert.True(OnUI(Function() f.chkHomePaid.Checked And Not f.chkVisiPaid.Checked))
        Assert.Equal("8", OnUI(Function() f.labSS1.Text))
        Assert.Equal("______", OnUI(Function() f.LabSS2.Text))
        ' Unticked again, the fee is no longer recorded as paid.
        MemTourTests.Run(Sub() MemTourTests.Click(f.chkHomePaid))
        Assert.Equal(0.0, Tour.TPlayFeePaid(line))
        MemTourTests.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub TeamLineUp()
        DrawRR(4, False, 3)
        Dim f As frmLGscore = Card()
        Dim home As Integer = Tour.TPlayNameMainID(CardData.Line1)
        Assert.True(OnUI(Function() f.labTeam.Visible))
        Assert.StartsWith("M" & CardData.Line1 & "-1 ", OnUI(Function() CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value)))
        ' The line-up of both teams; the home team's first member moves down one slot.
        Dim u As Form = Opens(Sub() MemTourTests.Click(f.labTeam))
        Assert.IsType(Of frmLineUp)(u)
        Settle(u)
        Dim l As frmLineUp = u
        Assert.Equal({"1. M" & CardData.Line1 & "-1 / Member " & CardData.Line1 & "-1", "2. M" & CardData.Line1 & "-2 / Member " & CardData.Line1 & "-2", "3. M" & CardData.Line1 & "-3 / Member " & CardData.Line1 & "-3"},
                     OnUI(Function() l.lstTeam1.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToArray()))
        Assert.Equal(3, OnUI(Function() l.lstTeam2.Items.Count))
        OnUI(Sub() l.lstTeam1.SelectedIndex = 0)
        OnUI(Sub() l.butDown.PerformClick())
        Assert.StartsWith("2. M" & CardData.Line1 & "-1 ", OnUI(Function() CStr(l.lstTeam1.Items(1))))
        CloseIt(l)
        ' The team's record keeps the new order, and the card shows it.
        Dim r As PlInfo = Nothing
        FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(r))
        FileGet(41, r, home)
        FileClose(41)
        Assert.Equal({home + 2, home + 1, home + 3}, {CInt(r.TL1), CInt(r.TL2), CInt(r.TL3)})
        ' The card builds its grid again (hidden while it is rebuilt).
        WaitFor(Function() OnUI(Function() f.DGH.Visible AndAlso CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value).StartsWith("M" & CardData.Line1 & "-2 ")))
        Assert.StartsWith("M" & CardData.Line1 & "-2 ", OnUI(Function() CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value)))
        ' A confirmed line-up is shown but no longer moved.
        MemTourTests.Run(Sub() f.chkRosterConfirmed.Checked = True)
        u = Opens(Sub() MemTourTests.Click(f.labTeam))
        Settle(u)
        Assert.False(OnUI(Function() CType(u, frmLineUp).butUp.Enabled Or CType(u, frmLineUp).butDown.Enabled))
        CloseIt(u)
        MemTourTests.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub AssociationLogo()
        DrawRR(4)
        ' The regular edition's card shows no logo and its blank panel says nothing.
        Dim f As frmLGscore = Card()
        Assert.Empty(MemTourTests.Run(Sub() MemTourTests.Click(f.panAssociation)))
        MemTourTests.Run(Sub() f.Close())
        ' The CCS edition's card carries its logo, which names the edition.
        Setting.MiscBool(18) = True
        Try
            f = Card()
            Assert.Same(OnUI(Function() f.labCCS.Image), OnUI(Function() f.panAssociation.BackgroundImage))
            Assert.Equal({"CCS Member Limited Edition"}, MemTourTests.Run(Sub() MemTourTests.Click(f.panAssociation)))
            MemTourTests.Run(Sub() f.Close())
        Finally
            Setting.MiscBool(18) = False
        End Try
    End Sub
End Class
