' Handles the tournament setup screen's randomizing of starting positions, plus the break-panel
' refresh, closing and saving the form, the pro-level picker, the lock toggle and a manual
' draw-number routine. The split-size radio buttons and Command5 both lead into MixSplitGo, which
' runs a chain of guards on the shared Tour record, asks for confirmation, calls MixAll, and then
' reselects the previously open player in List2. RC always holds the last MsgBox answer. SkipCode
' and LoadingTour suppress handlers while controls are set from code. List2 item text carries the
' alias in characters 5 to 16, which is read when a player is looked up by alias.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' chkLock is flipped by Label9_Click, and cmbTlevel is shown by Label21_Click_1 and hidden
	''' again once a level is picked.
	''' </summary>
	Public WithEvents chkLock As System.Windows.Forms.CheckBox
	Public WithEvents cmbTlevel As System.Windows.Forms.ComboBox
	''' <summary>
	''' The selected index of cmbMin is kept at TminEntry - 2 when MixSplitGo lowers the minimum, so
	''' index 0 corresponds to a minimum of 2.
	''' </summary>
	Public WithEvents cmbMin As System.Windows.Forms.ComboBox
	Public WithEvents picAdvise As System.Windows.Forms.Label

    ''' <summary>
    ''' Exactly one of the draw and reset labels is enabled: draw when TRandoBreak is 0, reset
    ''' otherwise. The break text is rebuilt only when the panel is showing or about to be shown.
    ''' The comment box is reloaded only when preparing to show the panel, so routine refreshes
    ''' leave its text alone.
    ''' </summary>
    Sub UpdatePBreak(Optional ByVal PreparingForVisibility As Boolean = False)
        labPBdraw.Enabled = (Tour.TRandoBreak = 0)
        lblResetPB.Enabled = Not labPBdraw.Enabled

        If Pool.PanBreak.Visible Or PreparingForVisibility Then
            ' The label text is taken from the shared StringToPrint on the next line, so these two
            ' calls must stay in this order.
            Pool.GetNewScreenBreakData(False)
            Pool.labPBreak.Text = StringToPrint
            If PreparingForVisibility Then Pool.txtBPComment.Text = Trim(Tour.TbreakWinner)
        End If
    End Sub

    ''' <summary>
    ''' Explains why unrated players sit at the bottom of a skill-sorted roster. The two messages
    ''' differ only in the remedy: when TcalcRando is 5 the user is sent to the rating button on the
    ''' player's card, otherwise to the player's database record.
    ''' </summary>
    Private Sub LabWarnSkill_Click(eventSender As Object, eventArgs As EventArgs) Handles labWarnSkill.Click
        If Tour.TcalcRando = 5 Then
            RC = MsgBox("The roster listing is currently sorted by ""Skill Level"", while some players do not have a " & Pool.RTskillVar(False) & " rating on their record and are currently listed at the bottom." & vbCrLf & vbCrLf & "Either select a different Skill rating in section 6), or select the player from the listing, and hit ""FargoRate"" on the player's card to fill in the missing " & Pool.RTskillVar(False) & " rating.", MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox("The roster listing is currently sorted by ""Skill Level"", while some players do not have a " & Pool.RTskillVar(False) & " rating on their record and are currently listed at the bottom." & vbCrLf & vbCrLf & "Either select a different Skill rating in section 6), or fetch the player's database record, and enter the missing " & Pool.RTskillVar(False) & " rating.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same randomize routine as the split-size radio buttons.
    ''' </summary>
    Private Sub Command5_Click(eventSender As Object, eventArgs As EventArgs) Handles Command5.Click
        MixSplitGo()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and for the one being checked, so
    ''' only the newly checked button goes on to randomize.
    ''' </summary>
    Private Sub RBSplit_CheckedChanged(sender As Object, e As EventArgs) Handles RBS8.CheckedChanged, RBS4.CheckedChanged, RBS2.CheckedChanged, RBS16.CheckedChanged
        Dim RB As RadioButton = sender

        If RB.Checked Then
            If SkipCode = True Then Exit Sub

            ' Converts the stored split code of the last randomize into its section count: 0, 1,
            ' 2, 3, 4 become 0, 2, 4, 8, 16. For example, code 3 gives 8. Any other code leaves
            ' the previous count in place.
            Select Case Tour.TRaceArr(3, 19)
                Case 0 : SpliSecSelectedOptionNum = 0
                Case 1 : SpliSecSelectedOptionNum = 2
                Case 2 : SpliSecSelectedOptionNum = 4
                Case 3 : SpliSecSelectedOptionNum = 8
                Case 4 : SpliSecSelectedOptionNum = 16
            End Select

            ' The new section count is read from the button caption, so a button labelled "8"
            ' gives 8.
            SplitSecSelected = CShort(Val(RB.Text))
            MixSplitGo()
        End If
    End Sub

    ''' <summary>
    ''' Every refusal shows a message and jumps to wrapup, so the split icon is refreshed whether or
    ''' not randomizing happened. On a run-time error the handler reports it and Resume Next carries
    ''' on with the following statement.
    ''' </summary>
    Private Sub MixSplitGo()

        On Error GoTo ErrorHandler

        Dim GoRandoSplit As Boolean = False

        ' Moving focus away and pumping messages twice lets pending control events finish before
        ' the tournament state is checked.
        picGuard.Focus() : Application.DoEvents() : Application.DoEvents()

        ' Leaves directly, skipping the wrapup icon refresh, while the wait panel is up.
        If panWait.Visible Then Exit Sub

        Dim x As Short


        ' Split randomizing needs every player rated. The warning label being visible is what
        ' signals that some players lack a rating.
        If panSplit.Visible And labWarnSkill.Visible Then
            If Tour.TcalcRando = 5 Then
                RC = MsgBox("All players must be rated in order to randomize by Skill-Level sections.  Some players do not have a " & Pool.RTskillVar(False) & " rating and are currently at the bottom of the listing." & vbCrLf & vbCrLf & "Either select a different Skill rating in section 6), or select the player from the listing, and hit ""FargoRate"" on the player's card to fill in the missing " & Pool.RTskillVar(False) & " rating.", MsgBoxStyle.OkOnly, GameName)
            Else
                RC = MsgBox("All players must be rated in order to randomize by Skill-Level sections.  Some players do not have a " & Pool.RTskillVar(False) & " rating and are currently at the bottom of the listing." & vbCrLf & vbCrLf & "Either select a different Skill rating in section 6), or fetch the player's database record and enter the missing " & Pool.RTskillVar(False) & " rating.", MsgBoxStyle.OkOnly, GameName)
            End If

            GoTo wrapup
        End If

        ' Random assignment (TRanMan 1) is refused while the listing is in skill order (Tlisting
        ' 2).
        If Tour.TRanMan = 1 And Tour.Tlisting = 2 Then
            RC = MsgBox("Your listing is currently sorted ""by Skill Level"", which is the right way to keep the stronger players apart when the ""Random"" assignment is selected.  Return the listing to ""by Registration"" is section 9) prior to randomizing the roster.", MsgBoxStyle.OkOnly, GameName)
            GoTo wrapup
        End If

        ' The message identifies this combination of race settings as the Open format, where
        ' positions come from the bracket itself.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            RC = MsgBox("Randomizing does not apply for ""Open"" format competition since all registrations are taken from the bracket.", MsgBoxStyle.OkOnly, GameName)
            GoTo wrapup
        End If

        ' Tsingle 5 is the round-robin case. Both branches refuse once Tstatus is 1 and differ
        ' only in the advice they give.
        If Tour.Tsingle = 5 Then
            If Tour.Tstatus = 1 Then
                RC = MsgBox("The Round-Robin draw already took place, And the event is now In progress.  Cannot randomize.", MsgBoxStyle.OkOnly, GameName)
                GoTo wrapup
            End If
        Else
            If Tour.Tstatus = 1 Then
                RC = MsgBox("Draw has been assigned, And the tournament is now in progress.  Cannot randomize.  You may still swap the starting position of players that have not yet completed their first match.  To do so...  From the grid's startup position, click & drag the player, and drop it on the one to swap with.", MsgBoxStyle.OkOnly, GameName)
                GoTo wrapup
            End If
        End If

        If Tour.Tstatus = 2 Then
            RC = MsgBox("Draw has already been assigned, and the tournament is completed.  Cannot randomize.", MsgBoxStyle.OkOnly, GameName)
            GoTo wrapup
        End If

        If Tour.Tclose Then
            RC = MsgBox("This tournament is completed and closed.", MsgBoxStyle.OkOnly, GameName)
            GoTo wrapup
        End If

        If List2.Items.Count < 2 Then
            RC = MsgBox("You need to have at least 2 registrations to randomize positions.", MsgBoxStyle.OkOnly, GameName)
            GoTo wrapup
        End If

        ' Checked only before the first randomize. Answering No (7) aborts. Yes lowers the minimum
        ' to the current count, for example 5 registrations sets TminEntry to 5 and the combo
        ' index to 3.
        If Tour.Trandomized = 0 And List2.Items.Count < Tour.TminEntry Then
            RC = MsgBox("You don't have the minimum registration required. Decrease minimum registration to " & List2.Items.Count & "?", MsgBoxStyle.YesNo, GameName)
            If RC = 7 Then GoTo wrapup

            Tour.TminEntry = CShort(List2.Items.Count)
            cmbMin.SelectedIndex = Tour.TminEntry - 2
        End If

        ' A repeat randomize always asks again, with wording chosen by format: round-robin,
        ' doubles blind draw (TRanMan 4), split bracket, or plain.
        If Tour.Trandomized > 0 Then
            If Tour.Tsingle = 5 Then
                RC = MsgBox("Starting positions have already been randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")) & ".  Randomize again?" & vbCrLf & vbCrLf & "Note: A Team's initial Round #1 position may be manually adjusted once the draw took place.  To do so, drag a player's name from the bracket on top of another, and the positions will be swap.", MsgBoxStyle.YesNo, GameName & " / Already randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")))
            ElseIf Tour.TRanMan = 4 Then
                RC = MsgBox("Starting positions have already been randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")) & ".  Randomize again?" & vbCrLf & vbCrLf & "TIPS:" & vbCrLf & "-Use ""Seeding"" to ""freeze"" 2 players as a team." & vbCrLf & "-Drag & drop players in the listing to re-order manually." & vbCrLf & "-Opt out of """ & DoubleID & """ and back-in (section 9), to reset the order and randomizing count.", MsgBoxStyle.YesNo, GameName & " / Already randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")))
            Else
                If panSplit.Visible Then
                    ' Asking for more sections than last time flags a fresh split. For example,
                    ' going from a previous 4 sections to 8 makes the roster return to skill order
                    ' before mixing.
                    If Tour.Trandomized > 0 And SplitSecSelected > SpliSecSelectedOptionNum Then
                        GoRandoSplit = True
                        RC = MsgBox("Positions were already randomized in " & SpliSecSelectedOptionNum & " sections.  You selected to narrow the skill range to """ & SplitSecSelected & """ sections.  Seldato will first return the listing by ""Skill Level"" prior to randomizing with this new narrower option.  Continue?" & vbCrLf & vbCrLf & "Note: Starting positions may be manually adjusted once the draw took place.  To do so, drag a player's name FROM THE STARTING POSITION of the chart on top of another, and the positions will be swap.", MsgBoxStyle.YesNo, GameName & " / Split Bracket / New Randomize option")
                    Else
                        RC = MsgBox("Starting positions have already been randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")) & ".  Randomize again in " & SplitSecSelected & " sections?" & vbCrLf & vbCrLf & "Note: Starting positions may be manually adjusted once the draw took place.  To do so, drag a player's name FROM THE STARTING POSITION of the chart on top of another, and the positions will be swap.", MsgBoxStyle.YesNo, GameName & " / Split Bracket / Already randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")))
                    End If
                Else
                    RC = MsgBox("Starting positions have already been randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")) & ".  Randomize again?" & vbCrLf & vbCrLf & "Note: Starting positions may be manually adjusted once the draw took place.  To do so, drag a player's name FROM THE STARTING POSITION of the chart on top of another, and the positions will be swap.", MsgBoxStyle.YesNo, GameName & " / Already randomized " & Tour.Trandomized & (IIf(Tour.Trandomized > 1, " times", " time")))
                End If
            End If

            ' 7 is the No answer of the Yes/No prompts above.
            If RC = 7 Then GoTo wrapup
        Else
            If Tour.TRanMan = 4 Then
                RC = MsgBox("Randomizing will mix the registration order, producing the ""Blind-Draw"" and creating the double-teams based on luck.  Players will end up being matched as per the new line-up, #1 with #2, #3 with #4, etc.  Please ensure that all registrations are in, and click ""OK"" to continue." & vbCrLf & vbCrLf & "TIPS:" & vbCrLf & "-Skip randomizing to keep the team in their original registration order." & vbCrLf & "-Use ""Seeding"" to ""freeze"" 2 players as a team prior to randomizing." & vbCrLf & "-Drag and drop players in the listing to re-order manually." & vbCrLf & "-Opt out of """ & DoubleID & """ and back in, or hit ""Return to Registration Order"" in section 9), to reset the order and randomizing count.", MsgBoxStyle.OkCancel, GameName & " / FIRST RANDOMIZE")
            ElseIf panSplit.Visible Then
                RC = MsgBox("Randomizing of starting positions in " & SplitSecSelected & " sections will now take place.  Please ensure all registrations are in and skills are accurate, and click OK To Continue.", MsgBoxStyle.OkCancel, GameName & " / Split Bracket / FIRST RANDOMIZE")
            Else
                RC = MsgBox("Randomizing of starting positions will now take place.  Please ensure all registrations are in and click OK To Continue.", MsgBoxStyle.OkCancel, GameName & " / FIRST RANDOMIZE")
            End If

            ' First-time prompts are OK/Cancel, so 2 (Cancel) aborts.
            If RC = 2 Then GoTo wrapup
        End If



        ' The open player's name is remembered so the same player can be reselected after the
        ' roster order changes.
        If Frame8.Visible Then
            HoldPlay = Trim(Tour.TPlayName(SelectedRecord))
        Else
            HoldPlay = ""
        End If

        ' The randomize button and split options are disabled before mixing so that no second run
        ' can start from them meanwhile.
        Command5.Enabled = False : RBS16.Enabled = False : RBS8.Enabled = False : RBS4.Enabled = False : RBS2.Enabled = False
        Application.DoEvents()

        ' Resetting the split code and randomize count to 0 makes the narrower split behave like a
        ' first randomize. The list is hidden while SkillBubble(True) runs.
        If GoRandoSplit Then
            List2.Visible = False
            Application.DoEvents()

            GoRandoSplit = False
            Tour.TRaceArr(3, 19) = 0
            Tour.Trandomized = 0

            SkillBubble(True)
        End If

        ' Reached only after all guards have passed and the user has confirmed.
        MixAll()

        If HoldPlay <> "" Then
            ' The loop is 1-based while List2 indexes are 0-based, hence x - 1. The match is made
            ' on the alias field at characters 5 to 16 of the item text.
            For x = 1 To CShort(List2.Items.Count)
                If Trim(Mid(List2.Items(x - 1).ToString, 5, 12)) = HoldPlay Then
                    List2.SelectedIndex = x - 1
                    List2Select()
                    Exit For
                End If
            Next x
        End If

' Common exit for both refusals and success.
wrapup:

        If panSplit.Visible Then SetSplitRandomIcon()

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Stores the window position as Short values. Untitled tournaments prompt before saving, while
    ''' named ones save silently. Any failed save sets e.Cancel, so the form stays open.
    ''' </summary>
    Private Sub frmTour_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        TourX = CShort(Me.Left)
        TourY = CShort(Me.Top)
        ' A rename in progress is cancelled before anything is saved.
        If txtRename.Visible Then CancelRenaming(True)
        If KillAll Then
            Me.Close()
        Else
            ' A tournament counts as untitled when its trimmed name contains "UNTITLED" in any
            ' letter case.
            If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
                RC = MsgBox("Save this New tournament setup?.", MsgBoxStyle.YesNoCancel)
                ' MsgBox answers here are 7 No, 2 Cancel and 6 Yes. No discards the setup by
                ' resetting the pool's operating variables and redrawing it.
                If RC = 7 Then 'no
                    picAdvise.Visible = False : Me.Visible = False
                    Application.DoEvents()

                    Pool.ResetOperatingVariable() : Pool.Present()
                    Application.DoEvents()
                    Dispose()
                    Exit Sub
                ElseIf RC = 2 Then 'cancel
                    e.Cancel = True
                    Exit Sub
                ElseIf RC = 6 Then 'yes save
                    If Not Pool.SaveTour(False, False, False) Then
                        e.Cancel = True
                        Exit Sub
                    Else
                        picAdvise.Visible = False : Me.Visible = False
                        Application.DoEvents()
                        Dispose()
                    End If
                End If
            Else
                picGuard.Focus()
                ' Named tournaments are saved without asking; if the save fails the close is
                ' cancelled, so unsaved changes stay open.
                If Not Pool.SaveTour(False, False, False) Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' The main screen is brought up to date (pin check, top position label, loaded
                ' positions) before the form is disposed.
                If panSpareOption.Visible Then CheckPin()

                If Tour.Tstatus = 1 And (ShowRound And ShowPrize) Then Pool.SetTopPosLbl(ShowRound, True, True)
                If Tour.Tstatus > 0 And Not Tour.Tclose Then Pool.LoadPosition(False)

                ' Waits one second so a showing advisory can still be read before it is hidden.
                If picAdvise.Visible Then wait(1000)

                picAdvise.Visible = False : Me.Visible = False
                Application.DoEvents()
                Dispose()
            End If
        End If
    End Sub

	''' <summary>
	''' Shows the note about the pro up-charge, then opens the level picker for the choice.
	''' </summary>
	Private Sub Label21_Click_1(sender As System.Object, e As System.EventArgs) Handles Label21.Click
		RC = MsgBox("The PRO up-charge is always based On ""Skill-A"".", MsgBoxStyle.OkOnly, GameName)
		cmbTlevel.Visible = True
		cmbTlevel.Focus()
    End Sub

	''' <summary>
	''' Ignored while loading or while controls are set from code, so filling the combo neither
	''' overwrites TProCutOut nor hides the combo. The stored level is the index plus 1, so the
	''' first item gives 1.
	''' </summary>
	Private Sub cmbTlevel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTlevel.SelectedIndexChanged
		If SkipCode Or LoadingTour Then Exit Sub
		Tour.TProCutOut = cmbTlevel.SelectedIndex + 1
		cmbTlevel.Visible = False
	End Sub

	''' <summary>
	''' Toggles the lock checkbox and calls LockMe(False) either way. Before locking, focus is moved
	''' and messages are pumped so pending edits complete first.
	''' </summary>
	Private Sub Label9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label9.Click, picLock.Click, picUnlock.Click

		If chkLock.Checked Then
			chkLock.Checked = False
            LockMe(False)
		Else
			picGuard.Focus() : Application.DoEvents() : Application.DoEvents()

			chkLock.Checked = True
            LockMe(False)
		End If
	End Sub

	Private Sub lblLocation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error GoTo lblLocation_Error

lblLocation_Error: 

	End Sub
    ''' <summary>
    ''' Assigns the draw number carried in the clicked label's Tag to the selected player. It then
    ''' moves every numbered player to the top of the roster in number order and rebuilds List2. A
    ''' label whose back colour is ManSelectCol marks a number already taken.
    ''' </summary>
    Private Sub lblRMAD_Click(sender As Object, e As MouseEventArgs) 'not called, back-up
        Dim MyNum, Tester, xx, nn, x2 As Short
        Dim holdy As Short
        ' A Tag that is not numeric yields 0 through Val.
        MyNum = CShort(Val(CStr(CType(sender, Label).Tag)))
        picGuard.Focus() : Application.DoEvents()


        ' Once the event is started (status 1) or completed (status 2) the line-up is frozen.
        ' While a tour is loading with Tstatus above 0, nothing happens at all.
        If Tour.Tstatus > 0 And Not LoadingTour Then
            If Tour.Tstatus = 1 Then
                RC = MsgBox("Tournament has started, no change allowed To line-up.  If you really need To modify the position Of players " & "On the brackets, you may swap 2 players position by dragging a player's Alias on top of another one from the 64 players bracket column as long as neither one has completed a match.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            ElseIf Tour.Tstatus = 2 Then
                RC = MsgBox("Tournament completed, no change allowed to line-up.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If
        Else

            ' SelectedRecord 0 means no player is chosen.
            If SelectedRecord = 0 And List2.Items.Count > 0 Then
                RC = MsgBox("Please select a player from the Roster listing.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If

            If List2.Items.Count = 0 Then
                RC = MsgBox("You must have registrations prior to insert line-up #", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If

            If Tour.TManDraw(SelectedRecord) = MyNum Then
                RC = MsgBox(Trim(Tour.TPlayName(SelectedRecord)) & " already has this number assigned.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If

            ' Four cases. A player holding another number while the target is free is asked to
            ' confirm, and then the old label is freed and the new one marked. A taken target is
            ' refused, whether or not the player already has a number. A player with no number and
            ' a free target simply marks the target.
            If Tour.TManDraw(SelectedRecord) > 0 And Not Tour.TManDraw(SelectedRecord) = MyNum And lblRMA(MyNum).BackColor <> ManSelectCol Then
                RC = MsgBox("Change " & Trim(Tour.TPlayName(SelectedRecord)) & "'s number to " & MyNum & "?", MsgBoxStyle.YesNo, GameName)
                If RC = 7 Then
                    GoTo Bottomout
                Else
                    lblRMA(Tour.TManDraw(SelectedRecord)).BackColor = ManNonSelectCol
                    lblRMA(MyNum).BackColor = ManSelectCol
                End If

            ElseIf Tour.TManDraw(SelectedRecord) > 0 And Not Tour.TManDraw(SelectedRecord) = MyNum And lblRMA(MyNum).BackColor = ManSelectCol Then
                RC = MsgBox("Cannot change " & Trim(Tour.TPlayName(SelectedRecord)) & "'s number to " & MyNum & ".  This number is already assigned to another player.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub

            ElseIf Tour.TManDraw(SelectedRecord) = 0 And lblRMA(MyNum).BackColor = ManSelectCol Then
                RC = MsgBox("This number is already assigned, please double check " & Trim(Tour.TPlayName(SelectedRecord)) & "'s number.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            ElseIf Tour.TManDraw(SelectedRecord) = 0 And lblRMA(MyNum).BackColor = ManNonSelectCol Then
                lblRMA(MyNum).BackColor = ManSelectCol
            End If

            Tour.TManDraw(SelectedRecord) = MyNum

            ' The main ID is kept because switchPlace changes record indexes, and it is used
            ' afterwards to find the same player again.
            holdy = Tour.TPlayNameMainID(SelectedRecord)

            Dim xString As Short

            xString = 0
            ' Walks numbers 1 to 128 in order and moves each taken number's owner into the next
            ' top slot. For example, with numbers 3 and 7 assigned, the owner of 3 goes to
            ' position 1 and the owner of 7 to position 2.
            For xx = 1 To 128
                If lblRMA(xx).BackColor = ManSelectCol Then
                    For nn = 1 To CShort(List2.Items.Count)
                        If Tour.TManDraw(nn) = xx Then
                            xString = xString + 1
                            Call Pool.switchPlace(xString, nn, False)
                            Exit For
                        End If
                    Next nn
                End If
            Next xx

            List2.Items.Clear()

            xx = 1
            ' Rebuilds the list from the Tour arrays, stopping at the first record whose Tsex is 0
            ' or after record 128.
            Do While Tour.Tsex(xx) > 0
                x2 = CShort(List2.Items.Count)
                ' The index is captured before Add, so Tester is the zero-based position of the
                ' remembered player.
                If Tour.TPlayNameMainID(xx) = holdy Then Tester = x2
                List2.Items.Add(Pool.List2Adding(xx))
                xx = xx + 1
                If xx > 128 Then Exit Do
            Loop

            List2.SelectedIndex = Tester
            List2Select()
        End If

Bottomout:
    End Sub
    ''' <summary>
    ''' Returns the zero-based index of the first List2 item whose alias field matches MAlias. When
    ''' nothing matches, the result keeps its default of 0.
    ''' </summary>
    Function GetList2Num(ByVal MAlias As String) As Short
        Dim x As Short
        For x = 0 To List2.Items.Count - 1
            If Trim(Mid(List2.Items(x).ToString, 5, 12)) = MAlias Then
                GetList2Num = x
                Exit For
            End If
        Next x
    End Function
End Class
