Imports System.Drawing

' Bracket jobs of the main window: draw, record winners to a champion, byes, the final's second set,
' switch a player, buy-backs, dispatch to a table.
<Collection("program")>
Public Class BracketTests

    ' A tournament of n players drawn the way frmMemTour.AssignGo draws it (after its prompts).
    Private Shared Sub Draw(n As Short, Optional tsingle As Short = 2, Optional flow As Double = 0)
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 Dim K As Short
                 Tour = New TourDetail
                 Tour.Initialize()
                 Tour.Tname = "BrackTest" : Tour.TourName = "BrackTest"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "BrackTest.tmn")
                 Tour.Tsingle = tsingle : Tour.Flow = flow
                 For K = 1 To n
                     Tour.TPlayName(K) = "P" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Player " & K
                 Next
                 Player = n
                 w.Startup(False)
                 SetByeLine(n)
                 For K = 1 To n
                     w.SetRoot(StartList(K), 0)
                     w.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
                 Next
                 w.PrepLabel(False, False)
                 For K = n + 1 To 128
                     w.SetRoot(StartList(K), 6)
                     w.PlayRoot(StartList(K)).Text = ByeName
                 Next
                 w.PrepTour(n, True, False)
                 w.AssignBye(False)
             End Sub)
    End Sub

    ' Slots of the games ready to play (both players there, no result).
    Private Shared Function Ready() As List(Of Short)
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
    Private Shared Sub Click(f As Form, caption As String)
        Assert.NotNull(f)
        f.Invoke(Sub()
                     Dim b As Button = AllControls(f).OfType(Of Button)().First(Function(x) x.Text.StartsWith(caption))
                     b.PerformClick()
                 End Sub)
    End Sub

    Private Shared Function AllControls(c As Control) As List(Of Control)
        Dim L As New List(Of Control)
        For Each x As Control In c.Controls
            L.Add(x) : L.AddRange(AllControls(x))
        Next
        Return L
    End Function

    ' Right-clicks a bracket slot and picks an item of its menu.
    Private Shared Function FromMenu(s As Short, item As Func(Of Pool, ToolStripMenuItem)) As Form
        Dim w As Pool = Program.Window()
        OnUI(Sub() w.GetType().GetMethod("PlayRoot_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {w.PlayRoot(s), New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)}))
        Return Opens(Sub() item(w).PerformClick())
    End Function

    <Fact>
    Public Sub DoubleElimination16RunsToAChampion()
        Draw(16)
        Dim w As Pool = Program.Window()
        Assert.Equal(8, Ready().Count)
        Assert.True(OnUI(Function() w.PlayRoot(225).Visible And w.PlayRoot(481).Visible And w.PlayRoot(511).Visible And Not w.PlayRoot(1).Visible))
        ' The first game through the bracket menu: Record Result, then Yes.
        Click(FromMenu(225, Function(p) p.mnuRecord), "Yes")
        Thread.Sleep(300)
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
        Assert.Empty(Ready())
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
        Thread.Sleep(500)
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
End Class
