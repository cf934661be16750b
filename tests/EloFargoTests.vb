' The Elo and Fargo screens, the CHIP tables and the auto-text report, run from the main
' window's menus (or from the screen the program opens them from).
<Collection("program")>
Public Class EloFargoTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown()
    End Sub

    ' The Elo log line AppendElo's header describes: 25 fields, winner and loser aliases at 3 and 10, their
    ' pre-match Elo at 4 and 11, games won at 16 and 17, TID at 22.
    Private Shared Function EloLine(stamp As String, w As String, we As String, l As String, le As String, gw As Integer, gl As Integer, tid As String) As String
        Return stamp & ",7-5," & w & " Smith," & w & "," & we & ",Town,ST,,," & l & " Blow," & l & "," & le & ",Town,ST,,," & gw & "," & gl & ",9-Ball,My Hall,Friday 9,Oct 12/24," & tid & ",,"
    End Function

    ''' <summary>
    ''' Searches depth-first through the whole control tree below parent. It checks each child
    ''' first, then that child's descendants, before moving on to the next sibling. It returns the
    ''' first control with the given Name that is also a T, or Nothing when no control matches.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(parent As Control, name As String) As T
        For Each c As Control In parent.Controls
            ' The type test lets a control with the right name but the wrong type be passed over,
            ' so the search goes on into its children instead of failing on the cast.
            If c.Name = name AndAlso TypeOf c Is T Then Return CType(c, T)
            Dim found As T = Ctl(Of T)(c, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ' Clicks the button of a message box that carries text and returns what the box said.
    Private Shared Function Answer(box As Form, text As String) As String
        ' The box is whatever Opens returned, so a dialog that never appeared fails here with a
        ' clear null assertion rather than later inside Invoke.
        Assert.NotNull(box)
        ' Mono's message box draws its text: read it from the box's own string fields.
        Dim said As String = String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(box))))
        ' Buttons are matched by caption with "&" removed, so a mnemonic caption such as "&Yes"
        ' still matches "Yes". First throws when no button carries that text. The box's text is
        ' read before the click, while the box still exists.
        Dim b As Button = box.Invoke(Function() box.Controls.OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = text))
        box.Invoke(Sub() b.PerformClick())
        Answered(box)
        Return said
    End Function

    ''' <summary>
    ''' Looks up the named button and clicks it on the UI thread. Invoke does not return until the
    ''' click handler does, so callers that expect a message box from the click run Press inside
    ''' Opens.
    ''' </summary>
    Private Shared Sub Press(f As Form, name As String)
        Dim b As Button = f.Invoke(Function() Ctl(Of Button)(f, name))
        f.Invoke(Sub() b.PerformClick())
    End Sub

    ''' <summary>
    ''' Returns an Action rather than calling at once, so the caller can pass it to Invoke and the
    ''' protected On... method runs on the UI thread. The method is found by name among non-public
    ''' instance methods and called with e, which raises the event to its handlers the way a real
    ''' click or key press would.
    ''' </summary>
    Private Shared Function Raise(target As Control, method As String, e As EventArgs) As Action
        Return Sub() target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {e})
    End Function

    <Fact>
    Public Sub ChipTableEditedAndSavedAsHallDefault()
        Dim w As Pool = Program.Window()
        ' Clone gives a separate array of Short values, so the edits made through the chip screen
        ' cannot reach this saved copy.
        Dim was() As Short = CType(Newset.ShortVar.Clone(), Short())
        Try
            ChipTableEdited(w)
        Finally
            ' The restore and SaveNewSet sit in Finally, so the default settings file gets its old
            ' chip table back even when an assertion in ChipTableEdited fails.
            OnUI(Sub()
                     Newset.ShortVar = was
                     SaveNewSet()
                 End Sub)
        End Try
    End Sub

    Private Shared Sub ChipTableEdited(w As Pool)
        Dim f As Form = Opens(Sub() w.mnuEloConv.PerformClick())
        Assert.Equal("frmFennerenRating", f.Name)
        ' Start from the built-in table.
        Assert.Contains("Seldato's buily-in default", Answer(Opens(Sub() Press(f, "cmdRelodSeldato")), "Yes"))
        Dim grid As Control = f.Invoke(Function() Ctl(Of Control)(f, "PicGrid"))
        ' Picks the grid cell by its Tag, not by its position, among the labels drawn inside
        ' PicGrid.
        Dim cell As Label = f.Invoke(Function() grid.Controls.OfType(Of Label)().First(Function(x) CStr(x.Tag) = "0201"))
        ' Because the table was just reloaded from the built-in default, this cell starts at 8
        ' chips.
        Assert.Equal("8 chips", f.Invoke(Function() cell.Text))
        ' Click the chips of Skill-A 1 and type 5.
        f.Invoke(Raise(cell, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Dim box As TextBox = f.Invoke(Function() Ctl(Of TextBox)(f, "txtGridPay"))
        Assert.True(f.Invoke(Function() box.Visible))
        f.Invoke(Sub() box.Text = "5")
        ' Enter in the edit box commits the typed value to the cell. The test then expects the
        ' cell to read "5 chips" and turn blue.
        f.Invoke(Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
        Assert.Equal("5 chips", f.Invoke(Function() cell.Text))
        Assert.Equal(Drawing.Color.Blue, f.Invoke(Function() cell.ForeColor))
        Assert.Contains("Set new CHIP distribution default?", Answer(Opens(Sub() Press(f, "cmdSaveChipChange")), "Yes"))
        ' Answering Yes writes the edited cell into Newset.ShortVar, where it lands at index 91.
        Assert.Equal(5S, Newset.ShortVar(91))
        ' It is in IPROXDefault.ipp.
        OnUI(Sub()
                 Newset.ShortVar(91) = 0
                 GetNewSet()
             End Sub)
        Assert.Equal(5S, Newset.ShortVar(91))
        ' Once the table is saved, its save button is disabled again.
        Assert.False(f.Invoke(Function() Ctl(Of Button)(f, "cmdSaveChipChange").Enabled))
        CloseIt(f)
    End Sub

    <Fact>
    Public Sub ChipTableRefusesAFargoScaleOutOfOrder()
        Dim w As Pool = Program.Window()
        Dim f As Form = Opens(Sub() w.mnuEloConv.PerformClick())
        Dim grid As Control = f.Invoke(Function() Ctl(Of Control)(f, "PicGrid"))
        Dim cell As Label = f.Invoke(Function() grid.Controls.OfType(Of Label)().First(Function(x) CStr(x.Tag) = "0302"))
        ' The value is kept so the test can show that the refused save left the stored table
        ' unchanged.
        Dim before As Short = Newset.ShortVar(102)
        f.Invoke(Raise(cell, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Dim box As TextBox = f.Invoke(Function() Ctl(Of TextBox)(f, "txtGridPay"))
        ' Typing 1 into this cell breaks the required order of the scale, so the save that follows
        ' must be refused.
        f.Invoke(Sub() box.Text = "1")
        f.Invoke(Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
        Assert.Contains("NOT properly ordered", Answer(Opens(Sub() Press(f, "cmdSaveChipChange")), "OK"))
        Assert.Equal(before, Newset.ShortVar(102))
        ' Closing with the change unsaved asks first.
        Assert.Contains("not been saved", Answer(Opens(Sub() CloseIt(f)), "Yes"))
    End Sub

    <Fact>
    Public Sub EloStandingReportRatesEachLoggedPlayer()
        Dim w As Pool = Program.Window()
        Dim log As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim db As String = GamePath & DataPath & "player.ipp"
        ' The database length before the test lets Finally cut off the two records the test
        ' appends.
        Dim dbLength As Long = New FileInfo(db).Length
        Dim report As String = GamePath & HTMLPath & "temp.html"
        ' Deleting any old report first means the File.Exists check below can only see a report
        ' written by this run.
        If File.Exists(report) Then File.Delete(report)
        ' Moving the user's log aside gives the empty-log case. Finally moves it back.
        If File.Exists(log) Then File.Move(log, log & ".was")
        Try
            ' Nothing logged yet: no report.
            Dim f As Form = Opens(Sub() w.mnuEloStanding.PerformClick())
            Assert.Contains("No completed event logged yet", Answer(Opens(Sub() f.Invoke(Raise(Ctl(Of Label)(f, "lblRunReport"), "OnClick", EventArgs.Empty))), "OK"))
            Assert.False(File.Exists(report))
            ' Two Elo-rated players in the database, one logged match: 500 beats 480 7-5.
            OnUI(Sub()
                     AppendElo(EloLine("91001430", "eloBob", "500", "eloJoe", "480", 7, 5, "T9"))
                     ' The player database is a random-access file of fixed-length records of
                     ' Len(PlayM) bytes. LOF divided by that length is the record count n, and VB
                     ' record numbers start at 1, so the two new records go to n+1 and n+2.
                     FileOpen(20, db, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                     Dim n As Integer = CInt(LOF(20) \ Len(PlayM))
                     For Each a As String In {"eloBob", "eloJoe"}
                         Dim p As New PlInfo
                         p.NickName = a : p.FullName = a & " Player" : p.Handicap = 5 : p.SpareBool3 = True
                         n += 1
                         FilePut(20, p, n)
                     Next
                     FileClose(20)
                 End Sub)
            ' The closed window is disposed just after its dialog ends (DisposeLater); until then the menu would show
            ' it again with its label still "Creating ELO report...", so it is opened again once gone, as a user's
            ' click comes later.
            WaitFor(Function() OnUI(Function() f.IsDisposed))
            ' The new window is a fresh one, so its label is ready and a click on it builds the
            ' report.
            f = Opens(Sub() w.mnuEloStanding.PerformClick())
            f.Invoke(Raise(Ctl(Of Label)(f, "lblRunReport"), "OnClick", EventArgs.Empty))
            ' The report is read right after the click, because Invoke returned only after the
            ' click handler finished writing the file.
            Dim html As String = File.ReadAllText(report)
            ' Both players get a rank. The winner moves from 500 to 501 and the loser from 480 to
            ' 479, as the single 7-5 match decides.
            Assert.Matches("<TD align='center'>1-</TD><TD align='center'>501</TD><TD>eloBob", html)
            Assert.Matches("<TD align='center'>2-</TD><TD align='center'>479</TD><TD>eloJoe", html)
        Finally
            ' File.Delete raises no error when the log does not exist. The saved log is then moved
            ' back over the test's log.
            File.Delete(log)
            If File.Exists(log & ".was") Then File.Move(log & ".was", log)
            ' SetLength truncates the database back to its pre-test length, which removes exactly
            ' the appended records. FileShare.ReadWrite lets the file open alongside other handles
            ' to it.
            Using s As New FileStream(db, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
                s.SetLength(dbLength)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub FargoRefusesTooFewPlayersAndTeams()
        Dim w As Pool = Program.Window()
        ' Tsex is cloned because the test changes it element by element. Without the clone, was(9)
        ' would be the same array, and the restore at the end would put nothing back.
        Dim was As Object() = OnUI(Function() New Object() {FarGOenabled, Tour.TourFullPath, Tour.TDefinition(3), Tour.Tstatus, Tour.Tclose, Tour.Tsingle, Tour.Tteam, Tour.TGameType, Tour.TRecordGame, Tour.Tsex.Clone()})
        Try
            ' A closed 9-ball team event of 3 entries.
            OnUI(Sub()
                     FarGOenabled = True
                     Tour.TourFullPath = "fargo.tmn" : Tour.TDefinition(3) = 4100 : Tour.Tstatus = 2 : Tour.Tclose = True
                     Tour.Tsingle = 1 : Tour.Tteam = True : Tour.TGameType = 1 : Tour.TRecordGame = True
                     For i As Integer = 1 To 3 : Tour.Tsex(i) = 1 : Next
                     ' QuickCheckStatus writes its findings into Fargo.txtInfo. It also sets
                     ' CheckBadFormat and the status-bar bullet, which the asserts below read.
                     Fargo.QuickCheckStatus(True, False, False, False)
                 End Sub)
            Dim info As String = OnUI(Function() Fargo.txtInfo.Text)
            Assert.Contains("less than " & MinPlayerForSubmission & " participants", info)
            Assert.Contains("This Is a Team Event", info)
            Assert.True(OnUI(Function() Fargo.CheckBadFormat))
            ' Assert.Same checks object identity, so the bullet must have been given the very
            ' Image held by lblFBbad, not a copy that looks like it.
            Assert.Same(w.lblFBbad.Image, OnUI(Function() w.labFBullet.Image))
            Assert.False(OnUI(Function() Fargo.lblSubmit.Enabled))
        Finally
            OnUI(Sub()
                     FarGOenabled = was(0)
                     Tour.TourFullPath = was(1) : Tour.TDefinition(3) = was(2) : Tour.Tstatus = was(3) : Tour.Tclose = was(4)
                     Tour.Tsingle = was(5) : Tour.Tteam = was(6) : Tour.TGameType = was(7) : Tour.TRecordGame = was(8)
                     Tour.Tsex = was(9)
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub FargoWelcomeFollowsTheMembershipWindow()
        Dim w As Pool = Program.Window()
        ' With PopFargo set, the Fargo welcome window is expected once the membership window goes.
        ' Clicking Got It must clear the flag again.
        PopFargo = True
        Dim welcome As Form = Opens(Sub() w.mnuMyMembership.PerformClick())
        Assert.NotNull(welcome)
        Thread.Sleep(500)
        ' Closing the membership window should open the welcome window. If Opens returns Nothing,
        ' the welcome is looked up among the visible open forms instead.
        Dim f As Form = Opens(Sub() If welcome.Visible Then welcome.Close())
        If f Is Nothing Then f = OnUI(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.Name = "frmFargoWelcome"))
        Assert.Equal("frmFargoWelcome", f.Name)
        Assert.EndsWith("/ Fargo Functions", f.Invoke(Function() f.Text))
        Assert.Equal("Reach Support for activation", f.Invoke(Function() Ctl(Of Label)(f, "lblLink3").Text))
        ' Got It clears PopFargo and hides the window. The assert checks Visible, not IsDisposed.
        f.Invoke(Raise(Ctl(Of Label)(f, "lblGotIt"), "OnClick", EventArgs.Empty))
        Thread.Sleep(500)
        Assert.False(PopFargo)
        Assert.False(OnUI(Function() f.Visible))
    End Sub

    <Fact>
    Public Sub EloPickSetsAPlayersCurrentElo()
        Dim w As Pool = Program.Window()
        Dim was As Object() = OnUI(Function() New Object() {Tour.TPlayName(1), Tour.TPlayFullName(1), Tour.GameComment(1), Tour.Tskill(1), Tour.Tsex(1), w.PlayRoot(1).Text, SelectedFromMenu})
        Try
            ' The bracket's right-click menu names the player of slot 1.
            OnUI(Sub()
                     Tour.TPlayName(1) = "eloBob" : Tour.TPlayFullName(1) = "Bob Smith" : Tour.Tsex(1) = 1 : Tour.Tskill(1) = 5
                     ' GameComment keeps the player's Elo in the five characters starting at
                     ' position 131. Space(130) pads the front so that "500  " fills positions 131
                     ' to 135.
                     Tour.GameComment(1) = Space(130) & "500  "
                     w.PlayRoot(1).Text = "eloBob" : SelectedFromMenu = 1
                 End Sub)
            ' Call is needed in VB to use a method of a New expression as a statement. ShowDialog
            ' blocks, so the dialog is opened through Opens.
            Dim f As Form = Opens(Sub() Call New frmEloPick().ShowDialog())
            Assert.Equal("frmEloPick", f.Name)
            Thread.Sleep(500)
            Dim list As ListBox = f.Invoke(Function() Ctl(Of ListBox)(f, "lstEloPick"))
            ' List entries map to Elo as index × 10 + 80. The player's 500 must therefore be
            ' preselected at index 42, since 42 × 10 + 80 = 500.
            Assert.Equal(500, (CInt(f.Invoke(Function() list.SelectedIndex)) * 10) + 80)
            ' FindString finds the first entry that starts with "520", and that entry becomes the
            ' selection.
            f.Invoke(Sub() list.SelectedIndex = list.FindString("520"))
            Assert.Contains("Elo-Rated 520", Answer(Opens(Sub() Press(f, "butUpElo")), "OK"))
            ' The new Elo is written back into positions 131 to 135: "520 " followed by the
            ' ForceEloChar marker.
            Assert.Equal("520 " & ForceEloChar, Mid(Tour.GameComment(1), 131, 5))
            Assert.False(OnUI(Function() f.Visible))
        Finally
            OnUI(Sub()
                     Tour.TPlayName(1) = was(0) : Tour.TPlayFullName(1) = was(1) : Tour.GameComment(1) = was(2) : Tour.Tskill(1) = was(3) : Tour.Tsex(1) = was(4)
                     w.PlayRoot(1).Text = was(5) : SelectedFromMenu = was(6)
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub EloBackupDropsRecordsOlderThanThreeYears()
        Dim w As Pool = Program.Window()
        Dim folder As String = GamePath & EloLogPath
        Dim log As String = folder & SessionUser & "_EloLog" & IngX
        ' ShortVar(20) is kept and then set to 0 so the backup treats this run as the first
        ' backup. Finally restores the old value and saves it.
        Dim backupDay As Short = Newset.ShortVar(20)
        Try
            OnUI(Sub()
                     ' The stamp is a day number followed by "1430". The first record is dated
                     ' 1200 before TodayNum and the second 10 before, and only the second must
                     ' survive the backup.
                     AppendElo(EloLine(CStr(TodayNum - 1200) & "1430", "eloBob", "500", "eloJoe", "480", 7, 5, "T7"))
                     AppendElo(EloLine(CStr(TodayNum - 10) & "1430", "eloBob", "501", "eloJoe", "479", 7, 5, "T8"))
                     Newset.ShortVar(20) = 0
                 End Sub)
            Assert.Contains("first backup", Answer(Opens(Sub() w.mnuBackupElo.PerformClick()), "Yes"))
            Dim limit As Date = Now.AddSeconds(60)
            ' The backup runs while BusyShuffling is set, so the test polls it every 200 ms for up
            ' to 60 seconds before reading the log.
            Do While OnUI(Function() BusyShuffling) AndAlso Now < limit
                Thread.Sleep(200)
            Loop
            Dim kept() As String = File.ReadAllLines(log)
            ' Two lines remain: the header and the recent T8 record. EloLine's two trailing empty
            ' fields make that record end in ",T8,,".
            Assert.Equal(2, kept.Length)
            Assert.EndsWith(",T8,,", kept(1))
            ' The log as it was is kept beside it under a time-stamped name.
            Assert.Single(Directory.GetFiles(folder, "*" & SessionUser & "_EloLog" & IngX).Where(Function(x) Path.GetFileName(x).StartsWith(" ")))
        Finally
            ' Every log matching *_EloLog in the folder is removed, including the space-prefixed
            ' copy. The settings are then restored and saved, and ELO_OPEN_AND_ELOLOGALL is
            ' called.
            For Each x As String In Directory.GetFiles(folder, "*_EloLog" & IngX)
                File.Delete(x)
            Next
            OnUI(Sub()
                     Newset.ShortVar(20) = backupDay
                     SaveNewSet()
                     ELO_OPEN_AND_ELOLOGALL()
                 End Sub)
        End Try
    End Sub

    ' Ratings recomputed from the log in match order: the second match starts from the first one's outcome
    ' (501.5 / 478.5), not from the Elo logged with it, and the event's players get the result.
    <Fact>
    Public Sub EloRecomputedFromTheLogInMatchOrder()
        Dim w As Pool = Program.Window()
        Dim log As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim was As Object() = OnUI(Function() New Object() {Tour.TPlayName(1), Tour.TPlayName(2), Tour.TPlayNameMainID(1), Tour.TPlayNameMainID(2), Tour.GameComment(1), Tour.GameComment(2)})
        Try
            OnUI(Sub()
                     ' The later match (stamp 2000) is appended before the earlier one (1430), so
                     ' a correct result depends on the log being sorted by stamp, not read in file
                     ' order.
                     AppendElo(EloLine("91002000", "eloJoe", "480", "eloAl", "500", 7, 3, "T8"))
                     AppendElo(EloLine("91001430", "eloAl", "500", "eloJoe", "480", 7, 5, "T7"))
                     Tour.TPlayName(1) = "eloAl" : Tour.TPlayName(2) = "eloJoe" : Tour.TPlayNameMainID(1) = 1 : Tour.TPlayNameMainID(2) = 2
                     Tour.GameComment(1) = Space(130) & "500  " : Tour.GameComment(2) = Space(130) & "480  "
                     ' The run over the log updates the Elo stored in the players' GameComment
                     ' entries.
                     w.RunThroughLog("", 3, 0, True, False, False, 0, False)
                 End Sub)
            ' The rating total stays at 980 throughout. First eloAl beats eloJoe, giving 501.5 and
            ' 478.5. Then eloJoe beats eloAl 7-3 from those values: eloAl loses 7.5 to 494 and
            ' eloJoe gains 7.5 to 486.
            Assert.Equal({494, 486}, OnUI(Function() New Integer() {Val(Mid(Tour.GameComment(1), 131, 5)), Val(Mid(Tour.GameComment(2), 131, 5))}))
            OnUI(Sub() w.RunThroughLog("eloJoe", 1, 2, False, False, False, 0, False))
            ' The one-player run writes EloReport.html. eloJoe's line must show the same 486
            ' reached over both matches.
            Assert.Contains("eloJoe: Elo 486 after 2 logged match(es)", File.ReadAllText(GamePath & HTMLPath & "EloReport.html"))
        Finally
            File.Delete(log)
            OnUI(Sub()
                     Tour.TPlayName(1) = was(0) : Tour.TPlayName(2) = was(1) : Tour.TPlayNameMainID(1) = was(2) : Tour.TPlayNameMainID(2) = was(3)
                     Tour.GameComment(1) = was(4) : Tour.GameComment(2) = was(5)
                 End Sub)
        End Try
    End Sub

    ' New players of Skill-A 5, 4 and 3 registered from the player database into an Elo-rated event start at their
    ' skill's Elo: the first game, eloNewA (410) beating eloNewB (230) 7-5, goes to the log at it, and their ratings
    ' move on from it.
    <Fact>
    Public Sub NewPlayersFirstGameStartsFromTheirSkillsElo()
        Dim w As Pool = Program.Window()
        Dim log As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim db As String = GamePath & DataPath & "player.ipp"
        Dim dbLength As Long = New FileInfo(db).Length, was As Integer = HowManyRecordInDatabase
        If File.Exists(log) Then File.Move(log, log & ".was")
        Try
            ' Creates and saves a new singles event in the temp folder. It then appends three
            ' players with Skill-A 5, 4 and 3 and returns the record number of the first.
            Dim first As Integer = OnUI(Function()
                                            w.NewTour()
                                            Tour.Tname = "Elo New" : Tour.TourName = "Elo New" : Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "EloNew.tmn")
                                            Tour.Tsingle = 1 : Tour.TGameType = 2 : Tour.TMen = True : Tour.Twomen = True
                                            Assert.True(w.SaveTour(False, False, False))
                                            FileOpen(20, db, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                                            Dim n As Integer = CInt(LOF(20) \ Len(PlayM))
                                            For k As Integer = 0 To 2
                                                Dim p As New PlInfo
                                                ' Records are written in the order eloNewA, eloNewC,
                                                ' eloNewB, so ids first, first+1 and first+2 carry
                                                ' Skill-A 5, 4 and 3 in that order.
                                                p.NickName = {"eloNewA", "eloNewC", "eloNewB"}(k) : p.FullName = p.NickName & " Player" : p.Male = True : p.Handicap = {5, 4, 3}(k) : p.AddInfo = "" : p.Last25match = "" : p.Street = ""
                                                FilePut(20, p, n + k + 1)
                                            Next
                                            FileClose(20)
                                            ' HowManyRecordInDatabase is raised to match the
                                            ' appended records, so the register screen can load
                                            ' them.
                                            HowManyRecordInDatabase = n + 3
                                            Return n + 1
                                        End Function)
            SqlDataTests.OpenDb()
            ' Each record is loaded and registered in turn. eloNewA, eloNewC and eloNewB end up in
            ' slots 1, 2 and 3 of the event.
            For id As Integer = first To first + 2
                SqlDataTests.Load(id)
                MemTourTests.Run(Sub() SQLbase.cmdRegister.PerformClick())
            Next
            ' (The tip that a registration shows is closed first, as the user does.)
            For Each tip As DidYou In OnUI(Function() Application.OpenForms.OfType(Of DidYou)().Where(Function(x) x.Visible).ToList())
                CloseIt(tip)
            Next
            SqlDataTests.CloseDb()
            OnUI(Sub()
                     ' Seats the three players and assigns the bye. Elo tracking is switched on
                     ' before the first game is recorded.
                     Seat(w, 3, True)
                     w.AssignBye(False)
                     EloRateON = True
                 End Sub)
            Dim s As Short = AlsSlot(w, "eloNewA")
            OnUI(Sub()
                     ' GameID is indexed by the odd slot of a pair, so an even s uses s-1. For
                     ' example, both slot 3 and slot 4 give the game of pair 3/4.
                     Dim g As Short = w.GameID(IIf(s Mod 2 = 0, s - 1, s))
                     Tour.TWinScore(g) = 7 : Tour.TLoseScore(g) = 5
                     ' The scores are set before mnuWinGo, so the result is recorded with its
                     ' games, and a result with games is the kind that reaches the log.
                     w.mnuWinGo(False, s, False)
                 End Sub)
            Dim t() As String = Split(File.ReadAllLines(log)(1), ",")
            Assert.Equal({"eloNewA", "410", "eloNewB", "230"}, {t(3), t(4), t(10), t(11)})
            ' GameComment(3) belongs to eloNewB, the third player registered. The winner drops
            ' from 410 to 404 and the loser rises from 230 to 236, so the total of 640 is kept.
            Assert.Equal({404, 236}, OnUI(Function() New Integer() {Val(Mid(Tour.GameComment(1), 131, 5)), Val(Mid(Tour.GameComment(3), 131, 5))}))
        Finally
            If File.Exists(log) Then File.Delete(log)
            If File.Exists(log & ".was") Then File.Move(log & ".was", log)
            ' UndoEloEvent truncates the database to its old length and resets the program state.
            ' Finally also restores the record count and deletes the temp event file.
            UndoEloEvent(w, dbLength)
            OnUI(Sub() HowManyRecordInDatabase = was)
            File.Delete(Path.Combine(Path.GetTempPath(), "EloNew.tmn"))
        End Try
    End Sub

    ' An event drawn the way frmMemTour.AssignGo draws it: eloBob (Elo 400), eloAl (500) and eloJoe (480), each with a
    ' record of the player database, single elimination; eloAl and eloJoe meet first. Returns the database's length.
    Private Shared Function DrawEloEvent(w As Pool) As Long
        Dim db As String = GamePath & DataPath & "player.ipp"
        ' The length is taken before anything is appended and returned to the caller, so
        ' UndoEloEvent can cut the three records back off.
        Dim dbLength As Long = New FileInfo(db).Length
        OnUI(Sub()
                 FileOpen(20, db, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                 Dim n As Integer = CInt(LOF(20) \ Len(PlayM))
                 ' A new TourDetail replaces the current event entirely. Its Tid ends up at field
                 ' 22 of each logged line and in the name of the exported CSV.
                 Tour = New TourDetail
                 Tour.Initialize()
                 Tour.Tname = "Elo Cup" : Tour.TourName = "Elo Cup" : Tour.Tid = "2612151400777"
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "EloCup.tmn")
                 Tour.Tsingle = 1 : Tour.TGameType = 2 : Tour.EventDate = TodayNum
                 Dim K As Short = 0
                 For Each a As String In {"eloBob", "eloAl", "eloJoe"}
                     Dim p As New PlInfo
                     p.NickName = a : p.FullName = a & " Player" : p.City = "Town" : p.State = "ST" : p.Handicap = 5
                     n += 1 : K += 1
                     FilePut(20, p, n)
                     ' Each player is tied to their database record through TPlayNameMainID, so
                     ' event slot K points to record n.
                     Tour.TPlayName(K) = a : Tour.TPlayNameMainID(K) = n : Tour.TPlayFullName(K) = a & " Player" : Tour.Tsex(K) = 1
                     ' The Elo starts at position 131 of GameComment and is padded to five
                     ' characters: 400, 500 and 480 for slots 1 to 3.
                     Tour.GameComment(K) = Space(130) & {"400", "500", "480"}(K - 1).PadRight(5)
                 Next
                 FileClose(20)
                 HowManyRecordInDatabase = n
                 Player = 3
                 w.Startup(False)
                 SetByeLine(3)
                 ' The three players are placed on the starting slots that StartList gives. Each
                 ' slot shows the name UpLine picks for it.
                 For K = 1 To 3
                     w.SetRoot(StartList(K), 0)
                     w.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
                 Next
                 w.PrepLabel(False, False)
                 ' Every starting slot from 4 to 128 is filled as a bye, so the bracket holds only
                 ' the three real players.
                 For K = 4 To 128
                     w.SetRoot(StartList(K), 6)
                     w.PlayRoot(StartList(K)).Text = ByeName
                 Next
                 w.PrepTour(3, True, False)
                 w.AssignBye(False)
                 Tour.TDefinition(3) = strIPVersionShort
             End Sub)
        Return dbLength
    End Function

    ' The slot of eloAl (or of a) in the game ready to play.
    Private Shared Function AlsSlot(w As Pool, Optional a As String = "eloAl") As Short
        ' Scans slots 1 to 510 for the first visible odd slot where both that slot and its partner
        ' x+1 have the SchemeCol(2) colour. If no game qualifies, First throws.
        Dim s As Short = OnUI(Function() Enumerable.Range(1, 510).Select(Function(x) CShort(x)).First(Function(x) w.PlayRoot(x).Visible AndAlso w.PlayRoot(x).BackColor = SchemeCol(2) AndAlso x Mod 2 = 1 AndAlso w.PlayRoot(x + 1).BackColor = SchemeCol(2)))
        ' If the named player sits in the even slot of the pair, s moves to it. For example,
        ' eloJoe at 5 and eloAl at 6 gives 6.
        If OnUI(Function() w.PlayRoot(s).Text) <> a Then s += 1S
        Assert.Equal(a, OnUI(Function() w.PlayRoot(s).Text))
        Return s
    End Function

    ' eloAl wins both his games, 7-5 and 7-2, recorded with their games: the champion stands.
    Private Shared Sub PlayEloEvent(w As Pool)
        ' AlsSlot is called again before each game, because after the first result the winner
        ' moves on to a new slot.
        For Each score As Integer() In {New Integer() {7, 5}, New Integer() {7, 2}}
            Dim s As Short = AlsSlot(w)
            OnUI(Sub()
                     Dim g As Short = w.GameID(IIf(s Mod 2 = 0, s - 1, s))
                     ' Setting TWinScore and TLoseScore before mnuWinGo records the game with its
                     ' scores. The Fargo tests below rely on these scores.
                     Tour.TWinScore(g) = score(0) : Tour.TLoseScore(g) = score(1)
                     w.mnuWinGo(False, s, False)
                 End Sub)
        Next
    End Sub

    Private Shared Sub UndoEloEvent(w As Pool, dbLength As Long)
        ' Truncating to dbLength removes exactly the records DrawEloEvent appended, whatever the
        ' database held before.
        Using s As New FileStream(GamePath & DataPath & "player.ipp", FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
            s.SetLength(dbLength)
        End Using
        OnUI(Sub() w.ResetOperatingVariable())
        File.Delete(Path.Combine(Path.GetTempPath(), "EloCup.tmn"))
    End Sub

    ' With Elo tracking on (as the draw sets it), each result recorded with its games through the bracket menu goes to
    ' the Elo log at the Elo both players play at, and both go on at their new Elo (500 beats 480 7-5: 501 and 479);
    ' the event opened again keeps its tracking; a result recorded without its games is not logged.
    <Fact>
    Public Sub RecordedGamesOfAnEloEventGoToTheLog()
        Dim w As Pool = Program.Window()
        Dim log As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim was As Object() = OnUI(Function() New Object() {EloRateON, Setting.Confirm, HowManyRecordInDatabase})
        If File.Exists(log) Then File.Move(log, log & ".was")
        Dim dbLength As Long = DrawEloEvent(w)
        Try
            OnUI(Sub()
                     ' Confirm is turned on, so recording a result first asks for confirmation.
                     ' The loop answers that question with Yes.
                     EloRateON = True : Setting.Confirm = True
                 End Sub)
            ' eloAl beats eloJoe 7-5, then beats eloBob with no games kept.
            For Each score As String In {"7-5", ""}
                Dim s As Short = AlsSlot(w)
                ' The right-click is raised through the private PlayRoot_MouseDown handler on slot
                ' s, so the bracket menu acts on that player.
                OnUI(Sub() w.GetType().GetMethod("PlayRoot_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {w.PlayRoot(s), New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)}))
                Answer(Opens(Sub() w.mnuRecord.PerformClick()), "Yes")
                Dim ask As Form = Nothing
                WaitFor(Function()
                            ' The score prompt opens after the confirmation, so the test waits for
                            ' a visible form other than the main window that holds a TextBox.
                            ask = OnUI(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso Not TypeOf x Is Pool AndAlso x.Controls.OfType(Of TextBox)().Any()))
                            Return ask IsNot Nothing
                        End Function)
                ask.Invoke(Sub()
                               ask.Controls.OfType(Of TextBox)().First().Text = score
                               ask.Controls.OfType(Of Button)().First(Function(x) x.Text.Contains("OK")).PerformClick()
                           End Sub)
                ' The slot taking the SchemeCol(4) colour shows that the result was applied, so
                ' the next round can be found.
                WaitFor(Function() OnUI(Function() w.PlayRoot(s).BackColor = SchemeCol(4)))
                If score <> "" Then
                    OnUI(Sub()
                             ' Clearing EloRateON and then reopening the saved event proves that
                             ' the tracking flag comes back from the event file.
                             EloRateON = False
                             Assert.True(w.OpenTour(Tour.TourFullPath))
                         End Sub)
                    Assert.True(EloRateON)
                End If
            Next
            Dim lines() As String = File.ReadAllLines(log)
            ' One header line and one match: the second result, entered with no games, is not
            ' logged.
            Assert.Equal(2, lines.Length)
            Dim t() As String = Split(lines(1), ",")
            Assert.Equal(25, t.Length)
            Assert.Equal({"eloAl", "500", "eloJoe", "480", "7", "5", "Elo Cup", "2612151400777"}, {t(3), t(4), t(10), t(11), t(16), t(17), t(20), t(22)})
            Assert.Equal({"eloAl Player", "Town", "ST"}, {t(2), t(5), t(6)})
            ' The stamp is the day number followed by four more characters. Dropping the last four
            ' must leave TodayNum.
            Assert.Equal(TodayNum, CInt(Val(Mid(t(0), 1, Len(t(0)) - 4))))
            ' eloBob keeps 400, because his unlogged game changed nothing, while eloAl and eloJoe
            ' go on at 501 and 479.
            Assert.Equal({400, 501, 479}, OnUI(Function() New Integer() {Val(Mid(Tour.GameComment(1), 131, 5)), Val(Mid(Tour.GameComment(2), 131, 5)), Val(Mid(Tour.GameComment(3), 131, 5))}))
        Finally
            If File.Exists(log) Then File.Delete(log)
            If File.Exists(log & ".was") Then File.Move(log & ".was", log)
            UndoEloEvent(w, dbLength)
            OnUI(Sub()
                     EloRateON = was(0) : Setting.Confirm = was(1) : HowManyRecordInDatabase = was(2)
                 End Sub)
        End Try
    End Sub

    ' A finished event: the FargoRate bullet of the status bar opens its submission check; once submitted, its
    ' results are exported by hand to <TID>_Submitted.csv, one row a game with its players and games won.
    <Fact>
    Public Sub FargoBulletChecksTheEventAndExportsItsCsv()
        Dim w As Pool = Program.Window()
        Dim was As Object() = OnUI(Function() New Object() {FarGOenabled, HowManyRecordInDatabase, VersionForSubmit, EloRateON})
        Dim csv As String = GamePath & HTMLPath & "2612151400777_Submitted" & IngX
        Dim dbLength As Long = DrawEloEvent(w)
        Try
            OnUI(Sub()
                     ' Elo tracking is turned off here, so only the Fargo side of the finished
                     ' event is exercised.
                     FarGOenabled = True : Tour.TDefinition(3) = 4100 : Tour.TRecordGame = True : EloRateON = False
                 End Sub)
            PlayEloEvent(w)
            ' The bullet's protected OnClick is raised by reflection on the UI thread. It shows
            ' the global Fargo window with its checks.
            OnUI(Sub() w.labFBullet.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.labFBullet, {EventArgs.Empty}))
            Assert.True(OnUI(Function() Fargo.Visible))
            Dim info As String = OnUI(Function() Fargo.txtInfo.Text)
            ' Three entries are fewer than MinPlayerForSubmission, so Submit stays off.
            Assert.Contains("less than " & MinPlayerForSubmission & " participants", info)
            Assert.False(OnUI(Function() Fargo.lblSubmit.Enabled))
            ' Submitted (the online side): the export is offered.
            OnUI(Sub()
                     ' Setting TDefinition(1) to a date is how the test marks the event as
                     ' submitted. The second click on the bullet then offers the CSV export.
                     Tour.TDefinition(1) = TodayNum : VersionForSubmit = "2222"
                     w.labFBullet.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.labFBullet, {EventArgs.Empty})
                 End Sub)
            Assert.True(OnUI(Function() Fargo.lblExportCSV.Visible))
            Answer(Opens(Sub() Fargo.Invoke(Raise(Fargo.lblExportCSV, "OnClick", EventArgs.Empty))), "OK")
            Dim rows() As String = File.ReadAllLines(csv)
            ' Three rows: a header line and one row for each of the two games. The game rows may
            ' come in either order, so each is matched by its start.
            Assert.Equal(3, rows.Length)
            Assert.Contains(rows, Function(r) r.StartsWith("eloAl Player,eloJoe Player,7,5,"))
            Assert.Contains(rows, Function(r) r.StartsWith("eloAl Player,eloBob Player,7,2,"))
        Finally
            UndoEloEvent(w, dbLength)
            OnUI(Sub()
                     FarGOenabled = was(0) : HowManyRecordInDatabase = was(1) : VersionForSubmit = was(2) : EloRateON = was(3)
                     ' Fargo is a shared form that persists between tests, so it is hidden rather
                     ' than closed.
                     Fargo.Hide()
                 End Sub)
            If File.Exists(csv) Then File.Delete(csv)
        End Try
    End Sub

    ' FargoRate's Submit waits for a yearly subscription (the sign-in refuses): for a finished, closed event and for a
    ' simulation alike the checklist keeps the subscription item gray with its reason and Submit off, so nothing goes
    ' online; Review offers the subscription page. The window only hides when closed: the bullet opens it again.
    <Fact>
    Public Sub FargoSubmitWaitsForASubscription()
        Dim w As Pool = Program.Window()
        Dim was As Object() = OnUI(Function() New Object() {FarGOenabled, HowManyRecordInDatabase, MinPlayerForSubmission, EloRateON})
        Dim dbLength As Long = DrawEloEvent(w)
        Try
            OnUI(Sub()
                     ' MinPlayerForSubmission is lowered to 3, so the participant count no longer
                     ' blocks. The subscription is left as the only item holding Submit back.
                     FarGOenabled = True : Tour.TDefinition(3) = 4100 : Tour.TRecordGame = True : EloRateON = False : MinPlayerForSubmission = 3
                 End Sub)
            PlayEloEvent(w)
            ' The champion's menu confirms him and closes the event.
            Dim champ As Short = OnUI(Function() CShort(IIf(w.PlayRoot(511).Text <> "", 511, 255)))
            OnUI(Sub() w.GetType().GetMethod("PlayRoot_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {w.PlayRoot(champ), New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)}))
            MemTourTests.Run(Sub() w.mnuCloseTour.PerformClick(), "Yes")
            Assert.True(OnUI(Function() Tour.Tclose))
            ' The same checks run for a real event and for a simulation. The window is closed
            ' after each pass and opened again by the bullet.
            For Each sim As Boolean In {False, True}
                OnUI(Sub()
                         IsTourSim = sim
                         w.labFBullet.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.labFBullet, {EventArgs.Empty})
                     End Sub)
                Assert.Contains("A valid " & PubWebName & " subscription Is required.", OnUI(Function() Fargo.txtInfo.Text))
                Assert.DoesNotContain("Some results were not properly recorded", OnUI(Function() Fargo.txtInfo.Text))
                Assert.Same(Fargo.lblCheckGray.Image, OnUI(Function() Fargo.lblAScheck.Image))
                Assert.False(OnUI(Function() Fargo.lblSubmit.Enabled))
                ' Review's mouse-down handler raises a message, which is declined with No. Run
                ' returns the messages shown, and the first must mention the subscription.
                If Not sim Then Assert.Contains("requires a valid annual subscription", MemTourTests.Run(Sub() Fargo.lblReview.GetType().GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fargo.lblReview, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)}), "No")(0))
                CloseIt(Fargo)
            Next
            ' TDefinition(1) is still 0, so no submission date was recorded in either pass.
            Assert.Equal(0, OnUI(Function() Tour.TDefinition(1)))
        Finally
            UndoEloEvent(w, dbLength)
            OnUI(Sub()
                     FarGOenabled = was(0) : HowManyRecordInDatabase = was(1) : MinPlayerForSubmission = was(2) : EloRateON = was(3)
                 End Sub)
        End Try
    End Sub

    ' Elo maintenance, compile of one user's log from the folder picked in the folder list: each match's pre-match Elo
    ' follows the outcome of the matches before it (500 beats 480 7-5, so the next match is at 501 and 479).
    <Fact>
    Public Sub EloControlCorrectsAUsersLogInMatchOrder()
        Dim w As Pool = Program.Window()
        Dim top As String = Path.Combine(GamePath, "EloTest")
        Dim hall As String = Path.Combine(top, "Hall1", "single")
        Directory.CreateDirectory(hall)
        ' The user's log holds the header and two matches. The second match, eloJoe over eloAl at
        ' 7-3, is logged at the stale 480 and 500.
        File.WriteAllLines(Path.Combine(hall, "bob_EloLog.csv"), {"MatchDate/time,Match,Winner Name,Winner Alias,Elo-R,City,State,Cell,Email,Loser Name,Loser Alias,Elor-R,City,State,Cell,Email,Winner Games Won,Loser Games Won,Game,Hall,Event Name,Event Date,TID,,",
                                                                    EloLine("91001430", "eloAl", "500", "eloJoe", "480", 7, 5, "T7"), EloLine("91002000", "eloJoe", "480", "eloAl", "500", 7, 3, "T7")})
        Try
            Dim f As Form = Opens(Sub() w.mnuEloControl.PerformClick())
            Assert.Equal("frmELOControl", f.Name)
            Dim dir As ListBox = f.Invoke(Function() Ctl(Of ListBox)(f, "Dir1"))
            f.Invoke(Sub()
                         ' Dir1's Path property is set by reflection to the test folder. Selecting
                         ' its last entry picks the folder holding the log.
                         dir.GetType().GetProperty("Path").SetValue(dir, top)
                         dir.SelectedIndex = dir.Items.Count - 1
                         Ctl(Of TextBox)(f, "txtEloUser").Text = "bob"
                     End Sub)
            Press(f, "cmdCorrectSingle")
            Assert.Contains("bob has been corrected.", CType(f.Invoke(Function() Ctl(Of ListBox)(f, "lstReporting").Items.Cast(Of String)().ToList()), List(Of String)))
            Dim t() As String = Split(File.ReadAllLines(Path.Combine(hall, "bob_EloLog.csv"))(2), ",")
            Assert.Equal({"eloJoe", "479", "eloAl", "501"}, {t(3), t(4), t(10), t(11)})
            CloseIt(f)
        Finally
            Directory.Delete(top, True)
        End Try
    End Sub

    ' The auto-text report of Elo maintenance on the folder of a customer: his new count files are added to his log,
    ' then the texts sent, their cost, the payments and the balance owed are summed.
    <Fact>
    Public Sub AutoTextReportSumsACustomersLog()
        Dim w As Pool = Program.Window()
        ' Records whether the root folder was missing, so Finally removes it only when this test
        ' created it.
        Dim made As Boolean = Not Directory.Exists("/Users")
        Dim bob As String = "/Users/smsadmin/OneDrive/Evledor/SMS/bob/"
        ' What an interrupted run left there goes first.
        If Directory.Exists("/Users/smsadmin/OneDrive/Evledor/SMS") Then Directory.Delete("/Users/smsadmin/OneDrive/Evledor/SMS", True)
        Directory.CreateDirectory(bob)
        Directory.CreateDirectory("/Users/smsadmin/OneDrive/Evledor/SMS/dump")
        ' The customer's file holds a header, texts of 20 and 30 at 0.05 each, and a payment of
        ' 1.00.
        File.WriteAllLines(bob & "bob_SMS.txt", {"Date, Event, SMS, PER", (TodayNum - 40) & ",Spring Open,20,0.05", (TodayNum - 10) & ",Summer Open,30,0.05", (TodayNum - 5) & ",PAYMENT RCVD,1.00,"})
        ' A count file named with the customer, the day and a time adds 4 more texts at 0.05.
        ' Loading the customer merges it into the log.
        File.WriteAllText(bob & "att_bob_" & TodayNum & "143005.txt", TodayNum & ",Fall Open, 4,0.05" & vbCrLf)
        Try
            Dim f As Form = Opens(Sub() w.mnuEloControl.PerformClick())
            Dim r As Form = Opens(Sub() f.Invoke(Raise(Ctl(Of Label)(f, "labSMS"), "OnClick", EventArgs.Empty)))
            Assert.Equal("frmSMSauto", r.Name)
            ' Only the customer's folder is listed as owing, not the dump folder beside it.
            Assert.Equal(1, r.Invoke(Function() Ctl(Of ListBox)(r, "lstOwed").Items.Count))
            Dim list As ListBox = r.Invoke(Function() Ctl(Of ListBox)(r, "lstFolder"))
            ' The folder list holds DirectoryInfo items, so the entry is found by its Name.
            r.Invoke(Sub() list.SelectedIndex = Enumerable.Range(0, list.Items.Count).First(Function(i) CType(list.Items(i), DirectoryInfo).Name = "bob"))
            Press(r, "butLoadUser")
            ' Sent is 20 + 30 + 4 = 54, and the cost is 54 × 0.05 = 2.70. Payments total 1.00, so
            ' the balance owed is 2.70 − 1.00 = 1.70.
            Assert.Equal({"54", "2.70", "1.00", "1.70"}, CType(r.Invoke(Function() {"labTtlSent", "labTotalUse", "labTtlPayment", "labBalanceOwe"}.Select(Function(n) Ctl(Of Label)(r, n).Text).ToArray()), String()))
            ' After the header, the log now holds four rows: the three old ones plus the row taken
            ' from the count file.
            Assert.Equal(4, File.ReadAllLines(bob & "bob_SMS.txt").Length - 1)
            CloseIt(r)
            CloseIt(f)
        Finally
            Directory.Delete("/Users/smsadmin/OneDrive/Evledor/SMS", True)
            If made Then Directory.Delete("/Users", True)
        End Try
    End Sub

End Class
