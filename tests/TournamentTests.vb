' A tournament's life from the main window (Setup > Tourney Setup, Return Tourney to
' Pre-draw Status) and its file, <name>.tmn under Data\TourneyYYYY.
<Collection("program")>
Public Class TournamentTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after every test in this class: the setup window is closed first, then on the UI thread
    ''' the setup form is disposed and the main window reset, so the next test starts with no
    ''' tournament loaded.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown(GetType(frmMemTour))
        ' Leaves no tournament in memory and no setup window behind.
        OnUI(Sub()
                 ' A test may already have disposed frmtour (the restart step in
                 ' NewTournamentIsNamedWhenSavedAndOpensAgain does), so both Nothing and
                 ' IsDisposed are checked before disposing.
                 If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
                 Window().ResetOperatingVariable()
                 Window().Present()
             End Sub)
    End Sub

    Private Shared Function Folder() As String
        ' Saved tournaments go in a folder named "Tourney" followed by the four-digit year that
        ' Year(Now) gives at run time.
        Return GamePath & DataPath & "Tourney" & Year(Now)
    End Function

    ' Clicks the button of a message box (or input box) that carries text; returns what the box said.
    Private Shared Function Answer(box As Form, text As String, Optional typed As String = Nothing) As String
        Assert.NotNull(box)
        ' The text is gathered by reflection from every non-public String instance field of the
        ' box's type, joined with spaces, so it can hold more than the message; callers test it
        ' with Contains.
        Dim said As String = String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(box))))
        box.Invoke(Sub()
                       ' For an input box the answer goes into its first TextBox before the click;
                       ' buttons are matched by caption with "&" access-key markers removed.
                       If typed IsNot Nothing Then box.Controls.OfType(Of TextBox)().First().Text = typed
                       box.Controls.OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = text).PerformClick()
                   End Sub)
        Answered(box)
        Return said
    End Function

    ' The message box now showing (over the main window or the setup screen).
    Private Shared Function NextBox() As Form
        ' Polls every 100 ms for up to 10 seconds and returns the first visible form that is
        ' neither the main window nor the setup screen, or Nothing, which Answer's NotNull then
        ' reports.
        Dim limit As Date = Now.AddSeconds(10)
        Do While Now < limit
            Dim f As Form = OnUI(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso Not TypeOf x Is Pool AndAlso Not TypeOf x Is frmMemTour))
            If f IsNot Nothing Then Return f
            Thread.Sleep(100)
        Loop
        Return Nothing
    End Function

    ' A saved single-elimination tournament of four players, as the setup screen leaves one.
    Private Shared Sub MakeSaved(name As String)
        OnUI(Sub()
                 ' The reset clears whatever an earlier test left in Tour, so the file holds only
                 ' the values set here.
                 Window().ResetOperatingVariable()
                 Tour.TourName = name : Tour.Tname = name
                 Tour.TourFullPath = Path.Combine(Folder(), name & ".tmn")
                 Tour.Tsingle = 1 : Tour.TGameType = 1 : Tour.TRanMan = 1 : Tour.TentryFee = 10
                 For i As Short = 1 To 4
                     Tour.TPlayName(i) = "P" & i : Tour.TPlayFullName(i) = "Player " & i : Tour.Tsex(i) = 1
                 Next
                 ' Must return True; the tests read the file back by the name set above, under the
                 ' year folder.
                 Assert.True(Window().SaveTour(False, False, False))
             End Sub)
    End Sub

    Friend Shared Function ReadBack(file As String) As TourDetail
        Dim t As TourDetail
        FileOpen(77, file, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
        ' Record number -1 reads from the current position, the start of a freshly opened file, so
        ' the whole TourDetail comes back as FilePut wrote it.
        FileGet(77, t, -1)
        FileClose(77)
        Return t
    End Function

    <Fact>
    Public Sub NewTournamentIsNamedWhenSavedAndOpensAgain()
        Dim w As Pool = Window()
        Dim setup As Form = Opens(Sub() w.mnuTourSetup.PerformClick())
        ' With nothing loaded, the setup screen is the shared frmtour, captioned "Untitled" with
        ' no tournament on.
        Assert.Same(OnUI(Function() frmtour), setup)
        Assert.Equal("Untitled  / Settings", OnUI(Function() frmtour.Label32.Text))
        Assert.False(OnUI(Function() w.TourON()))
        OnUI(Sub()
                 Tour.TentryFee = 20
                 ' Time index 77 is picked so the reopened setup screen can show that same index
                 ' came back from the file.
                 Tour.TDrawTime = frmtour.cmbTime.Items(77).ToString()
                 frmtour.LoadTour()
             End Sub)
        ' An untitled tournament makes SaveTour ask for a name, so the call goes through Opens and
        ' the input box is answered with "Spring Open", which becomes the file name.
        Dim ask As Form = Opens(Sub() w.SaveTour(False, False, False))
        Answer(ask, "OK", "Spring Open")
        Dim file As String = Path.Combine(Folder(), "Spring Open.tmn")
        Assert.True(IO.File.Exists(file))
        Assert.True(OnUI(Function() w.TourON()))
        Assert.Equal("Spring Open  / Settings", OnUI(Function() frmtour.Label32.Text))

        ' As after a restart: nothing in memory, then the file opens into the main window and its setup.
        OnUI(Sub()
                 frmtour.Dispose()
                 w.ResetOperatingVariable()
             End Sub)
        Assert.False(OnUI(Function() w.TourON()))
        Assert.True(OnUI(Function() w.OpenTour(file)))
        Assert.Equal("Spring Open", Trim(Tour.Tname))
        Assert.Equal(20, Tour.TentryFee)
        Assert.True(OnUI(Function() w.panFlyer.Visible))
        setup = Opens(Sub() w.mnuTourSetup.PerformClick())
        Assert.NotNull(setup)
        ' The fee of 20 set before saving returns from the file formatted with two decimals.
        Assert.Equal("20.00", OnUI(Function() frmtour.txtFee.Text))
        Assert.Equal(77, OnUI(Function() frmtour.cmbTime.SelectedIndex))
    End Sub

    <Fact>
    Public Sub SaveTourRefusesAnUnnamedOrTakenOrBadName()
        Dim w As Pool = Window()
        ' The first save makes "Taken Cup" exist so the typed name below collides with it.
        MakeSaved("Taken Cup")
        OnUI(Sub()
                 w.ResetOperatingVariable()
                 Tour.TourName = "Untitled" : Tour.Tname = "Untitled"
             End Sub)
        ' result starts True, so a False afterwards shows SaveTour finished and refused.
        Dim result As Boolean = True
        Answer(Opens(Sub() result = w.SaveTour(False, False, False)), "Cancel")
        Assert.False(result)
        Answer(Opens(Sub() result = w.SaveTour(False, False, False)), "OK", "Taken Cup")
        Assert.Contains("already exists", Answer(NextBox(), "OK"))
        Assert.False(result)
        Answer(Opens(Sub() result = w.SaveTour(False, False, False)), "OK", "Cup.2")
        Assert.Contains("cannot be used", Answer(NextBox(), "OK"))
        Assert.False(result)
        ' After cancelling and two refused names no path was set and no tournament is on.
        Assert.Equal("", Trim(Tour.TourFullPath))
        Assert.False(OnUI(Function() w.TourON()))
    End Sub

    <Fact>
    Public Sub ADrawnTournamentReturnsToItsPreDrawCopy()
        Dim w As Pool = Window()
        MakeSaved("PreDraw Cup")
        Dim file As String = Path.Combine(Folder(), "PreDraw Cup.tmn")
        ' What the draw leaves: the pre-draw copy, then the tournament in progress and saved.
        IO.File.Copy(file, GamePath & BackupPath & "BUPreDraw Cup.tmn", True)
        OnUI(Sub()
                 ' Status 1 and a name on slot 225 are what a draw leaves; the save writes both,
                 ' as the two ReadBack checks confirm.
                 Tour.Tstatus = 1
                 w.PlayRoot(225).Text = "P1"
                 Assert.True(w.SaveTour(False, False, False))
                 ' The menu is enabled by hand, as the draw would enable it.
                 w.mnuPreDraw.Enabled = True
             End Sub)
        Assert.Equal(1, ReadBack(file).Tstatus)
        Assert.Equal("P1", Trim(ReadBack(file).GridIDNick(225)))
        ' Answering Yes brings back the BU copy placed in the backup folder: status drops to 0 in
        ' memory and in the file, the players stay, and the menu is disabled again.
        Assert.Contains("pre-draw status", Answer(Opens(Sub() w.mnuPreDraw.PerformClick()), "Yes"))
        Assert.Equal(0, Tour.Tstatus)
        Assert.Equal(0, ReadBack(file).Tstatus)
        Assert.Equal("P4", Trim(Tour.TPlayName(4)))
        Assert.True(OnUI(Function() w.TourON()))
        Assert.False(OnUI(Function() w.mnuPreDraw.Enabled))
    End Sub

    <Fact>
    Public Sub ASimulationWritesNoFile()
        Dim w As Pool = Window()
        OnUI(Sub()
                 w.ResetOperatingVariable()
                 ' With IsTourSim set, SaveTour reports success and the simulation is on, yet the
                 ' count of .tmn files in every folder under the data path stays the same.
                 IsTourSim = True
                 Tour.TourName = "Untitled" : Tour.Tname = "Untitled"
             End Sub)
        Dim before As Integer = Directory.GetFiles(GamePath & DataPath, "*.tmn", SearchOption.AllDirectories).Length
        Assert.True(OnUI(Function() w.SaveTour(False, False, False)))
        Assert.True(OnUI(Function() w.TourSim()))
        Assert.False(OnUI(Function() w.TourON()))
        Assert.Equal(before, Directory.GetFiles(GamePath & DataPath, "*.tmn", SearchOption.AllDirectories).Length)
    End Sub

    <Fact>
    Public Sub TheTidAndTheRegistrationRules()
        Dim w As Pool = Window()
        Tour.Tid = ""
        Assert.False(w.TIDisSet("")) : Assert.False(w.TIDisUp(""))
        ' A Tid ending in "_NU" counts as set but not uploaded; RTtheTID returns it without that
        ' suffix, and the bare 13-character Tid counts as uploaded.
        Tour.Tid = "2612150800123_NU"
        Assert.True(w.TIDisSet("")) : Assert.False(w.TIDisUp(""))
        Assert.Equal("2612150800123", w.RTtheTID(""))
        Tour.Tid = "2612150800123"
        Assert.True(w.TIDisUp(""))

        MakeSaved("Late Cup")
        ' A saved, open tournament whose file exists passes; closing it or deleting its file makes
        ' ValidPoolTour show a message and return False.
        Assert.True(OnUI(Function() w.ValidPoolTour()))
        Dim ok As Boolean = True
        Tour.Tclose = True
        Assert.Contains("closed", Answer(Opens(Sub() ok = w.ValidPoolTour()), "OK"))
        Assert.False(ok)
        Tour.Tclose = False
        IO.File.Delete(Tour.TourFullPath)
        Assert.Contains("cannot be found", Answer(Opens(Sub() ok = w.ValidPoolTour()), "OK"))
        Assert.False(ok)
    End Sub

    <Fact>
    Public Sub ADrawnBracketIsSavedAndComesBackWhenOpened()
        Dim w As Pool = Window()
        MakeSaved("Bracket Cup")
        Dim file As String = Path.Combine(Folder(), "Bracket Cup.tmn")
        ' The draw's last steps: entries and byes on the first-round slots of a 16 bracket, then PrepTour.
        OnUI(Sub()
                 ' Slots 225 to 240 are the 16 first-round slots: the first four get players with
                 ' state 0, the other twelve byes with state 6; PrepTour(4, True, False) then sets
                 ' status 1, a bracket size of 16 and saves.
                 w.Startup(False)
                 For k As Short = 1 To 16
                     w.SetRoot(224 + k, IIf(k <= 4, 0, 6))
                     w.PlayRoot(224 + k).Text = IIf(k <= 4, Tour.TPlayName(k), ByeName)
                 Next
                 w.PrepTour(4, True, False)
             End Sub)
        Assert.Equal(1, Tour.Tstatus)
        Assert.Equal(16, Bk)
        Assert.False(OnUI(Function() w.panFlyer.Visible))
        Assert.Equal("P2", Trim(ReadBack(file).GridIDNick(226)))
        Assert.Equal(1, ReadBack(file).Tstatus)
        ' Game 225 goes on table 7, and the event is uploaded (what an upload leaves in the file).
        OnUI(Sub()
                 ' Drops the text "RACK:225" on table button 7 through Control's protected
                 ' OnDragDrop, invoked by reflection, which assigns game 225 to that table (T7
                 ' after reopening).
                 Dim ev As New DragEventArgs(New DataObject(DataFormats.Text, "RACK:225"), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
                 GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.TabNum(7), {ev})
                 ' The Tid and last upload time are what an upload leaves; saving stores them in
                 ' the file.
                 Tour.Tid = "2612161000123" : Tour.TLastUpTime = "16-12-26 / 10:00 AM (Ongoing)"
                 Assert.True(w.SaveTour(False, False, False))
             End Sub)
        Dim Title As String = OnUI(Function() w.Text)
        Assert.Contains(" done]", Title)

        ' As after a restart: no table numbers taken yet.
        OnUI(Sub()
                 w.ResetOperatingVariable()
                 ' TabOX is cleared so the table shown after reopening can only come from the
                 ' file.
                 Array.Clear(TabOX, 0, TabOX.Length)
             End Sub)
        Assert.Equal("", OnUI(Function() w.PlayRoot(226).Text))
        Assert.True(OnUI(Function() w.OpenTour(file)))
        Assert.Equal("P2", OnUI(Function() w.PlayRoot(226).Text))
        Assert.Equal(ByeName, OnUI(Function() w.PlayRoot(230).Text))
        Assert.True(OnUI(Function() w.PlayRoot(226).Visible))
        ' The bye slot comes back coloured with scheme colour 6, matching the state 6 it was set
        ' to before the draw was saved.
        Assert.Equal(OnUI(Function() w.PlayRoot(230).BackColor), SchemeCol(6))
        Assert.True(OnUI(Function() w.mnuPreDraw.Enabled))
        Assert.Contains("In Progress", OnUI(Function() w.lblTourID.Text))
        Assert.Equal(Title, OnUI(Function() w.Text))
        ' Its table, its link and its last upload show again; an event never uploaded, opened next, shows neither.
        Assert.Equal({"T7", "letsroll?tid=2612161000123", "LAST UPLOAD: 16-12-26 / 10:00 AM (Ongoing)"}, OnUI(Function() {w.PlayTime(225).Text, Mid(w.LblTourTid.Text, InStr(w.LblTourTid.Text, "/") + 1), w.lblLastUploaded.Text}))
        ' Opened after the uploaded event, a tournament never uploaded shows an empty link and
        ' upload label, so OpenTour does not carry them over.
        MakeSaved("Quiet Cup")
        Assert.True(OnUI(Function() w.OpenTour(Path.Combine(Folder(), "Quiet Cup.tmn"))))
        Assert.Equal({"", ""}, OnUI(Function() {w.LblTourTid.Text, w.lblLastUploaded.Text}))
    End Sub
End Class
