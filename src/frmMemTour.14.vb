' Handles the option switches of a tournament setup form: who may register (men, women, pro,
' amateur, team), the auction option, the break pool and the Bar-Matched payout. Each handler
' checks the requested change against the tournament record Tour and the registration list List2,
' and puts the control back when the change conflicts. The shared SkipCode flag is set before such
' a programmatic revert so that the re-entered handler returns without acting. LoadingTour
' suppresses prompts and defaults while a tournament is being loaded. Accepted changes are written
' into Tour and followed by shared recalculations such as AdvisePlayer, TotalDue, UpList2 and
' ScoreSheetChoice.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that chkBar_CheckedChanged at the end of the class can attach to it
    ''' through its Handles clause.
    ''' </summary>
    Public WithEvents chkBar As CheckBox

    ''' <summary>
    ''' One handler serves all five eligibility boxes and branches on the sender's Name. chkWho0 and
    ''' chkWho1 feed Tour.TMen and Tour.Twomen, chkWho2 and chkWho3 feed Tpro and Tamateur, and
    ''' chkWho4 feeds Tteam.
    ''' </summary>
    Private Sub chkWhoD_CheckedChanged(sender As Object, e As EventArgs) Handles chkWho0.CheckedChanged, chkWho3.CheckedChanged, chkWho2.CheckedChanged, chkWho1.CheckedChanged, chkWho4.CheckedChanged
        Dim chkWhoD As CheckBox = CType(sender, CheckBox)
        ' Any runtime error jumps to the label at the end. That label reports the error through
        ' ErrorNotice and then resumes at the statement after the failing one, so the handler
        ' carries on instead of aborting.
        On Error GoTo chkWhoC_Click_Err
        ' A revert made by this code sets SkipCode first. The re-entered call lands here, clears
        ' the flag and returns, so the revert is not validated or saved a second time.
        If SkipCode = True Then
            SkipCode = False
            Exit Sub
        End If

        ' TeamList gathers one line per offending team for the warning. It is cleared so that
        ' names from an earlier click are not shown again.
        TeamList = ""
        Dim P As Short
        Select Case chkWhoD.Name
            Case "chkWho0"
                ' Turning men off in a team tournament requires reading each team's members from
                ' the player file. For individual tournaments, the tag at the end of each roster
                ' line is enough (else branch).
                If chkWho0.Checked = False And Tour.Tteam = True Then
                    ' Without the matching player database the member records cannot be read, so
                    ' the box is forced back on and the change is refused.
                    If CorrectDatabase = False Then
                        SkipCode = True
                        chkWho0.Checked = True
                        SkipCode = False
                        RC = MsgBox("This tourney was Not created With the current player database. This Option cannot be changed since Seldato cannot validate the team member's gender.", 0 + 0, GameName)
                        Exit Sub
                    End If
                    ' Channel 4 is closed first so the open below works even if it was left open.
                    ' Records are fixed-length, sized by PlayM.
                    FileClose(4)
                    FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                    For P = 1 To frmtour.List2.Items.Count
                        ' The record number comes from Tour.TPlayNameMainID, which is indexed
                        ' 1-based like P. Each registered team's record is read into PlayM.
                        FileGet(4, PlayM, Tour.TPlayNameMainID(P))
                        ' A '/' or '-' anywhere in the Street field puts the team into the
                        ' male-members warning. For example, a Street holding 'A/B' lists the
                        ' team, while one with neither character does not.
                        If InStr(PlayM.Street, "/") > 0 Or InStr(PlayM.Street, "-") > 0 Then
                            TeamList = TeamList & "-" & BTN(Tour.TPlayFullName(P)) & vbCrLf
                        End If
                    Next P
                    FileClose(4)
                    ' Any listed team blocks the change: the box is put back on and Tour.TMen
                    ' keeps its old value.
                    If TeamList <> "" Then
                        RC = MsgBox("Prior to turning off this option, you must either remove or edit the following registered Team(s) which have Male members." & vbCrLf & vbCrLf & TeamList, 0 + 0, GameName)
                        SkipCode = True
                        chkWho0.Checked = True
                        SkipCode = False
                        Exit Sub
                    End If
                Else
                    If chkWho0.Checked = False Then
                        ' List items are 0-based, so P - 1 pairs the 1-based counter with the
                        ' list. The last character of each entry tags the registration, here 'M'.
                        For P = 1 To List2.Items.Count
                            If RRight(List2.Items(P - 1).ToString, 1) = "M" Then
                                RC = MsgBox("Please remove all registered men from the tournament before turning off this option.", 0 + 0, GameName)
                                SkipCode = True
                                chkWho0.Checked = True
                                SkipCode = False
                                Exit Sub
                            End If
                        Next
                    End If
                End If
                ' Reached only when none of the checks above refused the change.
                Tour.TMen = chkWho0.Checked
            Case "chkWho1"
                ' Same procedure as the men branch, except that a '\' or '.' in a member's Street
                ' field triggers the female-members warning, and roster lines ending in 'F' block
                ' the change.
                If chkWho1.Checked = False And Tour.Tteam = True Then
                    If CorrectDatabase = False Then
                        SkipCode = True
                        chkWho1.Checked = True
                        SkipCode = False
                        RC = MsgBox("This tourney was not created with the current player database. This option cannot be modified since Seldato cannot validate the team member's gender.", 0 + 0, GameName)
                        Exit Sub
                    End If
                    FileClose(4)
                    FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                    For P = 1 To frmtour.List2.Items.Count
                        FileGet(4, PlayM, Tour.TPlayNameMainID(P))
                        If InStr(PlayM.Street, "\") > 0 Or InStr(PlayM.Street, ".") > 0 Then
                            TeamList = TeamList & "-" & BTN(Tour.TPlayFullName(P)) & vbCrLf
                        End If
                    Next P
                    FileClose(4)
                    If TeamList <> "" Then
                        RC = MsgBox("Prior to turning off this option, you must either remove or edit the following registered Team(s) which have Female members." & vbCrLf & vbCrLf & TeamList, 0 + 0, GameName)
                        SkipCode = True
                        chkWho1.Checked = True
                        SkipCode = False
                        Exit Sub
                    End If
                Else
                    If chkWho1.Checked = False Then
                        For P = 1 To List2.Items.Count
                            If RRight(List2.Items(P - 1).ToString, 1) = "F" Then
                                RC = MsgBox("Please remove all registered Women from the tournament before turning off this option.", 0 + 0, GameName)
                                SkipCode = True
                                chkWho1.Checked = True
                                SkipCode = False
                                Exit Sub
                            End If
                        Next
                    End If
                End If
                Tour.Twomen = chkWho1.Checked

            Case "chkWho2"
                Tour.Tpro = chkWho2.Checked
                ' The setting is stored without checking existing registrations. The reminder is
                ' skipped while loading or when the roster is empty.
                If LoadingTour = False And List2.Items.Count > 0 Then
                    RC = MsgBox("It is your responsibility to ensure the current registrations comply with this new settings.", 0 + 0, GameName)
                End If

            Case "chkWho3"
                Tour.Tamateur = chkWho3.Checked
                If LoadingTour = False And List2.Items.Count > 0 Then
                    RC = MsgBox("It is your responsibility to ensure the current registrations comply with this new settings.", 0 + 0, GameName)
                End If
            Case "chkWho4" 'Team-Play
                ' TRaceArr(3, 1) = 1 refuses team play outright. TRaceArr(3, 2) only chooses the
                ' message: 0 names the Open format; any other value names ChipNameC and, when
                ' CHIPtwosome is set, also mentions DoubleID.
                If chkWho4.Checked = True And Tour.TRaceArr(3, 1) = 1 Then
                    If Tour.TRaceArr(3, 2) = 0 Then
                        RC = MsgBox("The ""Open"" format competition currently selected is only available for single play.", 0 + 0, GameName)
                    Else
                        If Tour.TRaceArr(3, 2) <> 0 Then
                            If CHIPtwosome = True Then
                                RC = MsgBox("The " + ChipNameC + " format competition currently selected is only available for single play or " + DoubleID + ".", 0 + 0, GameName)
                            Else
                                RC = MsgBox("The " + ChipNameC + " format competition currently selected is only available for single play.", 0 + 0, GameName)
                            End If
                        End If
                    End If
                    ' The box is cleared under SkipCode, and Tour.Tteam is written here because
                    ' the re-entered call returns before reaching the assignment further down.
                    SkipCode = True
                    chkWho4.Checked = False
                    Tour.Tteam = chkWho4.Checked
                    SkipCode = False
                    Exit Sub
                End If
                ' TRanMan = 4 is the DoubleID assignment from section 9, which pairs individual
                ' registrations into teams at the draw, so team registration is refused.
                If chkWho4.Checked = True And Tour.TRanMan = 4 Then
                    RC = MsgBox("In a " + DoubleID + "  assignment (set in section 9), Seldato pairs all registered players in teams of 2 when you hit ""Draw Tour Bracket"" in section 10.  Registrations are individual.", 0 + 0, GameName)
                    SkipCode = True
                    chkWho4.Checked = False
                    Tour.Tteam = chkWho4.Checked
                    SkipCode = False
                    Exit Sub
                End If

                ' Turning team off is blocked while any entry tagged 'T' is registered. Turning it
                ' on passes several checks, each of which clears the box, stores Tteam and
                ' returns.
                If chkWho4.Checked = False Then
                    For P = 1 To List2.Items.Count
                        If RRight(List2.Items(P - 1).ToString, 1) = "T" Then
                            RC = MsgBox("Please remove all registered Team from the tournament before turning off this option.", 0 + 0, GameName)
                            SkipCode = True
                            chkWho4.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    Next
                Else
                    ' Handicap tables 15 and 16 and skill displays 5 and 6 are the Fargo and Elo
                    ' choices named in the messages. None of them can be combined with team play.
                    If Tour.TPassTable = 15 Then
                        RC = MsgBox("The FargoRate Fair-Match handicap currently selected does not apply to Team-play.  Please modify the handicap selection prior to selecting ""Team""", 0 + 0, GameName)
                        SkipCode = True
                        chkWho4.Checked = False
                        SkipCode = False
                        Tour.Tteam = chkWho4.Checked
                        Exit Sub
                    End If
                    If Tour.TPassTable = 16 Then
                        RC = MsgBox("The Elo Equal-Match handicap currently selected does not apply to Team-play.  Please modify the handicap selection prior to selecting ""Team""", 0 + 0, GameName)
                        SkipCode = True
                        chkWho4.Checked = False
                        SkipCode = False
                        Tour.Tteam = chkWho4.Checked
                        Exit Sub
                    End If
                    If Tour.TcalcRando = 5 Then
                        RC = MsgBox("-You've currently selected to display the Fargo-rating skill.  This skill is only available in individual competition.  You must select a different skill to display in section 6.", 0 + 0, GameName)
                        SkipCode = True
                        chkWho4.Checked = False
                        SkipCode = False
                        Tour.Tteam = chkWho4.Checked
                        Exit Sub
                    End If
                    If Tour.TcalcRando = 6 Then
                        RC = MsgBox("-You've currently selected to display the Elo-Rating skill.  This skill is only available in individual competition.  You must select a different skill to display in section 6.", 0 + 0, GameName)
                        SkipCode = True
                        chkWho4.Checked = False
                        SkipCode = False
                        Tour.Tteam = chkWho4.Checked
                        Exit Sub
                    End If

                    ' Mixed rosters are not allowed: a single entry whose last character is not
                    ' 'T', such as one ending in 'M', refuses team play.
                    For P = 1 To List2.Items.Count
                        If RRight(List2.Items(P - 1).ToString, 1) <> "T" Then
                            RC = MsgBox("Please remove all individual player from the tournament before turning on this option.", 0 + 0, GameName)
                            SkipCode = True
                            chkWho4.Checked = False
                            SkipCode = False
                            Tour.Tteam = chkWho4.Checked
                            Exit Sub
                        End If
                    Next
                End If
                Tour.Tteam = chkWho4.Checked
                ' With team play off, the team-size combo goes back to its first entry, TteamOf
                ' becomes 1 and the combo is disabled. It is enabled only while team play is on.
                If chkWho4.Checked = False Then
                    cmbTeam.SelectedIndex = 0
                    Tour.TteamOf = 1
                    cmbTeam.Enabled = False
                Else
                    cmbTeam.Enabled = True
                End If
        End Select
        ' Evaluated after every accepted branch. The Male Up-charge box shows only when men and
        ' women are both checked and team is not; for example, checking team with both genders on
        ' hides it.
        If chkWho1.Checked = True And chkWho0.Checked = True And chkWho4.Checked = False Then
            chkMaleUpCharge.Visible = True
        Else
            chkMaleUpCharge.Visible = False
            If LoadingTour = False Then
                ' TlastUpload = 1 means the up-charge is active. It is set to -1 and unchecked
                ' under SkipCode, and WrapFee then recomputes fees, since dues and payouts may
                ' change.
                If Tour.TlastUpload = 1 Then
                    RC = MsgBox("The Male Up-charge can only be used on single Male/Female tourney, and will be removed.  This may affect registered player's due and payouts.", 0 + 0, GameName)
                    SkipCode = True
                    Tour.TlastUpload = -1
                    chkMaleUpCharge.Checked = False
                    SkipCode = False
                    WrapFee(True, True)
                End If
            End If
        End If
        ' AdvisePlayer and ScoreSheetChoice run after any accepted change, pro and amateur
        ' included. Each refusal exits earlier and skips them.
        If LoadingTour = False Then
            AdvisePlayer(False)
        End If
        ScoreSheetChoice()
        Exit Sub
chkWhoC_Click_Err:
        ErrorNotice(Err.Number, "chkWhoC")
        Resume Next
    End Sub

    ''' <summary>
    ''' Auction switch: OptCalc0 turns it on (Tour.Calcutta = 1) and OptCalc1 turns it off
    ''' (Tour.Calcutta = 2).
    ''' </summary>
    Private Sub optCalcD_CheckedChanged(sender As Object, e As EventArgs) Handles OptCalc0.CheckedChanged, OptCalc1.CheckedChanged
        On Error GoTo optCalcC_Click_Err
        Dim optCalcD As RadioButton = CType(sender, RadioButton)
        ' Switching radio buttons raises this event both for the button being cleared and for the
        ' one being set. Only the newly checked button is processed.
        If optCalcD.Checked = False Then
            Exit Sub
        End If
        If SkipCode = True Then
            SkipCode = False
            Exit Sub
        End If

        If optCalcD.Name = "OptCalc0" Then
            ' The auction cannot be used with the DoubleID assignment, so the selection goes back
            ' to OptCalc1. The message names the option from Label1's text starting at its fourth
            ' character.
            If Tour.TRanMan = 4 Then
                SkipCode = True
                OptCalc1.Checked = True
                SkipCode = False
                RC = MsgBox("The " + Mid(Label1.Text, 4) + " is not available with the " + DoubleID + " assignment (set in section 9).", 0 + 0, GameName)
                Exit Sub
            End If
            Tour.Calcutta = 1
            labManager.Visible = True
            lblCalcmgr.Visible = True
            If LoadingTour = False Then
                AdvisePlayer(False)
            End If
        Else
            ' Removing the auction is refused while any registered player has a non-blank owner or
            ' a positive amount recorded. The selection goes back to OptCalc0.
            For P As Short = 1 To List2.Items.Count
                If Trim(Tour.TCalcOwner(P)) <> "" Or Tour.TCalcAmount(P) > 0 Then
                    RC = MsgBox("Some player have already been auctioned, please remove all auctions from individual Roster cards using the " + MyAuction + " manager before removing the " + MyAuction + " option.", 0 + 0, GameName)
                    ' With SkipCode set, the handler call raised by checking OptCalc0 returns
                    ' without running the enable checks again.
                    SkipCode = True
                    OptCalc0.Checked = True
                    ' Focus moves to picGuard only while the form is shown. DoEvents lets pending
                    ' messages be processed before returning.
                    If Me.Visible = True Then
                        picGuard.Focus()
                        Application.DoEvents()
                    End If
                    Exit Sub
                End If
            Next
            If LoadingTour = False Then
                AdvisePlayer(False)
            End If
            labManager.Visible = False
            lblCalcmgr.Visible = False

            Tour.Calcutta = 2
        End If
        Exit Sub
optCalcC_Click_Err:
        ErrorNotice(Err.Number, "optCalcC")
        Resume Next
    End Sub

    ''' <summary>
    ''' Turns the break pool on (OptBreak0) or off (OptBreak1). Under SkipCode the branch is
    ''' skipped, but the ticket cost refresh at the end still runs.
    ''' </summary>
    Private Sub OptBreakD_CheckedChanged(sender As Object, e As EventArgs) Handles OptBreak1.CheckedChanged, OptBreak0.CheckedChanged
        On Error GoTo OptBreakC_Click_Err
        Dim myButtons As RadioButton = CType(sender, RadioButton)
        If myButtons.Checked = True Then
            If SkipCode = True Then
            Else
                If myButtons.Name = "OptBreak0" Then
                    ' Same DoubleID restriction as the auction, with the pool named by Tour.Tweb.
                    If Tour.TRanMan = 4 Then
                        SkipCode = True
                        OptBreak1.Checked = True
                        SkipCode = False
                        RC = MsgBox("The " + Tour.Tweb + " is not available with the " + DoubleID + " assignment (set in section 9).", 0 + 0, GameName)
                        Exit Sub
                    End If
                    Tour.BreakPool = 1
                    ' When Shayla is set, lblPAL is shown and OptBreak1 is moved to Left 63. The
                    ' off branch hides lblPAL and sets Left back to 46.
                    If Shayla = True Then
                        lblPAL.Visible = True
                        OptBreak1.Left = 63
                    End If
                    labPig.Visible = True
                    picBreak.Visible = True
                    Text1.Enabled = True
                    Text1.BackColor = Color.White
                    txtED.Enabled = True
                    txtED.BackColor = System.Drawing.Color.Gainsboro
                    txtBreakCost.Enabled = True
                    txtBreakCost.BackColor = Color.White
                    ' The default fee of 1.00 is applied only for user changes, so a tournament
                    ' being loaded keeps its stored TBreakFee.
                    If LoadingTour = False Then
                        txtBreakCost.Text = "1.00"
                        Tour.TBreakFee = 1
                    End If
                    txtCurPot.Enabled = True
                    labHouseCut.Enabled = True
                    cmbHouseCut.Enabled = True
                    txtCurPot.BackColor = Color.White
                    txtBPot.Text = ""
                    ' txtBPot was just emptied, so Val returns 0 and the label shows DolSign
                    ' followed by 0.00.
                    lblBPool.Text = DolSign & Format(Val(txtBPot.Text), "0.00")
                    If Me.Visible = True Then
                        txtBreakCost.Focus()
                    End If
                    ' With the fee box focused, Home and then Shift+End select its text so that
                    ' typing replaces the default.
                    SendKeys.Send("{home}+{end}")
                    If LoadingTour = False Then
                        AdvisePlayer(False)
                    End If
                    ' Balances and the roster display are recalculated because the fee changes
                    ' what each player owes.
                    TotalDue()
                    Call UpList2(True)
                Else
                    txtBreakCost.Text = Format(Tour.TBreakFee, "###0.00")

                    For P As Short = 1 To List2.Items.Count
                        If Tour.TBreakBought(P) > 0 Then
                            ' Style 4 asks Yes/No, and a return of 7 is No: that restores
                            ' OptBreak0 and keeps the pool. Yes jumps straight to the reset and
                            ' skips AdvisePlayer.
                            RC = MsgBox("Some player have already purchased " + Tour.Tweb + " tickets.  Removing this option will recalculate the balance due of each player accordingly, and reset their ticket purchased to 0.  A negative balance makes them eligible for an equivalent refund.  (You may want to ""PrintRoster"" before continuing.) Continue with removal of " + Tour.Tweb + " from this tournament?", 4, GameName + " / Turning OFF " + Tour.Tweb)
                            If RC = 7 Then
                                SkipCode = True
                                OptBreak0.Checked = True
                                SkipCode = False
                                If Me.Visible = True Then
                                    picGuard.Focus()
                                    Application.DoEvents()
                                End If
                                Exit Sub
                            Else
                                GoTo BreakPoolOff
                            End If
                        End If
                    Next
                    If LoadingTour = False Then
                        AdvisePlayer(False)
                    End If
' Reached either by that jump or when no registered player bought tickets. Everything below clears
' the pool state.
BreakPoolOff:
                    labPig.Visible = False
                    picBreak.Visible = False

                    ' NewBP decides whether the stored winner is blank or the Shoot-Out entry that
                    ' the combo lists first.
                    If NewBP = True Then
                        Tour.TbreakWinner = ""
                    Else
                        Tour.TbreakWinner = "   Shoot-Out"
                    End If

                    cmbBreak.Items.Clear()
                    cmbBreak.Items.Add("   Shoot-Out")
                    cmbBreak.Items.Add("   <Not Won>")
                    cmbBreak.SelectedIndex = 0

                    ' All 128 winner slots are set to -1, not just those of registered players.
                    For P As Short = 1 To 128
                        Tour.TBreakWon(P) = -1
                    Next
                    Tour.TBreakFee = 0
                    Tour.BreakPool = 2
                    lblPAL.Visible = False
                    OptBreak1.Left = 46
                    txtED.Text = ""
                    Tour.TbreakDrawn = -1
                    Tour.TRandoBreak = 0
                    lblBC.Text = Tour.TRandoBreak
                    Text1.Text = ""
                    Text1.Enabled = False

                    ' Disabled fields get a fixed OLE color instead of the white used when
                    ' enabled.
                    Text1.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                    txtED.Enabled = False
                    txtED.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                    txtBreakCost.Text = "0.00"
                    txtBreakCost.Enabled = False
                    txtBreakCost.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                    txtBreakCost.Text = "0.00"
                    txtCurPot.Enabled = False
                    Tour.TBreakFee = 0
                    txtCurPot.Text = ""
                    Tour.TBreakPOT = -1
                    labHouseCut.Enabled = False
                    txtCurPot.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                    txtBPot.Text = "N/A"
                    ' Per-player purchases are zeroed so that TotalDue recomputes balances without
                    ' tickets. A player who had paid for tickets can end up with the negative
                    ' balance the prompt warns about.
                    For P As Short = 1 To List2.Items.Count
                        Tour.TBreakBought(P) = 0
                        Tour.TBreakWon(P) = -1
                    Next
                    TotalDue()
                    Call UpList2(True)
                End If
            End If

            ' Runs for every newly checked button, including reverts made under SkipCode.
            Pool.RTticketCost(0, True, False, False, False)
        End If
        Exit Sub
OptBreakC_Click_Err:
        ErrorNotice(Err.Number, "OptBreakC")
        Resume Next
    End Sub

    ''' <summary>
    ''' Delegates to Pool.ToggleMe and then returns focus to this form.
    ''' </summary>
    Private Sub labDual_Click(sender As Object, e As EventArgs) Handles labDual.Click
        Pool.ToggleMe()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Bar-Matched payout switch: Tour.TFree = 999 means on and 0 means off.
    ''' </summary>
    Private Sub chkBar_CheckedChanged(sender As Object, e As EventArgs) Handles chkBar.CheckedChanged
        ' Loading and reverts return at once. Unlike the handlers above, this one does not clear
        ' SkipCode; the code that set it clears it.
        If LoadingTour = True Then Exit Sub
        If SkipCode = True Then Exit Sub
        If Tour.Tclose = True Then
            RC = MsgBox("This tournament is now closed and compiled.  No modification allowed to Payout.", 0 + 0, GameName)
            SkipCode = True
            ' A closed tournament refuses any payout change. The box is reset from TFree so it
            ' shows the stored state.
            chkBar.Checked = IIf(Tour.TFree = 999, True, False)
            SkipCode = False
            Exit Sub
        End If

        If chkBar.Checked = True Then
            Tour.TFree = 999
            TourStat()
        Else
            Tour.TFree = 0
            txtAdded.Enabled = True
            ' Turning the option off calls LockMe(False) when chkLock is checked. It also reminds
            ' the user about the Added box when Tadded is positive.
            If chkLock.Checked = True Then
                LockMe(False)
            End If
            If Tour.Tadded > 0 Then
                RC = MsgBox("The ""Bar-Matched"" has been cancelled. You may also want to review the ""Added"" box on the right.", 0 + 0, GameName)
            End If
        End If
    End Sub

End Class
