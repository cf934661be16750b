Imports System.Drawing.Printing

' The reports of the Hard Copy Reports window (Tool menu) previewed on the printer the
' machine has, the score card of a call window, the HTML pages of the HTML folder and the upload lists.
<Collection("program")>
Public Class PrintTests

    ' A tournament of n players drawn the way frmMemTour.AssignGo draws it.
    Private Shared Sub Draw(n As Short, Optional tsingle As Short = 2)
        Dim w As Pool = Window()
        OnUI(Sub()
                 Dim K As Short
                 Tour = New TourDetail
                 Tour.Initialize()
                 Tour.Tname = "PrintTest" : Tour.TourName = "PrintTest" : Tour.TGameType = 1 : Tour.Tweb = "Break"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "PrintTest.tmn")
                 Tour.Tsingle = tsingle
                 For K = 1 To n
                     Tour.TPlayName(K) = "P" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Player " & K : Tour.Tsex(K) = 1
                 Next
                 Seat(w, n, True)
                 w.AssignBye(False)
             End Sub)
    End Sub

    ' Work started on the UI thread that opens a modal window; Ended tells when the work has returned.
    Friend Class Started
        Public Ended As Boolean
        Public Shown As Form
        Public Sub New(work As Action)
            Shown = Opens(Sub()
                              work()
                              Ended = True
                          End Sub)
        End Sub
    End Class

    ' The Hard Copy Reports window from the Tool menu, or through start (a caller of SetItems).
    Friend Shared Function PrintWindow(Optional start As Action = Nothing) As Started
        Dim w As Pool = Window()
        Dim f As New Started(If(start, Sub() w.mnuPrint.PerformClick()))
        Assert.IsType(Of frmPrint)(f.Shown)
        Return f
    End Function

    ' Closes a modal window and waits until the work that opened it has returned.
    Friend Shared Sub Done(f As Started)
        If f.Shown.Visible Then CloseIt(f.Shown)
        WaitFor(Function() f.Ended)
    End Sub

    Private Shared Sub Clicks(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Runs a preview and returns the pages drawn; look(page) is asked on every page, while it is drawn. A preview
    ' that would not end is stopped after 20 pages.
    Friend Shared Function Preview(start As Action, Optional look As Action = Nothing) As Integer
        Dim w As Pool = Window()
        Dim pages As Integer = 0
        Dim h As PrintPageEventHandler = Sub(s, e)
                                             pages += 1
                                             e.Cancel = pages > 20
                                             If look IsNot Nothing Then look()
                                         End Sub
        OnUI(Sub() AddHandler w.PrintDocument1.PrintPage, h)
        Try
            Dim p As New Started(start)
            ' Mono may first show its status window while it draws the pages.
            WaitFor(Function() OnUI(Function() Application.OpenForms.OfType(Of PrintPreviewDialog)().Any(Function(x) x.Visible)))
            p.Shown = OnUI(Function() Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(x) x.Visible))
            Assert.IsType(Of PrintPreviewDialog)(p.Shown)
            WaitFor(Function() pages > 0)
            Done(p)
        Finally
            OnUI(Sub() RemoveHandler w.PrintDocument1.PrintPage, h)
        End Try
        Return pages
    End Function

    Private Shared Sub Choose(f As frmPrint, rb As Func(Of frmPrint, RadioButton))
        f.Invoke(Sub() rb(f).Checked = True)
    End Sub

    <Fact>
    Public Sub BracketOf16Previews()
        Draw(16)
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Try
            Assert.True(f.Invoke(Function() f.RBprt5.Checked))
            Dim shown As Integer = 0
            Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick(), Sub() shown = Enumerable.Range(225, 16).Count(Function(s) Window().PlayRoot(s).Visible And Window().PlayRoot(s).Text <> "")))
            Assert.Equal(16, shown)
        Finally
            Done(pw)
        End Try
    End Sub

    ' "Printer..." prints the bracket of 16 (landscape letter) on the default printer, the run's CUPS PDF printer
    ' that .ci/run sets up: its players stand in the PDF.
    <Fact>
    Public Sub BracketOf16PrintsToThePrinter()
        Draw(16)
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Try
            Assert.Contains("P16", Printed(Sub() f.btnPrint.PerformClick()))
        Finally
            Done(pw)
        End Try
    End Sub

    ' Prints through the print dialog that start opens, on the default printer, and returns the text of the one
    ' PDF that this print made.
    Friend Shared Function Printed(start As Action) As String
        Dim before As Date = Now.AddSeconds(-1)
        Dim d As New Started(start)
        Assert.Equal("DialogForm", d.Shown.GetType().Name)
        Dim ok As Button = OnUI(Function() AllControls(d.Shown).OfType(Of Button)().First(Function(b) b.Text = "OK"))
        ok.Invoke(Sub() ok.PerformClick())
        WaitFor(Function() d.Ended, 30)
        Dim made() As String = Program.Printed(before)
        Assert.Single(made)
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-q """ & made(0) & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ' The Calcutta wager list on the printer: its PDF shows the whole head, the
    ' date of the draw with it, and the list's title.
    <Fact>
    Public Sub WagerListPrintsTheWholeHeadAndTitle()
        Draw(4)
        Dim name As String = "Wagers " & Guid.NewGuid().ToString("N").Substring(0, 8)
        OnUI(Sub()
                 Tour.Tname = name : Tour.EventDate = TodayNum : Tour.TDrawTime = "07:00 PM"
                 Tour.TCalcOwner(2) = "Ann Owner" : Tour.TCalcAmount(2) = 40
             End Sub)
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Try
            Choose(f, Function(x) x.rbPRT10)
            Dim text As String = Printed(Sub() f.btnPrint.PerformClick())
            Assert.Contains(name, text)
            Assert.Contains(OnUI(Function() ReturnDrawDate()) & " @ 07:00 PM", text)
            Assert.Contains(OnUI(Function() MyAuction) & " Wagers", text)
        Finally
            Done(pw)
        End Try
    End Sub

    ' The schedule lists the games ready to play (not the one played, nor byes); the ranking puts the loser of
    ' a played game above the players still in play; the break report lists the tickets bought; the Calcutta
    ' report each player's owner, wager and payout.
    <Fact>
    Public Sub ScheduleRankingBreakAndCalcuttaReports()
        Draw(12, 1)
        Dim w As Pool = Window()
        Dim lost As String = "", ready As Integer
        OnUI(Sub()
                 Tour.Tstatus = 1
                 Tour.TBreakBought(3) = 2
                 Tour.TCalcOwner(5) = "Ann Owner" : Tour.TCalcAmount(5) = 40 : Tour.TCalcPayout(5) = 120 : Tour.TWagerPaid(5) = True
                 Dim s As Short = Enumerable.Range(225, 16).Select(Function(x) CShort(x)).First(Function(x) x Mod 2 = 1 AndAlso w.PlayRoot(x).BackColor = SchemeCol(2))
                 lost = w.PlayRoot(s + 1).Text
                 w.mnuWinGo(False, s, False)
                 ready = Enumerable.Range(1, 254).Count(Function(x) x Mod 2 = 1 AndAlso w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2))
             End Sub)
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Try
            Choose(f, Function(x) x.rbPRT12)
            Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick()))
            Dim sched As String = OnUI(Function() StrToPrintBU)
            Assert.Equal(ready, Split(sched, "Match ").Length - 1)
            Assert.DoesNotContain(" " & lost & " ", sched)
            Assert.DoesNotContain(ByeName, sched)
            Choose(f, Function(x) x.RBprt2)
            Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick()))
            Dim rank() As String = Split(OnUI(Function() StrToPrintBU), vbCrLf)
            Assert.Equal(12, rank.Count(Function(x) x.Trim() <> ""))
            Dim at As Integer = Array.FindIndex(rank, Function(x) x.Contains(lost & " "))
            Assert.True(at >= 0 AndAlso rank.Skip(at + 1).All(Function(x) x.Trim() = "" OrElse x.StartsWith("In play")), String.Join("|", rank))
            Choose(f, Function(x) x.RBprt7)
            Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick()))
            Assert.Contains("P3 (Player 3)".PadRight(40) & "2", OnUI(Function() StrToPrintBU))
            Choose(f, Function(x) x.rbPRT11)
            Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick()))
            Assert.Contains("Owner: Ann Owner  Wager: " & DolSign & "40.00  Paid: Yes  Payout: " & DolSign & "120.00", OnUI(Function() StrToPrintBU))
        Finally
            Done(pw)
        End Try
    End Sub

    ' With no tournament open the window prints blank charts: the first round of 32 or 64 is laid out
    ' for the page and cleared again after.
    <Fact>
    Public Sub BlankBracketsOf32And64Preview()
        Draw(16)
        Dim w As Pool = Window()
        Dim saved As String = OnUI(Function() Tour.TourFullPath)
        OnUI(Sub() Tour.TourFullPath = "")
        Try
            Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
            Try
                For Each c In {New With {.Rb = "RBprt4", .First = 193, .Size = 32}, New With {.Rb = "RBprt3", .First = 129, .Size = 64}}
                    f.Invoke(Sub() CType(f.Controls.Find(c.Rb, True)(0), RadioButton).Checked = True)
                    Dim shown As Integer = 0
                    Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick(), Sub() shown = Enumerable.Range(c.First, c.Size).Count(Function(s) w.PlayRoot(s).Visible)))
                    Assert.Equal(c.Size, shown)
                    WaitFor(Function() Not OnUI(Function() w.PlayRoot(c.First).Visible))
                    Assert.False(OnUI(Function() w.PlayRoot(c.First).Visible))
                Next
            Finally
                Done(pw)
            End Try
        Finally
            OnUI(Sub() Tour.TourFullPath = saved)
        End Try
    End Sub

    ' The call window of a match prints its score card with both players, their lines in the tournament and
    ' their records in the player database (what texting the players reads).
    <Fact>
    Public Sub ScoreCardOfACalledMatch()
        Draw(16)
        Dim w As Pool = Window()
        OnUI(Sub()
                 For k As Short = 1 To 16
                     Tour.TPlayNameMainID(k) = 100 + k
                 Next
                 CardData.MenuSelectX = 225
                 w.DoCallNEW(w.PlayRoot(225).Text, w.PlayRoot(226).Text, -1, w.HornTime, 0, False, False)
             End Sub)
        Dim g As frmGang = OnUI(Function() FDC(1))
        Dim names As String = ""
        Try
            Assert.Equal(1, Preview(Sub() Clicks(g.Controls.Find("lblPrint", True)(0)),
                                    Sub() names = CardData.Alias1 & "/" & CardData.Alias2 & "/" & CardData.Line1 & "/" & CardData.Line2 & "/" & CardData.FileID1 & "/" & CardData.FileID2))
            Dim a1 As String = OnUI(Function() w.PlayRoot(225).Text), a2 As String = OnUI(Function() w.PlayRoot(226).Text)
            Assert.Equal(a1 & "/" & a2 & "/" & Mid(a1, 2) & "/" & Mid(a2, 2) & "/" & (100 + Val(Mid(a1, 2))) & "/" & (100 + Val(Mid(a2, 2))), names)
        Finally
            OnUI(Sub() w.GangClose(1, False))
        End Try
    End Sub

    ' A drawn bracket of 16 whose first match (slot 225) is won 7-5.
    Private Shared Function DrawnWithAResult() As Pool
        Draw(16)
        Dim w As Pool = Window()
        OnUI(Sub()
                 Tour.Tstatus = 1
                 Tour.TWinScore(w.GameID(225)) = 7 : Tour.TLoseScore(w.GameID(225)) = 5
                 w.mnuWinGo(False, 225, False)
             End Sub)
        Return w
    End Function

    ' Results and roster go to the printer as text pages.
    <Fact>
    Public Sub ResultsAndRosterPrint()
        Dim w As Pool = DrawnWithAResult()
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Try
            Choose(f, Function(x) x.RBprt8)
            Assert.True(Preview(Sub() f.btnPreview.PerformClick()) >= 1)
            Dim win As String = OnUI(Function() w.PlayRoot(225).Text), los As String = OnUI(Function() w.PlayRoot(226).Text)
            Assert.Contains(win.PadRight(14) & " def. " & los.PadRight(14) & " 7-5", OnUI(Function() StrToPrintBU))
            Choose(f, Function(x) x.RBprt6)
            Assert.True(Preview(Sub() f.btnPreview.PerformClick()) >= 1)
            For k As Integer = 1 To 16
                Assert.Contains("P" & k & " (Player " & k & ")", OnUI(Function() StrToPrintBU))
            Next
        Finally
            Done(pw)
        End Try
    End Sub

    ' "HTML" of Results and Scores writes the recorded matches into Results.html and closes the window.
    <Fact>
    Public Sub ResultsHTML()
        Dim w As Pool = DrawnWithAResult()
        Dim file As String = GamePath & HTMLPath & "Results.html"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
        Choose(f, Function(x) x.RBprt8)
        f.BeginInvoke(Sub() f.butHTML.PerformClick())
        WaitFor(Function() pw.Ended)
        Assert.True(IO.File.Exists(file), "no " & file)
        Dim cell As String = "</FONT></TD><TD nowrap><font size='2'>"
        Assert.Contains(OnUI(Function() w.PlayRoot(225).Text) & cell & OnUI(Function() w.PlayRoot(226).Text) & cell & "7-5<", IO.File.ReadAllText(file))
    End Sub

    ' "HTML" writes the roster, the contact roster and the attendance log into the HTML folder and closes the window.
    <Fact>
    Public Sub RosterContactAndAttendanceHTML()
        Draw(16)
        Dim w As Pool = Window()
        OnUI(Sub() Tour.TWagerNote(3) = Space(34) & "1")
        For Each c In {New With {.Att = False, .Rb = "RBprt6", .File = "Roster.html"}, New With {.Att = False, .Rb = "rbPRT13", .File = "Contact.html"}, New With {.Att = True, .Rb = "RBprt23", .File = "Attendance.html"}}
            Dim file As String = GamePath & HTMLPath & c.File
            If IO.File.Exists(file) Then IO.File.Delete(file)
            ' The attendance log prints from the printer label of the check-in window.
            Dim att As Started = If(c.Att, New Started(Sub() w.mnuAttend.PerformClick()), Nothing)
            Dim pw As Started = If(c.Att, PrintWindow(Sub() Clicks(att.Shown.Controls.Find("labPrinter", True)(0))), PrintWindow()), f As frmPrint = pw.Shown
            f.Invoke(Sub() CType(f.Controls.Find(c.Rb, True)(0), RadioButton).Checked = True)
            Assert.True(f.Invoke(Function() f.butHTML.Visible))
            f.Invoke(Sub() f.butHTML.PerformClick())
            WaitFor(Function() pw.Ended)
            Assert.False(f.Visible)
            Dim html As String = IO.File.ReadAllText(file)
            For k As Integer = 1 To 16
                Assert.Contains("P" & k, html)
            Next
            If c.Att Then
                Assert.Equal(1, Split(html, ">IN<").Length - 1)
                Done(att)
            End If
        Next
    End Sub

    ' Round-robin standings page (upload RankList): players ordered by wins.
    <Fact>
    Public Sub RoundRobinStandingsHTML()
        Dim w As Pool = Window()
        Dim html As String = OnUI(Function()
                                      Dim OldTour = Tour, OldRR = TourRR, OldWheel = PassUboundWheel, OldRound = RobinRound, OldPlay = RoundInPlay
                                      Try
                                          TourRR = New RobinDetail : TourRR.Initialize() : TourRR.TPointsSysCurrentSPIN = 1
                                          PassUboundWheel = 3 : RobinRound = 2 : RoundInPlay = 0
                                          ' Round 1: A beats B, C beats D; round 2: A beats C, D beats B.
                                          For Each m As String In {"1 1 A B A", "1 2 C D C", "2 1 A C A", "2 2 B D D"}
                                              Dim x() As String = Split(m, " ")
                                              TourRR.GridIDNick(x(0), 2 * x(1) - 1) = x(2) : TourRR.GridIDNick(x(0), 2 * x(1)) = x(3) : TourRR.GridIDNick(x(0), 128 + x(1)) = x(4)
                                          Next
                                          Return w.BuildHTMLRR(False, True)
                                      Finally
                                          Tour = OldTour : TourRR = OldRR : PassUboundWheel = OldWheel : RobinRound = OldRound : RoundInPlay = OldPlay
                                      End Try
                                  End Function)
        Assert.Contains(">A<", html)
        Dim order = {"A", "C", "D", "B"}.Select(Function(p) html.IndexOf(">" & p & "<")).ToArray()
        Assert.True(order(0) < order(1) And order(1) < order(2) And order(2) < order(3), html)
        Assert.Contains("<font size='2'>2</FONT>", html)
    End Sub

    ' A published event has its QR code, and the QR flyer carries it.
    <Fact>
    Public Sub QRFlyerOfAPublishedEvent()
        Draw(16)
        Dim w As Pool = Window()
        OnUI(Sub()
                 Tour.TLastUpTime = "15-12-26 / 10:00 AM (Setup)"
                 w.SetPubStat()
             End Sub)
        Try
            Assert.Equal(3, OnUI(Function() CInt(w.picQRcode.Tag)))
            Assert.StartsWith("LAST UPLOAD: ", OnUI(Function() w.lblLastUploaded.Text))
            Dim pw As Started = PrintWindow(), f As frmPrint = pw.Shown
            Try
                Assert.True(f.Invoke(Function() f.RBprt24.Enabled))
                Choose(f, Function(x) x.RBprt24)
                Assert.Equal(1, Preview(Sub() f.btnPreview.PerformClick()))
                Assert.True(OnUI(Function() w.QRcodeFlyer))
            Finally
                Done(pw)
            End Try
        Finally
            OnUI(Sub()
                     Tour.TLastUpTime = ""
                     w.SetPubStat()
                 End Sub)
        End Try
        Assert.Equal(1, OnUI(Function() CInt(w.picQRcode.Tag)))
    End Sub

    ' Upload lists: the results count their games; a finished single elimination ranks its champion first.
    <Fact>
    Public Sub UploadListsRankTheChampion()
        Draw(8, 1)
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Tour.Tstatus = 1
                           Dim played As Integer = 0
                           Do
                               Dim s As Short = Enumerable.Range(1, 254).Select(Function(x) CShort(x)).FirstOrDefault(Function(x) x Mod 2 = 1 AndAlso w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2))
                               If s = 0 Then Exit Do
                               w.mnuWinGo(False, s, False) : played += 1
                           Loop
                           w.PrintResults(True)
                           w.GetRankString(True, 0, 0)
                           Return New With {.Played = played, .Results = ResultList, .First = w.first8(1), .Champ = Trim(w.PlayRoot(255).Text), .Second = w.first8(2)}
                       End Function)
        Assert.Equal(7, got.Played)
        Assert.StartsWith("  7<TABLE", got.Results)
        Assert.Equal(got.Champ, got.First)
        Assert.NotEqual("Not set ", got.Second)
    End Sub
    ' CHIP session of 4 with 2 chips each played to its winner: the log holds the 6 matches, the standings put the
    ' winner first and the web list tells each player's chips.
    <Fact>
    Public Sub ChipSessionResultsAndStandings()
        Dim w As Pool = Window()
        Dim got = OnUI(Function()
                           Dim K As Short
                           w.ResetOperatingVariable()
                           PassUboundWheel = 0 : RobinRound = 0
                           Tour.Tname = "ChipPrint" : Tour.TourName = "ChipPrint"
                           Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "ChipPrint.tmn")
                           Tour.Tsingle = 5 : Tour.TcalcRando = 1
                           Tour.TRaceArr(3, 1) = 1 : Tour.TRaceArr(3, 2) = 2 : Tour.TRaceArr(3, 3) = 1
                           For K = 1 To 4
                               Tour.TPlayName(K) = "C" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Chip " & K : Tour.Tsex(K) = 1 : Tour.Tskill(K) = K
                           Next
                           Seat(w, 4)
                           GoRound = 1
                           w.GoRoundRobin(GoRound)
                           Tour.EnableScheduling = True : Tour.TimeLock = 2
                           w.CHIPassignment("", 0, 0)
                           w.AssignBye(False)
                           Dim games As Integer = 0
                           Do While Not w.imaTroph.Visible And games < 20
                               Dim s As Short = Enumerable.Range(1, 510).Select(Function(x) CShort(x)).FirstOrDefault(Function(x) w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2) AndAlso x Mod 2 = 1)
                               If s = 0 Then Exit Do
                               w.mnuWinGo(False, s, False) : games += 1
                           Loop
                           w.CHIPOut(False, True, False, False)
                           w.CHIPresultsOUT(True, "", False)
                           Dim champ As String = {"C1", "C2", "C3", "C4"}.First(Function(c) w.CHIPresultsOUT(False, c, False) <> "|ELIMINATED")
                           Dim r = New With {.Games = games, .Results = ResultList, .Rank = RankList, .Champ = champ, .Back = w.CHIPresultsOUT(False, champ, False)}
                           w.ResetOperatingVariable()
                           Return r
                       End Function)
        Assert.Equal(6, got.Games)
        Assert.StartsWith("  6<TABLE", got.Results)
        Assert.Equal(3, Split(got.Rank, "ELIMINATED").Length - 1)
        Assert.True(got.Rank.IndexOf(">" & got.Champ & "<") < got.Rank.IndexOf("ELIMINATED"))
        Assert.Matches("^\|[12]/2 Chip\(s\)$", got.Back)
    End Sub
End Class
