Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the roster rows and their totals row (UpList2), the fee totals, the prize purse
    ''' and the payout table. The stored percentage goes back into txtPPrize, so a refused entry
    ''' there is undone by this call.
    ''' </summary>
    Public Sub TourStat()
        ' Any failing step is reported through ErrorNotice and Resume Next carries on with the
        ' next statement, so one bad value does not stop the remaining labels, the purse and the
        ' payouts from being refreshed.
        On Error GoTo TourStatErr
        Dim i As Short
        Dim TtlFee As Double
        Dim Prize As Double
        Dim Xtra As Double

        ' The registration summary reads List2.Items.Count, and the fee loop below walks the same
        ' count.
        SetLblRegist()
        ' UpList2 is called before the fee loop, which then reads the roster records by their
        ' 1-based index i, matching List2 row i - 1.
        UpList2(True)

        ' The "Total-Fee" counts the entry fee and the up-charges of every registration; the
        ' green fee is left out (see Label23_Click).
        For i = 1 To List2.Items.Count
            ' Each registration adds the entry fee (a negative fee, the unset value that ValidTour
            ' refuses, counts 0), the pro fee when Ispro(i, 0, 0) is true, and the pro fee again
            ' when Tsex(i) is 1 and TlastUpload is 1. Example: entry 20.00, pro fee 5.00, one pro
            ' player and two others, none meeting the Tsex/TlastUpload test: 25 + 20 + 20 = 65.00.
            TtlFee = TtlFee + IIf(Tour.TentryFee < 0, 0, Tour.TentryFee) + IIf(Ispro(i, 0, 0), Tour.TProFee, 0) + IIf(Tour.Tsex(i) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0)
        Next i
        ' "###0.00" always keeps one integer digit and two decimals, so an empty roster shows
        ' "0.00".
        lblTtlReg.Text = Format(TtlFee, "###0.00")

        ' The stored percentage, not the box text, is written back, shown with at least two
        ' integer digits and one decimal, e.g. 7.5 shows as "07.5".
        txtPPrize.Text = Format(Tour.TPercPrize, "00.0")
        ' The players' share is the percentage of the Total-Fee, rounded to cents: 65.00 at 70 %
        ' gives 45.50.
        Prize = Math.Round(TtlFee * (Tour.TPercPrize / 100), 2)

        ' A bar-matched pot (TFree 999) adds as much as the players' share, so the added box
        ' follows it and cannot be typed in.
        If Tour.TFree = 999 Then
            ' The added money is overwritten on every call while TFree is 999, so the stored
            ' Tadded always equals the players' share then.
            Tour.Tadded = Prize
            txtAdded.Text = Format(Tour.Tadded, "###0.00")
            txtAdded.Enabled = False
        Else
            ' With any other TFree the box is reopened but its text is left as the user last set
            ' it.
            txtAdded.Enabled = True
        End If

        ' TRaceArr(5, 2) 0 adds the "Extra Fee +/-" to the payouts, 1 keeps it as a separate pot.
        Xtra = CountXtra()
        If Tour.TRaceArr(5, 2) = 0 Then
            lblPMpot.Text = ""
            lblPMpot.Visible = False
        Else
            lblPMpot.Text = "Separate Pot: " & DolSign & Format(Xtra, "0.00")
            lblPMpot.Visible = True
            ' Xtra is zeroed after the label is written so that the separate pot is shown but not
            ' counted a second time in the purse.
            Xtra = 0
        End If

        ' Purse = players' share + added money (a negative Tadded counts 0) + extra fee when it is
        ' not separate. Example: 45.50 + 50.00 + 0 gives "95.50".
        txtPurse.Text = Format(Prize + IIf(Tour.Tadded < 0, 0, Tour.Tadded) + Xtra, "###0.00")

        ' EnterPrize runs last, after txtPurse and the totals already hold their new values.
        EnterPrize()

        Exit Sub
TourStatErr:
        ErrorNotice(Err.Number, "TourStat")
        Resume Next
    End Sub

    ''' <summary>
    ''' Lists the roster in skill order, strongest first; players with no rating (0) end up at the
    ''' bottom and raise labWarnSkill. Seeded players keep their places. Refill rebuilds List2.
    ''' </summary>
    Public Sub SkillBubble(ByVal Refill As Boolean)
        On Error GoTo SkillErr
        Dim i, j, n, Cnt As Short
        ' Free lists, in roster order, the 1-based indices of the unseeded players; the sort below
        ' works on these positions only, so seeded records never move.
        Dim Free(128) As Short
        Dim NoSkill As Boolean

        Cnt = List2.Items.Count
        ' The selected player's name is remembered so that RefillList2 can select the same player
        ' again after the records change places; with no selection or Frame8 hidden nothing is
        ' reselected.
        If Frame8.Visible And SelectedRecord > 0 Then HoldPlay = Trim(Tour.TPlayName(SelectedRecord)) Else HoldPlay = ""

        ' A skill-ordered roster is drawn from its order, so a former randomize no longer fits.
        If Tour.Trandomized > 0 Then
            RC = MsgBox("Setup is set to ""Sort by Skill Level"", randomizing will be reset following this registration change.", 0, GameName)
            ' TRaceArr(3, 19) is cleared together with Trandomized, the same pair
            ' optRandomD_CheckedChanged clears.
            Tour.TRaceArr(3, 19) = 0
            Tour.Trandomized = 0
            ' The button caption carries the randomize count, so it reads "(0)" after the reset.
            Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
        End If

        ' One pass both gathers the unseeded positions and notes whether any registered player,
        ' seeded or not, has a skill of 0.
        For i = 1 To Cnt
            If Not Tour.Tseeded(i) Then
                n = n + 1
                Free(n) = i
            End If
            If Tour.Tskill(i) = 0 Then NoSkill = True
        Next i

        ' A bubble sort over the unseeded positions, highest Tskill first: each pass carries the
        ' lowest value to the last free position. Free keeps fixed indices, so the comparison
        ' relies on switchPlace exchanging the two records' data. Example: free skills 3, 7, 0
        ' become 7, 3, 0.
        For i = 1 To n - 1
            For j = 1 To n - i
                ' The strict "<" leaves equal skills in their current order, so ties keep their
                ' relative places.
                If Tour.Tskill(Free(j)) < Tour.Tskill(Free(j + 1)) Then Pool.switchPlace(Free(j), Free(j + 1), False)
            Next j
        Next i

        ' The warning needs at least one registration; an empty roster never shows it.
        labWarnSkill.Visible = NoSkill And Cnt > 0

        ' The records are reordered even without Refill; only the rebuild of List2 is left to the
        ' caller then.
        If Refill Then RefillList2()
        If panSplit.Visible Then SetSplitRandomIcon()

        Exit Sub
SkillErr:
        ErrorNotice(Err.Number, "SkillBubble")
        Resume Next
    End Sub

    ''' <summary>
    ''' Puts the roster back in registration order (TRegisterSeq) and rebuilds List2.
    ''' </summary>
    Private Sub RegistSeq()
        On Error GoTo RegistErr
        Dim i, j, Cnt As Short

        Cnt = List2.Items.Count
        ' A bubble sort by TRegisterSeq, lowest first, over every position including seeded ones;
        ' an empty or single-entry roster does nothing. Example: sequence 3, 1, 2 becomes 1, 2, 3.
        For i = 1 To Cnt - 1
            For j = 1 To Cnt - i
                If Tour.TRegisterSeq(j) > Tour.TRegisterSeq(j + 1) Then Pool.switchPlace(j, j + 1, False)
            Next j
        Next i
        labWarnSkill.Visible = False
        ' HoldPlay is not reset here, so the rebuild reselects whatever player it last named.
        RefillList2()

        Exit Sub
RegistErr:
        ErrorNotice(Err.Number, "RegistSeq")
        Resume Next
    End Sub

    ''' <summary>
    ''' Rebuilds List2 from the roster records (an empty Tsex ends it) and reselects the player
    ''' named in HoldPlay.
    ''' </summary>
    Private Sub RefillList2()
        Dim i As Short
        List2.Items.Clear()
        ' The roster is a solid block from record 1: the first record with Tsex 0 or less ends the
        ' list, and no more than 128 records are read.
        For i = 1 To 128
            If Tour.Tsex(i) > 0 Then
                List2.Items.Add(Pool.List2Adding(i))
            Else
                Exit For
            End If
        Next i
        If HoldPlay <> "" Then
            For i = 1 To List2.Items.Count
                ' The name is matched against characters 5 to 16 of the list line, trimmed, so
                ' this depends on the layout Pool.List2Adding produces; the first matching line
                ' wins.
                If Trim(Mid(List2.Items(i - 1).ToString, 5, 12)) = HoldPlay Then
                    List2.SelectedIndex = i - 1
                    ' List2Select is called directly after the index is set, so the player card
                    ' follows the reselection.
                    List2Select()
                    Exit For
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Shows the all-checked-in or the not-all-in icon from character 35 of each TWagerNote.
    ''' UpdateCard also refreshes the selected player's own check-in icon.
    ''' </summary>
    Public Sub SetAttendIcon(ByVal UpdateCard As Boolean)
        Dim Idx As Short = 1
        Dim AllIn As Boolean = True
        ' Records are checked from 1 until one has Tsex 0 or less or index 128 is passed; the
        ' first not checked in ends the walk. An empty roster leaves AllIn True, so the
        ' all-checked-in icon shows.
        Do Until Tour.Tsex(Idx) <= 0
            If Mid(Tour.TWagerNote(Idx), 35, 1) <> "1" Then
                AllIn = False
                Exit Do
            End If
            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop
        lblAttIn.Visible = AllIn
        lblAttOut.Visible = Not AllIn

        ' The card icons are touched only when asked and when a player is selected.
        If UpdateCard And SelectedRecord > 0 Then
            labCheckedIn.Visible = (Mid(Tour.TWagerNote(SelectedRecord), 35, 1) = "1")
            labCheckedOut.Visible = Not labCheckedIn.Visible
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks the option panel as chkLock says. Locked, the flyer covers the setup
    ''' options and is filled again on each call, so a change made while it shows is reflected.
    ''' FromLoad first sets chkLock from the saved Tour.Tlock.
    ''' </summary>
    Private Sub LockMe(ByVal FromLoad As Boolean)
        On Error GoTo LockErr
        If FromLoad Then
            ' SkipCode is raised while the saved value is put into chkLock, the same guard the
            ' handlers in this form test before acting.
            SkipCode = True
            chkLock.Checked = Tour.Tlock
            SkipCode = False
        End If

        ' Tour.Tlock follows the check box on every call, so it is kept in step whether the call
        ' came from loading or from a click.
        Tour.Tlock = chkLock.Checked
        picLock.Visible = chkLock.Checked
        picUnlock.Visible = Not chkLock.Checked

        If chkLock.Checked Then
            lblHall.Text = Trim(MyHall.Hall)
            lblAddress.Text = Trim(MyHall.HStreet)
            lblStaCount.Text = Trim(MyHall.HState) & " " & Trim(MyHall.Hcountry)
            lblTour.Text = Trim(Tour.Tname)
            lblFormat.Text = ReturnFormat(False)
            lblHandi.Text = ReturnHandicap()
            lblOpen.Text = ReturnOpenTo()
            lblDate.Text = ReturnDrawDate() & " @ " & ReturnDrawTime()
            lblFee.Text = ReturnFee()
            lblXfee.Text = ReturnXFee()
            lblPrize.Text = ReturnPrize()
            lblBreak.Text = ReturnBreak()
            lblCalc.Text = ReturnCalc()
            lblEntry.Text = ReturnEntry()
            lblAssign.Text = ReturnStartPosition()
            lblInquiry.Text = "Inquiry: " & Trim(MyHall.Inquiry)
            ' The phone line is area code and number, with " Ext: " and the extension added only
            ' when an extension is entered.
            lblPhone.Text = Trim(MyHall.HAreaCode) & " " & MyHall.Hnumber & IIf(Trim(MyHall.Hextension) <> "", " Ext: " & Trim(MyHall.Hextension), "")
            lblWebsite.Text = IIf(Trim(MyHall.HWeb) = "", "", "Web: " & Trim(MyHall.HWeb))
            lblEmail.Text = IIf(Trim(MyHall.Hemail) = "", "", "Email: " & Trim(MyHall.Hemail))
            panFlyer.Visible = True
            ' BringToFront keeps the flyer above the setup options it is meant to cover.
            panFlyer.BringToFront()
        Else
            panFlyer.Visible = False
        End If

        Exit Sub
LockErr:
        ErrorNotice(Err.Number, "LockMe")
        Resume Next
    End Sub

    ''' <summary>
    ''' Checks that the setup is complete before players, the database, the auction or the draw
    ''' are reached. An untitled setup is saved first. Quiet refuses without a message.
    ''' </summary>
    Private Function ValidTour(ByVal Quiet As Boolean) As Boolean
        Dim Msg As String = ""

        ' The checks run in setup order and only the first missing item is reported; later ones
        ' are found on the next call.
        ValidTour = False
        If Tour.Tsingle = 0 Then
            Msg = "Please select the tournament format (section 1)."
        ElseIf Tour.TGameType = 0 Then
            Msg = "Please select the game (section 2)."
        ElseIf Tour.TGameType = 4 And (Trim(Tour.TGameSType) = "" Or UCase(Trim(Tour.TGameSType)) = "NOT SET") Then
            Msg = "Please describe the game selected as ""other"" (section 2)."
        ElseIf Tour.EventDate = 0 Or Trim(Tour.TDrawTime) = "" Or Trim(Tour.TDrawTime) = "xx:xx xx" Then
            Msg = "Please set the date and the starting time of the event."
        ElseIf Not Tour.TMen And Not Tour.Twomen Then
            Msg = "Please select who may register, men and/or women (section 4)."
        ElseIf Not Tour.Tpro And Not Tour.Tamateur Then
            Msg = "Please select pro and/or amateur registrations (section 4)."
        ElseIf Tour.TentryFee < 0 Then
            Msg = "Please enter the entry fee (0.00 for a free event)."
        ElseIf Tour.Tmaxentry > 0 And Tour.TminEntry > Tour.Tmaxentry Then
            Msg = "The minimum registration (" & Tour.TminEntry & ") cannot exceed the maximum (" & Tour.Tmaxentry & ") in section 5."
        ElseIf Tour.Calcutta = 0 Then
            Msg = "Please select ""YES"" or ""NO"" in section """ & Label1.Text & """."
        ElseIf Tour.BreakPool = 0 Then
            Msg = "Please select ""YES"" or ""NO"" in section ""8) " & Tour.Tweb & """."
        ElseIf Tour.TRanMan = 0 Then
            Msg = "Please select the bracket assignment in section 9)."
        End If

        If Msg <> "" Then
            If Not Quiet Then RC = MsgBox(Msg, MsgBoxStyle.OkOnly, GameName)
            Exit Function
        End If

        ' InStr gives the position of "UNTITLED", any non-zero position counts as true, so the
        ' word anywhere in the name, in any letter case, triggers the save.
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
            If Not Quiet Then RC = MsgBox("Please save this new tournament setup before continuing..." & IIf(SetStringVal, "", vbCrLf & vbCrLf & "(Note: Credits are only deducted when the draw takes place.  You may create, save and/or delete unlimited number of tournaments without affecting your credits.)"), MsgBoxStyle.OkOnly, GameName)
            ' The save runs even when Quiet is set; a failed save leaves the result False.
            If Not Pool.SaveTour(False, False, False) Then Exit Function
        End If

        ValidTour = True
    End Function

    ''' <summary>
    ''' Closes the in-place rename box over the title. Cancel drops the typed name; otherwise the
    ''' event and its file take the new name.
    ''' </summary>
    Private Sub CancelRenaming(ByVal Cancel As Boolean)
        On Error GoTo RenameErr
        Dim NewName As String = Trim(txtRename.Text)
        Dim NewPath As String

        ' The box is hidden before anything else, so txtRename_LostFocus, which acts only while
        ' the box is visible, cannot call this a second time.
        txtRename.Visible = False
        ' A blank or unchanged name is handled as a cancel: nothing is renamed or saved.
        If Cancel Or NewName = "" Or NewName = Trim(Tour.Tname) Then Exit Sub

        ' The name becomes a file name with ".tmn" added, so characters not allowed in file names
        ' and any dot are refused.
        If NewName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Or InStr(NewName, ".") > 0 Then
            RC = MsgBox("""" & NewName & """ cannot be used as a tournament name.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' The new file stays in the current file's folder: "...\Old.tmn" becomes "...\New.tmn".
        NewPath = Path.Combine(Path.GetDirectoryName(Trim(Tour.TourFullPath)), NewName & ".tmn")
        ' An existing file of that name is never overwritten; the rename is refused instead.
        If File.Exists(NewPath) Then
            RC = MsgBox("A tournament named """ & NewName & """ already exists.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' File number 1 is closed before any of the files is moved.
        FileClose(1)
        If File.Exists(Trim(Tour.TourFullPath)) Then File.Move(Trim(Tour.TourFullPath), NewPath)
        ' The companion files are named after the full path plus a suffix, so "Old.tmn.rrc" moves
        ' to "New.tmn.rrc"; each move happens only if that file exists.
        If File.Exists(Trim(Tour.TourFullPath) & ".rrc") Then File.Move(Trim(Tour.TourFullPath) & ".rrc", NewPath & ".rrc")
        If File.Exists(Trim(Tour.TourFullPath) & ".rrb") Then File.Move(Trim(Tour.TourFullPath) & ".rrb", NewPath & ".rrb")

        ' All three name fields are updated together so that the title, the saved name and the
        ' path agree before the save.
        Tour.Tname = NewName
        Tour.TourName = NewName
        Tour.TourFullPath = NewPath
        Label32.Text = Trim(Tour.Tname) & "  / Settings"
        ' A showing flyer is filled again so its title carries the new name.
        If panFlyer.Visible Then LockMe(False)
        ' The setup is saved under the new path, and UpdateTourName runs after it.
        Pool.SaveTour(False, False, False)
        Pool.UpdateTourName()

        Exit Sub
RenameErr:
        ErrorNotice(Err.Number, "CancelRenaming")
    End Sub

    ''' <summary>
    ''' Run on leaving the option panel: an alternate event location (Tour.TupResults) with no
    ''' address line falls back to the hall's own location.
    ''' </summary>
    Private Sub CheckPin()
        ' Only the alternate location needs a check; the default location has nothing to fill in.
        If Not Tour.TupResults Then Exit Sub
        ' Only the 120 characters after the 12-character stamp are checked, so all three location
        ' lines must be blank for the fallback.
        If Trim(Mid(Tour.TgamingStamp, 13, 120)) = "" Then
            RC = MsgBox("No alternate event location was entered.  The event location returns to the default location (" & Trim(MyHall.Hall) & ").", MsgBoxStyle.OkOnly, GameName)
            ' optAltOFF is checked and Tour.TupResults is also set directly here, so the setting
            ' is cleared whether or not the option's handler stores it.
            optAltOFF.Checked = True
            Tour.TupResults = False
        End If
    End Sub

    ''' <summary>
    ''' Draws attention to a knockout level that has just become available: a pop and a short
    ''' highlight that Timer1 takes away.
    ''' </summary>
    Private Sub BoingRB(ByVal RB As RadioButton)
        ' A highlight still pending (Timer1 running) is undone first, so only one button is gold
        ' at a time and its colour is not lost.
        If Timer1.Enabled And Not RBPOP Is Nothing Then RBPOP.BackColor = RBPOPCOL
        RBPOP = RB
        ' The button's own colour is kept in RBPOPCOL so Timer1_Tick can put it back.
        RBPOPCOL = RB.BackColor
        RB.BackColor = Color.Gold
        PlaySound("pop.wav", False)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows or hides the break-pool contest status on the main screen, as chkBP says.
    ''' </summary>
    Private Sub BreakScreen()
        If chkBP.Checked Then
            UpdatePBreak(True)
            Pool.PanBreak.Visible = True
            Pool.PanBreak.BringToFront()
        Else
            Pool.PanBreak.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Manages the "missed bracket" options of the MOD format (RMB1 /16L to RMB4 /2L). Larger
    ''' brackets allow more: 16 entries only /2L, 32 adds /4L, 64 adds /8L and 128 adds /16L.
    ''' </summary>
    Private Sub DoMODGrim(Optional IsOff As Boolean = False)
        If IsOff = True Then
            RMB1.Enabled = False
            RMB2.Enabled = False
            RMB3.Enabled = False
            RMB4.Enabled = False
            Exit Sub
        End If

        ' With TRanMan 4 the entries are counted in pairs (70 registrations count as 35). Counts
        ' above 64 open /16L, /8L and /4L; 33 to 64 open /8L and /4L; 17 to 32 open /4L only; 16
        ' or fewer open none. Example: 40 registrations with TRanMan 1 fall in the "> 32" case.
        Select Case IIf(Tour.TRanMan = 4, Fix(List2.Items.Count / 2), List2.Items.Count)
            Case Is > 64
                ' The pop fires only for a button turning from disabled to enabled, outside
                ' loading and while the MOD panel shows.
                If Loading = False And RMB1.Enabled = False And panMOD.Visible = True Then BoingRB(RMB1)
                RMB1.Enabled = True
                RMB2.Enabled = True
                RMB3.Enabled = True
            Case Is > 32
                If Loading = False And RMB2.Enabled = False And panMOD.Visible = True Then BoingRB(RMB2)
                RMB1.Enabled = False
                RMB2.Enabled = True
                RMB3.Enabled = True
            Case Is > 16
                If Loading = False And RMB3.Enabled = False And panMOD.Visible = True Then BoingRB(RMB3)
                RMB1.Enabled = False
                RMB2.Enabled = False
                RMB3.Enabled = True
            Case Else
                RMB1.Enabled = False
                RMB2.Enabled = False
                RMB3.Enabled = False
        End Select
        ' /2L (RMB4) is open at every count.
        RMB4.Enabled = True

        ' A selection the bracket no longer allows returns to the default /2L.
        If Tour.Tsingle = 4 Then
            Dim TT As String = ""
            If RMB1.Enabled = False And RMB1.Checked Then
                TT = "/16L"
            ElseIf RMB2.Enabled = False And RMB2.Checked Then
                TT = "/8L"
            ElseIf RMB3.Enabled = False And RMB3.Checked Then
                TT = "/4L"
            End If
            If TT <> "" Then
                ' SkipCode guards the change to RMB4, and the stored choice TDefinition(6) is set
                ' to 4 directly.
                SkipCode = True
                RMB4.Checked = True
                SkipCode = False
                Tour.TDefinition(6) = 4
                RC = MsgBox("Your current " & ModName & " selection " & TT & " is no longer valid for this number of registrations and was returned to /2L.", , GameName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected player's database record, then refreshes the card and the list line.
    ''' </summary>
    Private Sub EditRecDat()
        On Error GoTo EditErr
        If SelectedRecord = 0 Then
            RC = MsgBox("Please select a player from the Roster listing.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' The edit stops here when Pool.CheckDatOpen returns True.
        If Pool.CheckDatOpen Then Exit Sub

        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor show before the search starts.
        Application.DoEvents()

        ' The record is looked up by alias, using the roster name of the selected player.
        SQLbase.radAlias.Checked = True
        SQLbase.TextBoxName.Text = Trim(Tour.TPlayName(SelectedRecord))
        SQLbase.SearchData()

        ' With exactly one hit its first cell is copied into lblIDgrid before GetIt(0) loads it.
        ' With several hits a notice is shown and the search form still opens; with none the edit
        ' stops.
        If SQLbase.SDGV.RowCount = 1 Then
            SQLbase.lblIDgrid.Text = SQLbase.SDGV.Rows(0).Cells(0).Value
            Application.DoEvents()
            SQLbase.GetIt(0)
        ElseIf SQLbase.SDGV.RowCount = 0 Then
            RC = MsgBox("Not able to retrieve " & Trim(Tour.TPlayName(SelectedRecord)) & " record.", , GameName)
            Cursor = Cursors.Default
            Exit Sub
        Else
            RC = MsgBox("Multiple " & Trim(Tour.TPlayName(SelectedRecord)) & " Alias record.", , GameName)
        End If

        Cursor = Cursors.Default
        SQLbase.Left = Me.Left
        SQLbase.Top = Me.Top
        ' The search form is modal; the card and the list line are refreshed only after it closes.
        SQLbase.ShowDialog()

        List2Select()
        UpList2(False)
        Exit Sub
EditErr:
        ' The cursor is restored here too, since an error can occur while the wait cursor is on.
        Cursor = Cursors.Default
        ErrorNotice(Err.Number, "EditRecDat")
    End Sub

    ''' <summary>
    ''' Creates the 128 draw-number labels (lblRMA, 1-based) on PicStart; tourUP places them.
    ''' A taken number is shown in ManSelectCol.
    ''' </summary>
    Private Sub LoadRM()
        Dim J As Short
        ' ReDim gives indices 0 to 128; index 0 is never created, so the labels are used 1-based,
        ' and Tag holds each label's draw number.
        ReDim lblRMA(128)
        For J = 1 To 128
            lblRMA(J) = New Label()
            With lblRMA(J)
                .Name = "lblRMA"
                .AutoSize = False
                .Width = 26
                .Height = 15
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleCenter
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Font = FontA7
                .Tag = J
            End With
            ' The labels are added without a position, which is set elsewhere.
            PicStart.Controls.Add(lblRMA(J))
        Next J
    End Sub

    ''' <summary>
    ''' Names the break-pool labels after the contest's own name (Tour.Tweb).
    ''' </summary>
    Private Sub RefreshMyBPlabel()
        lblED5.Text = Tour.Tweb & ":"
        If NewBP Then ToolTip1.SetToolTip(lblED5, "Show Rebate")
        ToolTip1.SetToolTip(lblBPmanager, "Show the " & Tour.Tweb & " status on the main screen")
        ToolTip1.SetToolTip(lblPBprint, Tour.Tweb & " report")
        ToolTip1.SetToolTip(labPBdraw, "Draw the " & Tour.Tweb & " tickets")
        ToolTip1.SetToolTip(lblResetPB, "Reset the " & Tour.Tweb & " draw")
    End Sub

    ''' <summary>
    ''' Shows the CHIP distribution held in TRaceArr(3, 3): 1 a fixed count (NUDchip, kept in
    ''' TRaceArr(3, 2)), 2 by skill, 3 by Fargo rating.
    ''' </summary>
    Private Sub SetChipOption()
        ' SkipCode keeps RBChip_CheckedChanged from writing the controls back into TRaceArr while
        ' they are being set.
        SkipCode = True
        ' Any value other than 2 or 3, including 0, shows as the fixed count.
        Select Case Tour.TRaceArr(3, 3)
            Case 2 : RBChip2.Checked = True
            Case 3 : RBChip3.Checked = True
            Case Else : RBChip1.Checked = True
        End Select
        ' Only a stored count inside NUDchip's range is applied; otherwise the control keeps its
        ' previous value.
        If Tour.TRaceArr(3, 2) >= NUDchip.Minimum And Tour.TRaceArr(3, 2) <= NUDchip.Maximum Then NUDchip.Value = Tour.TRaceArr(3, 2)
        SkipCode = False
        ' The count box is usable only with the fixed-count option.
        NUDchip.Enabled = RBChip1.Checked
        SetSKABchip()
    End Sub

    ''' <summary>
    ''' Sums up the registrations for the setup summary and the draw confirmation.
    ''' </summary>
    Private Sub SetLblRegist()
        ' Example: "Registered players: 12 (minimum 8 / maximum 32)"; Tteam switches the word to
        ' "teams".
        lblRegist.Text = "Registered " & IIf(Tour.Tteam, "teams", "players") & ": " & List2.Items.Count & " (minimum " & Tour.TminEntry & " / maximum " & Tour.Tmaxentry & ")"
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped on its first tick, so each BoingRB gives a single highlight.
        Timer1.Enabled = False
        If Not RBPOP Is Nothing Then RBPOP.BackColor = RBPOPCOL
    End Sub

    Private Sub cmdAssign_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAssign.Click
        AssignGo()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        RemovePlayer()
    End Sub

    Private Sub Label31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label31.Click
        RC = MsgBox("""Computed"" pays the places from the payout table, on the purse made of the percentage of the Total-Fee allocated to prize plus the money added.  ""Manual"" pays the amounts entered in the right-hand column.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub Label37_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label37.Click
        LabREADME_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Section 9) Assignment: OptRandom0 Random, 1 Manual Draw, 2 Split Bracket, 3 the DoubleID
    ''' pairing (TRanMan 1 to 4). A new assignment voids the former randomize.
    ''' </summary>
    Private Sub optRandomD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OptRandom0.CheckedChanged, OptRandom1.CheckedChanged, OptRandom2.CheckedChanged, OptRandom3.CheckedChanged
        Dim RB As RadioButton = CType(sender, RadioButton)
        ' Each change fires for the button losing its check too; only the newly checked one is
        ' handled, and nothing runs while loading or under SkipCode.
        If Not RB.Checked Or SkipCode Or LoadingTour Then Exit Sub

        ' The pairing takes no break-pool, auction or team (the reverse rules are in chkWhoD,
        ' optCalcD and OptBreakD).
        If RB Is OptRandom3 And (OptBreak0.Checked Or OptCalc0.Checked Or Tour.Tteam) Then
            RC = MsgBox("The " & DoubleID & " assignment is not available with " & IIf(Tour.Tteam, "Team play (section 4)", IIf(OptBreak0.Checked, "the " & Tour.Tweb, "the " & MyAuction)) & ".  Please select ""NO"" first.", MsgBoxStyle.OkOnly, GameName)
            ' The previous button is checked again from TRanMan under SkipCode, so this handler
            ' does not store it a second time: 2 returns to OptRandom1, 3 to OptRandom2, anything
            ' else to OptRandom0.
            SkipCode = True
            Select Case Tour.TRanMan
                Case 2 : OptRandom1.Checked = True
                Case 3 : OptRandom2.Checked = True
                Case Else : OptRandom0.Checked = True
            End Select
            SkipCode = False
            Exit Sub
        End If

        ' The buttons map in order to TRanMan 1 to 4; the final Else covers OptRandom3.
        If RB Is OptRandom0 Then
            Tour.TRanMan = 1
        ElseIf RB Is OptRandom1 Then
            Tour.TRanMan = 2
        ElseIf RB Is OptRandom2 Then
            Tour.TRanMan = 3
        Else
            Tour.TRanMan = 4
        End If

        Tour.TRaceArr(3, 19) = 0
        Tour.Trandomized = 0
        Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
        ' lblED3 shows for every assignment except the pairing.
        lblED3.Visible = (Tour.TRanMan <> 4)
        List2Header()
        SetSplitRandomIcon()
        TriggerSplitRandom()
        AdvisePlayer(False)
    End Sub

    Private Sub PictureBox16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox16.Click, lblPin.Click, lblPinW.Click
        ' The alternate lines are read as three 40-character fields starting at characters 13, 53
        ' and 93, the layout txtAlt_TextChanged writes.
        RC = MsgBox("Event location: " & IIf(Tour.TupResults, Trim(Mid(Tour.TgamingStamp, 13, 40)) & " " & Trim(Mid(Tour.TgamingStamp, 53, 40)) & " " & Trim(Mid(Tour.TgamingStamp, 93, 40)), Trim(MyHall.Hall) & ", " & Trim(MyHall.HStreet) & ", " & Trim(MyHall.HCity)) & vbCrLf & vbCrLf & "Select ""Alternate"" and enter up to 3 lines to publish an event held away from the hall.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PictureBox17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox17.Click
        RC = MsgBox("The Buy-Back is offered to a player at elimination.  In the CHIP format, the buy-back gives either 50% more CHIP, or 1 final Do-or-Die CHIP.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PictureBox2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox2.Click, lblSched.Click
        ' The message depends on ScheduleOK(): the start time and scheduling state, or a conflict
        ' notice.
        If ScheduleOK() Then
            RC = MsgBox("Start: " & ReturnDrawDate() & " @ " & ReturnDrawTime() & vbCrLf & "Scheduling " & IIf(Tour.EnableScheduling, "on.", "off."), MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox("The starting time causes conflict in your scheduling.  Open ""Scheduling Manager"" for detail.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub

    Private Sub RBBuyBack_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RB50.CheckedChanged, RBOne.CheckedChanged
        If Not CType(sender, RadioButton).Checked Or LoadingTour Or SkipCode Then Exit Sub
        ' TRaceArr(3, 16) is 0 for the 50 % option and 1 for the single final CHIP.
        Tour.TRaceArr(3, 16) = IIf(RB50.Checked, 0, 1)
        AdvisePlayer(False)
    End Sub

    ''' <summary>
    ''' Computed (PayData, from the payout table) or manual (PayManData, the txtPZ boxes) payouts.
    ''' </summary>
    Private Sub RBPay_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBman.CheckedChanged, RBcomp.CheckedChanged
        If Not CType(sender, RadioButton).Checked Or LoadingTour Or SkipCode Then Exit Sub
        ' A closed tournament puts the buttons back from the stored TpayManual under SkipCode and
        ' keeps the payout mode.
        If Tour.Tclose Then
            RC = MsgBox("This tournament is now closed and compiled.  No modification allowed to Payout.", MsgBoxStyle.OkOnly, GameName)
            SkipCode = True
            RBman.Checked = Tour.TpayManual
            RBcomp.Checked = Not Tour.TpayManual
            SkipCode = False
            Exit Sub
        End If
        ' The mode is stored first, so SetPZ opens or greys the boxes and TourStat recomputes with
        ' the new mode.
        Tour.TpayManual = RBman.Checked
        SetPZ()
        TourStat()
        AdvisePlayer(False)
    End Sub

    ''' <summary>
    ''' The manual boxes are open only with manual payouts.
    ''' </summary>
    Private Sub SetPZ()
        ' The thirteen boxes txtPZ0 to txtPZ12 are opened or greyed together.
        For Each T As TextBox In New TextBox() {txtPZ0, txtPZ1, txtPZ2, txtPZ3, txtPZ4, txtPZ5, txtPZ6, txtPZ7, txtPZ8, txtPZ9, txtPZ10, txtPZ11, txtPZ12}
            T.Enabled = Tour.TpayManual
            T.BackColor = IIf(Tour.TpayManual, Color.White, Color.Gainsboro)
        Next
    End Sub

    Private Sub txtPZ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPZ0.Click, txtPZ1.Click, txtPZ2.Click, txtPZ3.Click, txtPZ4.Click, txtPZ5.Click, txtPZ6.Click, txtPZ7.Click, txtPZ8.Click, txtPZ9.Click, txtPZ10.Click, txtPZ11.Click, txtPZ12.Click
        ' Home then Shift+End selects the whole entry, so typing replaces it.
        System.Windows.Forms.SendKeys.Send("{home}+{End}")
    End Sub

    Private Sub txtPZ_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPZ0.Enter, txtPZ1.Enter, txtPZ2.Enter, txtPZ3.Enter, txtPZ4.Enter, txtPZ5.Enter, txtPZ6.Enter, txtPZ7.Enter, txtPZ8.Enter, txtPZ9.Enter, txtPZ10.Enter, txtPZ11.Enter, txtPZ12.Enter
        If Tour.Tclose Then
            RC = MsgBox("This tournament is now closed And compiled.  No modification allowed To Payout.", MsgBoxStyle.OkOnly, GameName)
            ' Focus is moved away to picGuard, so the box cannot be edited once the tournament is
            ' closed.
            picGuard.Focus()
            Exit Sub
        End If
        System.Windows.Forms.SendKeys.Send("{home}+{End}")
    End Sub

    Private Sub txtPZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPZ0.KeyPress, txtPZ1.KeyPress, txtPZ2.KeyPress, txtPZ3.KeyPress, txtPZ4.KeyPress, txtPZ5.KeyPress, txtPZ6.KeyPress, txtPZ7.KeyPress, txtPZ8.KeyPress, txtPZ9.KeyPress, txtPZ10.KeyPress, txtPZ11.KeyPress, txtPZ12.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Comma says the decimal separator is a comma: a typed period becomes a comma, and
        ' otherwise a typed comma becomes a period, so either key gives the separator in use.
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        ' Enter or Esc leaves the box by focusing picGuard, which raises Leave and stores the
        ' value.
        If KeyAscii = 13 Or KeyAscii = 27 Then
            If Me.Visible Then picGuard.Focus()
            KeyAscii = 0
        ElseIf (KeyAscii <= 47 Or KeyAscii >= 58) And KeyAscii <> 46 And KeyAscii <> 44 And KeyAscii <> 8 Then
            RC = MsgBox("Only Digits And the Decimal separator are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A zeroed key is marked handled, so nothing is typed.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Stores the manual payout of the box; txtPZn is place n (0-based, as PayManData).
    ''' </summary>
    Private Sub txtPZ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPZ0.Leave, txtPZ1.Leave, txtPZ2.Leave, txtPZ3.Leave, txtPZ4.Leave, txtPZ5.Leave, txtPZ6.Leave, txtPZ7.Leave, txtPZ8.Leave, txtPZ9.Leave, txtPZ10.Leave, txtPZ11.Leave, txtPZ12.Leave
        Dim Box As TextBox = CType(eventSender, TextBox)
        ' The place number is read from the box name after "txtPZ": "txtPZ12" gives 12.
        Dim i As Short = CShort(Mid(Box.Name, 6))
        ' A value outside 0 to 99999 is not stored, and the box is reset from the stored value
        ' below.
        If Pool.FixC(Box.Text) < 0 Or Pool.FixC(Box.Text) > 99999 Then
            RC = MsgBox("A payout must be between 0 and 99999.  Now resetting previous value...", MsgBoxStyle.OkOnly, GameName)
        ElseIf Tour.PayManData(i) <> Pool.FixC(Box.Text) Then
            Tour.PayManData(i) = Pool.FixC(Box.Text)
            If Tour.TpayManual And Not LoadingTour Then AdvisePlayer(False)
        End If
        ' The box is always rewritten from the stored value, so "12.5" shows as "12.50" and a
        ' refused entry is undone.
        Box.Text = Format(Tour.PayManData(i), "0.00")
    End Sub

    Private Sub txtPZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPZ0.TextChanged, txtPZ1.TextChanged, txtPZ2.TextChanged, txtPZ3.TextChanged, txtPZ4.TextChanged, txtPZ5.TextChanged, txtPZ6.TextChanged, txtPZ7.TextChanged, txtPZ8.TextChanged, txtPZ9.TextChanged, txtPZ10.TextChanged, txtPZ11.TextChanged, txtPZ12.TextChanged
        ' Only typing in the focused box marks a pending save; text set by code in an unfocused
        ' box does not.
        If Not LoadingTour And CType(eventSender, TextBox).Focused Then NeedSave = True
    End Sub

    Private Sub cmbBreak_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBreak.SelectedIndexChanged
        ' Index -1 (no selection) is ignored along with loading and SkipCode.
        If LoadingTour Or SkipCode Or cmbBreak.SelectedIndex = -1 Then Exit Sub
        Tour.TbreakWinner = cmbBreak.Text
        lblBreakWin.Text = Trim(cmbBreak.Text)
        ' The items led by blanks ("   Shoot-Out", "   <Not Won>") mean no winner yet.
        If Mid(cmbBreak.Text, 1, 2) <> "  " Then
            ' A real winner swaps the combo for the label; lblBreakWin_Click brings the combo
            ' back.
            cmbBreak.Visible = False
            lblBreakWin.Visible = True
        End If
        If NewBP Then UpdatePBreak(False)
    End Sub

    Private Sub lblBreakWin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBreakWin.Click
        ' The combo is reopened only while BreakPool is 1, the value LoadTour shows as OptBreak0.
        If Tour.BreakPool = 1 Then
            lblBreakWin.Visible = False
            cmbBreak.Visible = True
            cmbBreak.Focus()
        End If
    End Sub

    Private Sub labHouseCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labHouseCut.Click
        If labHouseCut.Enabled Then
            cmbHouseCut.Visible = True
            cmbHouseCut.Focus()
        End If
    End Sub

    Private Sub cmbHouseCut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHouseCut.SelectedIndexChanged
        If SkipCode Or LoadingTour Then Exit Sub
        ' CheckBpot runs with the new selection before the combo is hidden again.
        CheckBpot(True)
        cmbHouseCut.Visible = False
    End Sub

    Private Sub cmbHouseCut_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHouseCut.Leave
        ' Leaving the combo always hides it, so it shows only while in use.
        cmbHouseCut.Visible = False
    End Sub

    Private Sub labPig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labPig.MouseDown
        ' The left button shows the current pot; any other button opens the break-pool manager
        ' when NewBP is set.
        If e.Button = MouseButtons.Left Then
            RC = MsgBox("Current " & Tour.Tweb & " pot: " & lblBPool.Text, MsgBoxStyle.OkOnly, GameName)
        ElseIf NewBP Then
            lblBPmanager_Click(sender, e)
        End If
    End Sub

    Private Sub labR5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labR5.Click
        RC = MsgBox("Computed payouts are rounded to the nearest 5.  Current difference between the purse and the payouts: " & Format(HouseAbsorb, "0.00"), MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub labRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labRR.Click
        RC = MsgBox("The Playing-Schedule and Handicap/Scoring selection for the Round-Robin format are set from the main Round-Robin Settings-Window, accessible from the bracket after the initial draw.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub lblAtt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAttIn.Click, lblAttOut.Click
        ' Focus moves to picGuard and CheckInFromPool is set False before the check-in window
        ' opens; afterwards both the summary and the card icons are refreshed.
        picGuard.Focus()
        CheckInFromPool = False
        frmAttend.ShowDialog()
        SetAttendIcon(True)
    End Sub

    Private Sub lblEloMe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEloMe.Click
        RC = MsgBox("The Elo-Rating shown is the one recorded at registration.  It is self-adjusting, and updated at event's completion.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub lblUnderRank_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblUnderRank.Click
        RC = MsgBox("An Under-Ranked Alert currently exist for this player.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    ''' <summary>
    ''' Default (hall) or alternate event location: Tour.TupResults, lines kept in TgamingStamp.
    ''' </summary>
    Private Sub optAlt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optAltON.CheckedChanged, optAltOFF.CheckedChanged
        ' Only the newly checked option acts; the location boxes are enabled even while loading so
        ' they match the stored choice.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        txtAlt1.Enabled = optAltON.Checked
        txtAlt2.Enabled = optAltON.Checked
        txtAlt3.Enabled = optAltON.Checked
        lblAltLoc.Enabled = optAltON.Checked
        If LoadingTour Or SkipCode Then Exit Sub
        ' The choice is stored only outside loading and SkipCode, and choosing Alternate moves the
        ' cursor to the first line.
        Tour.TupResults = optAltON.Checked
        If optAltON.Checked Then txtAlt1.Focus()
        AdvisePlayer(False)
    End Sub

    Private Sub txtAlt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlt1.TextChanged, txtAlt2.TextChanged, txtAlt3.TextChanged
        If LoadingTour Then Exit Sub
        ' Characters 1-12 stay the gaming stamp; the three 40-character location lines follow.
        Tour.TgamingStamp = Mid(Tour.TgamingStamp & Space(12), 1, 12) & Mid(Trim(txtAlt1.Text), 1, 40).PadRight(40) & Mid(Trim(txtAlt2.Text), 1, 40).PadRight(40) & Mid(Trim(txtAlt3.Text), 1, 40).PadRight(40)
    End Sub

    ''' <summary>
    ''' The rules lines, Tour.Trules(1 to 5), 40 characters each.
    ''' </summary>
    Private Sub txtAI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAI1.TextChanged, txtAI2.TextChanged, txtAI3.TextChanged, txtAI4.TextChanged, txtAI5.TextChanged
        If LoadingTour Then Exit Sub
        Dim Box As TextBox = CType(eventSender, TextBox)
        ' The rule number comes from the box name after "txtAI" ("txtAI3" gives 3); the text is
        ' trimmed and cut to 40 characters.
        Tour.Trules(CShort(Mid(Box.Name, 6))) = Mid(Trim(Box.Text), 1, 40)
    End Sub

    Private Sub txtLine_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAI1.KeyPress, txtAI2.KeyPress, txtAI3.KeyPress, txtAI4.KeyPress, txtAI5.KeyPress, txtAlt1.KeyPress, txtAlt2.KeyPress, txtAlt3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter moves to the next line; quotes are dropped.
        If KeyAscii = 13 Then
            ' SelectNextControl moves forward through tab stops, nested controls included, and
            ' wraps from the last to the first.
            Me.SelectNextControl(CType(eventSender, Control), True, True, True, True)
            KeyAscii = 0
        ElseIf KeyAscii = 34 Or KeyAscii = 39 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The pencil opens the rename box over the title, holding the event's name.
    ''' </summary>
    Private Sub labPen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labPen.Click
        ' An untitled setup must be saved before renaming, the same rule ValidTour applies before
        ' continuing.
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
            RC = MsgBox("Please save this new tournament setup before renaming it.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' The box opens with the current name fully selected, so typing replaces it.
        txtRename.Text = Trim(Tour.Tname)
        txtRename.Visible = True
        txtRename.BringToFront()
        txtRename.Focus()
        txtRename.SelectAll()
    End Sub

    Private Sub txtRename_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRename.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter commits the name, Esc drops it, and quotes cannot be typed.
        If KeyAscii = 13 Then
            CancelRenaming(False)
            KeyAscii = 0
        ElseIf KeyAscii = 27 Then
            CancelRenaming(True)
            KeyAscii = 0
        ElseIf KeyAscii = 34 Or KeyAscii = 39 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtRename_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRename.LostFocus
        ' Leaving the box while it still shows counts as a cancel.
        If txtRename.Visible Then CancelRenaming(True)
    End Sub

    ''' <summary>
    ''' Section 5): the combos list 2 to 128 (cmbEntry has a placeholder at index 0).
    ''' </summary>
    Private Sub cmbMinEntry_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMin.SelectedIndexChanged, cmbEntry.SelectedIndexChanged
        If SkipCode Or LoadingTour Then Exit Sub
        ' Val of the placeholder gives 0, which is ignored; "16" stores 16. Both combos are read
        ' whenever either changes.
        If Val(cmbMin.Text) > 0 Then Tour.TminEntry = Val(cmbMin.Text)
        If Val(cmbEntry.Text) > 0 Then Tour.Tmaxentry = Val(cmbEntry.Text)
        SetLblRegist()
        AdvisePlayer(False)
    End Sub

    Private Sub chkSeed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSeed.CheckedChanged
        ' Nothing is stored without a selected player or under SkipCode.
        If SkipCode Or SelectedRecord = 0 Then Exit Sub
        ' Seeding is frozen after the draw; the box is put back under SkipCode.
        If Tour.Tstatus > 0 Then
            SkipCode = True
            chkSeed.Checked = Tour.Tseeded(SelectedRecord)
            SkipCode = False
            RC = MsgBox("The draw already took place.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Seeding is stored for the selected record and the list line is refreshed.
        Tour.Tseeded(SelectedRecord) = chkSeed.Checked
        UpList2(False)
    End Sub

    ''' <summary>
    ''' Section 11) CHIP distribution: TRaceArr(3, 3) 1 fixed count (TRaceArr(3, 2) from NUDchip),
    ''' 2 by skill, 3 by Fargo rating.
    ''' </summary>
    Private Sub RBChip_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBChip1.CheckedChanged, RBChip2.CheckedChanged, RBChip3.CheckedChanged, NUDchip.ValueChanged
        If SkipCode Or LoadingTour Then Exit Sub
        ' NUDchip's ValueChanged passes this test because its sender is not a RadioButton; for the
        ' radio buttons only the newly checked one acts.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        If RBChip2.Checked Then
            Tour.TRaceArr(3, 3) = 2
        ElseIf RBChip3.Checked Then
            Tour.TRaceArr(3, 3) = 3
        Else
            Tour.TRaceArr(3, 3) = 1
        End If
        ' The NUDchip count is stored whatever the option, so it is kept for a later switch back
        ' to the fixed count.
        Tour.TRaceArr(3, 2) = NUDchip.Value
        NUDchip.Enabled = RBChip1.Checked
        AdvisePlayer(False)
    End Sub

    ''' <summary>
    ''' Shows the tournament in memory (Tour) on the setup controls, as it was saved or made new.
    ''' LoadingTour keeps the handlers that the controls raise from prompting or saving.
    ''' </summary>
    Public Sub LoadTour()
        On Error GoTo LoadErr
        ' LoadingTour stays raised for the whole fill, and SkipCode is cleared so no stale guard
        ' is left set.
        LoadingTour = True
        SkipCode = False
        Label32.Text = Trim(Tour.Tname) & "  / Settings"
        ' Only the button matching TRanMan is checked; a TRanMan of 0 leaves the buttons as they
        ' were.
        If Tour.TRanMan = 1 Then OptRandom0.Checked = True
        If Tour.TRanMan = 2 Then OptRandom1.Checked = True
        If Tour.TRanMan = 3 Then OptRandom2.Checked = True
        If Tour.TRanMan = 4 Then OptRandom3.Checked = True
        Select Case Tour.Tsingle
            Case 1 : OptSD0.Checked = True
            Case 2 : OptSD1.Checked = True
            Case 3 : OptSD2.Checked = True
            Case 4 : OptSD3.Checked = True
            ' Tsingle 5 is shared by four buttons, chosen by TRaceArr(3, 1), then TRaceArr(3, 2),
            ' then TRaceArr(3, 9), in that order.
            Case 5
                If Tour.TRaceArr(3, 1) = 0 Then
                    OptSD4.Checked = True
                ElseIf Tour.TRaceArr(3, 2) = 0 Then
                    OptSD5.Checked = True
                ElseIf Tour.TRaceArr(3, 9) = 1 Then
                    OptSD7.Checked = True
                Else
                    OptSD6.Checked = True
                End If
        End Select
        Select Case Tour.TGameType
            Case 1 : OptType0.Checked = True
            Case 2 : OptType1.Checked = True
            Case 3 : OptType2.Checked = True
            Case 4 : OptType3.Checked = True
        End Select
        txtOther.Text = Trim(Tour.TGameSType)
        ' Each flag only checks its box when true; a false flag leaves that box as it was.
        If Tour.TMen Then chkWho0.Checked = True
        If Tour.Twomen Then chkWho1.Checked = True
        If Tour.Tpro Then chkWho2.Checked = True
        If Tour.Tamateur Then chkWho3.Checked = True
        If Tour.Tteam Then chkWho4.Checked = True
        ' The date picker is set only when an event date is stored.
        If Tour.EventDate > 0 Then SetDTP()
        ' IndexOf returns -1 for a time not in the list, which leaves no time selected.
        cmbTime.SelectedIndex = cmbTime.Items.IndexOf(Trim(Tour.TDrawTime))
        ' cmbMin's first item is 2, so a minimum of 8 selects index 6; cmbEntry has a placeholder
        ' at 0, so a maximum of 32 selects index 31. Values outside 2 to 128 are not shown.
        If Tour.TminEntry >= 2 And Tour.TminEntry <= 128 Then cmbMin.SelectedIndex = Tour.TminEntry - 2
        If Tour.Tmaxentry >= 2 And Tour.Tmaxentry <= 128 Then cmbEntry.SelectedIndex = Tour.Tmaxentry - 1
        If Tour.Calcutta = 1 Then OptCalc0.Checked = True
        If Tour.Calcutta = 2 Then OptCalc1.Checked = True
        If Tour.BreakPool = 1 Then OptBreak0.Checked = True
        If Tour.BreakPool = 2 Then OptBreak1.Checked = True
        ' TRaceArr(3, 15) is used directly as the house-cut index and also names the label through
        ' HouseCutPer.
        cmbHouseCut.SelectedIndex = Tour.TRaceArr(3, 15)
        labHouseCut.Text = HouseCutPer(Tour.TRaceArr(3, 15))
        ' TProCutOut starts at 1, so level 1 selects index 0.
        cmbTlevel.SelectedIndex = Tour.TProCutOut - 1
        lblBC.Text = Tour.TRandoBreak
        ' A negative fee, the unset value ValidTour refuses, shows as an empty box.
        txtFee.Text = IIf(Tour.TentryFee < 0, "", Format(Tour.TentryFee, "###0.00"))
        txtGreen.Text = Format(Tour.TgreenFee, "###0.00")
        txtPro.Text = Format(Tour.TProFee, "###0.00")
        txtAdded.Text = Format(IIf(Tour.Tadded < 0, 0, Tour.Tadded), "###0.00")
        txtBreakCost.Text = Format(Tour.TBreakFee, "##0.00")
        txtCurPot.Text = Format(Tour.TBreakPOT, "###0.00")
        ' A drawn number of -1 shows as an empty box.
        Text1.Text = IIf(Tour.TbreakDrawn = -1, "", CStr(Tour.TbreakDrawn))
        txtBBACK.Text = IIf(Tour.Flow > 0, CStr(Tour.Flow), "")
        txtAI1.Text = Trim(Tour.Trules(1))
        txtAI2.Text = Trim(Tour.Trules(2))
        txtAI3.Text = Trim(Tour.Trules(3))
        txtAI4.Text = Trim(Tour.Trules(4))
        txtAI5.Text = Trim(Tour.Trules(5))
        txtPublic.Text = Trim(Tour.TpublicNote)
        ' HoldPlay is cleared so the refilled list selects no player.
        HoldPlay = ""
        RefillList2()
        ' LockMe(True) sets chkLock from the saved Tour.Tlock and fills the flyer when locked.
        LockMe(True)
        LoadingTour = False
        ' TourStat runs last, once LoadingTour is lowered, and rewrites txtPPrize and the totals
        ' from the stored values.
        TourStat()
        Exit Sub
LoadErr:
        ErrorNotice(Err.Number, "LoadTour")
        ' An error in one control is reported and the fill continues with the next statement.
        Resume Next
    End Sub

End Class
