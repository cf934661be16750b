' The player database (SQLdata, global SQLbase), opened from Tool > Player Database, on records the tests make.
<Collection("program")>
Public Class SqlDataTests
    ''' <summary>
    ''' Channel number for the test's own reads and writes of player and import files; each user
    ''' closes it before the next opens it, so those file steps must not overlap.
    ''' </summary>
    Private Const Ch As Integer = 41

    ' Runs work and answers its message boxes (MemTourTests.Run).
    Private Shared Function Run(work As Action, ParamArray answers() As String) As List(Of String)
        ' The returned list holds the texts of the boxes that came up; callers give answers in the
        ' order their boxes appear, as in "OK" then "Yes" for the compact.
        Return MemTourTests.Run(work, answers)
    End Function

    ' A click (or double click) on a control, through its own event.
    Private Shared Sub Click(c As Control, Optional twice As Boolean = False)
        ' Raises Click or DoubleClick through the control's protected OnClick or OnDoubleClick, so
        ' labels, which have no PerformClick, run their handlers the same way buttons do.
        GetType(Control).GetMethod(If(twice, "OnDoubleClick", "OnClick"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Brings up the player database as the menu would and returns only once its Load has finished,
    ''' so later reads of SQLbase see a filled form; SmallScreensTests uses it too.
    ''' </summary>
    Friend Shared Function OpenDb() As Form
        ' A form left open by an earlier step is reused as it stands, so a test that calls this
        ' twice gets the same window.
        If OnUI(Function() SQLbase.Visible) Then Return SQLbase
        ' Closed, it is shown again once its dialog has ended, as a user's click comes later (Mono ends at once a
        ' ShowDialog run inside the loop that is ending).
        WaitFor(Function() OnUI(Function() Not SQLbase.Modal))
        ' The menu shows the shared SQLbase instance; the next assert fails if the click opened
        ' anything else.
        Dim f As Form = Opens(Sub() Program.Window().mnuPlayerDB.PerformClick())
        Assert.Same(SQLbase, f)
        ' Settle comes before the SQLloading wait, so the form has been shown before its load flag
        ' is trusted.
        Settle(f)
        ' Its Load shows it before it ends (ColorGrid): what comes next waits for the load to end.
        WaitFor(Function() OnUI(Function() Not SQLloading))
        Return f
    End Function

    Friend Shared Sub CloseDb()
        ' "Yes" answers the question the form asks on closing while a record holds unsaved
        ' changes; with none it goes unused.
        Run(Sub() SQLbase.Close(), "Yes")
        ' What comes next starts once its dialog has ended (see OpenDb).
        WaitFor(Function() OnUI(Function() SQLbase.Visible OrElse Not SQLbase.Modal))
    End Sub

    ' A blank JPEG of that size in the temporary folder, for a file dialog to pick.
    Friend Shared Function Jpeg(name As String, width As Integer, height As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), name)
        ' Nothing is drawn: callers rely only on the file's size and format, for example 400 by
        ' 300 for the photo test.
        Using b As New Drawing.Bitmap(width, height)
            b.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    ' New Entry, the fields, then Insert; returns the boxes shown.
    Friend Shared Function Add(name As String, nick As String, female As Boolean, Optional team As Boolean = False, Optional skill As Short = 0) As List(Of String)
        ' Each step runs in its own Run, so a box raised by New Entry is answered before the
        ' fields are typed.
        Run(Sub() SQLbase.btnNew.PerformClick())
        Run(Sub()
                SQLbase.txtName.Text = name
                SQLbase.txtNickName.Text = nick
                ' A team takes the mixed radio button; otherwise the gender comes from female.
                If team Then
                    SQLbase.chkTeam.Checked = True
                    SQLbase.radMix.Checked = True
                ElseIf female Then
                    SQLbase.radFemale.Checked = True
                Else
                    SQLbase.radMale.Checked = True
                End If
                SQLbase.txtEmail.Text = LCase(nick) & "@hall.test"
                ' A skill of 0 leaves the combo as the form set it, which the tests rely on for
                ' the default handicaps.
                If skill > 0 Then SQLbase.cmbSkill.SelectedIndex = skill
            End Sub)
        ' "Yes" answers the confirmation on Insert; the texts of every box come back so callers
        ' can look for "ERROR: ".
        Return Run(Sub() SQLbase.btnUpdate.PerformClick(), "Yes")
    End Function

    Private Shared Function DbFile() As String
        ' The parts are joined with no separator, so GamePath and DataPath must already carry the
        ' path separators.
        Return GamePath & DataPath & "player.ipp"
    End Function

    ' All records of player.ipp, read on the test's own channel (index 0 unused).
    Private Shared Function Records(Optional file As String = Nothing) As List(Of PlInfo)
        ' Index 0 holds Nothing so that a list index equals the 1-based record number of the
        ' random-access file; r being Nothing still gives Len its fixed record length.
        Dim all As New List(Of PlInfo) From {Nothing}, r As PlInfo = Nothing
        ' Opened read-only and shared so the file can be read while the program has it open as
        ' well.
        FileOpen(Ch, If(file, DbFile()), OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(r))
        Try
            ' The record count is the file length divided by the record length with integer
            ' division: a 2,500-byte file of 500-byte records gives 5, and a trailing partial
            ' record is dropped.
            For j As Integer = 1 To CInt(LOF(Ch) \ Len(r))
                FileGet(Ch, r, j)
                all.Add(r)
            Next
        Finally
            ' Closed in Finally so the channel is free for the next FileOpen even if a read
            ' throws.
            FileClose(Ch)
        End Try
        Return all
    End Function

    Friend Shared Function IdOf(nick As String) As Integer
        Dim all As List(Of PlInfo) = Records()
        ' The last match wins because the tests add the same alias on every run and deleted
        ' records stay in the file marked Used; with no live match it returns -1, and index 0 is
        ' skipped by its Nothing alias.
        Return all.FindLastIndex(Function(p) p.NickName IsNot Nothing AndAlso Not p.Used AndAlso Trim(p.NickName) = nick)
    End Function

    Private Shared Function Until(test As Func(Of Boolean)) As Boolean
        ' The test is read once more after the wait so the caller's assert sees whether it came
        ' true rather than only that the wait ended.
        WaitFor(test)
        Return test()
    End Function

    Friend Shared Sub Load(id As Integer)
        Run(Sub()
                ' GetIt(0) loads the record whose ID the grid label holds, so the label is set
                ' first; both run inside Run so any box is collected.
                SQLbase.lblIDgrid.Text = CStr(id)
                SQLbase.GetIt(0)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddEditSearchAndDeletePlayers()
        OpenDb()
        ' The third item marks a female entry when it is "F".
        For Each p In {({"Ann Lee", "AnnL", "F"}), ({"Bob Ray", "BobR", "M"}), ({"Cy Dunn", "CyD", "M"})}
            Dim said As List(Of String) = Add(p(0), p(1), p(2) = "F")
            Assert.DoesNotContain(said, Function(s) s.StartsWith("ERROR: "))
        Next
        Dim ann As PlInfo = Records()(IdOf("AnnL"))
        Assert.True(ann.Female And Not ann.Male And Not ann.Used)
        Assert.Equal("Ann Lee", Trim(ann.FullName))
        ' With no skill chosen, the stored handicap differs by gender: 3.0 for the female entry
        ' here and 4.0 for the male one below.
        Assert.Equal(3.0, ann.Handicap)
        Assert.Equal("annl@hall.test", Trim(ann.Email))
        Assert.Equal(4.0, Records()(IdOf("BobR")).Handicap)

        Dim bob As Integer = IdOf("BobR")
        Load(bob)
        Assert.Equal("Bob Ray", OnUI(Function() SQLbase.txtName.Text))
        ' Just after a load nothing has changed, so Update stays disabled until a field is edited.
        Assert.False(OnUI(Function() SQLbase.btnUpdate.Enabled))
        Run(Sub() SQLbase.txtCity.Text = "Reno")
        Run(Sub() SQLbase.btnUpdate.PerformClick())
        Dim b As PlInfo = Records()(bob)
        ' Update rewrites the same record number, keeping the alias while the city changes.
        Assert.Equal("Reno", Trim(b.City))
        Assert.Equal("BobR", Trim(b.NickName))

        ' The search runs when Enter is typed in its box.
        Run(Sub()
                ' The alias option makes the search match nicknames; the lowercase "cyd" still
                ' finds "CyD".
                SQLbase.radAlias.Checked = True
                SQLbase.TextBoxName.Text = "cyd"
                ' The key press goes through the box's protected OnKeyPress with character 13
                ' (Enter), the key that starts the search.
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(SQLbase.TextBoxName, New Object() {New KeyPressEventArgs(ChrW(13))})
            End Sub)
        Assert.Equal("", OnUI(Function() SQLbase.TextBoxName.Text))
        Assert.Equal(1, OnUI(Function() SQLbase.SDGV.RowCount))
        ' Column 2 of the grid holds the alias.
        Assert.Equal("CyD", OnUI(Function() CStr(SQLbase.SDGV.Rows(0).Cells(2).Value)))

        Dim cy As Integer = IdOf("CyD")
        Load(cy)
        ' Delete asks "Are you sure" first; after "Yes" the record stays in the file with Used
        ' set, which is why IdOf then returns -1.
        Dim asked As List(Of String) = Run(Sub() Click(SQLbase.lblDelete), "Yes")
        Assert.Contains(asked, Function(s) s.StartsWith("Are you sure"))
        Assert.True(Records()(cy).Used)
        Assert.Equal(-1, IdOf("CyD"))
        CloseDb()
    End Sub

    ' Every field the form writes to player.ipp comes back into the form when the record is loaded again.
    <Fact>
    Public Sub ARecordComesBackFieldForField()
        OpenDb()
        ' The boxes are gathered on the UI thread; they pair by position with values below.
        Dim fields As TextBox() = OnUI(Function() New TextBox() {SQLbase.txtStreet, SQLbase.txtCity, SQLbase.txtStateProv, SQLbase.txtPostal, SQLbase.txtWorkN, SQLbase.txtWorkExtN, SQLbase.txtHomeN, SQLbase.txtEmail, SQLbase.txtFargoID, SQLbase.txtAddInfo, SQLbase.txtGRating, SQLbase.txtNewRating})
        Dim values As String() = {"12 Cue Lane", "Elko", "NV", "89801", "5550101", "12", "5550202", "nia@hall.test", "F1234", "Left handed", "512", "640"}
        Run(Sub() SQLbase.btnNew.PerformClick())
        Run(Sub()
                SQLbase.txtName.Text = "Nia Ross" : SQLbase.txtNickName.Text = "NiaR" : SQLbase.radFemale.Checked = True
                ' No country (the last record loaded may have left one): the state is typed.
                SQLbase.cmbCountry.SelectedIndex = 0
                For i As Integer = 0 To fields.Length - 1
                    fields(i).Text = values(i)
                Next
                ' Two skill indexes that differ from each other and from 0, so a swapped or
                ' dropped field shows up on reload.
                SQLbase.cmbSkill.SelectedIndex = 5 : SQLbase.cmbSkillB.SelectedIndex = 2
                SQLbase.chkTemp.Checked = True : SQLbase.chkUnder.Checked = True
            End Sub)
        Run(Sub() SQLbase.btnUpdate.PerformClick(), "Yes")
        Dim id As Integer = IdOf("NiaR")
        Dim r As PlInfo = Records()(id)
        ' The text of txtNewRating is kept at the start of Last25match rather than in a field of
        ' its own.
        Assert.Equal("640  00002", Mid(r.Last25match, 1, 10))
        ' The temporary and under check boxes land in the record's spare Boolean fields, and a
        ' female player is not marked as a team.
        Assert.True(r.Female And r.SpareBool1 And r.SpareBool2 And Not r.IsAteam)
        ' Clearing first means every field checked after Load must come from the record, not from
        ' what was typed.
        Run(Sub() SQLbase.butClear.PerformClick(), "Yes")
        Load(id)
        Assert.Equal(values, OnUI(Function() fields.Select(Function(f) f.Text).ToArray()))
        Assert.Equal({"Nia Ross", "NiaR"}, OnUI(Function() {SQLbase.txtName.Text, SQLbase.txtNickName.Text}))
        Assert.Equal({5, 2}, OnUI(Function() {SQLbase.cmbSkill.SelectedIndex, SQLbase.cmbSkillB.SelectedIndex}))
        Assert.True(OnUI(Function() SQLbase.radFemale.Checked And SQLbase.chkTemp.Checked And SQLbase.chkUnder.Checked And Not SQLbase.chkTeam.Checked))
        CloseDb()
    End Sub

    ' A member's Get Picture (its file dialog given a 400 × 300 JPEG) scales the photo into the box by its own size (as
    ' wide as the box, 4:3); Crop Selection opens the Crop-Zoom window with the whole picture in its inner panel and its
    ' PREVIEW, DONE and CANCEL panel inside the window; after CANCEL, Update keeps the photo so under the alias in
    ' Data\Pictures: the record shows it when loaded again, and Delete Picture with Update removes it.
    <Fact>
    Public Sub APlayersPhotoIsSavedShownAgainAndDeleted()
        Dim source As String = Jpeg("PicP-source.jpg", 400, 300)
        ' Runs as a member, since the photo and crop features are refused without membership.
        AsMember(Sub()
                     Dim photo As String = GamePath & PicPath & "PicP.jpg"
                     ' Any photo from an earlier run is removed so the later File.Exists shows
                     ' this Update wrote it.
                     File.Delete(photo)
                     OpenDb()
                     Add("Pia Park", "PicP", True)
                     ' Opens catches the dialog the button shows, and PickFile types the path and
                     ' presses its open button.
                     SmallScreensTests.PickFile(SQLbase.OpenFileDialog1, Opens(Sub() SQLbase.btnGetPic.PerformClick()), source)
                     ' The size label changes once the photo has been taken in; waiting for it
                     ' keeps the size read below from racing the load.
                     Assert.True(Until(Function() OnUI(Function() SQLbase.lblPicSize.Text = "2000")))
                     ' The expected image is as wide as the box with a 3:4 height; a
                     ' 120-pixel-wide box gives 120 by 90.
                     Dim fit As Drawing.Size = OnUI(Function() New Drawing.Size(SQLbase.picPLay.Width, CInt(SQLbase.picPLay.Width * 3 / 4)))
                     Assert.Equal(fit, OnUI(Function() SQLbase.picPLay.Image.Size))
                     Dim crop As frmImage = CType(Opens(Sub() SQLbase.btnCrop.PerformClick()), frmImage)
                     Settle(crop)
                     ' Both values are read before Cancel, because Cancel closes the crop window.
                     Dim inner As Drawing.Size = OnUI(Function() crop.PicIma.Size)
                     Dim inside As Boolean = OnUI(Function() crop.ClientRectangle.Contains(crop.picPanPre.Bounds))
                     Run(Sub() Click(crop.lblCancel))
                     Assert.Equal(New Drawing.Size(400, 300), inner)
                     Assert.True(inside)
                     Run(Sub() SQLbase.btnUpdate.PerformClick())
                     Assert.True(File.Exists(photo))
                     ' The bitmap is built from a stream disposed with it, so the file is not held
                     ' open when Delete Picture later removes it.
                     Using read As FileStream = File.OpenRead(photo), saved As New Drawing.Bitmap(read)
                         Assert.Equal(fit, saved.Size)
                     End Using
                     Run(Sub() SQLbase.butClear.PerformClick(), "Yes")
                     Load(IdOf("PicP"))
                     Assert.Equal(fit, OnUI(Function() SQLbase.picPLay.Image.Size))
                     ' The delete check box shows only when the loaded record has a photo on file.
                     Assert.True(OnUI(Function() SQLbase.chkDelete.Visible))
                     Run(Sub() SQLbase.chkDelete.Checked = True)
                     Run(Sub() SQLbase.btnUpdate.PerformClick())
                     Assert.False(File.Exists(photo))
                     CloseDb()
                 End Sub)
    End Sub

    <Fact>
    Public Sub EmptyAliasIsRefused()
        OpenDb()
        ' The count before the attempt, so a refused insert can be shown to have written nothing.
        Dim count As Integer = Records().Count
        Run(Sub() SQLbase.btnNew.PerformClick())
        Run(Sub()
                SQLbase.txtName.Text = "No Alias"
                SQLbase.radMale.Checked = True
            End Sub)
        ' No answer is given: the refusal box is only collected and checked.
        Dim said As List(Of String) = Run(Sub() SQLbase.btnUpdate.PerformClick())
        Assert.Contains(said, Function(s) s.StartsWith("All fields in red"))
        Assert.Equal(count, Records().Count)
        ' "Yes" lets New Entry drop the unsaved entry so CloseDb finds nothing pending.
        Run(Sub() SQLbase.btnNew.PerformClick(), "Yes")
        CloseDb()
    End Sub

    <Fact>
    Public Sub TeamMemberCannotBeDeleted()
        OpenDb()
        Add("Dan Moss", "DanM", False)
        ' The fourth argument makes a team record, saved with the mixed gender choice.
        Add("Sharks", "Sharks", False, True)
        Dim team As Integer = IdOf("Sharks"), dan As Integer = IdOf("DanM")
        Assert.True(Records()(team).IsAteam)
        Load(team)
        ' The team is loaded first and labHC clicked, which brings up picMember; only then is the
        ' member loaded, and lblAdd shows.
        Run(Sub() Click(SQLbase.labHC))
        Assert.True(OnUI(Function() SQLbase.picMember.Visible))
        Load(dan)
        Assert.True(OnUI(Function() SQLbase.lblAdd.Visible))
        Run(Sub() Click(SQLbase.lblAdd))
        ' lblExit closes that step, after which the team record on file holds the member.
        Run(Sub() Click(SQLbase.lblExit))
        Dim t As PlInfo = Records()(team)
        ' With one member, TL1 holds its record number and TL2 stays 0.
        Assert.Equal(dan, CInt(t.TL1))
        Assert.Equal(0, CInt(t.TL2))
        Assert.Equal("/", Mid(t.Street, 1, 1))
        Load(dan)
        Dim said As List(Of String) = Run(Sub() Click(SQLbase.lblDelete))
        Assert.Contains(said, Function(x) x.Contains("cannot be deleted until it is removed from the following team") And x.Contains("Sharks"))
        ' The refused delete leaves the member's record live.
        Assert.False(Records()(dan).Used)
        CloseDb()
    End Sub

    <Fact>
    Public Sub RegisterTwoAndPickOneLate()
        Dim window As Pool = Program.Window()
        ' A tournament is set up and saved so that Register has an event to enter players into.
        OnUI(Sub()
                 Tour.Tname = "Spring Open" : Tour.TourName = "Spring Open"
                 Tour.TourFullPath = GamePath & DataPath & "SpringOpen.tmn"
                 Tour.Tstatus = 0 : Tour.Tmaxentry = 32 : Tour.Tsingle = 1 : Tour.TcalcRando = 1
                 Tour.TMen = True : Tour.Twomen = True : Tour.Tteam = False
                 window.SaveTour(False, False, False)
             End Sub)
        Try
            OpenDb()
            Add("Eve Hart", "EveH", True)
            Add("Finn Cole", "FinnC", False)
            Add("Gus Wolf", "GusW", False)
            ' Only two of the three are registered; the third is kept for the late entry below.
            For Each nick In {"EveH", "FinnC"}
                Load(IdOf(nick))
                Run(Sub() SQLbase.cmdRegister.PerformClick())
            Next
            Assert.Equal("EveH", Trim(Tour.TPlayName(1)))
            Assert.Equal(IdOf("EveH"), CInt(Tour.TPlayNameMainID(1)))
            ' For the female entry Tsex is 2 and, with no skill chosen, Tskill is 3.
            Assert.Equal(2, CInt(Tour.Tsex(1)))
            Assert.Equal(3, CInt(Tour.Tskill(1)))
            Assert.Equal("FinnC", Trim(Tour.TPlayName(2)))
            ' Registering also marks the player's own record on file.
            Assert.True(Records()(IdOf("EveH")).SpareBool3)

            ' The attendance log opens a registered player's record in the database.
            CloseDb()
            ' The database is closed first, because the attendance log reopens it on the selected
            ' player.
            Dim attend As Form = Opens(Sub() window.mnuAttend.PerformClick())
            Assert.NotNull(attend)
            Settle(attend)
            Dim lst As ListBox = attend.Controls.Find("lstAttend", True)(0)
            ' The index is searched by the alias with spaces around it, so a longer alias that
            ' contains it does not match.
            attend.Invoke(Sub() lst.SelectedIndex = Enumerable.Range(0, lst.Items.Count).First(Function(i) CStr(lst.Items(i)).Contains(" EveH ")))
            Assert.Same(SQLbase, Opens(Sub() Click(attend.Controls.Find("labData", True)(0))))
            Settle(SQLbase)
            Assert.Equal("EveH", OnUI(Function() SQLbase.txtNickName.Text))
            CloseDb()
            CloseIt(attend)
            OpenDb()

            Load(IdOf("EveH"))
            ' picCard shows for a registered player, and deleting such a record is refused.
            Assert.True(OnUI(Function() SQLbase.picCard.Visible))
            Dim said As List(Of String) = Run(Sub() Click(SQLbase.lblDelete))
            Assert.Contains(said, Function(x) x.Contains("Never delete a record with a participation record"))

            ' The draw (as frmMemTour.AssignGo makes it) leaves byes: the bracket's "Select Player..." opens the
            ' database for a late entry, whose button stages the player there; its X drops him.
            CloseDb()
            ' Two players fill slots 1 and 2 and every other slot of the 128 takes the bye name,
            ' as the draw would for an event this small.
            OnUI(Sub()
                     Player = 2
                     window.Startup(False)
                     window.BracketJoin()
                     SetByeLine(2)
                     For K As Short = 1 To 128
                         window.SetRoot(StartList(K), If(K <= 2, 0, 6))
                         window.PlayRoot(StartList(K)).Text = If(K <= 2, Tour.TPlayName(UpLine(K)), ByeName)
                     Next
                     window.PrepLabel(False, False)
                     window.PrepTour(2, True, False)
                     window.AssignBye(False)
                 End Sub)
            ' The late-entry label shows because the bracket has byes.
            Assert.True(OnUI(Function() window.lblGuyLate.Visible))
            Assert.Same(SQLbase, Opens(Sub() Click(window.lblGuyLate)))
            Settle(SQLbase)
            Assert.True(OnUI(Function() SQLbase.cmdLate.Visible))
            Load(IdOf("GusW"))
            ' cmdLate is shown only when the database was opened for a late entry; clicking it
            ' stages the loaded player and closes the form.
            Assert.Contains(Run(Sub() SQLbase.cmdLate.PerformClick()), Function(x) x.Contains("GusW is verified"))
            Assert.True(Until(Function() Not OnUI(Function() SQLbase.Visible OrElse SQLbase.Modal)))
            Assert.Equal("GusW", OnUI(Function() window.lblGuyLate.Text))
            Assert.Equal(IdOf("GusW"), CInt(OnUI(Function() window.lblGuyLate.Tag)))
            Assert.Equal(0, CInt(Tour.Tsex(3)))
            Assert.True(OnUI(Function() window.imaPay.Visible))
            ' Dropped on the bye at 227 and confirmed: GusW takes Tour line 3 and the bye's place, so EveH, whom the
            ' byes had sent on, now waits for him at 241.
            Run(Sub() GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window.PlayRoot(227),
                    {New DragEventArgs(New DataObject(DataFormats.Text, "GusW"), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)}), "Yes")
            ' After the drop on 227 the bracket reads GusW at 227 and 242, EveH at 241 and nothing
            ' at 249.
            Assert.Equal({"GusW", "EveH", "GusW", ""}, OnUI(Function() {227, 241, 242, 249}.Select(Function(k) window.PlayRoot(k).Text).ToArray()))
            Assert.Equal(IdOf("GusW"), CInt(Tour.TPlayNameMainID(3)))
            Assert.Equal("GusW", Trim(Tour.TPlayName(3)))
            ' Once the late entry is placed the label returns to its prompt and its remove mark is
            ' hidden.
            Assert.Equal("Select Player...", OnUI(Function() window.lblGuyLate.Text))
            Assert.False(OnUI(Function() window.lblKillLate.Visible))
        Finally
            ' No tournament stays open: the program's own reset, as after closing one.
            If OnUI(Function() SQLbase.Visible) Then CloseDb()
            ' The reset runs even when an assert fails, so later tests do not start with this
            ' tournament open.
            OnUI(Sub()
                     window.ResetOperatingVariable()
                     window.lblGuyLate.Text = "Select Player..." : window.lblGuyLate.Tag = 0
                     PickLate = False
                 End Sub)
            ' The saved event file is removed so later runs start without it.
            File.Delete(GamePath & DataPath & "SpringOpen.tmn")
        End Try
    End Sub

    <Fact>
    Public Sub ImportAnOlderDatabase()
        ' Ticks make the folder name new on each run, so old import files are never picked up.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "sqldata-old" & Now.Ticks)
        Directory.CreateDirectory(folder)
        Dim r As PlInfo = Nothing
        ' The older file is written with the same record layout under the name player.plr.
        FileOpen(Ch, Path.Combine(folder, "player.plr"), OpenMode.Random, OpenAccess.Write, OpenShare.Shared, Len(r))
        For Each p In {({"OldOne", "12"}), ({"OldTwo", "5"})}
            r.NickName = p(0) : r.FullName = p(0) & " Player" : r.Male = True : r.Handicap = CDbl(p(1))
            ' The string fields are set to empty so every one has a value when the record is
            ' written.
            r.AddInfo = "" : r.Last25match = "" : r.Street = ""
            FileStream_Put(r)
        Next
        FileClose(Ch)
        ' Held as Object so Dir1 and cmdImport are reached by late binding.
        Dim f As Object = Opens(Sub() Program.Window().mnuImport.PerformClick())
        Assert.NotNull(f)
        Settle(f)
        ' Pointing the folder list at the folder is what enables Import.
        Run(Sub() f.Dir1.Path = folder)
        Assert.True(OnUI(Function() CBool(f.cmdImport.Enabled)))
        Dim said As List(Of String) = Run(Sub() f.cmdImport.PerformClick())
        Assert.Contains(said, Function(x) x.Contains("Total records imported: 2"))
        Dim one As PlInfo = Records()(IdOf("OldOne"))
        ' A handicap of 12 comes in as 7 with the old value noted in AddInfo, while 5 comes in
        ' unchanged.
        Assert.Equal(7.0, one.Handicap)
        Assert.Contains("V2.3SL: 12", one.AddInfo)
        Assert.Equal(5.0, Records()(IdOf("OldTwo")).Handicap)
    End Sub

    Private Shared Sub FileStream_Put(r As PlInfo)
        ' With no record number each write follows the last one, so the two calls above write
        ' records 1 and 2.
        FilePut(Ch, r)
    End Sub

    ' The CSV import (a double-click) is the developer's admin tool: for the session's user it imports nothing.
    <Fact>
    Public Sub CsvImportIsLeftToTheAdmin()
        ' A header line and one data row, enough for an import to write CSVplayer.ipp if it ran.
        File.WriteAllText(GamePath & CSVimportPath & "CSVdata.txt", "First,Nick,City,State,X,League,Gender,Fargo,Phone,Advise" & vbCrLf & "Ivy Stone,IvyS,Reno,NV,,ABC,Female,123,5551234,Yes" & vbCrLf)
        OpenDb()
        Run(Sub() Click(SQLbase.labFennerenImport, True))
        ' The output file never appearing shows the double click imported nothing for this user.
        Assert.False(File.Exists(GamePath & CSVimportPath & "CSVplayer.ipp"))
        CloseDb()
    End Sub

    <Fact>
    Public Sub CompactRemovesNullAndDeletedRecords()
        OpenDb()
        Add("Kim Noel", "KimN", True)
        Add("Lou Bart", "LouB", False)
        Load(IdOf("KimN"))
        ' KimN is deleted, leaving a record marked Used for the compact to drop.
        Run(Sub() Click(SQLbase.lblDelete), "Yes")
        Dim blank As PlInfo = Nothing
        ' All strings are empty, alias included, which makes this the null record the compact
        ' reports.
        blank.NickName = "" : blank.FullName = "" : blank.Street = "" : blank.AddInfo = "" : blank.Last25match = ""
        FileOpen(Ch, DbFile(), OpenMode.Random, OpenAccess.Write, OpenShare.Shared, Len(blank))
        ' Written one past the last record: a file of 10 records gets it as record 11.
        FilePut(Ch, blank, CInt(LOF(Ch) \ Len(blank)) + 1)
        FileClose(Ch)
        Dim before As List(Of PlInfo) = Records()
        ' Compacting renumbers the records: refused while a tournament is open, done once none is.
        Dim window As Pool = Program.Window()
        ' Giving Tour a file path is enough for the utility to treat a tournament as open.
        OnUI(Sub()
                 window.ResetOperatingVariable()
                 Tour.TourFullPath = GamePath & DataPath & "Open.tmn"
             End Sub)
        ' The refusal leaves the record count as it was.
        Assert.Contains(Run(Sub() Click(SQLbase.labSet3)), Function(x) x.Contains("cannot access this utility while a tournament is open"))
        Assert.Equal(before.Count, Records().Count)
        OnUI(Sub() window.ResetOperatingVariable())
        ' "OK" and "Yes" answer the compact's two questions in order.
        Dim said As List(Of String) = Run(Sub() Click(SQLbase.labSet3), "OK", "Yes")
        Assert.Contains(said, Function(x) x.Contains("NULL record(s)"))
        Dim after As List(Of PlInfo) = Records()
        Assert.True(File.Exists(GamePath & DataPath & "playerBU.ipp"))
        ' Null characters are removed before trimming so either kind of padding counts as an empty
        ' alias.
        Assert.DoesNotContain(after.Skip(1), Function(p) p.Used Or Trim(p.NickName.Replace(vbNullChar, "")) = "")
        ' After compacting, the file holds exactly the records that were live with a non-empty
        ' alias before.
        Assert.Equal(before.Skip(1).Count(Function(p) Not p.Used And Trim(p.NickName.Replace(vbNullChar, "")) <> ""), after.Count - 1)
        Assert.Equal("Lou Bart", Trim(after(IdOf("LouB")).FullName))
        For Each t As PlInfo In after.Skip(1).Where(Function(p) p.IsAteam)
            ' After the renumbering each team's first link still points to a live player, not to a
            ' team.
            If t.TL1 > 0 Then Assert.False(after(t.TL1).IsAteam Or after(t.TL1).Used)
        Next
        CloseDb()
    End Sub

    ' The settings panel's e-mail list and the grid's export to HTML, over the players on file.
    <Fact>
    Public Sub AnEmailListAndAnHtmlListingAreMade()
        OpenDb()
        Add("Ola Berg", "OlaB", True)
        ' "Yes" starts the e-mail list and "OK" closes its report; the list goes to mailing.txt
        ' with a comma after each address.
        Dim said As List(Of String) = Run(Sub() Click(SQLbase.labSet1), "Yes", "OK")
        Assert.Contains(said, Function(x) x.Contains("record(s) were found in your local database with a valid email address"))
        Assert.Contains("olab@hall.test,", File.ReadAllText(GamePath & HTMLPath & "mailing.txt"))
        ' The grid export is written to DatabaseTemp.html, holding each player's alias and e-mail.
        Run(Sub() Click(SQLbase.lblHtmlSQL), "Yes", "OK")
        Dim html As String = File.ReadAllText(GamePath & HTMLPath & "DatabaseTemp.html")
        Assert.Contains("OlaB", html)
        Assert.Contains("olab@hall.test", html)
        CloseDb()
    End Sub

    <Fact>
    Public Sub UnlockAHeldRecord()
        OpenDb()
        Add("Max Rio", "MaxR", False)
        Dim id As Integer = IdOf("MaxR")
        Load(id)
        ' Loading a record marks it on file with this computer's ID, which is what Unlock clears.
        Assert.Equal(Trim(MyComp), Trim(Records()(id).DataBaseID))
        Dim said As List(Of String) = Run(Sub()
                                               ' The ID is set again so Label23 acts on this
                                               ' record.
                                               SQLbase.lblIDgrid.Text = CStr(id)
                                               Click(SQLbase.Label23)
                                           End Sub)
        Assert.Contains(said, Function(x) x.Contains("unlocked"))
        ' Unlocked, the record's ID field reads FREE.
        Assert.Equal("FREE", Trim(Records()(id).DataBaseID))
        CloseDb()
    End Sub

    ' The texting button of a loaded record sends a text to that player's cell.
    <Fact>
    Public Sub ATextGoesToOnePlayer()
        AsMember(Sub() OnlineTests.Published(Sub()
                                                 ' An opted-in player with a cell number; its record
                                                 ' is removed from the opt-in list in Finally even if
                                                 ' an assert fails.
                                                 Dim id As Integer = OnlineTests.OptedIn("TexOne", "(775) 555-0303", "United States")
                                                 Try
                                                     OpenDb()
                                                     Load(id)
                                                     Dim f As SMS = CType(Opens(Sub() Click(SQLbase.labCarrier)), SMS)
                                                     Settle(f)
                                                     ' The number is shown as digits only, with the
                                                     ' country prefix 1 put first.
                                                     Assert.Equal("Texting TexOne" & vbNewLine & "17755550303", CStr(f.Invoke(Function() f.lblSMS.Text)))
                                                     f.Invoke(Sub() f.TB2.Text = "Your table is ready")
                                                     Run(Sub() Click(f.labSend))
                                                     Assert.Equal("Message out for delivery", CStr(f.Invoke(Function() f.TB2.Text)))
                                                     ' The host saw one tab-separated request holding the
                                                     ' member ID, the number and the message with its
                                                     ' sender and No-Reply tag.
                                                     Assert.Contains("smstw" & vbTab & MemberID & vbTab & "17755550303" & vbTab & "(From " & PubWebName & " / Cue Club)\nYour table is ready (No-Reply)", OnlineTests.Served("sms/sent"))
                                                     OnlineTests.CloseTip()
                                                     CloseIt(f)
                                                     CloseDb()
                                                 Finally
                                                     OnlineTests.NoLongerOptedIn(id)
                                                 End Try
                                             End Sub))
    End Sub

    ' Backup Database sends player.ipp to the host; Retrieve brings it back, with a player deleted since.
    <Fact>
    Public Sub ThePlayerDatabaseIsBackedUpAndRetrieved()
        ' (Refused while a tournament is open.)
        OnUI(Sub() Program.Window().ResetOperatingVariable())
        AsMember(Sub()
                     OpenDb()
                     Add("Ray Kept", "RayK", False)
                     Dim id As Integer = IdOf("RayK")
                     ' labSkillRank is the backup button; its only box is the success report.
                     Assert.Equal({"Your Player Database was backed up online."}, Run(Sub() Click(SQLbase.labSkillRank)))
                     Assert.True(File.Exists(OnlineTests.Site("budatabase/BU_" & MemberUser.PadRight(12) & MemberID & ".zip")))
                     Load(id)
                     Run(Sub() Click(SQLbase.lblDelete), "Yes")
                     Assert.True(Records()(id).Used)
                     ' Both "OK" answers go to Retrieve's boxes; the last box says the download
                     ' succeeded.
                     Dim said As List(Of String) = Run(Sub() Click(SQLbase.labRetrieve), "OK", "OK")
                     Assert.Contains("successfully downloaded", said.Last())
                     ' The retrieved file predates the delete, so the record is live again.
                     Assert.False(Records()(id).Used)
                     CloseDb()
                     File.Delete(OnlineTests.Site("budatabase/BU_" & MemberUser.PadRight(12) & MemberID & ".zip"))
                 End Sub)
    End Sub

    ' With the Shared WEB Database option on, the database creates the Master-Copy on the host, claims it (its file
    ' takes this ID#) and releases it (back to the free ID 00000000).
    <Fact>
    Public Sub TheMasterCopyIsClaimedAndReleased()
        ' The host file's name is the member user padded to 12 characters followed by the holder's
        ' ID.
        Dim copy As Func(Of String, String) = Function(holder) OnlineTests.Site("userdatabase/" & MemberUser.PadRight(12) & holder & ".zip")
        Dim flags() As Boolean = CType(Setting.LearnFlag.Clone(), Boolean())
        ' The flags are cloned first and restored and saved in Finally, since SaveSettings writes
        ' them to the settings file.
        Setting.LearnFlag(30) = True
        Try
            AsMember(Sub()
                         OpenDb()
                         ' The MASTER tag means no Master-Copy exists yet; the first click creates
                         ' it under the free ID.
                         Assert.Equal("MASTER", OnUI(Function() CStr(SQLbase.labGetDatabase.Tag)))
                         Run(Sub() Click(SQLbase.labGetDatabase), "OK")
                         Assert.True(File.Exists(copy("00000000")))
                         ' The second click claims it, moving the file from the free ID to this
                         ' member's ID.
                         Assert.Contains("now on hold under your ID#", Run(Sub() Click(SQLbase.labGetDatabase), "Yes", "OK", "OK").Last())
                         Assert.True(File.Exists(copy(CStr(MemberID))) And Not File.Exists(copy("00000000")))
                         Assert.Equal("RELEASE", OnUI(Function() CStr(SQLbase.labGetDatabase.Tag)))
                         ' With the tag now RELEASE, the same button gives the copy back to the
                         ' free ID.
                         Run(Sub() Click(SQLbase.labGetDatabase))
                         Assert.True(File.Exists(copy("00000000")) And Not File.Exists(copy(CStr(MemberID))))
                         ' With secure transfer off, the status refresh lists the host over TLS too: its certificate is
                         ' checked, and the refresh shows no failure.
                         Dim fluent As Boolean = FluentUp, tls As Boolean = False
                         OnUI(Sub()
                                  FluentUp = False
                                  ' The callback notes that a TLS handshake took place and accepts
                                  ' the certificate only when it has no errors.
                                  Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, e)
                                                                                                    tls = True
                                                                                                    Return e = Net.Security.SslPolicyErrors.None
                                                                                                End Function
                              End Sub)
                         Try
                             ' No box at all means the refresh reported no failure.
                             Assert.Empty(Run(Sub() Click(SQLbase.lblOffSQLdate)))
                         Finally
                             OnUI(Sub()
                                      ' The callback is process-wide, so it is set back to Nothing
                                      ' for every later connection.
                                      FluentUp = fluent : Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                                  End Sub)
                         End Try
                         ' Shows the refresh did go over TLS, so the certificate check above
                         ' really ran.
                         Assert.True(tls)
                         CloseDb()
                     End Sub)
        Finally
            OnUI(Sub()
                     Setting.LearnFlag = flags
                     SaveSettings(False)
                 End Sub)
            ' The free Master-Copy is removed so the next run finds the MASTER state again.
            File.Delete(copy("00000000"))
        End Try
    End Sub
End Class
