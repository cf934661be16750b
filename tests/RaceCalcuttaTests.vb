' Race and handicap, Calcutta, call windows, buy-back, attendance and rating screens.
<Collection("program")>
Public Class RaceCalcuttaTests
    Implements IDisposable

    ' Closes what a test left open (message boxes, dialogs) so the next one finds the main window free.
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown(GetType(frmGang), GetType(frmMemTour))
        ' No tournament stays in memory: the next test starts from the program's empty state.
        OnUI(Sub()
                 If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
                 Window().ResetOperatingVariable()
                 Window().Present()
             End Sub)
    End Sub

    ' Eight players drawn on the bracket as frmMemTour.AssignGo draws them.
    Private Shared Sub Draw8()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 Tour = New TourDetail
                 Tour.Initialize()
                 Tour.Tname = "RaceCalc" : Tour.TourName = "RaceCalc"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "RaceCalc.tmn")
                 Tour.Tsingle = 1
                 For K As Short = 1 To 8
                     Tour.TPlayName(K) = "P" & K : Tour.TPlayNameMainID(K) = K : Tour.TPlayFullName(K) = "Player " & K : Tour.Tsex(K) = 1
                 Next
                 Player = 8
                 w.Startup(False)
                 SetByeLine(8)
                 For K As Short = 1 To 8
                     w.SetRoot(StartList(K), 0)
                     w.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
                 Next
                 w.PrepLabel(False, False)
                 For K As Short = 9 To 128
                     w.SetRoot(StartList(K), 6)
                     w.PlayRoot(StartList(K)).Text = ByeName
                 Next
                 w.PrepTour(8, True, False)
                 w.AssignBye(False)
             End Sub)
    End Sub

    ' Four registered players in the open tournament, as the setup screen leaves them.
    Private Shared Sub Register4()
        OnUI(Sub()
                 Dim names() As String = {"", "Ann", "Bob", "Cy", "Dee"}
                 For i As Integer = 1 To 128
                     Tour.Tsex(i) = 0 : Tour.TPlayName(i) = "" : Tour.TPlayFullName(i) = ""
                     Tour.TCalcAmount(i) = 0 : Tour.TCalcOwner(i) = Space(25) : Tour.TWagerNote(i) = ""
                 Next
                 For i As Integer = 1 To 4
                     Tour.Tsex(i) = IIf(i Mod 2 = 1, 2, 1)
                     Tour.TPlayName(i) = names(i)
                     Tour.TPlayFullName(i) = names(i) & " Smith"
                     Tour.TPlayNameMainID(i) = i
                     Tour.Tskill(i) = i + 2
                 Next
                 Tour.Tstatus = 0
                 Tour.Tsingle = 1
             End Sub)
    End Sub

    ' A mouse click as the user gives it (the grids' Click handlers take MouseEventArgs).
    Private Shared Sub Clicks(c As Control)
        Dim m = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
    End Sub

    Private Shared Function Find(f As Form, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Keys(c As Control, k As System.Windows.Forms.Keys)
        Dim m = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ' Edits the hall's custom race table 1 outside a tournament, saves it as default, and finds it after the
    ' hall file is read again as at the next start.
    <Fact>
    Public Sub CustomTableSavedAsHallDefault()
        Program.Window()
        OnUI(Sub() Tour.TourFullPath = "")
        Dim f As Form = Opens(Sub()
                                  PassTable = 5
                                  frmTable.SetTable(False)
                              End Sub)
        Assert.IsType(Of frmRace)(f)
        f.Invoke(Sub()
                     Clicks(frmTable.HT(2, 5))
                     Find(f, "txtGrid").Text = "4/6"
                     Keys(Find(f, "txtGrid"), System.Windows.Forms.Keys.Enter)
                     CType(Find(f, "btnDefault"), Button).PerformClick()
                 End Sub)
        Assert.Equal("4/6", OnUI(Function() MyHall.CustHand1(5, 2)))   ' the mirror cell too
        Dim box As Form = Opens(Sub() Clicks(Find(f, "lblHandiHtml")))   ' HTML of the table, after its notice
        CloseIt(box)
        Answered(box)
        Dim html As String = File.ReadAllText(OnUI(Function() GamePath & HTMLPath & "handi.html"))
        Assert.Contains("Custom Race Table 1", html)
        Assert.Contains("4/6", html)
        CloseIt(f)
        OnUI(Sub()
                 MyHall.CustHand1(2, 5) = "" : MyHall.CustHand1(5, 2) = ""
                 GetHall()
             End Sub)
        Assert.Equal("4/6", OnUI(Function() MyHall.CustHand1(2, 5)))
        f = Opens(Sub() frmTable.SetTable(False))
        Assert.Equal("4/6", f.Invoke(Function() frmTable.HT(2, 5).Text))
        CloseIt(f)
    End Sub

    ' The race a match gets from a table: the tuned table clamps skills to 2..7 and lifts the race to the
    ' minimum; a race "a/b" turns into a spot "+d/max"; a bad race is an error.
    <Fact>
    Public Sub RaceFromHandicapTable()
        Program.Window()
        ' The hall read again from its file (Organization Info does so) still holds the built-in NAPA matrix.
        OnUI(Sub()
                 Tour.TourFullPath = ""
                 GetHall()
             End Sub)
        Dim f As Form = Opens(Sub()
                                  PassTable = 1
                                  frmTable.SetTable(False)
                              End Sub)
        f.Invoke(Sub() CType(Find(f, "numDown1"), NumericUpDown).Value = 6)
        Assert.Equal("+2/6", f.Invoke(Function() frmTable.HT(3, 5).Text))
        Assert.Equal("+5/7", f.Invoke(Function() frmTable.HT(9, 1).Text))
        Assert.Equal("+0/6", f.Invoke(Function() frmTable.HT(4, 4).Text))
        ' The hall's built-in tables are there from the first start: the Equalizer and the NAPA matrix.
        f.Invoke(Sub() CType(Find(f, "cmbRace"), ComboBox).SelectedIndex = 2)
        Assert.Equal("4/2", f.Invoke(Function() frmTable.HT(5, 3).Text))
        f.Invoke(Sub() CType(Find(f, "cmbRace"), ComboBox).SelectedIndex = 14)
        Assert.Equal("39 19 +0/2", f.Invoke(Function() frmTable.HT(1, 1).Text))
        Assert.True(f.Invoke(Function() CType(Find(f, "DGH"), DataGridView).RowCount > 10))
        CloseIt(f)
        OnUI(Sub() Tour.TPassTable = 5)
        Assert.Equal("+2/7", OnUI(Function() frmTable.RtSpot("5/7")))
        Assert.Equal("+2/7", OnUI(Function() frmTable.RtSpot("7-5")))
        Assert.Equal("+0/5", OnUI(Function() frmTable.RtSpot("5/5")))
        Assert.Equal("+2/7", OnUI(Function() frmTable.RtSpot("+2/7")))
        Assert.Equal("ERROR", OnUI(Function() frmTable.RtSpot("+7/7")))
        Assert.Equal("ERROR", OnUI(Function() frmTable.RtSpot("")))
    End Sub

    ' What a message box says, then clicks its button.
    Private Shared Function Answer(box As Form, button As String) As String
        Assert.NotNull(box)
        Dim said As String = String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(box))))
        box.Invoke(Sub() box.Controls.OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = button).PerformClick())
        Answered(box)
        Return said
    End Function

    ' The window of that type now showing, waiting up to 3 s.
    Private Shared Function Shown(type As String) As Form
        Dim limit As Date = Now.AddSeconds(3)
        Do While Now < limit
            Dim f As Form = OnUI(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = type))
            If f IsNot Nothing Then Return f
            Thread.Sleep(100)
        Loop
        Return Nothing
    End Function

    ' A saved tournament of four players with a Calcutta.
    Private Shared Sub SetupWith4()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 w.NewTour()
                 Tour.TourName = "RaceCalc" : Tour.Tname = "RaceCalc"
                 Tour.TourFullPath = Path.Combine(GamePath & DataPath, "RaceCalc.tmn")
                 Tour.Tsingle = 1 : Tour.TGameType = 1 : Tour.TDrawTime = "07:00 PM" : Tour.TMen = True : Tour.Twomen = True
                 Tour.Tpro = True : Tour.Tamateur = True : Tour.TentryFee = 0 : Tour.Calcutta = 1 : Tour.BreakPool = 2 : Tour.TRanMan = 1
                 Dim names() As String = {"", "Ann", "Bob", "Cy", "Dee"}
                 For i As Integer = 1 To 4
                     Tour.Tsex(i) = IIf(i Mod 2 = 1, 2, 1) : Tour.TPlayName(i) = names(i) : Tour.TPlayFullName(i) = names(i) & " Smith"
                     Tour.TPlayNameMainID(i) = i : Tour.Tskill(i) = i + 2
                 Next
                 Assert.True(w.SaveTour(False, False, False))
             End Sub)
    End Sub

    ' The Calcutta manager of the event, opened as the setup screen's manager label opens it
    ' (frmMemTour.labManager_Click: save, then the dialog); said gets what its message boxes say, answered OK.
    Private Shared Function Manager(Optional ByRef said As String = "") As Form
        Opens(Sub() CType(Activator.CreateInstance(GetType(Pool).Assembly.GetType("WeldeRa.frmCalcutta")), Form).ShowDialog())
        Do
            Dim b As Form = Shown("MessageBoxForm")
            If b Is Nothing Then Exit Do
            said &= Answer(b, "OK")
        Loop
        Return Shown("frmCalcutta")
    End Function

    ' Competitor k of the manager's list bought by buyer for amount; the buyer's city too.
    Private Shared Sub Bid(f As Form, k As Integer, buyer As String, amount As String, Optional city As String = "")
        f.Invoke(Sub()
                     Dim lst As ListBox = Find(f, "lstPLR")
                     lst.SelectedIndex = k
                     Clicks(lst)
                     Find(f, "_txtWager_0").Text = buyer
                     Find(f, "_txtWager_2").Text = city
                     Find(f, "_txtWager_4").Text = amount
                     CType(Find(f, "Command6"), Button).PerformClick()
                 End Sub)
    End Sub

    ' Four competitors auctioned in a new event of a first run, with no table loaded by hand, in the manager whose
    ' title names the auction: the purse is the allotted share of the wagers, paid by the hall's payout table (the
    ' program's default), the first prize taking the rounding; a wager without amount is refused.
    <Fact>
    Public Sub CalcuttaAuctionAndPayouts()
        SetupWith4()
        Dim said As String = ""
        Dim f As Form = Manager(said)
        Assert.DoesNotContain("payout table", said)
        Assert.DoesNotContain("/  Manager", f.Invoke(Function() f.Text))
        f.Invoke(Sub() Find(f, "txtRetain").Text = "80")
        Dim lst As ListBox = Find(f, "lstPLR")
        Dim bids() As String = {"100", "60", "40", "35"}
        For i As Integer = 0 To 3
            Bid(f, i, "Buyer " & i, bids(i))
        Next
        Assert.Equal(235.0, OnUI(Function() Tour.TCalcAmount(1) + Tour.TCalcAmount(2) + Tour.TCalcAmount(3) + Tour.TCalcAmount(4)))
        Assert.Equal("Buyer 2", OnUI(Function() Trim(Tour.TCalcOwner(3))))
        Assert.Equal("188.00", f.Invoke(Function() Find(f, "txtpurse").Text))     ' 80 % of 235, cents dropped
        Assert.Equal("188.00", f.Invoke(Function() Find(f, "_txtDcent_0").Text))  ' 190 rounded to 5, less 2
        ' A name without an amount is refused and the competitor stays as he was.
        Dim box As Form = Opens(Sub()
                                    lst.SelectedIndex = 1
                                    Clicks(lst)
                                    Find(f, "_txtWager_0").Text = "Nobody"
                                    Find(f, "_txtWager_4").Text = "0"
                                    CType(Find(f, "Command6"), Button).PerformClick()
                                End Sub)
        Assert.Contains("AMOUNT", Answer(box, "OK"))
        Assert.Equal("Buyer 1", OnUI(Function() Trim(Tour.TCalcOwner(2))))
        Assert.Contains("wager info", Answer(Opens(Sub() f.Close()), "No"))
        Thread.Sleep(500)
        Assert.Equal(80.0, OnUI(Function() Tour.Tallotment))
    End Sub

    ' Three bids with the buyer's city; the manager's Detailed Report previews the Calcutta report: its pages end,
    ' and show each bid with its city.
    <Fact>
    Public Sub CalcuttaReportShowsTheBids()
        SetupWith4()
        Dim f As Form = Manager()
        f.Invoke(Sub() Find(f, "txtRetain").Text = "80")
        For k As Integer = 0 To 2
            Bid(f, k, "Buyer " & k, CStr(50 + k), "Town " & k)
        Next
        Dim pw = PrintTests.PrintWindow(Sub() CType(Find(f, "cmdCalcutta"), Button).PerformClick())
        Try
            Assert.Equal(1, PrintTests.Preview(Sub() CType(pw.Shown, frmPrint).btnPreview.PerformClick()))
            Dim report As String = OnUI(Function() StrToPrintBU)
            For k As Integer = 0 To 2
                Assert.Contains("Owner: Buyer " & k & "  Wager: " & DolSign & (50 + k) & ".00", report)
                Assert.Contains(" Town " & k & vbCrLf, report)
            Next
        Finally
            PrintTests.Done(pw)
        End Try
    End Sub

    ' Four of five competitors auctioned at 80 % (the summary pays 191.00 and 65.00), the event drawn and played to
    ' its champion: each player's prize won is the summary's prize of his place, 0 out of the prizes, saved with it.
    <Fact>
    Public Sub ChampionPaysTheCalcuttaOwners()
        SetupWith4()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 Tour.Tsex(5) = 1 : Tour.TPlayName(5) = "Eve" : Tour.TPlayFullName(5) = "Eve Smith" : Tour.TPlayNameMainID(5) = 5
             End Sub)
        Dim f As Form = Manager()
        f.Invoke(Sub() Find(f, "txtRetain").Text = "80")
        Dim bids() As String = {"80", "120", "55", "65"}
        For k As Integer = 0 To 3
            Bid(f, k, "Owner " & k, bids(k))
        Next
        Assert.Equal({"191.00", "65.00"}, f.Invoke(Function() New String() {Find(f, "_txtDcent_0").Text, Find(f, "_txtDcent_1").Text}))
        CloseIt(f)
        OnUI(Sub() Seat(w, 5))
        Do While OnUI(Function() Tour.Tstatus) <> 2 And BracketTests.Ready().Count > 0
            OnUI(Sub() w.mnuWinGo(False, BracketTests.Ready()(0), False))
        Loop
        Dim line As Func(Of Short, Integer) = Function(s) OnUI(Function() Enumerable.Range(1, 5).First(Function(i) Trim(Tour.TPlayName(i)) = Trim(w.PlayRoot(s).Text)))
        Dim champ As Integer = line(255), second As Integer = line(IIf(line(253) = champ, 254, 253))
        Dim out As Integer = Enumerable.Range(1, 4).First(Function(i) i <> champ And i <> second)
        Dim t As TourDetail = TournamentTests.ReadBack(OnUI(Function() Trim(Tour.TourFullPath)))
        For Each p As Double() In {OnUI(Function() Tour.TCalcPayout), t.TCalcPayout}
            Assert.Equal({191.0, 65.0, 0.0}, {p(champ), p(second), p(out)})
        Next
    End Sub

    ' The event's handicap chosen on the tables window is the event's, saved with it.
    <Fact>
    Public Sub HandicapSelectedForTheEvent()
        SetupWith4()
        Dim head As String = OnUI(Function()
                                      Program.Window().ScoreANDrace()
                                      Return Program.Window().labRaceHead.Text
                                  End Function)
        Dim f As Form = SelectTable(4)
        Assert.False(OnUI(Function() f.Visible))
        Assert.Equal(4S, OnUI(Function() Tour.TPassTable))
        Assert.Equal(OnUI(Function() HandiInfo(0, False)), OnUI(Function() Program.Window().labRaceHead.Text))
        Assert.NotEqual(head, OnUI(Function() Program.Window().labRaceHead.Text))
        Dim t As TourDetail = TournamentTests.ReadBack(OnUI(Function() Trim(Tour.TourFullPath)))
        Assert.Equal(4S, t.TPassTable)
    End Sub

    ' A call window shows the match it calls; its own close label frees it and its place on the screen. Its rack
    ' dragged to table 1 puts the match there and ends the call (Mono's drag loop can't be driven under Xvfb: the
    ' table gets the events of the drop, with what the rack's drag carries).
    <Fact>
    Public Sub CallWindowShowsTheMatchAndCloses()
        Draw8()
        Dim w As Pool = Program.Window()
        Dim s As Short = OnUI(Function() CShort(Enumerable.Range(1, 510).First(Function(x) w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2) AndAlso x Mod 2 = 1)))
        OnUI(Sub()
                 CardData.MenuSelectX = s
                 w.DoCallNEW(w.PlayRoot(s).Text, w.PlayRoot(s + 1).Text, -1, w.HornTime, 0, False, False)
             End Sub)
        Dim g As frmGang = OnUI(Function() FDC(1))
        Assert.True(OnUI(Function() g.Visible))
        Assert.Equal(OnUI(Function() w.PlayRoot(s).Text), OnUI(Function() g.lblCA1.Text))
        OnUI(Sub() Clicks(g.Controls.Find("Label1", True)(0)))
        OnUI(Sub()
                 Assert.True(g.IsFree)
                 Assert.False(g.Visible)
                 Assert.False(w.labCHorn.Visible)
                 For c As Integer = 1 To 20
                     For r As Integer = 1 To 20
                         Assert.NotEqual(1S, SCgang(GangX, c, r))
                     Next
                 Next
                 CardData.Fname1 = "Player One"
                 w.DoCallNEW(w.PlayRoot(s).Text, w.PlayRoot(s + 1).Text, -1, w.HornTime, 0, False, False)
                 Assert.Equal("Player One", g.lblCP1.Text)
                 Dim ev As New DragEventArgs(New DataObject(DataFormats.Text, "RACK:" & g.CardDat.MenuSelectX), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
                 For Each h As String In {"OnDragEnter", "OnDragDrop"}
                     GetType(Control).GetMethod(h, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.TabNum(1), {ev})
                 Next
                 Assert.Equal(DragDropEffects.Move, ev.Effect)
                 Assert.True(Tour.TableOn(1))
                 Assert.Equal(w.PlayRoot(s + 1).Text, w.lblP2(1).Text)
                 Assert.True(g.IsFree And Not g.Visible And Not w.labCHorn.Visible)
             End Sub)
    End Sub

    ' "Get ready to roll !" (Tool menu) calls the match in hand on its board and prints that match's score card on
    ' the default printer (the run's CUPS PDF printer, from the preview); its close label hides it.
    <Fact>
    Public Sub BoardCallsTheMatchAndPrintsItsCard()
        Dim w As Pool = Program.Window()
        Dim before As Date = Now.AddSeconds(-1)
        OnUI(Sub()
                 CardData.Alias1 = "Ann" : CardData.Alias2 = "Bob" : CardData.Fname2 = "Bob Smith" : CardData.Race = 7
             End Sub)
        Dim f As Form = Opens(Sub() w.mnuDoCall.PerformClick())
        Assert.Equal("Ann Bob Bob Smith Race to 7", f.Invoke(Function() String.Join(" ", {"lblCA1", "lblCA2", "lblCP2", "lblRaceTo"}.Select(Function(x) Find(f, x).Text))))
        OnUI(Sub() CardData.Alias1 = "Cy")
        ' (Mono may first show its status window while it draws the page.)
        Dim pv As Form = PreviewOf(Sub() Clicks(Find(f, "lblPrint")))
        Assert.Equal("Ann", OnUI(Function() CardData.Alias1))
        ' The preview's Print button.
        pv.Invoke(Sub()
                      Dim bar As ToolBar = pv.Controls.OfType(Of ToolBar)().First()
                      GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                  End Sub)
        Dim made() As String = Printed(before)
        CloseIt(pv)
        Assert.Single(made)
        OnUI(Sub() Clicks(Find(f, "Label1")))
        Assert.False(OnUI(Function() f.Visible))
    End Sub

    <Fact>
    Public Sub AttendanceChecksPlayersInAndOut()
        Dim window As Pool = Program.Window()
        Register4()
        Dim f As Form = Opens(Sub() window.mnuAttend.PerformClick())
        Assert.NotNull(f)
        Dim lst As CheckedListBox = f.Controls.Find("lstAttend", True)(0)
        f.Invoke(Sub()
                     For Each i As Integer In {0, 1, 2}
                         lst.SelectedIndex = i
                         lst.SetItemChecked(i, True)
                     Next
                     lst.SelectedIndex = 1
                     lst.SetItemChecked(1, False)
                 End Sub)
        Dim notes() As String = OnUI(Function() Tour.TWagerNote.ToArray())
        Assert.Equal("1", Mid(notes(1), 35, 1))   ' Ann
        Assert.Equal("0", Mid(notes(2), 35, 1))   ' Bob, checked in then out
        Assert.Equal("1", Mid(notes(3), 35, 1))   ' Cy
        Assert.NotEqual("1", Mid(notes(4), 35, 1)) ' Dee never came
        Assert.True(f.Invoke(Function() f.Controls.Find("labAllOut", True)(0).Visible))
        CloseIt(f)
    End Sub

    ' A player's rating edited on his FargoRate card (bracket menu "Edit FargoRate Info..."): kept in the event and saved.
    <Fact>
    Public Sub PlayersRatingEditedFromTheBracket()
        Draw8()
        Dim w As Pool = Program.Window()
        Dim db As String = OnUI(Function() GamePath & DataPath & "player.ipp")
        Dim dbLength As Long = New FileInfo(db).Length
        Dim was As Integer = OnUI(Function() HowManyRecordInDatabase)
        Try
            OnUI(Sub()
                     Dim r As PlInfo = Nothing
                     FileOpen(41, db, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                     Dim rec As Integer = CInt(LOF(41) \ Len(r)) + 1
                     r.NickName = "P1" : r.FullName = "Player 1" : r.Male = True : r.Handicap = 3
                     r.AddInfo = "" : r.Last25match = "" : r.Street = ""
                     FilePut(41, r, rec)
                     FileClose(41)
                     Tour.TPlayNameMainID(Array.IndexOf(Tour.TPlayName, "P1")) = rec
                     HowManyRecordInDatabase = rec
                     Tour.TDefinition(3) = strIPVersionShort
                     ' Right-clicked on the bracket, as the menu is opened.
                     Dim slot As Label = w.PlayRoot(Enumerable.Range(1, 511).First(Function(x) w.PlayRoot(x).Text = "P1"))
                     GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(slot, {New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)})
                 End Sub)
            Dim f As Form = Opens(Sub() w.mnuEditFargo.PerformClick())
            Assert.Equal("frmRating", f.GetType().Name)
            Settle(f)
            f.Invoke(Sub()
                         Find(f, "txtSkill1").Text = "650"
                         Find(f, "txtSkill1").Focus()
                         Find(f, "panGuard").Focus()
                     End Sub)
            Assert.Equal("650", f.Invoke(Function() Find(f, "lblSkill1").Text))
            CloseIt(f)
            Dim L As Short = OnUI(Function() CShort(Array.IndexOf(Tour.TPlayName, "P1")))
            Assert.Equal("650", OnUI(Function() Mid(Tour.GameComment(L), 126, 3)))
            Dim t As TourDetail = TournamentTests.ReadBack(OnUI(Function() Trim(Tour.TourFullPath)))
            Assert.Equal("650", Mid(t.GameComment(L), 126, 3))
        Finally
            Using fs As New FileStream(db, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
                fs.SetLength(dbLength)
            End Using
            OnUI(Sub() HowManyRecordInDatabase = was)
        End Try
    End Sub

    ' The print preview that work, run on the UI thread, opens.
    Private Shared Function PreviewOf(work As Action) As Form
        Window().BeginInvoke(work)
        Dim pv As Form = Nothing
        WaitFor(Function()
                    pv = OnUI(Function() Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(x) x.Visible))
                    Return pv IsNot Nothing
                End Function)
        Assert.NotNull(pv)
        Return pv
    End Function

    ' The tables window's choice i (its cmbRace), selected for the event. Returns the window.
    Private Shared Function SelectTable(i As Integer) As Form
        Dim f As Form = Opens(Sub()
                                  PassTable = Tour.TPassTable
                                  frmTable.SetTable(False)
                              End Sub)
        f.Invoke(Sub()
                     CType(Find(f, "cmbRace"), ComboBox).SelectedIndex = i
                     CType(Find(f, "btnSelect"), Button).PerformClick()
                 End Sub)
        Return f
    End Function

    ' The four of SetupWith4 in a single elimination on Custom Race Table 1 with Skill-A, chosen on the tables
    ' window, then drawn. Returns the first slots of the ready games.
    Private Shared Function DrawnOnCustomTable() As List(Of Short)
        SetupWith4()
        Dim w As Pool = Program.Window()
        SelectTable(5)
        Return OnUI(Function()
                        Seat(w, 4)
                        w.AssignBye(False)
                        Return Enumerable.Range(1, 253).Where(Function(x) x Mod 2 = 1 AndAlso w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2)).Select(Function(x) CShort(x)).ToList()
                    End Function)
    End Function

    ' A click of that button on a bracket slot; the call window then open for that match, if any.
    Friend Shared Function ClickSlot(s As Short, b As MouseButtons) As frmGang
        Return OnUI(Function()
                        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Program.Window().PlayRoot(s), {New MouseEventArgs(b, 1, 2, 2, 0)})
                        Return FDC.Skip(1).FirstOrDefault(Function(x) Not x.IsFree AndAlso x.CardDat.MenuSelectX = s)
                    End Function)
    End Function

    ' A click on a ready match calls it: its call window shows both full names, the race and the match number; the
    ' Get-ready board shows that match, and the score card printed from the call window is of that match.
    <Fact>
    Public Sub ReadyMatchIsCalledWithItsCard()
        Dim s As Short = DrawnOnCustomTable()(0)
        Dim w As Pool = Program.Window()
        Dim g As frmGang = ClickSlot(s, MouseButtons.Left)
        Assert.NotNull(g)
        Dim a() As String = OnUI(Function() {w.PlayRoot(s).Text, w.PlayRoot(s + 1).Text, g.lblRaceTo.Text, g.lblSpot1.Text & g.lblSpot2.Text})
        OnUI(Sub()
                 Assert.Equal(a(0) & " Smith", g.lblCP1.Text)
                 Assert.Equal(a(1) & " Smith", g.lblCP2.Text)
                 Assert.Equal("Race to " & CardData.Race, g.lblRaceTo.Text)
                 Assert.True(CardData.Race > 0)
                 Assert.Equal("Spot: " & (CardData.Spot1 + CardData.Spot2), g.lblSpot1.Text & g.lblSpot2.Text)
                 Assert.True(g.lblMatchNumber.Visible)
                 Assert.Equal("#" & w.GameID(s), g.lblMatchNumber.Text)
             End Sub)
        Dim f As Form = Opens(Sub() w.mnuDoCall.PerformClick())
        Assert.Equal(String.Join(" ", a(0), a(1), a(0) & " Smith", a(1) & " Smith", a(2), a(3)), f.Invoke(Function() String.Join(" ", {"lblCA1", "lblCA2", "lblCP1", "lblCP2", "lblRaceTo"}.Select(Function(x) Find(f, x).Text)) & " " & Find(f, "lblSpot1").Text & Find(f, "lblSpot2").Text))
        OnUI(Sub() Clicks(Find(f, "Label1")))
        Dim pv As Form = PreviewOf(Sub() Clicks(Find(g, "lblPrint")))
        Assert.Equal({a(0), a(1), a(0) & " Smith", a(1) & " Smith", a(2)}, OnUI(Function() {CardData.Alias1, CardData.Alias2, CardData.Fname1, CardData.Fname2, "Race to " & CardData.Race}))
        CloseIt(pv)
        OnUI(Sub() g.CloseMe())
    End Sub

    ' A ready match takes its race from the event's race table for the two players' skills: the table's text is kept
    ' as the match's race (column 43 of its start) and makes the race, with the difference as the weaker one's spot.
    <Fact>
    Public Sub RaceTakenFromCustomTableForTwoSkills()
        Dim s As Short = DrawnOnCustomTable()(0)
        Dim w As Pool = Program.Window()
        Assert.Null(ClickSlot(s, MouseButtons.Right))
        OnUI(Sub()
                 Dim k1 As Short = Tour.Tskill(Array.IndexOf(Tour.TPlayName, w.PlayRoot(s).Text))
                 Dim k2 As Short = Tour.Tskill(Array.IndexOf(Tour.TPlayName, w.PlayRoot(s + 1).Text))
                 Dim cell As String = Tour.TCustHand(k1, k2)
                 Assert.Equal(cell, Trim(Mid(Tour.MachStartAt(w.GameID(s)), 43, 12)))
                 Dim r() As Short = cell.Split("/"c).Select(Function(x) CShort(x)).ToArray()
                 Assert.Equal(Math.Max(r(0), r(1)), CardData.Race)
                 Dim d As Short = Math.Abs(r(0) - r(1))
                 Assert.Equal({If(k1 < k2, d, 0S), If(k2 < k1, d, 0S)}, {CardData.Spot1, CardData.Spot2})
                 Assert.NotEqual(k1, k2)
             End Sub)
    End Sub

    ' An unrated player (no skill) has no race in the table: none is kept for his match, and its call shows no race,
    ' not the one of the match called before. Each of the two call windows shows its own dispatch ID.
    <Fact>
    Public Sub MatchWithoutRaceIsCalledWithoutOne()
        Dim ready As List(Of Short) = DrawnOnCustomTable()
        Dim w As Pool = Program.Window()
        OnUI(Sub() Tour.Tskill(Array.IndexOf(Tour.TPlayName, w.PlayRoot(ready(1)).Text)) = 0)
        Dim g1 As frmGang = ClickSlot(ready(0), MouseButtons.Left)
        Dim g2 As frmGang = ClickSlot(ready(1), MouseButtons.Left)
        OnUI(Sub()
                 Assert.StartsWith("Race to ", g1.lblRaceTo.Text)
                 Assert.Equal("", g2.lblRaceTo.Text)
                 Assert.Equal({"#" & g1.MyIndex, "#" & g2.MyIndex}, {g1.labID.Text, g2.labID.Text})
                 Assert.Equal(0, g2.CardDat.Spot1 + g2.CardDat.Spot2)
                 Assert.Equal("", Trim(Mid(Tour.MachStartAt(w.GameID(ready(1))), 43, 12)))
                 g1.CloseMe() : g2.CloseMe()
             End Sub)
    End Sub

    ' A click on a match that a call window holds brings that window up and opens no other, also when a window before
    ' it was closed and is free.
    <Fact>
    Public Sub ACalledMatchKeepsItsOneWindow()
        Draw8()
        Dim w As Pool = Program.Window()
        Dim ready As List(Of Short) = OnUI(Function() Enumerable.Range(1, 253).Where(Function(x) x Mod 2 = 1 AndAlso w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2)).Select(Function(x) CShort(x)).ToList())
        Dim g() As frmGang = ready.Take(3).Select(Function(s) ClickSlot(s, MouseButtons.Left)).ToArray()
        OnUI(Sub() g(1).CloseMe())
        Assert.Same(g(2), ClickSlot(ready(2), MouseButtons.Left))
        OnUI(Sub()
                 Assert.True(g(1).IsFree)
                 Assert.Equal(1, FDC.Skip(1).Count(Function(x) Not x.IsFree AndAlso x.CardDat.MenuSelectX = ready(2)))
                 g(0).CloseMe() : g(2).CloseMe()
             End Sub)
    End Sub
End Class
