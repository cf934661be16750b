' The tournament setup screen (frmMemTour, global frmtour), opened from Setup > Tourney Setup.
<Collection("program")>
Public Class MemTourTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUI(Sub()
                 If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
                 Window().ResetOperatingVariable()
                 Window().Present()
             End Sub)
    End Sub

    ' Runs work on the UI thread and answers the message boxes it raises (the next of answers, else the first
    ' button); an error box (MyMsgbox) is closed and noted as "ERROR: ...". Returns the texts shown.
    Friend Shared Function Run(work As Action, ParamArray answers() As String) As List(Of String)
        Dim said As New List(Of String), done As Boolean = False, k As Integer = 0, failed As Exception = Nothing
        Dim before As List(Of Form) = OnUI(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList())
        ' An exception of the work is kept for the test, not left to end the program's message loop.
        Window().BeginInvoke(Sub()
                                 Try
                                     work()
                                 Catch ex As Exception
                                     failed = ex
                                 Finally
                                     done = True
                                 End Try
                             End Sub)
        Dim limit As Date = Now.AddSeconds(60)
        Do While Not done And Now < limit
            Thread.Sleep(150)
            Dim box As Form = Nothing
            Try
                box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible And Not before.Contains(x) And (x.GetType().Name = "MessageBoxForm" Or TypeOf x Is MyMsgbox))
            Catch ex As InvalidOperationException
            End Try
            ' A box is answered once it has shown, and the next is looked for once it has gone.
            If box Is Nothing OrElse Not Loaded(box) Then Continue Do
            If TypeOf box Is MyMsgbox Then
                said.Add("ERROR: " & MsgRecord)
                box.Invoke(Sub() box.Close())
                WaitFor(Function() box.IsDisposed OrElse Not box.Visible)
                Continue Do
            End If
            said.Add(CStr(box.Invoke(Function() box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))))
            Dim want As String = If(k < answers.Length, answers(k), "")
            k += 1
            box.Invoke(Sub()
                           Dim bs As List(Of Button) = box.Controls.OfType(Of Button)().ToList()
                           Dim pick As Button = If(bs.FirstOrDefault(Function(x) x.Text.Replace("&", "") = want), bs.First())
                           pick.PerformClick()
                       End Sub)
            WaitFor(Function() box.IsDisposed OrElse Not box.Visible)
        Loop
        For Each t As String In said
            Console.WriteLine("BOX: " & t.Replace(vbCrLf, " "))
        Next
        Assert.True(done, "still busy; boxes: " & String.Join(" | ", said))
        Return said
    End Function

    ' A click on a control, through its own event.
    Friend Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Opens the setup screen from its menu on a new, saved tournament of n players.
    Private Shared Function Setup(name As String, n As Short) As frmMemTour
        Dim w As Pool = Window()
        OnUI(Sub()
                 If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
                 w.NewTour()
                 Tour.TourName = name : Tour.Tname = name
                 Tour.TourFullPath = Path.Combine(GamePath & DataPath & "Tourney" & Year(Now), name & ".tmn")
                 Tour.TMen = True : Tour.Twomen = True
                 ' n players of the database, registered as SQLdata.RegisterMe leaves them.
                 Dim r As PlInfo = Nothing
                 FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                 Dim first As Integer = CInt(LOF(41) \ Len(r)) + 1
                 For i As Short = 1 To n
                     r.NickName = "P" & i : r.FullName = "Player " & i : r.Male = True : r.Handicap = 3
                     r.AddInfo = "" : r.Last25match = "" : r.Street = ""
                     FilePut(41, r, first + i - 1)
                     Tour.TPlayName(i) = "P" & i : Tour.TPlayFullName(i) = "Player " & i : Tour.Tsex(i) = 1
                     Tour.TPlayNameMainID(i) = first + i - 1 : Tour.Tskill(i) = 3
                 Next
                 FileClose(41)
                 Assert.True(w.SaveTour(False, False, False))
             End Sub)
        Run(Sub() w.mnuTourSetup.PerformClick())
        Assert.True(OnUI(Function() frmtour.Visible))
        Return frmtour
    End Function

    ' Types text into a box, key by key through its KeyPress, then leaves it.
    Friend Shared Function Type(box As TextBox, text As String, Optional answer As String = "") As List(Of String)
        Return Run(Sub()
                       box.Text = ""
                       For Each c As Char In text
                           Dim e As New KeyPressEventArgs(c)
                           GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {e})
                           If Not e.Handled Then box.Text &= e.KeyChar
                       Next
                       GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
                   End Sub, answer)
    End Function

    ' Format, game, time and entrants that ValidTour asks for.
    Private Shared Sub Define(s As frmMemTour)
        Run(Sub() s.OptSD1.Checked = True)
        Run(Sub() s.OptType0.Checked = True)
        Run(Sub() s.cmbTime.SelectedIndex = 77)
        Run(Sub() s.chkWho3.Checked = True)
        Run(Sub() s.OptCalc1.Checked = True)
        Run(Sub() s.OptBreak1.Checked = True)
        Run(Sub() s.OptRandom0.Checked = True)
    End Sub

    <Fact>
    Public Sub TheDrawIsRefusedWithoutMembershipOrDemoCredit()
        Dim w As Pool = Window()
        Dim s As frmMemTour = Setup("Double Sixteen", 16)
        Define(s)
        Type(s.txtFee, "20")
        ' Without membership or a demo credit the draw is refused.
        Dim said As List(Of String) = Run(Sub() Click(s.cmdAssign), "Yes", "Yes", "Yes", "Yes")
        Assert.Contains("do not dispose of any Tournament Demo-Credit", said.Last())
        Assert.Equal(0, Tour.Tstatus)
    End Sub
    ' Behind the licence check, as a valid 5-credit code leaves it (Pool.MakeNumExp), the
    ' credits read 5 and one draw uses one. The registry and the licence state are put back after.
    <Fact>
    Public Sub ADrawUsesOneOfFiveDemoCredits()
        Dim w As Pool = Window()
        Dim keys As New Dictionary(Of String, String) From {{"Software\" & OLEKey, "SoftCode"}, {"Software\" & Module1.e, "Bitmap"}}
        Dim kept As Dictionary(Of String, Object) = keys.ToDictionary(Function(k) k.Key, Function(k) Microsoft.Win32.Registry.CurrentUser.CreateSubKey(k.Key).GetValue(k.Value))
        Dim s As frmMemTour = Setup("Credit Cup", 4)
        Define(s)
        Type(s.txtFee, "20")
        Try
            OnUI(Sub() w.MakeNumExp(5, ""))
            Assert.Empty(Run(Sub() w.Validation()))
            Assert.Equal("Credit: 5", OnUI(Function() w.mnuTour.Text))
            Dim said As List(Of String) = Run(Sub() Click(s.cmdAssign), "Yes", "Yes", "Yes", "Yes")
            Assert.DoesNotContain(said, Function(x) x.StartsWith("ERROR"))
            Assert.Contains("Current credit(s): 5", said.Last())
            Assert.Equal("Credit: 4", OnUI(Function() w.mnuTour.Text))
        Finally
            For Each k In keys
                Using rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(k.Key)
                    If kept(k.Key) Is Nothing Then rk.DeleteValue(k.Value, False) Else rk.SetValue(k.Value, kept(k.Key))
                End Using
            Next
            OnUI(Sub()
                     w.Validation() : LogFromFile()
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub FeesPurseAndPayoutTable()
        Dim s As frmMemTour = Setup("Fee Cup", 16)
        Define(s)
        ' A letter in the fee is refused and the rest typed stays.
        Dim said As List(Of String) = Type(s.txtFee, "2x0")
        Assert.Contains("Only Digits", said(0))
        Assert.Equal(20.0, Tour.TentryFee)
        Type(s.txtPprize, "50")
        Type(s.txtAdded, "40")
        ' Total-Fee 16 x 20, half of it plus the 40 added to the purse, paid 60/25/10/5 % for 16 entries.
        Assert.Equal("320.00", OnUI(Function() s.lblTtlReg.Text))
        Assert.Equal("200.00", OnUI(Function() s.txtPurse.Text))
        Assert.Equal({120.0, 50.0, 20.0, 10.0, 0.0}, Enumerable.Range(0, 5).Select(Function(i) Tour.PayData(i)).ToArray())
        ' A percentage over 100 is refused and the former one comes back.
        Assert.Contains("between 0 And 100", Type(s.txtPprize, "150")(0))
        Assert.Equal(50.0, Tour.TPercPrize)
        ' An emptied fee is a free event, not an error.
        Type(s.txtFee, "")
        Assert.Equal(0.0, Tour.TentryFee)
        Assert.Equal("0.00", OnUI(Function() s.lblTtlReg.Text))
        ' Manual payouts: the boxes open and keep what is typed.
        Run(Sub() s.RBman.Checked = True)
        Assert.True(Tour.TpayManual)
        Type(s.txtPZ0, "75")
        Type(s.txtPZ1, "25")
        Assert.Equal({75.0, 25.0}, {Tour.PayManData(0), Tour.PayManData(1)})
        Assert.Equal("75.00", OnUI(Function() s.txtPZ0.Text))
    End Sub

    <Fact>
    Public Sub RemoveRandomizeLockAndRename()
        Dim s As frmMemTour = Setup("Roster Cup", 6)
        Define(s)
        ' The fourth entry leaves; the fifth and sixth move up.
        Run(Sub()
                s.List2.SelectedIndex = 3
                s.List2Select()
            End Sub)
        Run(Sub() Click(s.Command1), "Yes", "OK")
        Assert.Equal(5, OnUI(Function() s.List2.Items.Count))
        Assert.Equal("P5", Trim(Tour.TPlayName(4)))
        Assert.Equal("", Trim(Tour.TPlayName(6)))
        ' Randomize keeps the same five entries.
        Run(Sub() Click(s.Command5), "Yes", "OK")
        Assert.Equal(1, Tour.Trandomized)
        Assert.Equal({"P1", "P2", "P3", "P5", "P6"}, Enumerable.Range(1, 5).Select(Function(i) Trim(Tour.TPlayName(i))).OrderBy(Function(x) x).ToArray())
        ' The padlock shows the flyer of the locked setup, and opens it again.
        Run(Sub() Click(s.picUnlock))
        Assert.True(Tour.Tlock)
        Assert.True(OnUI(Function() s.panFlyer.Visible))
        Assert.Equal("Roster Cup", OnUI(Function() s.lblTour.Text))
        Run(Sub() Click(s.picLock))
        Assert.False(Tour.Tlock)
        ' Rename: the file follows the new name.
        Dim old As String = Trim(Tour.TourFullPath)
        Run(Sub() Click(s.labPen))
        Run(Sub()
                s.txtRename.Text = "Roster Open"
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.txtRename, New Object() {New KeyPressEventArgs(ChrW(13))})
            End Sub)
        Assert.Equal("Roster Open", Trim(Tour.Tname))
        Assert.False(File.Exists(old))
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(old), "Roster Open.tmn")))
        Assert.Equal("Roster Open  / Settings", OnUI(Function() s.Label32.Text))
    End Sub

    ' A split bracket randomized in 2 sections, twice, with the first entry seeded keeps all 32 entries.
    <Fact>
    Public Sub SplitRandomizeKeepsASeededRoster()
        Dim s As frmMemTour = Setup("Split Cup", 32)
        Define(s)
        Run(Sub() s.OptRandom2.Checked = True)
        ' A new event is listed by registration at the first click on the order, by skill level at the second.
        Run(Sub() Click(s.lblList))
        Run(Sub() Click(s.lblList), "OK")
        Assert.True(OnUI(Function() s.panSplit.Visible))
        Run(Sub()
                s.List2.SelectedIndex = 0
                s.List2Select()
                s.chkSeed.Checked = True
            End Sub)
        Assert.True(Tour.Tseeded(1))
        Run(Sub() Click(s.RBS2), "OK")
        Run(Sub() Click(s.RBS2), "Yes")
        Assert.Equal(2, Tour.Trandomized)
        Assert.Equal(32, OnUI(Function() s.List2.Items.Count))
        Assert.Equal(Enumerable.Range(1, 32).Select(Function(i) "P" & i).OrderBy(Function(x) x), Enumerable.Range(1, 32).Select(Function(i) Trim(Tour.TPlayName(i))).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub BreakAndRunTickets()
        Dim w As Pool = Window()
        Dim s As frmMemTour = Setup("Break Cup", 4)
        Define(s)
        Type(s.txtFee, "20")
        ' Section 8 set to Yes: tickets at 5.00, a starting pot of 100, the house keeping 10 % of the sales.
        Run(Sub() s.OptBreak0.Checked = True)
        Assert.Equal(1S, Tour.BreakPool)
        Type(s.txtBreakCost, "5")
        Assert.Equal(5.0, Tour.TBreakFee)
        ' A ticket sold while the starting pot is left blank: the pot is the sale alone. It is taken back.
        Run(Sub()
                s.List2.SelectedIndex = 0
                s.List2Select()
            End Sub)
        Type(s.txtED, "1")
        Assert.Equal("5.00", OnUI(Function() s.txtBPot.Text))
        Assert.Equal(DolSign & "5.00", OnUI(Function() s.lblBPool.Text))
        Type(s.txtED, "0")
        Assert.Empty(Type(s.txtCurPot, "100"))
        Assert.Equal(100.0, Tour.TBreakPOT)
        Run(Sub() Click(s.labHouseCut))
        Assert.True(OnUI(Function() s.cmbHouseCut.Visible))
        Run(Sub() s.cmbHouseCut.SelectedIndex = 2)
        Assert.Equal(2S, Tour.TRaceArr(3, 15))
        ' The second entry buys three tickets and the fourth one, on top of the entry fee.
        For Each sale In {New With {.Row = 1, .Tickets = "3"}, New With {.Row = 3, .Tickets = "1"}}
            Dim row As Integer = sale.Row
            Run(Sub()
                    s.List2.SelectedIndex = row
                    s.List2Select()
                End Sub)
            Type(s.txtED, sale.Tickets)
        Next
        Assert.Equal({0S, 3S, 0S, 1S}, Enumerable.Range(1, 4).Select(Function(i) Tour.TBreakBought(i)).ToArray())
        Assert.Equal("25.00", OnUI(Function() s.lblTotalDue.Text))
        ' Pot: 100 + 4 x 5 less the house's 2.
        Assert.Equal("118.00", OnUI(Function() s.txtBPot.Text))
        ' Two of the four tickets are drawn and shown on the main window.
        Assert.Contains("must specify the number", Run(Sub() Click(s.labPBdraw))(0))
        Type(s.Text1, "2")
        Assert.Equal(2S, Tour.TbreakDrawn)
        Assert.Contains("draw of 2 tickets", Run(Sub() Click(s.labPBdraw), "Yes")(0))
        Assert.Equal(1S, Tour.TRandoBreak)
        Assert.Equal({2S, 2S, 2S, 4S}, Tour.TRandoList.Skip(1).Take(4).OrderBy(Function(x) x).ToArray())
        Dim shown As String = OnUI(Function() w.labPBreak.Text)
        Assert.Contains("01. P" & Tour.TRandoList(1), shown)
        Assert.Contains("02. P" & Tour.TRandoList(2), shown)
        Assert.True(OnUI(Function() w.PanBreak.Visible And s.cmbBreak.Visible))
        ' Tickets are not sold once drawn; the draw is reset.
        Assert.Contains("already took place", Type(s.txtED, "5")(0))
        Assert.Equal(1S, Tour.TBreakBought(4))
        Run(Sub() Click(s.lblResetPB), "Yes")
        Assert.Equal(0S, Tour.TRandoBreak)
        OnUI(Sub() w.PanBreak.Visible = False)
    End Sub

    ' Tool > Upload Tournament of an event in setup: the host shows its format, time and roster.
    <Fact>
    Public Sub AnEventInSetupIsPublished()
        AsMember(Sub() OnlineTests.Published(Sub()
                                                 Define(Setup("Web Cup", 8))
                                                 Assert.Empty(Run(Sub() Window().mnuUpload.PerformClick()))
                                                 Dim up As frmUpload = OnUI(Function() Application.OpenForms.OfType(Of frmUpload)().First())
                                                 Assert.Equal("Upload Successful", CStr(up.Invoke(Function() up.lblLog.Text)))
                                                 Run(Sub() Click(up.labclose))
                                             End Sub))
        Dim page As String = OnlineTests.Served("tour/" & Trim(Tour.Tid))
        Assert.Contains("<th>Format</th><td>Format: 9 Ball / Double elimination<", page)
        Assert.Contains("Start time: 07:15 PM<", page)
        Assert.Contains("<th>Bracket</th><td>" & String.Concat(Enumerable.Range(1, 8).Select(Function(k) ("P" & k).PadRight(12) & "F")) & "<", page)
    End Sub

    ' An Amateur-only event asks of a player at or over its Pro level, the hall's (8) for a new
    ' event, else the one picked in Pro level; one under it is charged no Pro fee.
    <Fact>
    Public Sub OnlyPlayersAtTheProLevelAreAskedAsPro()
        Dim s As frmMemTour = Setup("Amateur Cup", 0)
        Run(Sub() s.chkWho3.Checked = True)
        SqlDataTests.OpenDb()
        Dim register = Function(nick As String, skill As Short) As List(Of String)
                           SqlDataTests.Add(nick & " Lee", nick, False, skill:=skill)
                           SqlDataTests.Load(SqlDataTests.IdOf(nick))
                           Return Run(Sub() SQLbase.cmdRegister.PerformClick(), "No")
                       End Function
        Assert.Empty(register("Amy3", 3))
        Assert.False(Tour.IsSQLplayer(1))
        Assert.Contains("Nia9 is categorized as ""Pro""", register("Nia9", 9).Single())
        Run(Sub() Click(s.Label21))
        Assert.Equal(7, OnUI(Function() s.cmbTlevel.SelectedIndex))
        Run(Sub() s.cmbTlevel.SelectedIndex = 4)
        Assert.Equal(5S, Tour.TProCutOut)
        Assert.False(OnUI(Function() s.cmbTlevel.Visible))
        Assert.Contains("Sal6 is categorized as ""Pro""", register("Sal6", 6).Single())
        SqlDataTests.CloseDb()
    End Sub

    ' Players registered from the Player Database are owed in the totals row at once, so the
    ' draw asks about the unpaid entries.
    <Fact>
    Public Sub PlayersRegisteredFromTheDatabaseAreDue()
        Dim s As frmMemTour = Setup("Due Cup", 0)
        Define(s)
        Type(s.txtFee, "20")
        SqlDataTests.OpenDb()
        For Each nick In {"DueA", "DueB", "DueC"}
            SqlDataTests.Add(nick & " Lee", nick, False, skill:=3)
            SqlDataTests.Load(SqlDataTests.IdOf(nick))
            Run(Sub() SQLbase.cmdRegister.PerformClick(), "No")
        Next
        Assert.Equal("60.00", OnUI(Function() s.lblBD.Text))
        SqlDataTests.CloseDb()
        Assert.Contains(Run(Sub() Click(s.cmdAssign), "Yes", "No"), Function(x) x.Contains("have not yet fully paid"))
    End Sub

    ' A member's round robin is drawn from the setup screen (Create Round-Robin), with no demo credit.
    <Fact>
    Public Sub AMembersRoundRobinIsDrawn()
        AsMember(Sub()
                     Dim s As frmMemTour = Setup("Member League", 6)
                     Define(s)
                     Run(Sub() s.OptSD4.Checked = True)
                     Type(s.txtFee, "20")
                     Assert.Contains("Format: 9 Ball / Round-Robin", Run(Sub() Click(s.cmdAssign), "Yes", "Yes", "Yes", "Yes").Last())
                     Assert.Equal({1S, 5S}, {Tour.Tstatus, Tour.Tsingle})
                     Assert.NotEqual("", Trim(TourRR.GridIDNick(1, 1)))
                 End Sub)
    End Sub
End Class
