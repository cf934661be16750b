' Issue [lgscore]: the round-robin score card (frmLGscore), opened from a called match's window (frmGang).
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

    ' The score card of the first match, from its call window's print label.
    Private Shared Function Card() As frmLGscore
        Dim w As Pool = Window()
        OnUI(Sub()
                 ' The match of slots 1 and 2, as its match card leaves it (roster lines of both players).
                 CardData.MenuSelectX = 1
                 CardData.Alias1 = w.PlayRoot(1).Text : CardData.Alias2 = w.PlayRoot(2).Text
                 CardData.Line1 = Val(Mid(CardData.Alias1, 2)) : CardData.Line2 = Val(Mid(CardData.Alias2, 2))
                 w.DoCallNEW(w.PlayRoot(1).Text, w.PlayRoot(2).Text, -1, w.HornTime, 0, False, False)
             End Sub)
        Dim g As frmGang = OnUI(Function() FDC(1))
        Dim f As Form = Opens(Sub() MemTourTests.Click(g.Controls.Find("lblPrint", True)(0)))
        Assert.IsType(Of frmLGscore)(f)
        Return f
    End Function

    Private Shared Function Field(f As frmLGscore, name As String) As Object
        Return GetType(frmLGscore).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    ' Clicks the points cell of the first home player's first game and types keys into it, then Enter.
    Private Shared Function Score(f As frmLGscore, keys As String) As List(Of String)
        Return MemTourTests.Run(Sub()
                                    Dim c As Short = CType(Field(f, "ColPoints"), Short())(1), r As Short = CType(Field(f, "RowH"), Short())(1)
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

    <Fact>
    Public Sub ScoreALineupCommentAndRecord()
        DrawRR(4)
        Dim f As frmLGscore = Card()
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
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
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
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
        Assert.Equal("8", OnUI(Function() f.labSS1.Text))
        Assert.False(OnUI(Function() f.CBSS1.Visible))
        MemTourTests.Run(Sub() f.Close())
        Assert.True(RCard.HasPaid(1, match, 1))
        Assert.False(RCard.HasPaid(1, match, 2))
        Assert.Equal(8S, RCard.HVsportsRating(1, match, 1))
        ' The card opened again shows what was recorded.
        Dim g As frmGang = OnUI(Function() FDC(1))
        f = Opens(Sub() MemTourTests.Click(g.Controls.Find("lblPrint", True)(0)))
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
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
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
        Dim home As Integer = Tour.TPlayNameMainID(CardData.Line1)
        Assert.True(OnUI(Function() f.labTeam.Visible))
        Assert.StartsWith("M" & CardData.Line1 & "-1 ", OnUI(Function() CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value)))
        ' The line-up of both teams; the home team's first member moves down one slot.
        Dim u As Form = Opens(Sub() MemTourTests.Click(f.labTeam))
        Assert.IsType(Of frmLineUp)(u)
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
        WaitFor(Function() OnUI(Function() CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value)).StartsWith("M" & CardData.Line1 & "-2 "))
        Assert.StartsWith("M" & CardData.Line1 & "-2 ", OnUI(Function() CStr(f.DGH(CType(Field(f, "ColHVTeam"), Short), CType(Field(f, "RowH"), Short())(1)).Value)))
        ' A confirmed line-up is shown but no longer moved.
        MemTourTests.Run(Sub() f.chkRosterConfirmed.Checked = True)
        u = Opens(Sub() MemTourTests.Click(f.labTeam))
        Assert.False(OnUI(Function() l.butUp.Enabled Or l.butDown.Enabled))
        CloseIt(u)
        MemTourTests.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub AssociationLogo()
        DrawRR(4)
        ' The regular edition's card shows no logo and its blank panel says nothing.
        Dim f As frmLGscore = Card()
        WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
        Assert.Empty(MemTourTests.Run(Sub() MemTourTests.Click(f.panAssociation)))
        MemTourTests.Run(Sub() f.Close())
        ' The CCS edition's card carries its logo, which names the edition.
        Setting.MiscBool(18) = True
        Try
            Dim g As frmGang = OnUI(Function() FDC(1))
            f = Opens(Sub() MemTourTests.Click(g.Controls.Find("lblPrint", True)(0)))
            WaitFor(Function() OnUI(Function() f.Visible And f.Top >= 0))
            Assert.Same(OnUI(Function() f.labCCS.Image), OnUI(Function() f.panAssociation.BackgroundImage))
            Assert.Equal({"CCS Member Limited Edition"}, MemTourTests.Run(Sub() MemTourTests.Click(f.panAssociation)))
            MemTourTests.Run(Sub() f.Close())
        Finally
            Setting.MiscBool(18) = False
        End Try
    End Sub
End Class
