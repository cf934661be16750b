' Event handlers and helpers for a race and handicap settings form, covering table editing, saving
' defaults and per-match Fair-Match races. Edits to the grid, spinner or flavour buttons light
' btnSelect to offer applying the change to the current table. They also light btnDefault, which
' copies the shown table into MyHall and calls SaveHall. For one match, txtFM1/txtFM2 hold a typed
' race. SetFairMatch writes it into Tour.MachStartAt(CardData.MatchNumber) from character 43
' onward, UpdateSpot turns it into spot values on CardData, and UpdateRaceField colours the boxes
' and shows win odds. WrapMatch gates navigation while an edited race is still unsaved.
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets each flavour label act as a clickable caption; setting Checked raises CheckedChanged,
    ''' so the click flows into optFlavour_CheckedChanged.
    ''' </summary>
    Private Sub lblFlavor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFRHOT.Click, lblFRMILD.Click, lblFRMED.Click
        Select Case CType(sender, Label).Name
            Case "lblFRHOT"
                rbHot.Checked = True
            Case "lblFRMED"
                rbMED.Checked = True
            Case "lblFRMILD"
                rbMILD.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs only in SollevelFR mode, and only when the combo shows the tournament's pass table
    ''' (Tour.TPassTable).
    ''' </summary>
    Private Sub optFlavour_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbHot.CheckedChanged, rbMILD.CheckedChanged, rbMED.CheckedChanged
        If SollevelFR Then
            picGuard.Focus()
            ' CheckedChanged fires both for the button being cleared and the one being set, so the
            ' Checked test handles only the newly selected button.
            If CType(sender, RadioButton).Checked AndAlso (cmbRace.SelectedIndex = Tour.TPassTable) Then
                'If cuurent Table for the match is NOT the select match...allow to change the flavouu
                If (rbHot.Checked And Not Tour.TRaceArr(3, 21) = 1) Or (rbMED.Checked And Not Tour.TRaceArr(3, 21) = 2) Or (rbMILD.Checked And Not Tour.TRaceArr(3, 21) = 3) Then
                    ' The warning appears only when at least one match has ended (CountMatchEnded
                    ' above zero); before that, the level changes silently.
                    If CountMatchEnded > 0 Then
                        RC = MsgBox("Changing the Fairmatch Level mid-tournament will update the races for all uncompleted matches.  Ensure all players agree to the changes!", MsgBoxStyle.OkOnly, GameName)
                    End If
                    btnSelect.Text = "Apply changes to " & SelText
                    btnSelect.BackColor = Color.Yellow
                    btnSelect.Enabled = True
                    btnSelect.Visible = True
                Else
                    btnSelect.BackColor = Color.FromArgb(224, 224, 224)
                    btnSelect.Enabled = False
                    btnSelect.Text = "Select Current Table for " & SelText
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps btnSelect and btnDefault in step with the min-race spinner as the user moves it.
    ''' </summary>
    Private Sub numDown1_ValueChanged(sender As Object, e As EventArgs) Handles numDown1.ValueChanged
        ' Moving back to the tournament's own value greys btnSelect out, but only if a pass table
        ' exists (TPassTable not -1) and it is the one being shown.
        If numDown1.Value = Tour.TPassMinRace1 Then
            If Tour.TPassTable <> -1 Then  'Not created anew
                If cmbRace.SelectedIndex = Tour.TPassTable Then
                    btnSelect.BackColor = Color.FromArgb(224, 224, 224)
                    btnSelect.Enabled = False
                End If
            End If
        Else
            'Master Query sets Table to -1, but that is already disabled anyway.
            If cmbRace.SelectedIndex = Tour.TPassTable Then
                ' When Tour.Tsingle is 5 and FromRRsheet is positive, a differing value always
                ' offers "Apply changes"; otherwise the offer depends on TourRace.
                If (Tour.Tsingle = 5) And (FromRRsheet > 0) Then
                    btnSelect.Text = "Apply changes to " & SelText
                    btnSelect.BackColor = Color.Yellow
                    btnSelect.Enabled = True
                    btnSelect.Visible = True
                Else
                    'Simply showing this table ready to curr table if not already is
                    If TourRace Then
                        btnSelect.Text = "Apply changes to " & SelText
                        btnSelect.BackColor = Color.Yellow
                        btnSelect.Enabled = True
                        btnSelect.Visible = True
                    End If
                End If
            End If
        End If

        ' Index 1 is the table that btnDefault saves from numDown1, so LoadHand is called only
        ' while that table is shown.
        If cmbRace.SelectedIndex = 1 Then LoadHand(1, False, True)

        ' btnDefault stays lit while the spinner differs from the saved hall default; for example,
        ' a default of 3 with the spinner at 4 enables it, and returning to 3 greys it again.
        If numDown1.Value <> MyHall.PassMinRace1 Then
            btnDefault.Enabled = True
            btnDefault.BackColor = Color.Lime
        Else
            btnDefault.BackColor = Color.FromArgb(224, 224, 224)
            btnDefault.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stores whatever table the combo shows as the hall default, then persists it with SaveHall.
    ''' </summary>
    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Dim A, B As Short
        ' DoEvents lets the form repaint after HideText before the copying loops run.
        HideText()
        Application.DoEvents()
        Select Case cmbRace.SelectedIndex
            Case 5 To 7 'Cust Handicaps
                ' HT is read 1-based as a 10 by 10 grid; indexes 5, 6 and 7 each go to their own
                ' CustHand array.
                For A = 1 To 10
                    For B = 1 To 10
                        Select Case cmbRace.SelectedIndex
                            Case 5
                                MyHall.CustHand1(A, B) = HT(A, B).Text
                            Case 6
                                MyHall.CustHand2(A, B) = HT(A, B).Text
                            Case 7
                                MyHall.CustHand3(A, B) = HT(A, B).Text
                        End Select
                    Next B
                Next A
            Case 8 To 10 'CustNotches
                ' Notch tables keep a single column, so only HT(A, 1) of each row is copied.
                For A = 1 To 10
                    Select Case cmbRace.SelectedIndex
                        Case 8
                            MyHall.CustScore1(A) = HT(A, 1).Text
                        Case 9
                            MyHall.CustScore2(A) = HT(A, 1).Text
                        Case 10
                            MyHall.CustScore3(A) = HT(A, 1).Text
                    End Select
                Next A
            Case 11 'Custom Open
                For A = 1 To 10
                    For B = 1 To 10
                        MyHall.CustOpen(A, B) = HT(A, B).Text
                    Next B
                Next A
            Case 12 'Common Hcp in show table
                For A = 1 To 10
                    For B = 1 To 10
                        MyHall.HcpTable2(A, B) = HT(A, B).Text
                    Next B
                Next A
            Case 13 'SpotTable
                For A = 1 To 10
                    For B = 1 To 10
                        MyHall.HcpTable3(A, B) = HT(A, B).Text
                    Next B
                Next A
            ' Indexes 1 and 4 store a single control value instead of a grid; indexes outside the
            ' cases copy nothing but still reach SaveHall.
            Case 1 'Min Race for Fair Match Pass
                MyHall.PassMinRace1 = numDown1.Value
            Case 4
                MyHall.PassTune1 = TB1.Value
        End Select
        ' The button is greyed out after saving, since the shown values now equal the defaults.
        btnDefault.BackColor = Color.FromArgb(224, 224, 224)
        btnDefault.Enabled = False
        SaveHall()
    End Sub

    ''' <summary>
    ''' Marks the shown table as changed whenever a grid cell's text is edited.
    ''' </summary>
    Private Sub txtGrid_TextChanged(sender As Object, e As EventArgs) Handles txtGrid.TextChanged
        ' While SkipCode is set the handler does nothing, so text written by code does not light
        ' the buttons.
        If SkipCode Then Exit Sub
        ' With Tsingle 5 and a positive FromRRsheet, the pass table is looked up per sheet in
        ' TourRR.TPassTable instead of Tour.TPassTable.
        If (Tour.Tsingle = 5) And (FromRRsheet > 0) Then
            If TourRace And TourRR.TPassTable(FromRRsheet) = cmbRace.SelectedIndex Then 'Showing the pass-table
                btnSelect.Text = "Apply changes to " & SelText
                btnSelect.BackColor = Color.Yellow
                btnSelect.Enabled = True
                btnSelect.Visible = True
            End If
        Else
            If TourRace And Tour.TPassTable = cmbRace.SelectedIndex Then 'Showing the pass-table
                btnSelect.Text = "Apply changes to " & SelText
                btnSelect.BackColor = Color.Yellow
                btnSelect.Enabled = True
                btnSelect.Visible = True
            End If
        End If
        ' btnDefault is lit on every edit, even when the edited table is not the pass table.
        btnDefault.Enabled = True
        btnDefault.BackColor = Color.Lime
    End Sub

    Private Sub lblHandiHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHandiHtml.Click
        HandToHTML()
    End Sub

    Private Sub lblWhere_Click(sender As Object, e As EventArgs) Handles lblWhere.Click
        ' InStr gives the match position, and any nonzero position counts as True, so the check is
        ' case-insensitive through UCase.
        If InStr(UCase(lblWhere.Text), "DEFAULT") Then
            RC = MsgBox("All tournaments closed.  Any adjustments made to the tables can only be saved as ""Default"" for future tournament.", MsgBoxStyle.OkOnly, GameName)
        Else
            ' The message depends on Tsingle and TRaceArr(3, 1): "current Round", "current
            ' session" or "current tournament".
            If (Tour.Tsingle = 5) And (Tour.TRaceArr(3, 1) = 0) Then
                RC = MsgBox("Handicap settings for " & lblWhere.Text & ". Any adjustments made to the tables can be applied to the current Round, and/or save as ""Default"" for future event.", MsgBoxStyle.OkOnly, GameName)
            Else
                If Tour.TRaceArr(3, 1) <> 0 Then
                    RC = MsgBox("Any adjustments made to the tables can be applied to the current session, and/or save as ""Default"" for future event.", MsgBoxStyle.OkOnly, GameName)
                Else
                    RC = MsgBox("Any adjustments made to the tables can be applied to the current tournament, and/or save as ""Default"" for future event.", MsgBoxStyle.OkOnly, GameName)
                End If
            End If
        End If
    End Sub

    Private Sub LabVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabVid.Click
        ' Chooses a video by combo index; indexes 14 to 16 have their own videos and all other
        ' indexes use "12".
        Select Case cmbRace.SelectedIndex
            Case 14 'Monkey's
                GoToVideo("28")
            Case 15 '8-Line Chart
                GoToVideo("41")
            Case 16
                GoToVideo("33")
            Case Else
                GoToVideo("12")
        End Select
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' Topics must be set before HelpMe is called, because the help page to open is passed
        ' through that field.
        Topics = "handicap.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub DGH_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGH.CellContentClick
        ' Hides panNAPA on any grid cell click, but only while Pool.Panel7 is visible.
        If Pool.Panel7.Visible Then panNAPA.Visible = False
    End Sub

    Private Sub labError_Click(sender As Object, e As EventArgs) Handles labError.Click
        ' Shows the table errors gathered in NAPAerror together with how to reset the matrix.
        RC = MsgBox("Seldato noted the following error(s) in this table;" & vbCrLf & vbCrLf & NAPAerror & vbCrLf & vbCrLf & "(Note: Seldato does not verify logical flow error.  To reset to the original NAPA Matrix, delete the file ""SkillMatrix.txt"".", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub mnuToggle_Click(sender As Object, e As EventArgs) Handles mnuToggle.Click
        MoveToNextMonitor(Me, False, False, False)
    End Sub

    ''' <summary>
    ''' Refills txtFM1/txtFM2 from the race stored for the current match, dropping any unsaved
    ''' typing.
    ''' </summary>
    Private Sub RevertRace()
        ' The stored record keeps the race from character 43 onward, before any comma; for
        ' example, a stored "7-5,..." splits into "7-5".
        TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(CardData.MatchNumber), 44 - 1)), ",")
        Select Case TrueStrSplit(0)
            Case "RACE NOT SET"
                txtFM1.Text = ""
                txtFM2.Text = ""
                labSet.Visible = False
                labCancelFM.Visible = False
            Case Else
                ' Text before the dash goes to txtFM1 and text after it to txtFM2, so "7-5" gives
                ' "7" and "5".
                txtFM1.Text = Mid(TrueStrSplit(0), 1, InStr(TrueStrSplit(0), "-") - 1)
                txtFM2.Text = Mid(TrueStrSplit(0), InStr(TrueStrSplit(0), "-") + 1)
                UpdateRaceField()
        End Select
    End Sub

    ''' <summary>
    ''' Returns False, after a warning, while labSet is visible, meaning an edited race has not been
    ''' saved; the dispatch, print and player-record handlers stop on False.
    ''' </summary>
    Private Function WrapMatch() As Boolean
        ' SollevelFR mode never blocks on an unsaved race.
        If SollevelFR Then Return True ' Allow to clear the race
        WrapMatch = False
        If labSet.Visible Then
            RC = MsgBox("You must hit ""Set Fair-Match Race"" to save the new race for this match, otherwise the change will not take effect. (Or hit ""Cancel Edit"" to revert back)", MsgBoxStyle.OkOnly, GameName)
        Else
            WrapMatch = True
        End If
    End Function

    ''' <summary>
    ''' Outside a simulation, opens the database at player 1's alias, then reloads the card so any
    ''' edits show.
    ''' </summary>
    Private Sub picRec1_Click(sender As Object, e As EventArgs) Handles picRec1.Click
        If WrapMatch() Then
            If IsTourSim Then
                RC = MsgBox("In a real tournament, this action would open the database with the player record already loaded, ready for editing.", MsgBoxStyle.OkOnly, GameName)
            Else
                ' FromBlueCard is True only for the length of the OpenDatabaseToSpecific call, so
                ' that call can tell where it was opened from.
                FromBlueCard = True
                Pool.OpenDatabaseToSpecific(Trim(CardData.Alias1))
                FromBlueCard = False
                LoadPlayerCard(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as picRec1_Click but for player 2's alias.
    ''' </summary>
    Private Sub picRec2_Click(sender As Object, e As EventArgs) Handles picRec2.Click
        If WrapMatch() Then
            If IsTourSim Then
                RC = MsgBox("In a real tournament, this action would open the database with the player record already loaded, ready for editing.", MsgBoxStyle.OkOnly, GameName)
            Else
                FromBlueCard = True
                Pool.OpenDatabaseToSpecific(Trim(CardData.Alias2))
                FromBlueCard = False
                LoadPlayerCard(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the typed race with the stored one: a mismatch is coloured as an unsaved edit, and
    ''' a match shows each side's race and win odds.
    ''' </summary>
    Private Sub UpdateRaceField()
        ' Any error is reported through ErrorNotice, and Resume Next carries on with the statement
        ' after the failing one.
        On Error GoTo Whoa

        TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(CardData.MatchNumber), 44 - 1)), ",")
        ' The typed pair is rebuilt as "A-B" for comparison, so "7" and "5" must match a stored
        ' "7-5" exactly.
        If Trim(TrueStrSplit(0)) <> (txtFM1.Text & "-" & txtFM2.Text) Then
            txtFM1.BackColor = System.Drawing.Color.FromArgb(64, 0, 0)
            txtFM2.BackColor = System.Drawing.Color.FromArgb(64, 0, 0)
            txtFM1.ForeColor = Color.SandyBrown
            txtFM2.ForeColor = Color.SandyBrown
            ' Set and Cancel appear only when both boxes hold positive numbers; a blank or zero
            ' box hides them.
            If (Val(txtFM1.Text) > 0) And (Val(txtFM2.Text) > 0) Then
                labSet.Visible = True
                labCancelFM.Visible = True
            Else
                labSet.Visible = False
                labCancelFM.Visible = False
            End If
            labProbFGtop.Text = ""
            labProbFGbot.Text = ""
        Else
            txtFM1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            txtFM2.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            txtFM1.ForeColor = Color.Silver
            txtFM2.ForeColor = Color.Silver
            labSet.Visible = False
            labCancelFM.Visible = False
            ' The larger number becomes TopRace, so boxes of 5 and 7 give TopRace 7 and BotRace 5
            ' whichever box holds which.
            If Val(txtFM1.Text) >= Val(txtFM2.Text) Then
                TopRace = CShort(Val(txtFM1.Text))
                BotRace = CShort(Val(txtFM2.Text))
            Else
                TopRace = CShort(Val(txtFM2.Text))
                BotRace = CShort(Val(txtFM1.Text))
            End If

            ' The skills come from FargoCSV; E1, E2, ProbTop and ProbBot are read back after Prob
            ' to pick which line shows which race.
            Prob(TopRace, BotRace, CShort(Val(FargoCSV.Player1Skill)), CShort(Val(FargoCSV.Player2Skill)))

            If E1 > E2 Then
                labProbFGtop.Text = "Race to: " & TopRace & " / Win Prob.: " & ProbTop & "%"
                labProbFGbot.Text = "Race to: " & BotRace & " / Win Prob.: " & ProbBot & "%"
            Else
                If E1 < E2 Then
                    labProbFGtop.Text = "Race to: " & BotRace & " / Win Prob.: " & ProbBot & "%"
                    labProbFGbot.Text = "Race to: " & TopRace & " / Win Prob.: " & ProbTop & "%"
                Else
                    ' With E1 equal to E2 both lines show TopRace at 50%, which fits the equal
                    ' races that SetFairMatch requires for equal skills.
                    labProbFGtop.Text = "Race to: " & TopRace & " / Win Prob.: 50%"
                    labProbFGbot.Text = "Race to: " & TopRace & " / Win Prob.: 50%"
                End If
            End If
        End If
        ' Refresh repaints the boxes at once so the colour change shows before any later work.
        txtFM1.Refresh()
        txtFM2.Refresh()
        Exit Sub
Whoa:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Commits the typed race when labSet is pressed; returns False and leaves the form as is if
    ''' SetFairMatch rejects it.
    ''' </summary>
    Private Function SetMatch() As Boolean
        panGuard.Focus()
        Application.DoEvents()
        PlaySound("Nb1.wav", False)
        ' The one-pixel nudge gives a pressed look; labSet_MouseUp moves it back, including when
        ' SetFairMatch fails.
        labSet.Left += 1 : labSet.Top += 1 'Fade down
        If Not SetFairMatch() Then Return False
        SetMatch = True
        ' After a save the stored and typed races match, so UpdateRaceField hides Set and Cancel.
        UpdateRaceField() 'Disable the buttons
        ' The dispatch window is closed only outside SollevelFR mode.
        If Not SollevelFR Then CloseOpenDispatch() 'Remove master window
        panGuard.Focus()
    End Function
    Private Sub labSet_MouseDown(sender As Object, e As MouseEventArgs) Handles labSet.MouseDown
        SetMatch()
    End Sub
    Private Sub labSet_MouseUp(sender As Object, e As MouseEventArgs) Handles labSet.MouseUp
        labSet.Left -= 1 : labSet.Top -= 1 'Pop back up
    End Sub
    ''' <summary>
    ''' Recolours the race boxes on each keystroke outside SollevelFR, unless SkipCode shows the
    ''' text is being set by code.
    ''' </summary>
    Private Sub txtFM_TextChanged(sender As Object, e As EventArgs) Handles txtFM2.TextChanged, txtFM1.TextChanged
        If SkipCode Then Exit Sub
        'Admin can make adjustment the PGS page by simply clicking the REP Incomplete pie on statbar or race tile.
        If Not SollevelFR Then UpdateRaceField()
    End Sub

    ''' <summary>
    ''' Filters keys in both race boxes; any key whose KeyAscii ends as 0 is swallowed.
    ''' </summary>
    Private Sub txtFM1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFM2.KeyPress, txtFM1.KeyPress
        If SollevelFR Then Exit Sub
        Application.DoEvents()
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim TB As TextBox = eventSender
        ' A non-empty HoldSTR blocks all typing and shows its text in the message; the simulation
        ' message differs only in its advice.
        If HoldSTR <> "" Then
            If IsTourSim Then
                RC = MsgBox("Both players must have a valid Fargo-Rating prior to specifying the Fair-Match races." & vbCrLf & HoldSTR & vbCrLf & vbCrLf & "You would normally fetch the ratings from FargoRate using the ""FargoRate APP"" link.  Obviously these 2 simulated players have no FargoRate record, so checkmark ""Elo-Rating"" to use their local rating.  You can then go to the FargoRate APP using the link, and select the Fair-Match race based on their rating.", MsgBoxStyle.OkOnly, GameName)
            Else
                RC = MsgBox("Both players must have a valid Fargo-Rating prior to specifying the Fair-Match races. " & vbCrLf & HoldSTR & vbCrLf & vbCrLf & "Click ""N/A"" to update, or checkmark ""Elo-Rating"" to use their local rating.", MsgBoxStyle.OkOnly, GameName)
            End If
            KeyAscii = 0
        Else
            Select Case KeyAscii
                ' Digits 48 to 57, backspace (8) and tab (9) are left for the box to handle
                ' normally.
                Case 48 To 57, 8, 9  'Accept only digits
                    Exit Sub
                Case 13 'RETURN
                    ' Return in txtFM1 moves to txtFM2 with its text selected; in txtFM2 it saves
                    ' the race if it differs from the stored one.
                    If TB.Name = "txtFM2" Then
                        If labSet.Visible Then
                            If SetFairMatch() Then
                                If Not SollevelFR Then CloseOpenDispatch() 'By Table by FromFair->Table could be open (auto)
                                UpdateRaceField()
                                panGuard.Focus()
                                KeyAscii = 0
                            Else
                                ' When SetFairMatch rejects the race, the Return key is left
                                ' unhandled and focus stays where its checks put it.
                                Exit Sub
                            End If
                        Else
                            panGuard.Focus()
                            Exit Sub
                        End If
                    Else
                        txtFM2.Focus()
                        SendKeys.Send("{home}+{end}")
                        KeyAscii = 0
                        eventArgs.Handled = True
                        Exit Sub
                    End If
                Case Else
                    RC = MsgBox("Only Digits are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
                    KeyAscii = 0
            End Select
        End If
        ' Chr(0) blanks the character and Handled stops the box from inserting it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
        panGuard.Focus()
    End Sub

    ''' <summary>
    ''' Validates the typed race and writes it into the match record; with ClearTheRace the checks
    ''' are skipped and the race is reset to "RACE NOT SET".
    ''' </summary>
    Private Function SetFairMatch(Optional ClearTheRace As Boolean = False) As Boolean
        On Error GoTo Whoa

        If ClearTheRace Then GoTo JustDoIt

        SetFairMatch = False

        ' Equal skill labels require equal races; for example, equal skills with races 5 and 6 are
        ' rejected and txtFM1 is reselected.
        If Val(lblSkill1.Text) = Val(lblSkill2.Text) Then
            If Val(txtFM1.Text) <> Val(txtFM2.Text) Then  'Experienced the odd occurance as the Calc-Elo was L35 and D35
                RC = MsgBox("Both players are of equal strength.  Races must be identical.", MsgBoxStyle.OkOnly, GameName)
                txtFM1.Focus()
                SendKeys.Send("{home}+{end}")
                Exit Function
            End If
        End If
        ' Each side is checked against MaxRaceAllowed on its own, and focus goes to the box that
        ' is too high.
        If Val(txtFM1.Text) > MaxRaceAllowed Then
            RC = MsgBox("Maximum race allowed: 39", MsgBoxStyle.OkOnly + MsgBoxStyle.OkOnly, GameName)
            txtFM1.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Function
        End If
        If Val(txtFM2.Text) > MaxRaceAllowed Then
            RC = MsgBox("Maximum race allowed: 39", MsgBoxStyle.OkOnly + MsgBoxStyle.OkOnly, GameName)
            txtFM2.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Function
        End If

JustDoIt:
        SetFairMatch = True

        ' A blank record is first filled with 42 spaces so the race always starts at character 43.
        If Tour.MachStartAt(CardData.MatchNumber) = "" Then
            Tour.MachStartAt(CardData.MatchNumber) = StrDup(42, " ") & "RACE NOT SET"
        End If
        If ClearTheRace Then
            ' Only the first 42 characters are kept, so any text after the old race is replaced.
            Tour.MachStartAt(CardData.MatchNumber) = Mid(Tour.MachStartAt(CardData.MatchNumber), 1, 42) & "RACE NOT SET"
            txtFM1.Text = ""
            txtFM2.Text = ""
            UpdateRaceField()
        Else
            ' The new race is padded to 12 characters; for example, "7-5" is stored as "7-5" plus
            ' nine spaces after the kept 42 characters.
            Tour.MachStartAt(CardData.MatchNumber) = Mid(Tour.MachStartAt(CardData.MatchNumber), 1, 42) & (txtFM1.Text & "-" & txtFM2.Text).PadRight(12, " ")
            UpdateSpot()
        End If

        Exit Function

Whoa:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Function

    ''' <summary>
    ''' Turns the stored race into CardData.Race, PassSpot and the two per-player spots, using
    ''' frmTable.RtSpot.
    ''' </summary>
    Public Sub UpdateSpot()
        On Error GoTo Whoa

        TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(CardData.MatchNumber), 44 - 1)), ",")
        CardData.pass_HSTR = frmTable.RtSpot((TrueStrSplit(0)), False) 'Get the Spot-Number for THIS race

        ' A blank or "ERROR" result is treated as no race: spots become 0 and Race becomes -2.
        If Trim(CardData.pass_HSTR) = "" Or Trim(CardData.pass_HSTR) = "ERROR" Then CardData.pass_HSTR = "RACE NOT SET"
        If CardData.pass_HSTR = "RACE NOT SET" Then
            CardData.PassSpot = 0
            CardData.Race = -2
            CardData.Spot1 = 0
            CardData.Spot2 = 0
            Exit Sub
        End If

        ' RtSpot's result is read as "spot/race"; for example, "3/9" gives Race 9 and PassSpot 3.
        CardData.Race = Val(Mid(CardData.pass_HSTR, InStr(CardData.pass_HSTR, "/") + 1))
        Dim HoldSpot As Int16 = Val(Mid(CardData.pass_HSTR, 1, InStr(CardData.pass_HSTR, "/") - 1))
        CardData.PassSpot = HoldSpot
        ' Equal skills give no spot to either player, even if PassSpot is nonzero.
        If CardData.Skill1 = CardData.Skill2 Then
            CardData.Spot1 = 0
            CardData.Spot2 = 0
            Exit Sub
        End If

        ' The spot goes to player 2 when Skill1 is higher and to player 1 when Skill2 is higher;
        ' the other side gets 0.
        If CardData.Skill1 > CardData.Skill2 Then
            'UPPER PLAYER weaker
            CardData.Spot1 = 0
            CardData.Spot2 = HoldSpot
        ElseIf CardData.Skill1 < CardData.Skill2 Then
            'TOP PLAYER Stronger
            CardData.Spot1 = HoldSpot
            CardData.Spot2 = 0
        End If

        Exit Sub

Whoa:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Calls the match to a table after WrapMatch allows it; FromMNUcall is True only for the
    ''' DoCallNEW call.
    ''' </summary>
    Private Sub lblDispatch_Click(sender As Object, e As EventArgs) Handles lblDispatch.Click
        If WrapMatch() Then
            FromMNUcall = True
            Pool.DoCallNEW(CardData.Alias1, CardData.Alias2, -1, Pool.HornTime, 0, False, False)
            FromMNUcall = False
        End If
    End Sub

    Private Sub lblPrint_Click(sender As Object, e As EventArgs) Handles lblPrint.Click
        If WrapMatch() Then
            ' With pass table 15, Pool.FairMatchSet is asked first and printing stops if it
            ' returns False.
            If Tour.TPassTable = 15 Then
                'Force pop up case FM not set for 8-line CHART
                If Not Pool.FairMatchSet("prior to printing the scorecard for this match.", False) Then Exit Sub
            End If
            ' PreviewOnly is True only for the PrintCard call, and only then is the card shown as
            ' a preview.
            PreviewOnly = True ' Will preview and ask to print 
            ' Both aliases are passed only when Tsingle is 5 and TRaceArr(3, 1) is 1; otherwise
            ' PrintCard gets player 1 and an empty second alias.
            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                Pool.PrintCard(CardData.Alias1, CardData.Alias2)
            Else
                Pool.PrintCard(CardData.Alias1, "")
            End If
            PreviewOnly = False
        End If
    End Sub

End Class
