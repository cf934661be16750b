' The round-robin settings sheet (Setup > Round-Robin Settings) with its scoring choice, round
' settings and multi-column sort, and the two spinning wheels of the Tool menu.
<Collection("program")>
Public Class RobinSheetTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown()
        OnUI(Sub()
                 IsTourSim = False
                 Window().ResetOperatingVariable()
             End Sub)
    End Sub

    Private Shared Function Folder() As String
        Return GamePath & DataPath & "Tourney" & Year(Now)
    End Function

    ' A saved tournament of n players, as the setup screen leaves one.
    Private Shared Sub MakeSaved(name As String, n As Short)
        OnUI(Sub()
                 Window().ResetOperatingVariable()
                 Tour.TourName = name : Tour.Tname = name
                 Tour.TourFullPath = Path.Combine(Folder(), name & ".tmn")
                 Tour.Tsingle = 1 : Tour.TGameType = 1 : Tour.TRanMan = 1 : Tour.TentryFee = 10
                 For i As Short = 1 To n
                     Tour.TPlayName(i) = "P" & i : Tour.TPlayFullName(i) = "Player " & i : Tour.Tsex(i) = 1
                 Next
                 Player = n
                 Assert.True(Window().SaveTour(False, False, False))
             End Sub)
    End Sub

    ' An 8-Ball round robin of six players drawn the way frmMemTour.AssignGo draws one, saved under its name.
    Private Shared Sub DrawRR()
        Dim w As Pool = Window()
        OnUI(Sub()
                 Dim K As Short
                 w.ResetOperatingVariable()
                 PassUboundWheel = 0 : RobinRound = 0
                 ' The sheet opens on the grid shown last (LastSheetOpen): the rounds here.
                 LastSheetOpen = "ROUND"
                 Tour.Tname = "Sheet League" : Tour.TourName = "Sheet League"
                 Tour.TourFullPath = Path.Combine(Folder(), "Sheet League.tmn")
                 IO.File.Delete(Tour.TourFullPath & ".rrc")
                 Tour.Tsingle = 5 : Tour.TGameType = GType._8Ball
                 For K = 1 To 6
                     Tour.TPlayName(K) = "R" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Robin " & K
                     Tour.Tsex(K) = 1 : Tour.Tskill(K) = IIf(K Mod 2 = 0, 50, 30)
                 Next
                 Seat(w, 6)
                 GoRound = 1
                 w.GoRoundRobin(GoRound)
                 w.AssignBye(False)
                 w.SessionInfo(False)
                 w.CloseAllTable()
             End Sub)
    End Sub

    Private Shared Function OpenSheet() As RRsheet
        Dim f As RRsheet = Opens(Sub() Window().mnuRRSettings.PerformClick())
        Assert.NotNull(f)
        Return f
    End Function

    ' Closes the sheet as its close box does; its settings go to the round robin and the file.
    Private Shared Sub CloseSheet(f As RRsheet)
        f.BeginInvoke(Sub() f.Close())
        WaitFor(Function() Not RRSheetIsUp AndAlso OnUI(Function() f.IsDisposed))
        Assert.False(RRSheetIsUp)
    End Sub

    ' A click on a cell of the sheet's grid (RowIndex -1: its header), as the grid raises it.
    Private Shared Sub ClickCell(g As DataGridView, col As Integer, row As Integer)
        If row >= 0 Then g.CurrentCell = g(col, row)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    Private Shared Sub ClickLabel(l As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {EventArgs.Empty})
    End Sub

    ' Answers the message box now showing with the button that carries text; returns what it said.
    Private Shared Function Answer(text As String) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = OnUI(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso x.Controls.OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = text)))
                    Return box IsNot Nothing
                End Function)
        Assert.NotNull(box)
        Dim said As String = String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(box))))
        box.BeginInvoke(Sub() box.Controls.OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = text).PerformClick())
        Answered(box)
        Return said
    End Function

    Private Shared Function Column(f As RRsheet, col As Integer) As String()
        Return OnUI(Function() f.DG1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToArray())
    End Function

    ' With no round robin open the menu refuses, as the Round-Robin Hard Copy item does.
    <Fact>
    Public Sub TheSheetIsRefusedWithNoRoundRobinOpen()
        OnUI(Sub() Window().ResetOperatingVariable())
        Assert.Equal({"No open Round-Robin."}, MemTourTests.Run(Sub() Window().mnuRRSettings.PerformClick()))
        Assert.False(RRSheetIsUp)
    End Sub

    ' Standard tables, then the 8-Ball 10-point and 17-point systems with the values each sets; closing keeps them.
    <Fact>
    Public Sub ScoringIsChosenOnTheSheetAndKeptOnClose()
        DrawRR()
        Dim f As RRsheet = OpenSheet()
        Assert.True(OnUI(Function() f.chkChoice0.Checked AndAlso Not f.panOption1.Visible))
        Assert.StartsWith("No Handicap / Race to: 7", Column(f, 3)(0))
        ' A round robin never set here starts on the 17 points with the help's defaults.
        Assert.Equal({"True", "4", "10", "2", "5"}, OnUI(Function() New String() {CStr(f.RB17.Checked), f.txtMinCAVG.Text, f.txtNewAVG.Text, CStr(f.NUrPm.Value), CStr(f.NUDgpr.Value)}))

        OnUI(Sub() f.chkChoice1.Checked = True)
        Assert.Equal(1S, TourRR.TScoringSystem)
        Assert.True(IO.File.Exists(Tour.TourFullPath & ".rrc"))
        Assert.True(OnUI(Function() f.panOption1.Visible AndAlso f.RB17.Checked))
        Assert.EndsWith("Single scorecard", Column(f, 3)(0))

        f.BeginInvoke(Sub() f.RB10.Checked = True)
        Assert.Contains("10 Points system", Answer("OK"))
        Assert.Equal({10S, 8S, 8S}, {TourRR.TPointsSys1017Points, TourRR.TPointsSysFFNEWAVG, TourRR.TPointsSysMaxHCPgiven})
        Assert.Equal("8-Ball 10-Points Single scorecard", Column(f, 3)(0))
        CloseSheet(f)
        Assert.Equal(10S, TourRR.TPointsSys1017Points)
        Assert.Equal(5.0, CDbl(TourRR.TPointsSysMinPlayerAVG))
        Assert.True(TourRR.TPointsSysRoundHCP)
        Assert.Equal(2S, TourRR.TRRMatchPerRnd(1))

        f = OpenSheet()
        Assert.True(OnUI(Function() f.chkChoice1.Checked AndAlso f.RB10.Checked AndAlso f.txtMinCAVG.Text = "5"))
        f.BeginInvoke(Sub() f.RB17.Checked = True)
        Assert.Contains("17 Points-system", Answer("OK"))
        Assert.Equal({17S, 10S, 14S}, {TourRR.TPointsSys1017Points, TourRR.TPointsSysFFNEWAVG, TourRR.TPointsSysMaxHCPgiven})
        OnUI(Sub() f.chkChoice0.Checked = True)
        Assert.Equal(0S, TourRR.TScoringSystem)
        Assert.False(OnUI(Function() f.panOption1.Visible))
        CloseSheet(f)
    End Sub

    ' The points system is 8-Ball only and not for a simulation: either refusal leaves the standard tables on.
    <Fact>
    Public Sub PointsScoringIsRefusedOutsideEightBallAndInSimulation()
        DrawRR()
        OnUI(Sub() Tour.TGameType = 1)
        Dim f As RRsheet = OpenSheet()
        f.BeginInvoke(Sub() f.chkChoice1.Checked = True)
        Assert.Contains("applies only to 8-Ball", Answer("OK"))
        Assert.Equal(0S, TourRR.TScoringSystem)
        Assert.True(OnUI(Function() f.chkChoice0.Checked AndAlso Not f.panOption1.Visible))

        OnUI(Sub()
                 Tour.TGameType = GType._8Ball
                 IsTourSim = True
             End Sub)
        f.BeginInvoke(Sub() f.chkChoice1.Checked = True)
        Assert.Contains("not available in simulation", Answer("OK"))
        Assert.Equal(0S, TourRR.TScoringSystem)
        Assert.True(OnUI(Function() f.chkChoice0.Checked))
        OnUI(Sub() IsTourSim = False)
        CloseSheet(f)
    End Sub

    ' The round in play: its race (ND1), split sessions and session time and place (txtLocation); a click on
    ' another round's row puts that round in play.
    <Fact>
    Public Sub RoundSettingsAreChangedInTheGrid()
        DrawRR()
        Dim f As RRsheet = OpenSheet()
        Assert.Equal({"1", "2", "3", "4", "5"}, Column(f, 0))
        Assert.Empty(MemTourTests.Run(Sub() ClickCell(f.DG1, 2, 0)))
        OnUI(Sub()
                 Assert.True(f.ND1.Visible AndAlso f.panCell.Visible)
                 f.ND1.Value = 9
             End Sub)
        Assert.Equal(9S, TourRR.RoundRace(1))
        Assert.StartsWith("No Handicap / Race to: 9", Column(f, 3)(0))

        OnUI(Sub()
                 ClickCell(f.DG1, 8, 0)
                 Assert.True(f.txtLocation.Visible)
                 f.txtLocation.Text = "Bob's Hall 23/12 6:30PM"
                 ClickCell(f.DG1, 4, 0)
             End Sub)
        Assert.Equal("Bob's Hall 23/12 6:30PM", Trim(TourRR.SessionLocation(1, 1)))
        Assert.Equal("Bob's Hall 23/12 6:30PM", Column(f, 8)(0))
        Assert.True(TourRR.NeedSessions(1))
        Assert.Equal({"Y", "N"}, {Column(f, 4)(0), Column(f, 6)(0)})
        Assert.Equal("N", Column(f, 4)(1))

        OnUI(Sub() ClickCell(f.DG1, 2, 2))
        Assert.Equal(3S, RoundInPlay)
        Assert.Equal(2, OnUI(Function() Window().cmbRound.SelectedIndex))
        CloseSheet(f)
        Assert.Equal(9S, TourRR.RoundRace(1))
    End Sub

    ' A header click on the roster opens the sort; skill ascending, then name descending.
    <Fact>
    Public Sub RosterIsSortedByTwoColumns()
        DrawRR()
        Dim f As RRsheet = OpenSheet()
        ' Players of a simulation: no database records to read.
        OnUI(Sub()
                 IsTourSim = True
                 ClickLabel(f.labRoster)
             End Sub)
        Assert.Equal("CURRENT ROSTER", OnUI(Function() f.labTitle.Text))
        Dim skill As String = OnUI(Function() f.DG1.Columns(2).HeaderText)
        Dim s As Form = Opens(Sub() GetType(RRsheet).GetMethod("DG1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.DG1, New DataGridViewCellEventArgs(1, -1)}))
        Assert.IsType(Of SortColumnsForm)(s)
        Dim g As DataGridView = s.Controls.OfType(Of DataGridView)().First()
        s.Invoke(Sub()
                     g(0, 0).Value = skill
                     s.Controls.OfType(Of Button)().First(Function(b) b.Text = "Add Level").PerformClick()
                     g(0, 1).Value = "PLAYER NAME"
                     g(1, 1).Value = "Descending"
                     Assert.Equal("Then by", g.Rows(1).HeaderCell.Value)
                 End Sub)
        s.BeginInvoke(Sub() s.Controls.OfType(Of Button)().First(Function(b) b.Text = "Sort").PerformClick())
        ' The sheet sorts when the sort window's dialog has returned, before it disposes the window.
        WaitFor(Function() OnUI(Function() s.IsDisposed))
        Assert.Equal({"Robin 5", "Robin 3", "Robin 1", "Robin 6", "Robin 4", "Robin 2"}, Column(f, 1).Select(Function(x) Trim(x.Split(vbCr)(0))).ToArray())
        ' Back to the rounds, the sheet the next opening shows.
        OnUI(Sub() ClickLabel(f.labRound))
        CloseSheet(f)
    End Sub

    ' GridRowComparer: pictures before text and blanks before values when ascending, all reversed when descending;
    ' the round column compares as numbers; a tie (pictures, blanks or values) goes to the next column.
    <Fact>
    Public Sub SortOrderRules()
        Dim got = OnUI(Function()
                           Using g As New DataGridView()
                               g.Columns.Add(New DataGridViewImageColumn())
                               g.Columns.Add("RND", "RND")
                               g.Columns.Add("TEAM", "TEAM")
                               g.AllowUserToAddRows = False
                               Dim pic As New Drawing.Bitmap(1, 1)
                               g.Rows.Add(pic, "10", "B")
                               g.Rows.Add(pic, "9", "")
                               g.Rows.Add(Nothing, "2", "")
                               g.Rows.Add(Nothing, "3", "A")
                               Dim Order = Function(keys() As KeyValuePair(Of DataGridViewColumn, Boolean))
                                               g.Sort(New GridRowComparer(keys.ToList()))
                                               Return String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value))
                                           End Function
                               Dim K = Function(c As Integer, asc As Boolean) New KeyValuePair(Of DataGridViewColumn, Boolean)(g.Columns(c), asc)
                               Return {Order({K(0, True), K(1, True)}), Order({K(2, False), K(1, False)}), Order({K(1, True)})}
                           End Using
                       End Function)
        Assert.Equal({"9,10,2,3", "10,3,9,2", "2,3,9,10"}, got)
    End Sub

    ' The printer label prints the round robin report: every round under way, with the winners recorded.
    <Fact>
    Public Sub PrinterLabelPrintsTheRoundRobinReport()
        DrawRR()
        Dim a As String = OnUI(Function() Window().PlayRoot(1).Text), b As String = OnUI(Function() Window().PlayRoot(2).Text)
        OnUI(Sub() Window().mnuWinGo(False, 1, False))
        Dim f As RRsheet = OpenSheet()
        Dim keep As Boolean = PreviewOnly
        Try
            ' As after a preview of the Hard Copy Reports window: the report shows before it prints.
            PreviewOnly = True
            f.BeginInvoke(Sub() ClickLabel(f.labPrinter))
            Dim p As Form = Nothing
            WaitFor(Function()
                        p = OnUI(Function() Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(x) x.Visible))
                        Return p IsNot Nothing
                    End Function, 20)
            Assert.NotNull(p)
            Dim text As String = OnUI(Function() StringToPrint)
            CloseIt(p)
            Assert.StartsWith("Round #1" & vbCrLf, text)
            Assert.Contains(a.PadRight(14) & " vs " & b.PadRight(14) & "  Winner: " & a, text)
            Assert.Equal(2, Split(text, "in play").Length - 1)
            Assert.DoesNotContain("Round #2", text)
        Finally
            PreviewOnly = keep
        End Try
        CloseSheet(f)
    End Sub

    ' The HTML label writes the grid on screen to the HTML folder: the rounds without the hidden round column.
    <Fact>
    Public Sub RoundsGridIsExportedToHTML()
        DrawRR()
        Dim f As RRsheet = OpenSheet()
        Dim page As String = Path.Combine(GamePath & HTMLPath, "roundset.html")
        IO.File.Delete(page)
        OnUI(Sub()
                 ClickCell(f.DG1, 8, 0)
                 f.txtLocation.Text = "Hall A"
                 ClickCell(f.DG1, 0, 0)
                 ClickLabel(f.lblToHtml)
             End Sub)
        Dim html As String = IO.File.ReadAllText(page)
        Assert.Contains(">SHEET LEAGUE<", html)
        Assert.Contains(">ROUND<", html)
        Assert.Contains(">SESSION #<", html)
        Assert.Equal(5, Split(html, "<TR>").Length - 1 - 2)
        Assert.Contains("<font size='1'>Hall A</FONT>", html)
        Assert.Equal(9, Split(Split(html, "</TR>")(1), "<TH").Length)
        CloseSheet(f)
    End Sub

    ' Tool > Spinning Wheel (Testing): each spin turns the round-robin wheel by one; with an even count the last
    ' player stays in the centre.
    <Fact>
    Public Sub RoundRobinWheelTurnsOnEachSpin()
        Dim w As Pool = Window()
        MakeSaved("Wheel Test", 6)
        Dim f As frmRoundRobin = Opens(Sub() w.mnuRoundRobin.PerformClick())
        Assert.NotNull(f)
        Dim names = Function() OnUI(Function() String.Join(",", f.picWindow.Controls.OfType(Of Label)().Where(Function(x) x.Name = "lblBul" AndAlso x.Visible).Select(Function(x) x.Text)) & "/" & f.labCenter.Text)
        WaitFor(Function() names() = "P1,P2,P3,P4,P5/P6")
        Assert.Equal("P1,P2,P3,P4,P5/P6", names())
        f.Invoke(Sub() f.cmdSpin.PerformClick())
        Assert.Equal("P2,P3,P4,P5,P1/P6", names())
        CloseIt(f)
        WaitFor(Function() OnUI(Function() f.IsDisposed))
        Assert.True(OnUI(Function() f.IsDisposed))
    End Sub

    ' Tool > Spinning Wheel: a spin over five names marks one winner, shows it and saves the tournament.
    <Fact>
    Public Sub DoorPrizeWheelDrawsOneOfFiveAndSaves()
        Dim w As Pool = Window()
        MakeSaved("Wheel Night", 5)
        Dim back As Short = Setting.BackCol
        OnUI(Sub() Setting.BackCol = 3)
        Dim f As frmWheel = Opens(Sub() w.mnuWheel.PerformClick())
        Assert.NotNull(f)
        Assert.Same(OnUI(Function() w.picBack3.Image), OnUI(Function() f.picWindow.BackgroundImage))
        WaitFor(Function() OnUI(Function() f.Opacity = 1 AndAlso f.cmdSpin.CanSelect), 30)
        Assert.True(OnUI(Function() f.cmdSpin.CanSelect))
        Assert.Equal("Ready to Spin!", OnUI(Function() f.lblWheel.Text))
        f.Invoke(Sub() f.cmdSpin.PerformClick())
        WaitFor(Function() Tour.Tspin.Count(Function(x) x) = 1, 90)
        Dim won As Integer = Array.FindIndex(Tour.Tspin, Function(x) x)
        Assert.InRange(won, 1, 5)
        Assert.Equal("#" & won & " - P" & won, OnUI(Function() f.lblWheel.Text))
        Dim t As TourDetail = TournamentTests.ReadBack(Tour.TourFullPath)
        Assert.Equal(won, Array.FindIndex(t.Tspin, Function(x) x))
        CloseIt(f)
        WaitFor(Function() OnUI(Function() f.IsDisposed))
        Assert.True(OnUI(Function() f.IsDisposed))
        Setting.BackCol = back
    End Sub

End Class
