Imports System.Reflection

' Setup > Settings and Defaults (frmSettings): options saved to settingpro.rnd / IPROXDefault.ipp,
' default payout tables saved to LocHall.hal, refused input, help icons.
<Collection("program")>
Public Class SettingsTests
    Implements IDisposable

    ' Each test leaves the settings files, and the program's settings, as it found them.
    Private ReadOnly files As String() = {"settingpro.rnd", "IPROXDefault.ipp", "LocHall.hal"}
    ''' <summary>
    ''' Filled by the constructor with the bytes of each name in files; Dispose writes every entry
    ''' back, so the two must see the same names.
    ''' </summary>
    Private ReadOnly kept As New Dictionary(Of String, Byte())

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so the three files are read before
    ''' every test and restored after it by Dispose.
    ''' </summary>
    Public Sub New()
        Program.Window()
        For Each name As String In files
            ' FileMode.Open throws if a file is absent; FileShare.ReadWrite lets the read go ahead
            ' while the program still holds the file open.
            Using fs As New FileStream(GamePath & DataPath & name, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' The buffer is sized to the file, e.g. a 40-byte file gives New Byte(39), and an
                ' empty file gives New Byte(-1), an empty array.
                kept(name) = New Byte(CInt(fs.Length) - 1) {}
                fs.Read(kept(name), 0, kept(name).Length)
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name As String In files
            ' FileMode.Create truncates, so the file ends up exactly the kept bytes even if a test
            ' made it longer.
            Using fs As New FileStream(GamePath & DataPath & name, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                fs.Write(kept(name), 0, kept(name).Length)
            End Using
        Next
        ' The in-memory settings, the ShortVar block and the hall tables are read again from the
        ' restored files, on the UI thread, so later tests start from the same state as the files.
        OnUI(Sub()
                 GetSettings() : GetNewSet() : GetHall()
             End Sub)
    End Sub

    ' The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text), or the window's type.
    Private Shared Function MsgText(f As Form) As String
        ' Mono's message box keeps its text in this private field; for any other form the lookup
        ' returns Nothing.
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Any other window is reported as its type name and caption, e.g. a form of type X with
        ' caption "Help" gives "X: Help".
        If fi Is Nothing Then Return f.GetType().Name & ": " & f.Text
        Return CStr(fi.GetValue(f))
    End Function

    ' Raises a control's protected On<Event> method, as a user's click or key does.
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' The method is looked up on Control by name, e.g. "OnClick" or "OnKeyPress"; Invoke still
        ' runs a subclass override. A name Control lacks gives Nothing and a
        ' NullReferenceException.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ' Runs work on the UI thread; each modal window it opens is answered with the next answer
    ' (a button caption, e.g. "Yes") or closed. Returns the texts of those windows.
    Private Shared Function Drain(work As Action, ParamArray answers() As String) As List(Of String)
        Dim texts As New List(Of String)
        ' Opens runs the work and hands back the window it brings up, or Nothing; the loop stops
        ' on Nothing or on the settings window itself, which is not a dialog to answer.
        Dim f As Form = Opens(work, 2)
        Do While f IsNot Nothing AndAlso Not TypeOf f Is frmSettings
            texts.Add(MsgText(f))
            Dim g As Form = f
            ' Answers are used in order: with Drain(work, "Yes") and two windows, the first gets
            ' "Yes" and the second gets "", which matches no button, so it is closed.
            Dim answer As String = If(texts.Count <= answers.Length, answers(texts.Count - 1), "")
            ' Captions may carry an ampersand mnemonic ("&Yes"), so it is stripped before
            ' comparing; the search runs on the dialog's own thread through Invoke.
            Dim b As Button = g.Invoke(Function() g.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer))
            If b IsNot Nothing Then
                ' A click or close can open the next window, which the loop then answers in turn.
                f = Opens(Sub() b.PerformClick(), 1)
            Else
                f = Opens(Sub() g.Close(), 1)
            End If
        Loop
        Return texts
    End Function

    Private Shared Function OpenSettings() As frmSettings
        Dim window As Pool = Program.Window()
        ' Opening the settings window must bring up no dialog of its own.
        Assert.Empty(Drain(Sub() window.mnuPrefer.PerformClick()))
        ' Single fails if the menu opened no settings window or left two of them open.
        Dim f As frmSettings = OnUI(Function() Application.OpenForms.OfType(Of frmSettings)().Single())
        ' Load ends by fading the window in.
        Do While f.Invoke(Function() f.Opacity < 1)
            Thread.Sleep(100)
        Loop
        Return f
    End Function

    Private Shared Function Apply(f As frmSettings) As List(Of String)
        ' Apply is driven as a left-button mouse-up at (3, 3) on cmdApply; the returned texts are
        ' the dialogs it raised.
        Return Drain(Sub() Raise(f.cmdApply, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0)))
    End Function

    Private Shared Function Cell(f As frmSettings, row As Integer, col As Integer) As Label
        ' Cells are found by Tag, two digits for the row then two for the column: row 2, column 3
        ' is "0203".
        Return f.Invoke(Function() f.panPay.Controls.OfType(Of Label)().Single(Function(l) CStr(l.Tag) = Format(row, "00") & Format(col, "00")))
    End Function

    ' Clicks a payout cell, types the value and presses Enter.
    Private Shared Sub EditCell(f As frmSettings, row As Integer, col As Integer, value As String)
        Dim c As Label = Cell(f, row, col)
        ' Click, type, then Enter: the value only reaches the cell once Enter is pressed.
        f.Invoke(Sub()
                     Raise(c, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
                     f.txtGridPay.Text = value
                     Raise(f.txtGridPay, "OnKeyDown", New KeyEventArgs(Keys.Return))
                 End Sub)
    End Sub

    Private Shared Sub ResetDoubleTable(f As frmSettings)
        ' RB2 picks which table the reset applies to; the reset asks one question, answered Yes,
        ' and Single checks that exactly one window came up.
        f.Invoke(Sub() f.RB2.Checked = True)
        Assert.Single(Drain(Sub() Raise(f.LabResetDefault, "OnClick", EventArgs.Empty), "Yes"))
    End Sub

    <Fact>
    Public Sub OptionsAreAppliedSavedAndKeptAfterARestart()
        Dim f As frmSettings = OpenSettings()
        ' Flipping the current value makes the change visible whatever state the files started in.
        Dim sched As Boolean = Not f.Invoke(Function() f.chkSched.Checked)
        f.Invoke(Sub()
                     f.chkSched.Checked = sched
                     f.chkTime.Checked = True
                     f.chkLineUp.Checked = True
                     f.chkTB.Checked = True
                     f.cmbExceed.SelectedIndex = 2
                     f.TBspeed2.Value = 20
                     f.ckTable1.Checked = True
                     f.chkAutoAnnounce.Checked = False
                 End Sub)
        Assert.Empty(Drain(Sub() f.RadioButton3.PerformClick()))
        Assert.Empty(Drain(Sub() f.cmbback.SelectedIndex = 8))
        ' After an apply that raised no dialog, cmdApply is disabled until the next change.
        Assert.Empty(Apply(f))
        Assert.False(f.Invoke(Function() f.cmdApply.Enabled))
        ' With nothing left unapplied, closing asks nothing.
        Assert.Empty(Drain(Sub() f.Close()))

        ' A restart reads the files again.
        Setting.SchedOn = Not sched : Setting.GameStyle = 0 : Setting.BackCol = 0 : Newset.ShortVar(5) = 0 : Newset.ShortVar(8) = 0
        GetSettings() : GetNewSet()
        Assert.Equal(sched, Setting.SchedOn)
        Assert.True(Setting.MiscBool(4) And Setting.MiscBool(2) And Setting.MiscBool(14) And Setting.LearnFlag(49) And Setting.LearnFlag(50))
        Assert.False(Setting.Announce)
        Assert.Equal(3S, Setting.GameStyle)
        Assert.Equal(8S, Setting.BackCol)
        Assert.Equal(20S, Newset.ShortVar(5))
        Assert.Equal(1S, Newset.ShortVar(8))

        f = OpenSettings()
        ' The reopened window shows the saved values and starts with Apply disabled.
        Assert.True(f.Invoke(Function() f.chkSched.Checked = sched AndAlso f.RadioButton3.Checked AndAlso f.ckTable1.Checked AndAlso f.TBspeed2.Value = 20 AndAlso f.cmbback.SelectedIndex = 8 AndAlso f.cmbExceed.SelectedIndex = 2 AndAlso Not f.cmdApply.Enabled))
        Assert.Empty(Drain(Sub() f.Close()))
    End Sub

    ' A start on saved settings paints the bracket in the saved scheme, and a saved event
    ' opens with its slot states, counted in the title.
    <Fact>
    Public Sub TheSavedSchemeColoursTheBracketAfterARestart()
        Dim w As Pool = Program.Window()
        ' SchemeCol is copied first, because the test clears it and the finally block puts it
        ' back.
        Dim kept As Drawing.Color() = CType(SchemeCol.Clone(), Drawing.Color())
        Try
            OnUI(Sub()
                     Setting.GameStyle = 3 : SaveSettings()
                     ' As at a restart: the settings read the way Main reads them, then the main window's start.
                     Array.Clear(SchemeCol, 0, SchemeCol.Length) : GetSettings()
                     GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {EventArgs.Empty})
                 End Sub)
            Assert.Equal(Drawing.Color.FromArgb(97, 194, 242), SchemeCol(2))
            Dim s As Short = OnUI(Function()
                                      Tour = New TourDetail : Tour.Initialize()
                                      Tour.Tname = "Scheme Cup" : Tour.TourName = "Scheme Cup" : Tour.Tsingle = 2
                                      Tour.TourFullPath = GamePath & DataPath & "Scheme Cup.tmn"
                                      For K As Short = 1 To 4 : Tour.TPlayName(K) = "P" & K : Tour.Tsex(K) = 1 : Next
                                      Seat(w, 4) : w.AssignBye(False)
                                      Assert.True(w.SaveTour())
                                      Assert.True(w.OpenTour(GamePath & DataPath & "Scheme Cup.tmn"))
                                      w.UpdateStatus(False, False, False)
                                      ' Slots 225 to 254 are searched for the first one painted in
                                      ' the in-progress colour; First throws if none is.
                                      Return CShort(Enumerable.Range(225, 30).First(Function(x) w.PlayRoot(x).BackColor = SchemeCol(2)))
                                  End Function)
            Assert.Equal(4S, Tour.GridPos(s))
            Assert.Contains("[2 in progress", OnUI(Function() w.Text))
        Finally
            OnUI(Sub()
                     ' The window is reset and shown again so later tests find it as before.
                     w.ResetOperatingVariable() : w.Present()
                 End Sub)
            Array.Copy(kept, SchemeCol, kept.Length)
        End Try
    End Sub

    <Fact>
    Public Sub DefaultPayoutTableIsEditedAndSaved()
        Dim f As frmSettings = OpenSettings()
        ResetDoubleTable(f)
        ' After the reset, row 2 of column 3 reads 70%.
        Assert.Equal("70.0%", Cell(f, 2, 3).Text)
        EditCell(f, 2, 3, "60")
        Assert.Equal("60.0%", Cell(f, 2, 3).Text)
        ' Row 10 reads 90% after 70 becomes 60 and 100% once row 3 is 40, as a column total would,
        ' and RB2 is DarkRed only while that figure is off 100.
        Assert.Equal("90.0%", Cell(f, 10, 3).Text)
        Assert.Equal(Drawing.Color.DarkRed, f.Invoke(Function() f.RB2.ForeColor))
        EditCell(f, 3, 3, "40")
        Assert.Equal("100.0%", Cell(f, 10, 3).Text)
        Assert.Equal(Drawing.Color.Black, f.Invoke(Function() f.RB2.ForeColor))
        Assert.Empty(Apply(f))
        ' A cell still open when the tournament type changes keeps its percentage as typed.
        f.Invoke(Sub()
                     Raise(Cell(f, 4, 3), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
                     f.txtGridPay.Text = "0.5"
                     f.RB1.Checked = True
                     f.RB2.Checked = True
                 End Sub)
        Assert.Equal("0.5%", Cell(f, 4, 3).Text)
        Assert.Empty(Drain(Sub() f.Close()))

        ' The cells are zeroed in memory so the asserts below read what GetHall loads from
        ' LocHall.hal.
        MyHall.PayOut(2, 3) = 0 : MyHall.PayOut(3, 3) = 0
        GetHall()
        Assert.Equal(60.0, MyHall.PayOut(2, 3))
        Assert.Equal(40.0, MyHall.PayOut(3, 3))
    End Sub

    <Fact>
    Public Sub AnUnbalancedPayoutTableIsNotSavedButTheOtherOptionsAre()
        Dim f As frmSettings = OpenSettings()
        ResetDoubleTable(f)
        Assert.Empty(Apply(f))
        Dim sched As Boolean = Not f.Invoke(Function() f.chkSched.Checked)
        f.Invoke(Sub() f.chkSched.Checked = sched)
        ' 61 in row 2 of column 4 unbalances that column, so Apply reports an error and the table
        ' is not saved.
        EditCell(f, 2, 4, "61")
        Dim texts As List(Of String) = Apply(f)
        Assert.Single(texts)
        Assert.Contains("errors in your Payout distribution tables", texts(0))
        Assert.Empty(Drain(Sub() f.Close()))

        ' The column keeps its saved 60 while the flipped schedule option is still saved.
        GetHall() : GetSettings()
        Assert.Equal(60.0, MyHall.PayOut(2, 4))
        Assert.Equal(sched, Setting.SchedOn)
    End Sub

    <Fact>
    Public Sub ClosingWithUnappliedChangesOffersToSaveThem()
        Dim f As frmSettings = OpenSettings()
        Dim sched As Boolean = Not f.Invoke(Function() f.chkSched.Checked)
        f.Invoke(Sub() f.chkSched.Checked = sched)
        ' Yes to the single save prompt writes the changed option before the window closes.
        Dim texts As List(Of String) = Drain(Sub() f.Close(), "Yes")
        Assert.Equal({"Save changes to preferences?"}, texts)
        GetSettings()
        Assert.Equal(sched, Setting.SchedOn)
    End Sub

    <Fact>
    Public Sub ALetterInANumericFieldIsRefused()
        Dim f As frmSettings = OpenSettings()
        ' Each numeric box refuses a letter with the same message and marks the key handled, so it
        ' never reaches the box.
        For Each box As TextBox In {f.txtGridPay, f.txtPerP, f.txtSP, f.txtAD}
            Dim key As New KeyPressEventArgs("x"c)
            Dim texts As List(Of String) = Drain(Sub() Raise(box, "OnKeyPress", key))
            Assert.Equal({"Only Digits and the decimal separator are accepted in this field."}, texts)
            Assert.True(key.Handled, box.Name)
        Next
        Dim digit As New KeyPressEventArgs("5"c)
        Assert.Empty(Drain(Sub() Raise(f.txtPerP, "OnKeyPress", digit)))
        Assert.False(digit.Handled)
        ' Empty requires that closing after the key tests asks nothing.
        Assert.Empty(Drain(Sub() f.Close(), "No"))
    End Sub

    <Fact>
    Public Sub EachHelpIconTellsItsOption()
        Dim f As frmSettings = OpenSettings()
        Dim seen As New List(Of String)
        ' Icons 1 to 45 except 44 must each open a window whose text differs from every earlier
        ' one; Opens returning Nothing fails the assert.
        For i As Integer = 1 To 45
            If i = 44 Then Continue For
            Dim icon As Control = f.Invoke(Function() f.Controls.Find("picHelp" & i, True).Single())
            Dim m As Form = Opens(Sub() Raise(icon, "OnClick", EventArgs.Empty), 2)
            Assert.True(m IsNot Nothing, "picHelp" & i)
            Assert.DoesNotContain(MsgText(m), seen)
            seen.Add(MsgText(m))
            CloseIt(m)
        Next
        ' With icon 44 skipped, seen(i - 1) holds icon i's text, so seen(19) is picHelp20 and
        ' seen(21) is picHelp22.
        Assert.Contains("buzzer", seen(19))
        Assert.Contains("sound effects", seen(21))
        ' picHelp44 offers the background collection, then opens the image picker.
        Dim pic44 As Control = f.Invoke(Function() f.Controls.Find("picHelp44", True).Single())
        ' The offer is declined with No; two windows come up in all.
        Dim offer As List(Of String) = Drain(Sub() Raise(pic44, "OnClick", EventArgs.Empty), "No")
        Assert.Contains("free collection of ready-to-use images", offer(0))
        Assert.Equal(2, offer.Count)
        Assert.Empty(Drain(Sub() f.Close(), "No"))
    End Sub
End Class
