' Issue [lgscore]: the round-robin score card (frmLGscore), opened from a called match's window (frmGang).
<Collection("program")>
Public Class LGscoreTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In OnUI(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not TypeOf x Is Pool).Reverse().ToList())
            Try
                f.Invoke(Sub() f.Close())
            Catch
            End Try
        Next
        OnUI(Sub()
                 If FDC.Length > 1 AndAlso Not FDC(1).IsFree Then Window().GangClose(1, False)
                 TourRR.TScoringSystem = 0
                 Window().ResetOperatingVariable()
                 Window().Present()
             End Sub)
    End Sub

    ' An 8-ball round robin of n database players, drawn the way frmMemTour.AssignGo draws one, with the
    ' 10/17 points system chosen in its settings (RRsheet).
    Private Shared Sub DrawRR(n As Short)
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
                 Tour.Tsingle = 5 : Tour.TDefaultRace = 5 : Tour.TGameType = 3 : Tour.TMen = True : Tour.Tamateur = True
                 Dim r As PlInfo = Nothing
                 FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                 Dim first As Integer = CInt(LOF(41) \ Len(r)) + 1
                 For K = 1 To n
                     r.NickName = "L" & K : r.FullName = "League " & K : r.Male = True : r.Handicap = 3
                     r.AddInfo = "" : r.Last25match = "" : r.Street = ""
                     FilePut(41, r, first + K - 1)
                     Tour.TPlayName(K) = "L" & K : Tour.TPlayNameMainID(K) = first + K - 1 : Tour.TPlayFullName(K) = "League " & K : Tour.Tsex(K) = 1
                 Next
                 FileClose(41)
                 Player = n
                 w.Startup(False)
                 SetByeLine(n)
                 For K = 1 To n
                     w.SetRoot(StartList(K), 0)
                     w.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
                 Next
                 For K = n + 1 To 128
                     w.SetRoot(StartList(K), 6)
                     w.PlayRoot(StartList(K)).Text = ByeName
                 Next
                 w.PrepTour(n, True, False)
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
End Class
