Imports WeldeRa
Imports WeldeRa.Module1

' Statistics compiler, points, history and find-player screens, on tournaments
' written the way the program stores them (FilePut of a TourDetail), in a folder of their own.
<Collection("program")>
Public Class StatsPrintTests

    Friend Shared ReadOnly Names16() As String = Enumerable.Range(1, 16).Select(Function(i) "PL" & i.ToString("00")).ToArray()

    Friend Shared ReadOnly Property StatsFolder As String
        Get
            Return GamePath & DataPath & "StatsTest\"
        End Get
    End Property

    ' A 16-slot single elimination: in each match the lower slot wins, or the upper one from round
    ' FlipFrom on. Both slots of a decided match, and the champion's, are marked finished (GridPos 6).
    Friend Shared Sub MakeTour(ByVal TheName As String, ByVal FlipFrom As Integer, ByVal Closed As Boolean)
        Dim T As New TourDetail
        T.Initialize()
        T.Tname = TheName : T.TourName = TheName
        T.Tsingle = 1 : T.TGameType = 1 : T.Tstatus = IIf(Closed, 2, 1) : T.Tclose = Closed
        T.EventDate = 9000 : T.TDrawTime = "19:00" : T.TcalcRando = 1 : T.Tweb = "Break"
        For I As Integer = 1 To 16
            T.Tsex(I) = 1 : T.TPlayName(I) = Names16(I - 1) : T.TPlayFullName(I) = "Full " & Names16(I - 1)
            T.GridIDNick(224 + I) = Names16(I - 1)
        Next
        Dim First As Integer = 225, Count As Integer = 16, Round As Integer = 1
        Do While Count > 1
            For S As Integer = First To First + Count - 1 Step 2
                Dim Win As Integer = IIf(Round >= FlipFrom, S + 1, S)
                T.GridIDNick((S + 1) \ 2 + 128) = T.GridIDNick(Win)
                T.GridPos(S) = 6 : T.GridPos(S + 1) = 6
            Next
            First += Count : Count \= 2 : Round += 1
        Loop
        T.GridPos(255) = 6
        Directory.CreateDirectory(StatsFolder)
        Dim N As Integer = FreeFile()
        FileOpen(N, StatsFolder & TheName & ".tmn", OpenMode.Binary)
        FilePut(N, T)
        FileClose(N)
    End Sub

    ' Alpha: PL01 wins, PL09 2nd. Beta: PL13 wins, PL05 2nd, PL01 and PL09 3-4. Gamma is in progress.
    ' The players go into the player database as random-access PlInfo records, after one whose longer alias
    ' (PL01B) holds PL01's.
    Private Shared Sub Data()
        If File.Exists(StatsFolder & "Gamma.tmn") Then Return
        OnUI(Sub()
                 MakeTour("Alpha", 99, True)
                 MakeTour("Beta", 3, True)
                 MakeTour("Gamma", 1, False)
                 Dim P As New PlInfo
                 Dim N As Integer = FreeFile()
                 FileOpen(N, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(P))
                 Dim Rec As Integer = LOF(N) \ Len(P) + 1
                 For Each Nick As String In {"PL01B"}.Concat(Names16)
                     P = New PlInfo
                     P.NickName = Nick : P.FullName = "Full " & Nick : P.City = "Town" : P.Male = True
                     P.Last25match = StrDup(1250, " ")
                     FilePut(N, P, Rec) : Rec += 1
                 Next
                 FileClose(N)
             End Sub)
    End Sub

    ' The points and history screens start in the hall's default folder (their "default folder" link).
    Private Shared Function UseStatsFolder() As String
        Dim Saved As String = MyHall.HVersion
        MyHall.HVersion = StatsFolder
        Return Saved
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal Name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Sub Click(ByVal c As Control)
        c.Invoke(Sub() Raise(c, "OnClick", EventArgs.Empty))
    End Sub

    ' A click that opens a modal window: it does not wait.
    Private Shared Sub ClickOpens(ByVal c As Control)
        c.BeginInvoke(Sub() Raise(c, "OnClick", EventArgs.Empty))
    End Sub

    Private Shared Function WaitFor(ByVal Fits As Func(Of Form, Boolean), Optional ByVal Seconds As Integer = 20) As Form
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do While Now < Limit
            Dim f As Form = OnUI(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso Fits(x)))
            If f IsNot Nothing Then Return f
            Thread.Sleep(200)
        Loop
        Return Nothing
    End Function

    Private Shared Sub WaitUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Done() OrElse Now > Limit
            Thread.Sleep(200)
        Loop
    End Sub

    ' Answers the message box that is up with the button of that caption; returns its text (Mono's
    ' message box keeps it in a private field).
    Friend Shared Function Answer(ByVal Caption As String) As String
        Assert.NotNull(WaitFor(Function(x) x.GetType().Name.Contains("MessageBox")))
        ' The newest one, should an earlier box still be up.
        Dim f As Form = OnUI(Function() Application.OpenForms.Cast(Of Form)().Last(Function(x) x.Visible AndAlso x.GetType().Name.Contains("MessageBox")))
        Dim Text As String = f.Invoke(Function() String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
        Dim b As Button = f.Invoke(Function() AllControls(f).OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = Caption))
        b.Invoke(Sub() b.PerformClick())
        Answered(f)
        Return Text
    End Function

    Private Shared Function Rows(ByVal l As ListBox) As List(Of String)
        Return OnUI(Function() l.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList())
    End Function

    Private Shared Function Points(ByVal p As frmPoints) As Dictionary(Of String, Integer)
        Return Rows(p.GridPlay).ToDictionary(Function(r) Trim(Mid(r, 1, 12)), Function(r) CInt(Val(Mid(r, 39, 5))))
    End Function

    ' Tool > Player's History for an alias (the program asks for it): the lines it lists once compiled.
    Private Shared Function History(ByVal window As Pool, ByVal TheAlias As String, ByVal Tournaments As Integer, Optional ByVal Full As String = Nothing) As List(Of String)
        Dim Ask As Form = Opens(Sub() window.mnuHistory.PerformClick(), 30)
        Assert.NotNull(Ask)
        Ask.Invoke(Sub()
                       AllControls(Ask).OfType(Of TextBox).First().Text = TheAlias
                       AllControls(Ask).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                   End Sub)
        Dim h As frmHistory = WaitFor(Function(x) TypeOf x Is frmHistory, 30)
        Assert.NotNull(h)
        WaitUntil(Function() OnUI(Function() h.labPart.Text.EndsWith(CStr(Tournaments))))
        Dim Head As String = OnUI(Function() h.labFull.Text)
        Dim Lines = Rows(h.Grid4)
        CloseIt(h)
        If Full IsNot Nothing Then Assert.Equal(Full, Head)
        Return Lines
    End Function

    <Fact>
    Public Sub PointsCompileByFinishingPlaceOverClosedTournaments()
        Dim window As Pool = Program.Window()
        Data()
        Dim SavedFolder As String = UseStatsFolder()
        Dim p As frmPoints = Opens(Sub() window.mnuPoints.PerformClick(), 30)
        Assert.NotNull(p)
        Try
            WaitUntil(Function() Rows(p.GridTour).Count = 3 AndAlso OnUI(Function() p.GridPlay.Visible))
            Assert.Equal(3, Rows(p.GridTour).Count)
            ' The hall's default points tables, set on the program's first start (LoadDefPoint).
            Assert.Equal({6, 5, 4, 2, 1, 1, 1, 1}, OnUI(Function() p.ND.Skip(1).Select(Function(n) CInt(n.Value)).ToArray()))
            Assert.Equal({6, 5, 4, 3, 2, 1, 1, 1, 1, 1, 1, 1, 1, 1}, OnUI(Function() p.NDD.Skip(1).Select(Function(n) CInt(n.Value)).ToArray()))
            Dim Table() As Integer = {10, 7, 5, 3, 1, 0, 0, 0}
            p.Invoke(Sub()
                         For i As Integer = 1 To 8 : p.ND(i).Value = Table(i - 1) : Next
                     End Sub)
            Assert.True(OnUI(Function() p.butRecomp.Enabled))
            p.Invoke(Sub() p.butRecomp.PerformClick())
            ' Only the two closed tournaments count.
            Dim Pts = Points(p)
            Assert.Equal(16, Pts.Count)
            Assert.Equal(10 + 5, Pts("PL01"))   ' winner, then 3-4
            Assert.Equal(5 + 10, Pts("PL13"))   ' 3-4, then winner
            Assert.Equal(7 + 5, Pts("PL09"))    ' 2nd, then 3-4
            Assert.Equal(3 + 3, Pts("PL03"))    ' 5-8 twice
            Assert.Equal(1 + 1, Pts("PL16"))    ' 9-16 twice

            ' One player's detail: a line per closed tournament, with its place and points.
            Dim Row As Integer = Rows(p.GridPlay).FindIndex(Function(r) r.StartsWith("PL01 "))
            p.Invoke(Sub() p.GridPlay.SelectedIndex = Row)
            Click(p.GridPlay)
            Dim Detail = Rows(p.GridPlaySGL)
            Assert.Equal(2, Detail.Count)
            Assert.Contains(Detail, Function(r) r.StartsWith("ALPHA") AndAlso r.Contains("WINNER") AndAlso Val(Mid(r, 67, 5)) = 10)
            Assert.Contains(Detail, Function(r) r.StartsWith("BETA") AndAlso r.Contains("3-4") AndAlso Val(Mid(r, 67, 5)) = 5)
            Assert.Equal("Total Points: 15", OnUI(Function() p.labPoint.Text))
            Assert.Equal("Full PL01", OnUI(Function() p.labFull.Text))

            ' Its print preview (with no printer installed the program says so and prints nothing).
            Dim HasPrinter As Boolean = Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0
            ClickOpens(p.picPrint2)
            If HasPrinter Then
                Dim Preview As Form = WaitFor(Function(x) TypeOf x Is PrintPreviewDialog)
                Assert.NotNull(Preview)
                CloseIt(Preview)
            Else
                Answer("OK")
            End If
        Finally
            CloseIt(p)
            MyHall.HVersion = SavedFolder
        End Try
    End Sub

    ' A player's detail longer than a Letter page: its preview keeps every line above the bottom margin.
    <Fact>
    Public Sub ALongPlayerReportPrintsAboveTheBottomMargin()
        Dim window As Pool = Program.Window()
        Data()
        Dim Folder As String = GamePath & DataPath & "LongReport\"
        Directory.CreateDirectory(Folder)
        For i As Integer = 1 To 80
            File.Copy(StatsFolder & "Alpha.tmn", Folder & "Alpha" & i & ".tmn", True)
        Next
        Dim SavedFolder As String = MyHall.HVersion
        MyHall.HVersion = Folder
        Dim p As frmPoints = Nothing, Preview As Form = Nothing
        Try
            p = Opens(Sub() window.mnuPoints.PerformClick(), 60)
            WaitUntil(Function() Rows(p.GridTour).Count = 80 AndAlso OnUI(Function() p.GridPlay.Visible), 120)
            p.Invoke(Sub() p.GridPlay.SelectedIndex = Rows(p.GridPlay).FindIndex(Function(r) r.StartsWith("PL01 ")))
            Click(p.GridPlay)
            Assert.Equal(80, Rows(p.GridPlaySGL).Count)
            ClickOpens(p.picPrint2)
            Preview = WaitFor(Function(x) TypeOf x Is PrintPreviewDialog)
            Assert.NotNull(Preview)
            ' The pages as the preview drew them (Mono's preview control keeps them in a private field).
            Dim Pages() As Drawing.Printing.PreviewPageInfo = {}
            WaitUntil(Function()
                          Pages = OnUI(Function() If(CType(GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(CType(Preview, PrintPreviewDialog).PrintPreviewControl), Drawing.Printing.PreviewPageInfo()), {}))
                          Return Pages.Length > 0
                      End Function)
            Dim Margin As Integer = OnUI(Function() p.PrintDocument1.DefaultPageSettings.Margins.Bottom)
            Dim Ink As Integer = OnUI(Function()
                                          Dim n As Integer = 0
                                          For Each Page In Pages
                                              Dim Img As Drawing.Bitmap = Page.Image
                                              For y As Integer = Img.Height * (Page.PhysicalSize.Height - Margin + 3) \ Page.PhysicalSize.Height To Img.Height - 1
                                                  For x As Integer = 0 To Img.Width - 1
                                                      If Img.GetPixel(x, y).GetBrightness() < 0.5 Then n += 1
                                                  Next
                                              Next
                                          Next
                                          Return n
                                      End Function)
            Assert.Equal(0, Ink)
            Assert.True(Pages.Length > 1)
        Finally
            If Preview IsNot Nothing Then CloseIt(Preview)
            If p IsNot Nothing Then CloseIt(p)
            MyHall.HVersion = SavedFolder
        End Try
    End Sub

    <Fact>
    Public Sub ParticipationTicketsAreIssuedForTheTournamentInSetupAndCleared()
        Dim window As Pool = Program.Window()
        Data()
        Dim SavedFolder As String = UseStatsFolder()
        Dim SavedTour As TourDetail = Tour, SavedForm As frmMemTour = frmtour
        Try
            ' Tonight's tournament in setup with a break pool, as Tourney Setup holds it when its
            ' point-compiler link is used (frmMemTour.lblPAL_Click).
            OnUI(Sub()
                     Tour = New TourDetail : Tour.Initialize()
                     Tour.Tname = "Tonight" : Tour.TourFullPath = StatsFolder & "Tonight.tmn"
                     Tour.BreakPool = 1 : Tour.Tweb = "Break"
                     Dim Who() As String = {"PL01", "PL02", "NEWBIE"}
                     For i As Integer = 1 To 3
                         Tour.Tsex(i) = 1 : Tour.TPlayName(i) = Who(i - 1) : Tour.TWagerCity(i) = "Town".PadRight(30)
                     Next
                     frmtour = New frmMemTour
                 End Sub)
            Participation = True
            Opens(Sub() WeldeRa.My.MyProject.Forms.frmPoints.LoadHistory(), 30)
            Assert.Contains("Participation has been compiled", Answer("OK"))
            Dim p As frmPoints = WaitFor(Function(x) TypeOf x Is frmPoints)
            WaitUntil(Function() OnUI(Function() p.GridPlay.Visible))
            ' Each closed tournament counts one participation, whatever the place.
            Dim Pts = Points(p)
            Assert.Equal(16, Pts.Count)
            Assert.True(Pts.Values.All(Function(v) v = 2))

            ClickOpens(p.labBR)
            Assert.Contains("4 participation-tickets have been issued", Answer("OK"))
            Assert.Equal({"00002", "00002", "00000"}, Enumerable.Range(1, 3).Select(Function(i) Mid(Tour.TWagerCity(i), 26, 5)).ToArray())
            Assert.Equal("Town", Trim(Mid(Tour.TWagerCity(1), 1, 25)))

            ClickOpens(p.picErase)
            Answer("Yes")
            Assert.Contains("cleared", Answer("OK"))
            Assert.Equal("", Trim(Mid(Tour.TWagerCity(1), 26, 5)))
            CloseIt(p)
        Finally
            Participation = False
            MyHall.HVersion = SavedFolder
            OnUI(Sub()
                     If frmtour IsNot SavedForm Then frmtour.Dispose()
                     frmtour = SavedForm : Tour = SavedTour
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub StatCompilerListsCompilesAndDetailsTheFolderTournaments()
        Dim window As Pool = Program.Window()
        Data()
        Dim SavedHSP() As Short = CType(MyHall.HSP.Clone(), Short())
        Dim SavedHDP() As Short = CType(MyHall.HDP.Clone(), Short())
        Dim c As compiler = Opens(Sub() window.mnuCompiler.PerformClick(), 30)
        Assert.NotNull(c)
        Try
            ' Points per place typed in the singles boxes (1st, 2nd, 3rd-4th, 5-8th, 9-16th).
            Dim Table() As String = {"10", "7", "5", "3", "1"}
            For i As Integer = 0 To 4
                Dim Box As TextBox = OnUI(Function() CType(c.Controls.Find("txtPZ" & i, True)(0), TextBox))
                Box.Invoke(Sub()
                               Box.Text = Table(i)
                               Raise(Box, "OnLeave", EventArgs.Empty)
                           End Sub)
            Next
            ' Points past what the table holds are refused and the box cleared.
            Assert.Equal({"Points cannot exceed 32767."}, MemTourTests.Run(Sub()
                                                                               c.txtPZ5.Text = "40000"
                                                                               Raise(c.txtPZ5, "OnLeave", EventArgs.Empty)
                                                                           End Sub, "OK"))
            Assert.Equal("000000", OnUI(Function() c.txtPZ5.Text))
            ' Choosing the folder lists its tournaments and compiles the closed ones.
            Dim ix As Integer = Rows(c.Dir1).FindIndex(Function(r) r.Contains("StatsTest"))
            c.Invoke(Sub() c.Dir1.SelectedIndex = ix)
            WaitUntil(Function() Rows(c.grid1).Count = 3)
            Assert.Equal({"ALPHA Closed", "BETA Closed", "GAMMA Progress"}, Rows(c.grid1).Select(Function(r) Trim(Mid(r, 1, 40)) & " " & Trim(Mid(r, 52))).ToArray())
            Dim Pts = Rows(c.Grid2).ToDictionary(Function(r) Trim(Mid(r, 27, 12)), Function(r) CInt(Val(Mid(r, 48, 6))))
            Assert.Equal(10 + 5, Pts("PL01"))
            Assert.Equal(7 + 5, Pts("PL09"))
            Assert.Equal(1 + 1, Pts("PL02"))

            ' One tournament's final ranking.
            c.Invoke(Sub() c.grid1.SelectedIndex = 1)
            Click(c.grid1)
            Dim Ranking = Rows(c.Grid2)
            Assert.Equal(16, Ranking.Count)
            Assert.StartsWith("1st place      Full PL13", Ranking(0))
            Assert.StartsWith("2nd place      Full PL05", Ranking(1))

            ' A player's results over the folder.
            c.Invoke(Sub() c.Grid2.SelectedIndex = Ranking.FindIndex(Function(r) Mid(r, 42, 4) = "PL01"))
            Click(c.Grid2)
            Dim History = Rows(c.grid1)
            Assert.Equal(2, History.Count)
            Assert.Contains(History, Function(r) r.StartsWith("ALPHA") AndAlso r.Contains("1st place"))
            Assert.Contains(History, Function(r) r.StartsWith("BETA") AndAlso r.Contains("3rd - 4th") AndAlso r.Contains("Pt: 5"))

            ' In doubles too, box k shows the hall's points for place k + 1.
            c.Invoke(Sub()
                         MyHall.HDP(8) = 8 : MyHall.HDP(9) = 9
                         c.RBdouble.Checked = True
                     End Sub)
            Assert.Equal(Format(MyHall.HDP(9), "000000"), OnUI(Function() c.txtPZ8.Text))
        Finally
            CloseIt(c)
            OnUI(Sub()
                     MyHall.HSP = SavedHSP
                     MyHall.HDP = SavedHDP
                     SaveHall()
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub PlayerHistoryShowsEachClosedTournamentAndItsMatches()
        Dim window As Pool = Program.Window()
        Data()
        Dim SavedFolder As String = UseStatsFolder()
        Try
            Dim Lines = History(window, "PL01", 2, "Full PL01")
            Assert.Contains(Lines, Function(r) r.Contains("Tournament: ALPHA") AndAlso r.Contains("Rank: WINNER"))
            Assert.Contains(Lines, Function(r) r.Contains("Tournament: BETA") AndAlso r.Contains("Rank: 3-4"))
            ' Alpha: four wins; Beta: two wins, then the loss to PL05.
            Assert.Equal(6, Lines.Where(Function(r) r.Contains("PL01         defeated")).Count())
            Assert.Equal(1, Lines.Where(Function(r) r.Contains("PL05         defeated") AndAlso r.Contains("PL01")).Count())
        Finally
            MyHall.HVersion = SavedFolder
        End Try
    End Sub

    ' A single elimination of 6 played to its champion through the bracket's Record Result and
    ' closed from his menu. The points detail and the history rank him the winner with the points compiled; the
    ' history gives his recorded scores and his one bye (those of the rounds before the first one shown are no games).
    <Fact>
    Public Sub TheChampionRanksFirstInPointsAndHistory()
        Dim window As Pool = Program.Window()
        Dim Folder As String = GamePath & DataPath & "ChampTest\"
        Dim SavedFolder As String = MyHall.HVersion
        Directory.CreateDirectory(Folder)
        BracketTests.Draw(6, 1)
        OnUI(Sub() Tour.TourFullPath = Folder & "BrackTest.tmn")
        Do While OnUI(Function() window.PlayRoot(255).Text) = ""
            BracketTests.Record(BracketTests.Ready()(0), "7-3")
        Loop
        Dim Champ As String = OnUI(Function() window.PlayRoot(255).Text)
        BracketTests.Click(BracketTests.FromMenu(255, Function(w) w.mnuCloseTour), "Yes")
        WaitUntil(Function() OnUI(Function() Tour.Tclose))
        ' His player record, which the history opens with.
        OnUI(Sub()
                 Dim Player As New PlInfo
                 Player.NickName = Champ : Player.FullName = "Full " & Champ : Player.Male = True : Player.Last25match = StrDup(1250, " ")
                 Dim N As Integer = FreeFile()
                 FileOpen(N, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(Player))
                 FilePut(N, Player, LOF(N) \ Len(Player) + 1)
                 FileClose(N)
             End Sub)
        MyHall.HVersion = Folder
        Dim p As frmPoints = Nothing
        Try
            p = Opens(Sub() window.mnuPoints.PerformClick(), 30)
            WaitUntil(Function() Rows(p.GridTour).Count = 1 AndAlso OnUI(Function() p.GridPlay.Visible))
            Dim Pts = Points(p)
            p.Invoke(Sub() p.GridPlay.SelectedIndex = Rows(p.GridPlay).FindIndex(Function(r) Trim(Mid(r, 1, 12)) = Champ))
            Click(p.GridPlay)
            Assert.Contains(Rows(p.GridPlaySGL), Function(r) r.StartsWith("BRACKTEST") AndAlso r.Contains("WINNER"))
            Assert.Equal("Total Points: " & Pts(Champ), OnUI(Function() p.labPoint.Text))
            CloseIt(p)
            Dim Lines = History(window, Champ, 1)
            Assert.Contains(Lines, Function(r) r.Contains("Tournament: BRACKTEST") AndAlso r.Contains("Rank: WINNER"))
            Assert.Equal(3, Lines.Where(Function(r) r.Contains(Champ.PadRight(12) & " defeated") AndAlso r.Contains("7 to 3")).Count())
            Assert.Equal(1, Lines.Where(Function(r) r.Contains(" " & ByeName & " ")).Count())
        Finally
            If p IsNot Nothing Then CloseIt(p)
            MyHall.HVersion = SavedFolder
            OnUI(Sub() window.ResetOperatingVariable())
        End Try
    End Sub

    <Fact>
    Public Sub FindPlayerMarksThePlayersPlaceOnTheOpenBracket()
        Dim window As Pool = Program.Window()
        Data()
        Try
            ' Gamma is in progress: the upper slot won each match, so PL13 went out at slot 237.
            Assert.True(OnUI(Function() window.OpenTour(StatsFolder & "Gamma.tmn")))
            Dim f As frmFindPlayer = Opens(Sub() window.mnuFindPlayer.PerformClick(), 30)
            Assert.NotNull(f)
            Dim Listed = Rows(f.lstFind)
            Assert.Equal(16, Listed.Count)
            Assert.StartsWith("PL01         / Full PL01", Listed(0))
            Dim Enter As Action = Sub() Raise(f.txtFind, "OnKeyPress", New KeyPressEventArgs(Chr(13)))

            f.Invoke(Sub() f.txtFind.Text = "xyz")
            f.BeginInvoke(Enter)
            Assert.Contains("Unable to find match", Answer("OK"))
            Assert.False(f.IsDisposed)

            f.Invoke(Sub() f.txtFind.Text = "pl13")
            f.BeginInvoke(Enter)
            WaitUntil(Function() f.IsDisposed)
            Assert.True(f.IsDisposed)
            Assert.Equal(237S, OnUI(Function() window.Flash1))
        Finally
            OnUI(Sub() window.ResetOperatingVariable())
        End Try
    End Sub

    ' Hard Copy Reports > Printer...: the roster of the open tournament goes through the print dialog to
    ' the default printer (.ci/run makes it the run's CUPS PDF printer), its players on the page.
    <Fact>
    Public Sub RosterPrintsThroughThePrintDialogToThePrinter()
        Dim window As Pool = Program.Window()
        Data()
        Dim f As frmPrint = Nothing
        Try
            Assert.True(OnUI(Function() window.OpenTour(StatsFolder & "Gamma.tmn")))
            f = Opens(Sub() window.mnuPrint.PerformClick(), 30)
            Assert.IsType(Of frmPrint)(f)
            f.Invoke(Sub() f.RBprt6.Checked = True)
            Assert.Contains("PL13", PrintTests.Printed(Sub() f.btnPrint.PerformClick()))
        Finally
            If f IsNot Nothing Then CloseIt(f)
            OnUI(Sub() window.ResetOperatingVariable())
        End Try
    End Sub
End Class
