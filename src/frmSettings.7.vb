' Runs the preferences window: it shows help messages, tracks changed options, edits the custom
' color scheme and edits a payout percentage grid. cmdApply.Enabled works as the "unsaved changes"
' flag. Most handlers set it, and closing the form reads it to offer SaveSetup. SkipCode and
' LoadingSet are shared flags that let code set a control's value without its handler re-running
' checks or prompts. The payout grid is a 10 by 8 block of labels built by LoadPayout. Each label
' carries its row and column in its Tag, and one floating text box, txtGridPay, edits one cell at
' a time through FillPay, CellWrite and the key handler. LoadPayout must run before any cell is
' clicked or written, since every write goes through PY.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repaints the tournament display on Pool with the current scheme, but only while Tour.Tstatus
    ''' is positive; with no active status nothing changes. IsHidden is passed through to
    ''' Pool.SetPicFF unchanged.
    ''' </summary>
    Private Sub UpdateColor(Optional ByVal IsHidden As Boolean = False)
        ' For GameStyle 6 and above, the picture set index steps by 3 per style. For example,
        ' GameStyle 7 gives (7 - 6) * 3 = 3 and GameStyle 6 gives 0.
        If Setting.GameStyle > 5 Then
            If Tour.Tstatus > 0 Then
                Pool.SetPicFF((Setting.GameStyle - 6) * 3, IsHidden)
            End If
        End If

        If Tour.Tstatus > 0 Then
            ' Styles below 6 drop any images so the flat SchemeCol colors show. Higher styles
            ' instead reuse the sample label's image.
            If Setting.GameStyle < 6 Then
                Pool.lblGuyLate.Image = Nothing
                Pool.lblWaitingCHIP.Image = Nothing
                Pool.lblProgressCHIP.Image = Nothing
                Pool.lblCommitCHIP.Image = Nothing
                Pool.lblGuyLate.BackColor = SchemeCol(2)
                Pool.lblWaitingCHIP.BackColor = SchemeCol(3)
                Pool.lblProgressCHIP.BackColor = SchemeCol(2)
                Pool.lblCommitCHIP.BackColor = SchemeCol(4)
            Else
                Pool.lblGuyLate.Image = Pool.lblGuySamp.Image
            End If
            Dim A As Short
            ' Visits every bracket slot 1 through 511 and re-applies its result look. Slots whose
            ' GridPos is 0 or outside 1 to 7 match no Case and keep their current appearance.
            For A = 1 To 511
                If Setting.GameStyle < 6 Then
                    Pool.PlayRoot(A).Image = Nothing
                Else
                    Pool.PlayRoot(A).ImageAlign = ContentAlignment.MiddleCenter
                End If
                ' GridPos codes map to SetRoot styles in a fixed, non-sequential order: 2→0, 3→1,
                ' 4→2, 5→3, 6→4, 1→5, 7→6. Keep this mapping in step with SetRoot if either side
                ' changes.
                Select Case Tour.GridPos(A)
                    Case 2 'win
                        Pool.SetRoot(A, 0)
                    Case 3 'lose
                        Pool.SetRoot(A, 1)
                    Case 4 'ghosted
                        Pool.SetRoot(A, 2)
                    Case 5 'referee
                        Pool.SetRoot(A, 3)
                    Case 6 'player2 won regardless of scores
                        Pool.SetRoot(A, 4)
                    Case 1 'player1 won regardless of the scores
                        Pool.SetRoot(A, 5)
                    Case 7 'related to player-2
                        Pool.SetRoot(A, 6)
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' A still-enabled Apply button means at least one handler changed a value that was never
    ''' saved. RC 6 is the Yes result of MsgBox, so only Yes calls SaveSetup. Any other answer
    ''' discards the changes, and the form is disposed either way.
    ''' </summary>
    Private Sub frmSettings_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If cmdApply.Enabled Then
            RC = MsgBox("Save changes to preferences?", MsgBoxStyle.YesNo, GameName)
            If RC = 6 Then SaveSetup()
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The control array index picks the message. Indices 0 through 7 each show one text, and any
    ''' other index shows nothing. Several texts splice in GameName, GameApparatus, GameDrag and
    ''' MyAuction so the wording follows the configured game terms.
    ''' </summary>
    Private Sub imHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imHelp.Click
        Dim Index As Short = imHelp.GetIndex(eventSender)
        Select Case Index
            Case 0
                RC = MsgBox("We strongly recommend leaving the auto-save ON at all time, as this prevents any loss of data either due to power failure, or simply forgetting to save. As an added security, you should also make a hard copy of the chart and player's list at the end of the day prior to shut down, along with a back-up of the tournament file (ending with .tmn) on diskette. This might save the day should you experience a hard disk failure.  This Auto-save option is ON by default on all new tournament setup.", MsgBoxStyle.OkOnly, GameName)
            Case 1
                RC = MsgBox(GameName & " offers a variety of sound effects for Tournament & " & MyAuction & " when sound is selected.", MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, GameName)
            Case 2
                RC = MsgBox("If you dispose of more tables than the immediate draw requirement, a ""Draw B"" option is offered to maximize game time (""Draw B"" button will show at the top left immediately following the draw).  All Bye granted remain the same, but the " & GameApparatus & " requirement will be maximized. (You may confirm this by looking at the top-right status window while toggling.)" & vbNewLine & vbNewLine & "IMPORTANT: If switching draw style, ensure that no match have begin since players may be re-assigned to different partners.  You may toggle freely back and forth between A & B, but be aware that the option will disappear as soon as a " & GameDrag & " is dropped on a " & GameApparatus & ", or a match result is registered.", MsgBoxStyle.OkOnly, GameName)
            Case 3
                RC = MsgBox("This option turns the game-winner confirmation window On & Off.  Note: the option must be On to record Games & Scores.", MsgBoxStyle.OkOnly, GameName)
            Case 4
                RC = MsgBox("When this option is selected, a buzzer will go off when players are exceeding the preset time at the " & GameApparatus & ".", MsgBoxStyle.OkOnly, GameName)
            Case 5
                RC = MsgBox("You must hit 'Apply' to save any changes made to the preferences.", MsgBoxStyle.OkOnly, GameName)
            Case 6
                RC = MsgBox("Select if the races are shown using color coded lines within the brackets when standard definition is in use.", MsgBoxStyle.OkOnly, GameName)
            Case 7
                RC = MsgBox("Select if the Match announcement window is automatic when 2 players are paired and their " & GameDrag & " is dragged to a " & GameApparatus & ", a chime will sound and a detailed dispatch-window will popup.", MsgBoxStyle.OkOnly, GameName)
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves many help icons and picks the text by the sender's Name. The CType cast
    ''' assumes every wired sender is a PictureBox. A name with no matching Case, such as a newly
    ''' wired icon, silently shows nothing, so add a Case when adding an icon to the Handles list.
    ''' </summary>
    Private Sub picHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picHelp1.Click, picHelp2.Click, picHelp3.Click, picHelp4.Click, picHelp5.Click, picHelp6.Click, picHelp7.Click, picHelp9.Click, picHelp10.Click, picHelp11.Click, picHelp13.Click, picHelp14.Click, picHelp15.Click, picHelp16.Click, picHelp17.Click, picHelp18.Click, picHelp19.Click, picHelp21.Click, picHelp23.Click, picHelp24.Click, picHelp25.Click, picHelp26.Click, picHelp27.Click, picHelp28.Click, picHelp29.Click, picHelp30.Click, picHelp31.Click, picHelp32.Click, picHelp33.Click, picHelp34.Click, picHelp35.Click, picHelp36.Click, picHelp37.Click, picHelp38.Click, picHelp39.Click, picHelp40.Click, picHelp41.Click, picHelp42.Click, picHelp43.Click, picHelp45.Click
        ' picHelp8, 12, 20 and 22 are members of imHelp, and picHelp44 downloads backgrounds (labIM_Click).
        Select Case CType(eventSender, PictureBox).Name
            Case "picHelp1"
                RC = MsgBox("Shows the match results on the bracket.  Since the introduction of Fargo & Elo ratings, we strongly recommend leaving this option ""ON"". This allows players to see all logged results on screen, and raise a flag right away if they suspect an error.  Once the results are submitted, they can no longer be modified.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp2"
                RC = MsgBox("Select to show the scheduled time on the bracket in military (24 hours) format.  If you display the time in ""AM/PM"" format, the scheduled " & GameApparatus & " # cannot be shown on the bracket due to space constraint (as set in the scheduling window).  Dispatch will still display the " & GameApparatus & " # once the players are at the " & GameApparatus & ".", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp3"
                RC = MsgBox("Select to assign the players on the bracket from top to bottom, in the order of the players list, instead of their drawn positions.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp4"
                RC = MsgBox("Select to format the scheduled date shown on the bracket as MM/DD.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp5"
                RC = MsgBox("Select to hide the vertical lines joining the matches on the bracket.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp6"
                RC = MsgBox("Select if the " & GameApparatus & "s must not scroll automatically.  Check ""Fast Scroll"" for a faster refresh of the lines and caret on the bracket.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp7"
                RC = MsgBox("Select to turn Scheduling ON by default on all new tournament setup." & vbNewLine & vbNewLine & "Please Note: When the brackets are in condensed mode, scheduling will be hidden (if in use) and bracket match-info will be turned off.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp9"
                RC = MsgBox("When this option is selected, an alert is given when a player is sent to the same " & GameApparatus & " back-to-back.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp10"
                RC = MsgBox("When this option is selected, an alert is given when a player is sent to the same " & GameApparatus & " more than the number of times selected in the drop-down (once, twice or 3 times).", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp11"
                RC = MsgBox("Select to make the Double KO the default on all new double elimination tournament setup.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp13"
                RC = MsgBox("Aliases are used to positively identify players, and CANNOT BE MODIFIED afterward.  When this option is selected, the database asks you to confirm the alias of each new record before saving it.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp14"
                RC = MsgBox("Shows the player's picture beside the name on the bracket (active membership required).  Pictures and flags cannot be shown together, and player's pictures cannot be turned ON during a " & DoubleID & " event.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp15"
                RC = MsgBox("Shows the player's flag beside the name on the bracket (active membership required).  Flags and pictures cannot be shown together, and player's flags cannot be turned ON during a " & DoubleID & " event.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp16"
                RC = MsgBox("Sets the Skill level from which the Pro Fee is charged (""NONE"" for no Pro Fee).  The PRO Up-charge is always based on database main Skill ""A"".  Changing the Pro Fee charge level will affect all non started tournaments.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp17"
                RC = MsgBox("Move the slider to set the speed at which the main bracket scrolls.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp18"
                RC = MsgBox("Click ""Edit default Tourney Features"" to enter the Additional Default Tournament Info (5 lines of 40 chars each) given to every new tournament.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp19"
                RC = MsgBox("When this option is selected, an applause is heard when the winner is declared (Sound must be on).", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp21"
                RC = MsgBox("When this option is selected, a bleep is heard when a match is dispatched to a " & GameApparatus & " (Sound must be on).", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp23"
                RC = MsgBox("Shows the " & GameApparatus & " timers' readings on the bracket.  Don't forget to turn the timers ON to show live timer values on bracket! (Top-left icon at the top of the " & GameApparatus & "s column)", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp24"
                RC = MsgBox("Select to display the Skill-Level without its Letter-Rating.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp25"
                RC = MsgBox("Select to shuffle the returning positions of the back-to-win players on the ""Modified"" format.  Any tournament where the returning-positions were shuffled shows the ""SHUFFLE"" box and position #.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp26"
                RC = MsgBox("Enter the name you give the Calcutta.  " & GameName & " then refers to the Calcutta as """ & MyAuction & """ (or the name entered) on all screens and reports.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp27"
                RC = MsgBox("Shares one player database between the PCs of this account through an online Master-Copy (active membership and Internet connection required)." & vbNewLine & vbNewLine & "Please ensure that all users sharing the database are from separate PC, and running version 4.0.5.7H or higher.  To create the online Master-Copy, start the database on the PC with the most current database, and click ""Create Master-Copy"" at the top-left.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp28"
                RC = MsgBox("Enabling this option will clear all saved custom dispatch window locations. The dispatchs will open in their default location the next time they are launched.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp29"
                RC = MsgBox("Turns the FargoRate functions ON.  FargoRate requires you to record the ""Games Won & Lost"" for all matches.  The ""Confirm Winner / Score Recording"" option should be turned ON, otherwise you will get Fargo error from the status indicator at the bottom-right of the bracket window.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp30"
                RC = MsgBox("Sets the odds given by the Elo Equal-Match handicap, from 50/50 to 75/25." & vbNewLine & vbNewLine & "The Elo ""Odds"" setting should not be changed while a tournament using Elo Equal-Match is in-progress.  It will not affect completed matches, but may change the races on any match in-progress.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp31"
                RC = MsgBox("Elo monitors the Skill-A of each player, and raises a red flag when, according to the evolution of the player's Elo-Rating, Skill-A should be adjusted.  Select to stop this monitoring.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp32"
                RC = MsgBox("Select to apply the Equal-Match pacing factor: when both players' Elo-Ratings are below the race range, the race is shortened to suit the players.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp33"
                RC = MsgBox("Select to hide the Buy-Back Pot $ amount from the main screen.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp34"
                RC = MsgBox("Sets the Volatility-Factor (1 to 6) used by Elo when monitoring the Skill-A of the players.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp35"
                RC = MsgBox("Select to display the players' aliases instead of their full names on the online bracket.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp36"
                RC = MsgBox("Select to show the " & MyAuction & " bids in the Roster listings.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp37"
                RC = MsgBox("Scroll on-screen bracket automatically.  To be turned ON by the TD when the tourney is idling, allowing the audience to view different sections of the bracket." & vbNewLine & vbNewLine & "Move the slider to set the delay in seconds between scrolls.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp38"
                RC = MsgBox("Select to disable the automatic backup of the player Database and ELO log (active membership required).", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp39"
                RC = MsgBox("CHIP default: turns the Wins-in-a-row feat ON, for the number of wins in a row selected in the drop-down.  The Win-in-a-row is inactive and bypassed when the loser stays at the " & GameApparatus & ".", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp40"
                RC = MsgBox("CHIP default: turns the monitoring of players meeting back-to-back ON.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp41"
                RC = MsgBox("CHIP default: the loser stays at the " & GameApparatus & ".  The Win-in-a-row is then inactive and bypassed.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp42"
                RC = MsgBox("CHIP default: displays each player's chip count as text.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp43"
                RC = MsgBox("CHIP default for the 50% CHIPS Buy-Back: the extra chips, 50% the quantity issued prior to the buy-back, are rounded UP.  When not selected, they are rounded DOWN, with a minimum of 1.", MsgBoxStyle.OkOnly, GameName)
            Case "picHelp45"
                RC = MsgBox("Displays the game-time averages.  " & GameName & " uses the timers information to calculate the average minutes per game; the game-time average cannot be compiled without the 'Games Won & Lost' results data.", MsgBoxStyle.OkOnly, GameName)
        End Select
    End Sub

    ''' <summary>
    ''' Only preset "C" (RadioButton5) can be edited, and entry 5 is never editable. A chosen color
    ''' is rejected if it is black or if it already belongs to another of the seven entries 0
    ''' through 6. Any runtime error is reported through ErrorNotice, and Resume Next then continues
    ''' with the statement after the one that failed.
    ''' </summary>
    Private Sub lblColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblColor.Click
        Dim Index As Short = lblColor.GetIndex(eventSender)
        Dim I As Short
        On Error GoTo AXMISSYERR
        If Not RadioButton5.Checked Then
            RC = MsgBox("Select preset ""C"" to enter custom scheme.", MsgBoxStyle.OkOnly, GameName)
        ElseIf Index = 5 Then
            RC = MsgBox("""Not In Use"" color cannot be customized.", MsgBoxStyle.OkOnly, GameName)
        Else
            ' Cancelling the color dialog leaves everything unchanged and does not mark the
            ' settings dirty.
            If ColorDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                If ColorDialog1.Color = Color.Black Then
                    RC = MsgBox("Sorry, Black is reserved for system use. Select a different color.", MsgBoxStyle.OkOnly, GameName)
                Else
                    ' The current entry is skipped, so re-picking its own color is accepted. For
                    ' example, choosing entry 2's existing color for entry 2 passes, but choosing
                    ' it for entry 4 is refused.
                    For I = 0 To 6 'first check that the color isn't already used
                        If I <> Index AndAlso ColorDialog1.Color = lblColor(I).BackColor Then
                            RC = MsgBox("This color is already reserved for """ & lblColor(I).Text & """. Select a different color.", MsgBoxStyle.OkOnly, GameName)
                            Exit Sub
                        End If
                    Next
                    lblColor(Index).BackColor = ColorDialog1.Color
                    ' PlayedWithColor records that a custom color was actually changed, separately
                    ' from the general Apply flag.
                    PlayedWithColor = True
                    cmdApply.Enabled = True
                End If
            End If
        End If
        Exit Sub
AXMISSYERR:
        ErrorNotice(Err.Number, "lblColor_Click")
        Resume Next
    End Sub
    ''' <summary>
    ''' Keeps each message line's Clear button enabled exactly when its text box is non-empty.
    ''' SkipCode lets code fill or clear the boxes without marking the settings as changed.
    ''' </summary>
    Private Sub txtMyMess_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMyMess.TextChanged
        Dim Index As Short = txtMyMess.GetIndex(eventSender)
        If SkipCode Then Exit Sub
        If Len(txtMyMess(Index).Text) > 0 Then
            cmdClear(Index).Enabled = True
        Else
            cmdClear(Index).Enabled = False
        End If
        cmdApply.Enabled = True
    End Sub
    Private Sub chkConfirm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirm.CheckedChanged

        ' LoadingSet and SkipCode make this check run only for user clicks, not when the form
        ' loads or code forces the box back on.
        If LoadingSet Or SkipCode Then Exit Sub
        ' Turning confirmation off is refused only when a tournament is on or being simulated and
        ' TPassTable is 14, 15 or 16. In every other case the change is accepted. The Or and And
        ' operators here evaluate every operand.
        If (Not chkConfirm.Checked) AndAlso ((Pool.TourON Or IsTourSim) And (Tour.TPassTable = 15 Or Tour.TPassTable = 16 Or Tour.TPassTable = 14)) Then
            RC = MsgBox("You must leave this option ON during CHIP or OPEN event, or when using the Elo-Rating or NAPA™ " & IIf(FarGO_ON, "or Fargo-Rating ", "") & " handicap since the race results must be recorded.", MsgBoxStyle.OkOnly, GameName)
            ' SkipCode is raised around the forced re-check so the nested CheckedChanged event
            ' exits at once instead of prompting again. Because of this, Apply is not enabled for
            ' a change that was undone.
            SkipCode = True
            chkConfirm.Checked = True
            SkipCode = False
        Else
            cmdApply.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' This handler and the other one-line handlers below only mark the settings as changed. The
    ''' new value is read and saved later, when the user applies or accepts the save prompt on
    ''' close.
    ''' </summary>
    Private Sub chkCHIPInaRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCHIPInaRow.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkCHIPRoundUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCHIPRoundUp.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkChipCount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCHIPcount.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkMoveWinUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveWinUp.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkCHIPbacktoback_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCHIPbacktoback.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkSapplause_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSapplause.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkSbuzzexceed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSbuzzexceed.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkPlaySound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPlaySound.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkletter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLetter.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkEloMonitorStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEloMonitorStop.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkPacing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPacing.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkDatBack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatBack.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkShowBid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowBid.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkUploadFullName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUploadFullName.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkBuyBack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBuyBack.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkResetDispatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResetDispatch.CheckedChanged
        ' The notice appears only while Setting.LearnFlag(32) is false. The option is marked as
        ' changed whether it was checked or unchecked.
        If chkResetDispatch.Checked And Not Setting.LearnFlag(32) Then
            RC = MsgBox("Enabling this option will clear all saved custom dispatch window locations. The dispatchs will open in their default location the next time they are launched.", MsgBoxStyle.OkOnly, GameName)
        End If
        cmdApply.Enabled = True
    End Sub
    Private Sub chkModMix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkModMix.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkWEBdat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWEBdat.CheckedChanged
        ' Unlike most checkbox handlers here, this one ignores changes made during loading or
        ' under SkipCode, so those do not enable Apply.
        If LoadingSet Or SkipCode Then Exit Sub
        cmdApply.Enabled = True
    End Sub
    Private Sub chkFRenable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFRenable.CheckedChanged
        If LoadingSet Or SkipCode Then Exit Sub
        If chkFRenable.Checked Then
            ' Enabling is refused when an open tournament's TDefinition(3) is below 4006. The
            ' checkbox, Setting.LearnFlag(35) and FarGOenabled are all reset to False together so
            ' they stay consistent, and Apply is left untouched.
            If Pool.TourON And Tour.TDefinition(3) < 4006 Then
                RC = MsgBox("The current " & IIf(Tour.Tsingle = 5, "Round-Robin", "Tournament") & " was created with an early version of Seldato not supporting FargoRate.  The functions cannot be turned ON while this event is open.", MsgBoxStyle.OkOnly, GameName)
                SkipCode = True
                Setting.LearnFlag(35) = False
                FarGOenabled = False
                chkFRenable.Checked = False
                SkipCode = False
                Exit Sub
            ElseIf Not chkConfirm.Checked Then
                RC = MsgBox("FargoRate requires you to record the ""Games Won & Lost"" for all matches.  The ""Confirm Winner / Score Recording"" option above should be turned ON, otherwise you will get Fargo error from the status indicator at the bottom-right of the bracket window.", MsgBoxStyle.OkOnly, GameName)
            End If
        ElseIf (Pool.TourON Or IsTourSim) And Tour.TPassTable = 15 Then
            RC = MsgBox(IIf(Tour.Tsingle = 5, "Round #" & RoundInPlay, "This Tournament") & " is currently using the Fargo Fair-Match handicap.  The Fargo functions cannot be turned off at this time.", MsgBoxStyle.OkOnly, GameName)
            SkipCode = True
            Setting.LearnFlag(35) = True
            FarGOenabled = True
            chkFRenable.Checked = True
            SkipCode = False
            Exit Sub
        End If
        cmdApply.Enabled = True
    End Sub
    Private Sub chkDon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDon.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkAlias_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlias.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkAVG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAVG.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chklineup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLineUp.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chktabscroll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTabScroll.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkinfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInfo.CheckedChanged
        ' Only LoadingSet is tested here, so a SkipCode-driven change would still show the warning
        ' and enable Apply.
        If LoadingSet Then Exit Sub
        If Not chkInfo.Checked Then
            RC = MsgBox("Since the introduction of Fargo & Elo ratings, we strongly recommend leaving this option ""ON"". This allows players to see all logged results on screen, and raise a flag right away if they suspect an error.  Once the results are submitted, they can no longer be modified.", MsgBoxStyle.OkOnly, GameName)
        End If
        cmdApply.Enabled = True
    End Sub
    Private Sub chkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        If SkipCode Then Exit Sub
        ' The confirmation appears only when switching the time format off while
        ' Setting.LearnFlag(47) is set. RC 2 is the Cancel result of an OK/Cancel box, and Cancel
        ' restores the check without marking a change.
        If Not chkTime.Checked Then
            If Setting.LearnFlag(47) = True Then
                RC = MsgBox("If you display the time in ""AM/PM"" format, the scheduled " & GameApparatus & " # cannot be shown on the bracket due to space constraint (as set in the scheduling window).  Dispatch will still display the " & GameApparatus & " # once the players are at the " & GameApparatus & ".  Continue?", MsgBoxStyle.OkCancel, GameName)
                If RC = 2 Then
                    SkipCode = True
                    chkTime.Checked = True
                    SkipCode = False
                    Exit Sub
                End If
            End If
        End If

        cmdApply.Enabled = True
    End Sub
    Private Sub chkTB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTB.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkFast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFast.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkAutoAnnounce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoAnnounce.CheckedChanged
        ' Auto-text depends on Auto-announce. Turning announce off, when Auto-text is checked,
        ' asks for confirmation and then clears and disables Auto-text. Turning announce on
        ' re-enables Auto-text only for a logged-in user with MySMSadvanced.
        If Not chkAutoAnnounce.Checked Then
            If chkAutoText.Checked Then
                RC = MsgBox("Opponent info and " & GameApparatus & " # ""Auto-text"" is only triggered when the dispatch window is on ""Auto-announce"".  Turning Auto-announce OFF will also turn Auto-text OFF.   Continue?" & vbNewLine & vbNewLine & "(Note: Drag a chalk to a " & GameApparatus & " using the right-button to skip Auto-text.)", MsgBoxStyle.OkCancel, GameName)
                ' RC 2 means Cancel. This handler has no SkipCode test, so setting Checked back to
                ' True re-enters it through the checked branch, which also enables Apply. After
                ' that, Auto-text is re-enabled for any logged-in user.
                If RC = 2 Then
                    SkipCode = True
                    chkAutoAnnounce.Checked = True
                    If UserFileLogged Then chkAutoText.Enabled = True
                    SkipCode = False
                    Exit Sub
                Else
                    chkAutoText.Checked = False
                    chkAutoText.Enabled = False
                End If
            Else
                ' When Auto-text was not checked, no prompt is needed and it is simply disabled.
                chkAutoText.Enabled = False
            End If
        Else
            ' When no user file is logged, Auto-text keeps whatever enabled state it already had.
            If UserFileLogged Then
                If MySMSadvanced Then
                    chkAutoText.Enabled = True
                Else
                    chkAutoText.Enabled = False
                End If
            End If
        End If
        cmdApply.Enabled = True
    End Sub
    Private Sub chkAutoText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoText.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub ChkSched_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSched.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub chkKO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKO.CheckedChanged
        cmdApply.Enabled = True
    End Sub
    Private Sub cmbskill_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSkill.SelectedIndexChanged
        If SkipCode Then Exit Sub
        ' The list index is one lower than Setting.ProCut: ProCut 3 corresponds to SelectedIndex
        ' 2. Selecting the level that is already saved does nothing. RC 7 is the No result, which
        ' restores the saved index under SkipCode so this handler does not prompt again.
        If Setting.ProCut - 1 <> cmbSkill.SelectedIndex Then
            RC = MsgBox("Changing the Pro Fee charge level will affect all non started tournaments.  Continue?", MsgBoxStyle.YesNo, GameName)
            If RC = 7 Then
                SkipCode = True
                cmbSkill.SelectedIndex = Setting.ProCut - 1
                SkipCode = False
            Else
                cmdApply.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the payout grid as 10 rows by 8 columns of labels inside panPay. Rows and columns use
    ''' indices 1 through 10 and 1 through 8; the zero row and column of PY stay empty.
    ''' </summary>
    Private Sub LoadPayout()
        ReDim Preserve PY(10, 8)
        Dim I, J As Short
        For I = 1 To 10
            For J = 1 To 8
                PY(I, J) = New Label
                With PY(I, J)
                    .Name = "payoutLbl"
                    .Parent = panPay
                    ' Row 10 is styled as the totals row, and its first cell is labelled "Total
                    ' %:" below.
                    If I = 10 Then
                        .BackColor = Color.DarkGreen
                        .ForeColor = Color.WhiteSmoke
                    Else
                        .BackColor = Color.WhiteSmoke
                        .ForeColor = Color.Black
                    End If
                    .UseMnemonic = False 'fix the & letter
                    .Font = FontSM7
                    .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                    .TextAlign = ContentAlignment.MiddleCenter
                    ' Cells are placed 42 pixels apart but are 43 wide, and 14 apart but 15 tall,
                    ' so neighboring single borders overlap into one line. For example, cell (3,
                    ' 2) sits at Left 42, Top 28.
                    .Left = (J - 1) * 42
                    .Top = (I - 1) * 14
                    .Visible = True
                    .Width = 43
                    .Height = 15
                    ' The Tag encodes the position as two-digit row then two-digit column. Row 3,
                    ' column 7 gives "0307", which PYD_Click and the key handler split back into 3
                    ' and 7.
                    .Tag = Format(I, "00") & Format(J, "00")
                End With
                AddHandler PY(I, J).Click, AddressOf Me.PYD_Click
                panPay.Controls.Add(PY(I, J))
            Next J
        Next I
        PY(1, 1).ForeColor = Color.Red
        PY(10, 1).Text = "Total %:"
    End Sub

    ''' <summary>
    ''' Turns a click on a payout label into an edit of that cell. While the simulation frame is
    ''' shown, the click only beeps. Column 1 is never editable. Which cells are allowed depends on
    ''' the selected format button before FillPay is called.
    ''' </summary>
    Private Sub PYD_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If fraSim.Visible Then
            Beep()
            Exit Sub
        Else
            Dim CellXY As String = CType(sender, Label).Tag
            MyX = Val(CellXY.Substring(0, 2))
            MyY = Val(CellXY.Substring(2, 2))
            If MyY = 1 Then Exit Sub
            ' With RB1 only rows 1 through 6 and columns 2 through 6 respond, and cell (1, 6) is
            ' refused with a message. With RB2 or RB3, rows 1 through 9 and columns 2 through 8
            ' respond, and cell (1, 8) is refused. This keeps the totals row 10 out of reach under
            ' every format.
            If RB1.Checked Then
                If MyX = 1 And MyY = 6 Then
                    RC = MsgBox("The last range-value is always the maximum for the format, and cannot be edited.", MsgBoxStyle.OkOnly, GameName)
                    Exit Sub
                ElseIf MyX > 6 Then
                    Exit Sub
                ElseIf MyY > 6 Then
                    Exit Sub
                End If
            ElseIf RB2.Checked Or RB3.Checked Then
                If MyX = 1 And MyY = 8 Then
                    RC = MsgBox("The last range-value is always the maximum for the format, and cannot be edited.", MsgBoxStyle.OkOnly, GameName)
                    Exit Sub
                ElseIf MyX > 9 Then
                    Exit Sub
                End If
            End If
            ' Val returns 0 for a malformed Tag, so this test stops a bad Tag from reaching
            ' FillPay.
            If MyX <> 0 And MyY <> 0 Then FillPay(MyX, MyY)
        End If
    End Sub
    ''' <summary>
    ''' Selects the whole cell text on entry so typing replaces the old value.
    ''' </summary>
    Private Sub txtGridPay_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Enter
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtGridPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGridPay.KeyDown
        ' The editor's Tag holds the same "RRCC" position code as the labels, so the cell being
        ' edited is read back from it on every key.
        gridXY = txtGridPay.Tag.ToString()
        MyX = Val(gridXY.Substring(0, 2))
        MyY = Val(gridXY.Substring(2, 2))
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then cmdApply.Enabled = True
        ' Row 1 is committed through PlayWrite, and only on Enter or Escape; arrow keys do nothing
        ' there. Other rows commit through CellWrite on every navigation key, and Escape also
        ' saves the typed value rather than discarding it.
        If MyX = 1 Then
            Select Case e.KeyCode
                Case Keys.Return, Keys.Escape
                    PlayWrite()
                    txtGridPay.Visible = False
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Return, Keys.Escape
                    CellWrite()
                    txtGridPay.Visible = False
                Case Keys.Right
                    CellWrite()
                    ' Moving right past the last column wraps to column 2 of the same row. Setting
                    ' MyY to 1 makes the following MyY + 1 land on 2; for example, with RB1 at (3,
                    ' 6) the next cell is (3, 2).
                    If MyY = 8 And (RB2.Checked Or RB3.Checked) Then MyY = 1
                    If MyY = 6 And RB1.Checked Then MyY = 1
                    FillPay(MyX, MyY + 1)
                Case Keys.Left
                    CellWrite()
                    ' Moving left from column 2 wraps to the last column by pre-setting MyY one
                    ' past it: 7 gives column 6 under RB1, and 9 gives column 8 otherwise.
                    If MyY = 2 Then MyY = IIf(RB1.Checked, 7, 9)
                    FillPay(MyX, MyY - 1)
                Case Keys.Down
                    CellWrite()
                    If RB1.Checked Then
                        ' Moving down from the last editable row wraps back to row 2, skipping row
                        ' 1. That last row is 6 under RB1 and 9 under RB2 or RB3.
                        If MyX = 6 Then
                            MyX = 2
                            FillPay(MyX, MyY)
                        Else
                            FillPay(MyX + 1, MyY)
                        End If
                    ElseIf RB2.Checked Or RB3.Checked Then
                        If MyX = 9 Then
                            MyX = 2
                            FillPay(MyX, MyY)
                        Else
                            FillPay(MyX + 1, MyY)
                        End If
                    End If
                Case Keys.Up
                    CellWrite()
                    ' Moving up from row 2 wraps to the last editable row, 6 under RB1 or 9
                    ' otherwise. Row 1 is therefore never reached with the arrow keys.
                    If MyX = 2 Then MyX = IIf(RB1.Checked, 7, 10)
                    FillPay(MyX - 1, MyY)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Writes the editor's value into CHIPTable at the cell's own row and column, with no row
    ''' offset. A zero, negative or non-numeric entry (Val gives 0 for text such as "abc") stores 0
    ''' and blanks the label. CheckPer then re-checks that column's percentages.
    ''' </summary>
    Private Sub CellWriteCHIP()
        If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString()
            MyX = Val(gridXY.Substring(0, 2))
            MyY = Val(gridXY.Substring(2, 2))
            ' The value is rounded to one decimal after Pool.FixC. For example, "12.34" is stored
            ' as 12.3 and shown as "12.3%".
            If Val(txtGridPay.Text) > 0 Then
                CHIPTable(MyX, MyY) = Math.Round(Pool.FixC((txtGridPay.Text)), 1)
                PY(MyX, MyY).Text = Format(CHIPTable(MyX, MyY), "#0.0") & "%"
            Else
                CHIPTable(MyX, MyY) = 0
                PY(MyX, MyY).Text = ""
            End If
            CheckPer(MyY, True)
        Else
            txtGridPay.Visible = True
            txtGridPay.Focus()
        End If
    End Sub
    Private Sub CellWrite()
        ' The RB3 format uses the separate CHIPTable. The other formats store into SDblTable with
        ' the row shifted by OFS, so grid row MyX maps to table row MyX + OFS.
        If RB3.Checked Then Call CellWriteCHIP() : Exit Sub
        If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString()
            MyX = Val(gridXY.Substring(0, 2))
            MyY = Val(gridXY.Substring(2, 2))
            ' Follows the same rules as CellWriteCHIP: values are rounded to one decimal,
            ' non-positive entries are cleared, and the column total is re-checked through
            ' CheckPer.
            If Val(txtGridPay.Text) > 0 Then
                SDblTable(MyX + OFS, MyY) = Math.Round(Pool.FixC((txtGridPay.Text)), 1)
                PY(MyX, MyY).Text = Format(SDblTable(MyX + OFS, MyY), "#0.0") & "%"
            Else
                SDblTable(MyX + OFS, MyY) = 0
                PY(MyX, MyY).Text = ""
            End If
            CheckPer(MyY, True)
        Else
            txtGridPay.Visible = True
            txtGridPay.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads the current CHIPTable value for the cell at MyX and MyY into the editor and selects it
    ''' for overtyping. MyX and MyY must already point at the target cell. A zero value shows an
    ''' empty box.
    ''' </summary>
    Private Sub CellShowCHIP()
        On Error GoTo Whaat
        If CHIPTable(MyX, MyY) > 0 Then
            txtGridPay.Text = Format(CHIPTable(MyX, MyY), "#0.0")
        Else
            txtGridPay.Text = ""
        End If
        txtGridPay.Visible = True
        txtGridPay.Focus()
        SendKeys.Send("{home}+{end}")
        Exit Sub
' Errors are reported under the name "CellShow", and Resume Next continues with the statement
' after the failing one, so the editor may still be shown.
Whaat:
        ErrorNotice(Err.Number, "CellShow")
        Resume Next
    End Sub

End Class
