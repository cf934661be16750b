' Handles the user picking one of the eight tournament-format radio buttons (OptSD0–OptSD7): it
' checks the choice, stores it on the shared Tour record and reshapes the setup form to match.
' Bracket formats OptSD0–OptSD3 map directly to Tour.Tsingle 1–4. OptSD4–OptSD7 all store Tsingle
' 5 and are told apart by markers in TRaceArr(3, 1), (3, 2) and (3, 9). When a session format
' fails its checks, the Tsingle still stored from the previous choice is used to re-check the old
' button, which runs this same handler again. After the Select Case, the layout, prize-table,
' entry-list and knockout code reads Tsingle and the markers, so they must be final by then.
Option Strict Off
Option Explicit On


Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' One handler serves all eight format buttons, so every branch below reads the clicked
        ''' button from sender rather than assuming which one fired.
        ''' </summary>
        Private Sub optSDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptSD3.CheckedChanged, OptSD2.CheckedChanged, OptSD1.CheckedChanged, OptSD0.CheckedChanged, OptSD4.CheckedChanged, OptSD7.CheckedChanged, OptSD5.CheckedChanged, OptSD6.CheckedChanged
            ' Any runtime error is passed to ErrorNotice with the tag "optSDC", and Resume Next
            ' then continues at the statement after the one that failed. A partial failure
            ' therefore still runs the rest of the layout code.
            On Error GoTo L12
            ' Inside this block only .Flow uses the With target; every other access names tour
            ' explicitly, which is the same object because VB names are case-insensitive.
            With Tour
            Dim MBCnb As Short
            Dim OptionButton As System.Windows.Forms.RadioButton = sender
            Dim MsgToDisp As String = ""
            ' CheckedChanged fires both for the button being cleared and for the one being set.
            ' Leaving on the cleared one means each switch is processed once, for the new format
            ' only.
            If OptionButton.Checked = False Then Exit Sub
            ' Clears the highlight colours from OptSD2–OptSD7 first. Further down, only OptSD2
            ' (Khaki) and OptSD3 (MediumAquamarine) get a colour again, so a previous highlight
            ' never stays on an unselected button.
            OptSD2.BackColor = System.Drawing.Color.White : OptSD3.BackColor = System.Drawing.Color.White : OptSD4.BackColor = System.Drawing.Color.White : OptSD5.BackColor = System.Drawing.Color.White : OptSD6.BackColor = System.Drawing.Color.White : OptSD7.BackColor = System.Drawing.Color.White
            ' Session-style formats (OptSD4–OptSD7) get their own command caption and hide the
            ' bracket-only labels. Bracket formats take the Else branch and show them all.
            If OptSD4.Checked Or OptSD5.Checked Or OptSD6.Checked Or OptSD7.Checked Then
                If OptSD4.Checked Then
                    ' RRdefaultRace is set here for the caption and visibility pass. It is set
                    ' again after validation (7 for Round-Robin, 1 for the chip formats, 4 for
                    ' Open), so the final value comes from the per-format case below.
                    RRdefaultRace = 7
                    cmdAssign.Text = "Create Round-Robin"
                    lblED5.Visible = False : txtED.Visible = False : lblOwner0.Visible = False : lblOwner1.Visible = False : lblOwner2.Visible = False : lblED3.Visible = False
                    lblRating.Visible = False
                ElseIf OptSD5.Checked Then
                    cmdAssign.Text = "Start Open Session"
                    lblED5.Visible = False : txtED.Visible = False : lblOwner0.Visible = False : lblOwner1.Visible = False : lblOwner2.Visible = False : lblED3.Visible = False
                    lblRating.Visible = True
                ElseIf OptSD6.Checked Or OptSD7.Checked Then
                    RRdefaultRace = 1
                    cmdAssign.Text = "Start " & ChipNameC & " Session"
                    lblED5.Visible = True : txtED.Visible = True : lblOwner0.Visible = True : lblOwner1.Visible = True : lblOwner2.Visible = True : lblED3.Visible = True
                    lblRating.Visible = True
                End If
                lblED11.Visible = False : lblMD.Visible = False
                ' Seeding stays available for a session only when a chip format is chosen,
                ' CHIPtwosome is on and TRanMan equals 4. Round-Robin, Open and the remaining chip
                ' cases get SeedOption(False).
                If (OptSD6.Checked Or OptSD7.Checked) And CHIPtwosome And tour.TRanMan = 4 Then
                    SeedOption(True)
                Else
                    SeedOption(False)
                End If
            Else
                cmdAssign.Text = "Draw Tour Bracket"
                lblED5.Visible = True : txtED.Visible = True : lblED11.Visible = True : lblMD.Visible = True : SeedOption(True)
                ' lblED3 is the only bracket-mode label tied to TRanMan: it is hidden when TRanMan
                ' is 4 and shown otherwise.
                lblRating.Visible = True : lblOwner0.Visible = True : lblOwner1.Visible = True : lblOwner2.Visible = True : lblED3.Visible = If(tour.TRanMan = 4, False, True)
            End If
            Select Case OptionButton.Name
                Case "OptSD0"
                    If OptSD0.Checked = False Then Exit Sub
                    ' Zeroing TRaceArr(3, 1) and (3, 2) removes any session markers left by an
                    ' earlier Tsingle 5 choice. The layout tests below then cannot mistake this
                    ' bracket for a chip or Open session.
                    tour.TRaceArr(3, 1) = 0 : tour.TRaceArr(3, 2) = 0
                    tour.Tsingle = 1
                    ' OptSD0 is the only format that sets OFSS to 10; every other case sets it to
                    ' 0.
                    OFSS = 10

                Case "OptSD1"
                    If OptSD1.Checked = False Then Exit Sub
                    tour.TRaceArr(3, 1) = 0 : tour.TRaceArr(3, 2) = 0
                    tour.Tsingle = 2
                    OFSS = 0

                Case "OptSD2"
                    If OptSD2.Checked = False Then Exit Sub
                    OptSD2.BackColor = System.Drawing.Color.Khaki
                    tour.TRaceArr(3, 1) = 0 : tour.TRaceArr(3, 2) = 0
                    tour.Tsingle = 3
                    OFSS = 0

                Case "OptSD3"
                    If OptSD3.Checked = False Then Exit Sub
                    OptSD3.BackColor = System.Drawing.Color.MediumAquamarine
                    tour.TRaceArr(3, 1) = 0 : tour.TRaceArr(3, 2) = 0
                    tour.Tsingle = 4
                    OFSS = 0

                Case "OptSD4"
                    If OptSD4.Checked = False Then Exit Sub
                    ' While a tournament is being loaded, the stored settings are taken as they
                    ' are. The membership gate and the validation chain run only when the user
                    ' clicks.
                    If Not LoadingTour Then
                        Dim FormatOK As Boolean = False
                        ' Round-Robin needs a logged user file. Without one, the button is
                        ' unchecked and Tsingle is set to 0 before any prompt, so the revert logic
                        ' later has nothing to restore. The branch then exits.
                        If UserFileLogged = False Then
                            If SetStringVal = False Then
                                tour.Tsingle = 0
                                ' Unchecking here raises CheckedChanged again, but that call
                                ' leaves at the Checked = False test near the top.
                                optSD4.Checked = False
                                RC = MsgBox("The Round-Robin format is an advance feature requiring a valid membership.  You may freely experiment with the format's basic functions using the simulator." & vbNewLine &
                           "Would you like to proceed to the online subscription page now?" & vbNewLine & vbNewLine & "(A detailed Round-Robin tutorial video showcasing the automated 10-points system is available at www." & PubWebName & ")",
                           MsgBoxStyle.YesNo, GameName)
                                If RC = MsgBoxResult.No Then Exit Sub
                                ' A Yes answer opens the subscription route through ReachMem. The
                                ' format stays unselected either way, because the button was
                                ' already cleared above.
                                ReachMem() : Exit Sub
                            Else
                                RC = MsgBox("The Round-Robin format is available with membership only. You may freely experiment with the format's basic functions using the simulator.  Would you like to validate your membership?" & vbNewLine & vbNewLine & "(A detailed Round-Robin tutorial video showcasing the automated 10-points system is available at www." & PubWebName & ")",
                       MsgBoxStyle.YesNo, GameName)
                                If RC = MsgBoxResult.No Then tour.Tsingle = 0 : optSD4.Checked = False : Exit Sub
                                ' ShowMemberForm gives the user a chance to log in. UserFileLogged
                                ' is checked again right after, and the format is accepted only if
                                ' the login succeeded.
                                ShowMemberForm()
                                If UserFileLogged = False Then tour.Tsingle = 0 : optSD4.Checked = False : Exit Sub
                            End If
                        End If
                        ' Validation is a chain where the first blocking condition shows its own
                        ' message and leaves FormatOK False. Non-blocking differences are only
                        ' added to MsgToDisp as bullet lines for one combined notice at the end.
                        If tour.TteamOf > 5 Then
                            RC = MsgBox("The ""Round-Robin"" format is limited to teams of 5 (+ 2 substitutes).  Please select teams of ""5"" maximum.", MsgBoxStyle.OkOnly, GameName)
                        ElseIf List2.Items.Count > 64 Then
                            RC = MsgBox("Maximum 64 entries for the Round-Robin format.", MsgBoxStyle.OkOnly, GameName)
                        Else
                            ' An entry limit above 64 is not a blocker. The combo is clamped to
                            ' index 63 (64 entries) and validation goes on.
                            If cmbEntry.SelectedIndex > 63 Then RC = MsgBox("Maximum 64 entries for the Round-Robin format.", MsgBoxStyle.OkOnly, GameName) : cmbEntry.SelectedIndex = 63
                            ' A positive TPassTable only triggers an information box. Validation
                            ' continues, and TPassTable is reset to 0 further down once the format
                            ' is accepted.
                            If tour.TPassTable > 0 Then
                                RC = MsgBox("The Handicap/Scoring selection for the Round-Robin format is set from the main Round-Robin Settings-Window.  It is accessible from the bracket after the initial draw." & vbNewLine & vbNewLine &
                                "The current selection in section ""6) Handicap"" will be returned to ""No Handicap"".", MsgBoxStyle.OkOnly, GameName)
                            ElseIf tour.TPassTable = -1 Then
                                MsgToDisp = MsgToDisp & vbNewLine & "• Section ""6) Handicap"" will be set to ""No Handicap""."
                            End If
                            ' The OptCalc, OptBreak and OptRandom checks share one pattern. The
                            ' "yes/other" choice blocks the format, while a choice that is neither
                            ' that nor the required one is only noted, because the layout code
                            ' later forces the required option.
                            If OptCalc0.Checked Then
                                RC = MsgBox("The " & CapIt(LCase(MyAuction)) & " is unavailable for Round-Robin, please select ""NO"" in section """ & Label1.Text & """ prior to selecting this format.", MsgBoxStyle.OkOnly, GameName)
                            Else
                                If OptCalc1.Checked = False Then MsgToDisp = MsgToDisp & vbNewLine & "• Section """ & Label1.Text & """ will be set to ""NO""."
                                If OptBreak0.Checked Then
                                    RC = MsgBox("Seldato does not handle any " & tour.Tweb & " contest for the Round-Robin format, please select ""NO"" in section ""8) " & tour.Tweb & """ prior to selecting this format.", MsgBoxStyle.OkOnly, GameName)
                                Else
                                    If OptBreak1.Checked = False Then MsgToDisp = MsgToDisp & vbNewLine & "• Section ""8) " & tour.Tweb & """ will be set to ""NO""."
                                    ' Any of OptRandom1–OptRandom3 blocks Round-Robin. With none
                                    ' of the four checked, FormatOK still becomes True and a note
                                    ' says the section will be set to Random.
                                    If OptRandom1.Checked Or OptRandom2.Checked Or OptRandom3.Checked Then
                                        RC = MsgBox("Please select ""Random"" in Section 9) prior to selecting the Round-Robin format.", MsgBoxStyle.OkOnly, GameName)
                                    ElseIf OptRandom0.Checked = False Then
                                        MsgToDisp = MsgToDisp & vbNewLine & "• Section ""9) Assignment"" will be set to ""Random"""
                                        FormatOK = True
                                    Else
                                        FormatOK = True
                                    End If
                                End If
                            End If
                        End If
                        ' Tsingle is written only after validation succeeds, so here it still
                        ' holds the previous format. Re-checking the matching button restores it
                        ' and raises this handler again for that button. SkipCode is held True
                        ' during that change and cleared right after.
                        If Not FormatOK Then
                            SkipCode = True
                            ' The mapping is 0 → no button, 1–4 → OptSD0–OptSD3, and 5 → a session
                            ' found from its markers. For example, Tsingle 5 with TRaceArr(3, 1) =
                            ' 1, (3, 2) = 5 and (3, 9) = 1 re-checks OptSD7. With (3, 2) = 0 it
                            ' re-checks OptSD5 instead.
                            Select Case tour.Tsingle
                                Case 0
                                    OptSD4.Checked = False
                                Case 1
                                    OptSD0.Checked = True
                                Case 2
                                    OptSD1.Checked = True
                                Case 3
                                    OptSD2.Checked = True
                                Case 4
                                    OptSD3.Checked = True
                                Case 5
                                    If tour.TRaceArr(3, 1) = 1 Then
                                        If tour.TRaceArr(3, 2) <> 0 Then
                                            If tour.TRaceArr(3, 9) = 1 Then
                                                OptSD7.Checked = True
                                            Else
                                                OptSD6.Checked = True
                                            End If
                                        Else : OptSD5.Checked = True
                                        End If
                                    End If
                            End Select
                            SkipCode = False
                            Exit Sub
                        End If
                        ' Round-Robin needs a minimum-entry index of at least 2. TminEntry is
                        ' taken from the combo's own text after the change, so it matches whatever
                        ' that item shows.
                        If cmbMin.SelectedIndex < 2 Then SkipCode = True : cmbMin.SelectedIndex = 2 : tour.TminEntry = Val(cmbMin.Text) : SkipCode = False
                        RRdefaultRace = 7
                        ' Accepting Round-Robin resets handicap to "No Handicap" (TPassTable 0)
                        ' and restores the hall defaults for PassTune1 and PassMinRace1. These
                        ' values are then mirrored into round 1 of TourRR, which later round
                        ' settings work from.
                        TourRR.TScoringSystem = 0
                        tour.TPassTable = 0
                        tour.TPassTune1 = MyHall.PassTune1
                        tour.TPassMinRace1 = MyHall.PassMinRace1
                        tour.TcalcRando = 1
                        TourRR.TPassTable(1) = 0
                        TourRR.TPassTune1(1) = tour.TPassTune1
                        TourRR.TRoundSkillinUse(1) = tour.TcalcRando
                        TourRR.TPassMinRace1(1) = tour.TPassMinRace1
                        ' The handicap label points the user to the round settings because
                        ' Round-Robin keeps its handicap per round. UpdateTourSkill and
                        ' Pool.LoadRace then refresh the dependent views with the new values.
                        frmtour.lblHandicap.Text = "Handicap: See Round Settings" : UpdateTourSkill() : Pool.LoadRace(False, False)
                        ' Lines gathered in MsgToDisp during validation are shown together in one
                        ' box, and only if at least one adjustment was noted.
                        If MsgToDisp <> "" Then RC = MsgBox("PLEASE NOTE: When selecting the Round-Robin format;" & vbNewLine & MsgToDisp & "." & vbNewLine & vbNewLine &
                            "Note; The Playing-Schedule and Handicap/Scoring selection for the Round-Robin format are set from the main Round-Robin Settings-Window, accessible from the bracket (top-right / below round #) after the initial draw.", MsgBoxStyle.OkOnly, GameName)
                    End If
                    ' These assignments also run while loading. A loaded Round-Robin tour
                    ' therefore always ends with Tsingle 5 and both markers at 0, which is how the
                    ' revert and layout code recognise it.
                    OFSS = 0
                    Single5Name = "Round-Robin"
                    tour.Tsingle = 5
                    tour.TRaceArr(3, 1) = 0 : tour.TRaceArr(3, 2) = 0
                Case "OptSD6", "OptSD7"
                    ' Both chip buttons share this case. Each guard exits only for its own button
                    ' when it is being cleared, which matches the shared Checked test above.
                    If OptionButton.Name = "OptSD6" And Not OptSD6.Checked Then Exit Sub
                    If OptionButton.Name = "OptSD7" And Not OptSD7.Checked Then Exit Sub
                    If Not LoadingTour Then
                        Dim FormatOK As Boolean = False
                        ' The chip formats start from the second minimum-entry item with TminEntry
                        ' fixed at 3. This is done before validation, so it stays in effect even
                        ' if the format is rejected and reverted.
                        SkipCode = True : cmbMin.SelectedIndex = 1 : tour.TminEntry = 3 : SkipCode = False
                        If tour.Tteam Then
                            If CHIPtwosome Then
                                RC = MsgBox("The " & ChipNameC & " format competition is only for single player or " & DoubleID & ", (see section 9- for " & DoubleID & " selection).  Please de-select Team in section 4).", MsgBoxStyle.OkOnly, GameName)
                            Else
                                RC = MsgBox("The " & ChipNameC & " format competition is only for single player.  Please de-select Team in section 4).", MsgBoxStyle.OkOnly, GameName)
                            End If
                        Else
                            If CHIPtwosome Then
                                ' With CHIPtwosome, more than 64 entries is allowed only when
                                ' OptRandom3 is checked. If more than 64 players are already
                                ' registered, clamping cannot help, so control jumps to LoadNew
                                ' with FormatOK False and the choice is reverted.
                                If cmbEntry.SelectedIndex > 63 And OptRandom3.Checked = False Then
                                    RC = MsgBox("Maximum entries for """ & ChipNameC & """ format competition is 64.  The format allows more than 64 registrations only in conjunction with the """ & DoubleID & """ assignment in section 9).", MsgBoxStyle.OkOnly, GameName)
                                    If List2.Items.Count > 64 Then GoTo LoadNew
                                    cmbEntry.SelectedIndex = 63
                                End If
                            Else
                                If cmbEntry.SelectedIndex > 63 Then RC = MsgBox("Maximum entries for """ & ChipNameC & """ format competition is 64.", MsgBoxStyle.OkOnly, GameName) : cmbEntry.SelectedIndex = 63
                            End If
                            Dim ValidNow As Boolean = True
                            ' ValidNow lists the handicap tables accepted for chip play. -1 and
                            ' 0–2, 4–7 and 14–16 pass. 11–13 pass only when frmTable.HT(10, 10)
                            ' reads "GC9". Any other value, such as 3, 8 or 17, is refused.
                            Select Case tour.TPassTable
                                Case 11, 12, 13
                                    If frmTable.HT(10, 10).Text = "GC9" Then
                                    Else : ValidNow = False
                                    End If
                                Case -1 : 'Auto-pick
                                Case 0 : 'In Grid-rank
                                Case 1 : '"Ladder"
                                Case 2 : '"Squared"
                                Case 4 : '"Hierarchical"
                                Case 5 : '"Rank"
                                Case 6 : '"Rank-Squared"
                                Case 7 : '"Rank - Hierarchical"
                                Case 14 'Sunglasses
                                Case 15 'Reverse - Sunglasses
                                Case 16 'X order
                                Case Else : ValidNow = False
                            End Select
                            If Not ValidNow Then
                                RC = MsgBox("You must select a race driven handicap during CHIP competition.  The format does not record scores.  Please select a different handicap.", MsgBoxStyle.OkOnly, GameName)
                            ElseIf tour.TDefinition(3) < 4017 Then
                                RC = MsgBox("This tournament was created with an earlier version not supporting the CHIP format.  Create a new tournament to select CHIP.", MsgBoxStyle.OkOnly, GameName)
                            ElseIf OptRandom1.Checked Or OptRandom2.Checked Or (CHIPtwosome = False And OptRandom3.Checked) Then
                                If CHIPtwosome Then
                                    RC = MsgBox("Please select either ""Random"" or " & DoubleID & " in Section 9) prior to selecting the " & ChipNameC & " competition format.", MsgBoxStyle.OkOnly, GameName)
                                Else
                                    RC = MsgBox("Please select ""Random"" in Section 9) prior to selecting the " & ChipNameC & " competition format.", MsgBoxStyle.OkOnly, GameName)
                                End If
                            ElseIf OptRandom0.Checked = False Then
                                If CHIPtwosome Then
                                    MsgToDisp = MsgToDisp & vbNewLine & "• Only ""Random"" and """ & DoubleID & """ assignment are available in section 9)."
                                Else
                                    MsgToDisp = MsgToDisp & vbNewLine & "• Section ""9)""; Assignment will be set to ""Random"""
                                End If
                                FormatOK = True
                            Else
                                FormatOK = True
                            End If
                        End If
' Both normal validation and the over-64 jump end here, so the revert below covers every rejected
' chip selection.
LoadNew:
                        If Not FormatOK Then
                            SkipCode = True
                            Select Case tour.Tsingle
                                Case 0
                                    ' If no format was stored before, both chip buttons are
                                    ' cleared instead of restoring another button.
                                    OptSD6.Checked = False : OptSD7.Checked = False
                                Case 1
                                    OptSD0.Checked = True
                                Case 2
                                    OptSD1.Checked = True
                                Case 3
                                    OptSD2.Checked = True
                                Case 4
                                    OptSD3.Checked = True
                                Case 5
                                    If tour.TRaceArr(3, 1) = 1 Then
                                        If tour.TRaceArr(3, 2) <> 0 Then
                                            If tour.TRaceArr(3, 9) = 1 Then
                                                OptSD7.Checked = True
                                            Else
                                                OptSD6.Checked = True
                                            End If
                                        Else : OptSD5.Checked = True
                                        End If
                                    End If
                            End Select
                            SkipCode = False
                            Exit Sub
                        End If
                        If cmbMin.SelectedIndex < 1 Then SkipCode = True : cmbMin.SelectedIndex = 1 : tour.TminEntry = Val(cmbMin.Text) : SkipCode = False
                        RRdefaultRace = 1
                        TourRR.TScoringSystem = 0
                        ' Auto-pick (-1) is replaced with table 0 and the hall defaults. Any other
                        ' accepted table is kept as chosen and copied into round 1 of TourRR
                        ' below.
                        If tour.TPassTable = -1 Then
                            tour.TPassTable = 0 : tour.TPassTune1 = MyHall.PassTune1 : tour.TPassMinRace1 = MyHall.PassMinRace1 : tour.TcalcRando = 1
                        End If
                        TourRR.TPassTable(1) = tour.TPassTable
                        TourRR.TPassTune1(1) = tour.TPassTune1
                        TourRR.TRoundSkillinUse(1) = tour.TcalcRando
                        TourRR.TPassMinRace1(1) = tour.TPassMinRace1

                        ' HandiInfo(0, True) supplies the label text for the kept handicap. The
                        ' refresh calls then run in the same order as in the Round-Robin branch.
                        frmtour.lblHandicap.Text = "Handicap: " & HandiInfo(0, True) : UpdateTourSkill() : Pool.LoadRace(False, False)
                        If MsgToDisp <> "" Then
                            RC = MsgBox("PLEASE NOTE: When selecting the " & ChipNameC & " or " & ChipNameC & " 2.0 competition format;" & vbNewLine & MsgToDisp & ".", MsgBoxStyle.OkOnly, GameName)
                        End If
                        ' A fresh chip session always starts with TRaceArr(3, 2) = 5. That value
                        ' is shown in NUDchip, and because it is nonzero, the layout tests below
                        ' treat the tour as a chip session.
                        tour.TRaceArr(3, 3) = 1 'Is to "Not resets"
                        tour.TRaceArr(3, 2) = 5
                        NUDchip.Value = tour.TRaceArr(3, 2)
                        RBChip1.Checked = True
                        SetChipOption()
                    End If
                    OFSS = 0
                    tour.Tsingle = 5
                    ' TRaceArr(3, 1) = 1 with a nonzero (3, 2) marks a chip session, and (3, 9)
                    ' separates the 2.0 variant (1) from the standard one (0). These markers are
                    ' what the revert code reads on a later rejected switch.
                    tour.TRaceArr(3, 1) = 1
                    If OptionButton.Name = "OptSD7" Then
                        Single5Name = ChipNameC & "2.0 Session"
                        tour.TRaceArr(3, 9) = 1
                    Else
                        Single5Name = ChipNameC & " Session"
                        tour.TRaceArr(3, 9) = 0
                    End If
                Case "OptSD5"
                    If OptSD5.Checked = False Then Exit Sub

                    If Not LoadingTour Then
                        Dim FormatOK As Boolean = False
                        ' Open format forces the entry range to 64 maximum and 2 minimum before
                        ' validation, with SkipCode held True while the combos change.
                        SkipCode = True : cmbEntry.SelectedIndex = 63 : tour.Tmaxentry = 64 : cmbMin.SelectedIndex = 0 : tour.TminEntry = 2 : SkipCode = False
                        ' Registrations already in List2 block Open only while Tstatus is 0,
                        ' because Open sign-up happens from the bracket window once the session
                        ' starts.
                        If List2.Items.Count > 0 And Tour.Tstatus = 0 Then
                            RC = MsgBox("Sign-up for ""Open"" format competition is done from the bracket window after the session is started.  You must remove all registrations in order to select this format.", MsgBoxStyle.OkOnly, GameName)
                        ElseIf tour.Tteam Then
                            RC = MsgBox("The ""Open"" format competition is only for single player.  Please de-select Team in section 4).", MsgBoxStyle.OkOnly, GameName)
                        Else
                            If cmbEntry.SelectedIndex > 63 Then RC = MsgBox("Maximum entries for ""Open"" format competition is 64.", MsgBoxStyle.OkOnly, GameName) : cmbEntry.SelectedIndex = 63
                            If OptCalc0.Checked Then
                                RC = MsgBox("The " & CapIt(LCase(MyAuction)) & " is unavailable for Open competition, please select ""NO"" in section """ & Label1.Text & """ prior to selecting this format.", MsgBoxStyle.OkOnly, GameName)
                            Else
                                If OptCalc1.Checked = False Then MsgToDisp = MsgToDisp & vbNewLine & "• Section """ & Label1.Text & """ will be set to ""NO""."
                                If OptBreak0.Checked Then
                                    RC = MsgBox("Seldato does not handle any " & tour.Tweb & " contest for Open competition, please select ""NO"" in section ""8) " & tour.Tweb & """ prior to selecting this format.", MsgBoxStyle.OkOnly, GameName)
                                Else
                                    If OptBreak1.Checked = False Then MsgToDisp = MsgToDisp & vbNewLine & "• Section ""8) " & tour.Tweb & """ will be set to ""NO""."
                                    If OptRandom1.Checked Or OptRandom2.Checked Or OptRandom3.Checked Then
                                        RC = MsgBox("Please select ""Random"" in Section 9) prior to selecting the Open competition format.", MsgBoxStyle.OkOnly, GameName)
                                    ElseIf OptRandom0.Checked = False Then
                                        MsgToDisp = MsgToDisp & vbNewLine & "• Section ""9) Assignment"" will be set to ""Random"""
                                        FormatOK = True
                                    Else
                                        FormatOK = True
                                    End If
                                End If
                            End If
                        End If
                        If Not FormatOK Then
                            SkipCode = True
                            Select Case tour.Tsingle
                                Case 0
                                    OptSD5.Checked = False
                                Case 1
                                    OptSD0.Checked = True
                                Case 2
                                    OptSD1.Checked = True
                                Case 3
                                    OptSD2.Checked = True
                                Case 4
                                    OptSD3.Checked = True
                                Case 5
                                    ' In this revert, a stored session with TRaceArr(3, 1) = 0 is
                                    ' recognised as Round-Robin and OptSD4 is re-checked.
                                    If tour.TRaceArr(3, 1) = 0 Then
                                        OptSD4.Checked = True
                                    ElseIf (tour.TRaceArr(3, 1) = 1 And tour.TRaceArr(3, 2)) <> 0 Then
                                        If tour.TRaceArr(3, 9) = 1 Then
                                            OptSD7.Checked = True
                                        Else
                                            OptSD6.Checked = True
                                        End If
                                    End If
                            End Select
                            SkipCode = False
                            Exit Sub
                        End If
                        ' RRdefaultRace 4 is set for Open, against 7 for Round-Robin and 1 for
                        ' chip formats.
                        RRdefaultRace = 4
                        TourRR.TScoringSystem = 0
                        ' In a single-line If, every statement after Then belongs to the
                        ' condition. All four resets therefore happen only when TPassTable is -1.
                        If tour.TPassTable = -1 Then tour.TPassTable = 0 : tour.TPassTune1 = MyHall.PassTune1 : tour.TPassMinRace1 = MyHall.PassMinRace1 : tour.TcalcRando = 1
                        TourRR.TPassTable(1) = tour.TPassTable
                        TourRR.TPassTune1(1) = tour.TPassTune1
                        TourRR.TRoundSkillinUse(1) = tour.TcalcRando
                        TourRR.TPassMinRace1(1) = tour.TPassMinRace1
                        frmtour.lblHandicap.Text = "Handicap: " & HandiInfo(0, True) : UpdateTourSkill() : Pool.LoadRace(False, False)
                        If MsgToDisp <> "" Then RC = MsgBox("PLEASE NOTE: When selecting the Open competition format;" & vbNewLine & MsgToDisp & ".", MsgBoxStyle.OkOnly, GameName)
                    End If
                    Single5Name = "Open Session"
                    tour.Tsingle = 5
                    ' Open is marked by TRaceArr(3, 1) = 1 with (3, 2) = 0. This is the same first
                    ' marker as the chip formats, but the zero second marker keeps the chip-only
                    ' layout switched off.
                    tour.TRaceArr(3, 1) = 1
                    tour.TRaceArr(3, 2) = 0
                    OFSS = 0
            End Select
            ' From here on the layout is chosen by the stored format alone, so it gives the same
            ' result whether the format was just chosen or was loaded.
            If tour.Tsingle = 1 Then
                    Panel11.Top = 142 : Panel11.Height = 346 : panPayBot.Height = 42 : panPayBot.Top = 303
                    ' DoEvents lets the form handle its queued messages, such as repaints after
                    ' the resize, before the next size change.
                    System.Windows.Forms.Application.DoEvents()
                    txtPublic.Height = 199
                    Label31.Visible = True
                    labCloseAdd.Visible = True
                    panInfo.Visible = False
                    txtBBACK.Visible = False : PictureBox17.Visible = False : panBBopt.Visible = False : lblBBPMT.Visible = False
                    ' The single-elimination layout clears tour.Flow and hides the txtBBACK
                    ' controls that show it.
                    .Flow = 0
                    OptRandom1.Enabled = True : OptRandom2.Enabled = True : OptRandom3.Enabled = True
                    OptCalc0.Enabled = True : OptBreak0.Enabled = True
                    lblList.Enabled = True : cmbMin.Enabled = True : cmbEntry.Enabled = True
            ElseIf tour.Tsingle = 5 Then
                txtPublic.Height = 125
                ' VB turns True into -1 here, so the test is nonzero only when TRaceArr(3, 1) = 1
                ' and (3, 2) is nonzero. For example, -1 And 5 gives 5, which selects the chip
                ' layout. An Open session gives -1 And 0 = 0, and Round-Robin gives 0 And x = 0.
                If (tour.TRaceArr(3, 1) = 1 And tour.TRaceArr(3, 2)) <> 0 Then
                    If CHIPBBack Then
                        panBBopt.Visible = True : txtBBACK.Visible = True : PictureBox17.Visible = True : panBBopt.Visible = True
                        ' The Flow amount is shown with two decimals, for example 12.5 becomes
                        ' "12.50".
                        txtBBACK.Text = Format(Pool.FixC(CStr(tour.Flow)), "###0.00")
                        ' TRaceArr(3, 16) selects the payout option button: 0 checks RB50 and 1
                        ' checks RBOne. Other values leave both as they were.
                        Select Case tour.TRaceArr(3, 16)
                            Case 0 : RB50.Checked = True
                            Case 1 : RBOne.Checked = True
                        End Select
                    End If
                    labCloseAdd.Visible = True
                    Label31.Visible = True
                    panInfo.Visible = False
                    ' For a chip session the pay panel sits lower and is shorter. panPayBot.Top
                    ' works out to 260 - 29 = 231, so the bottom strip stays at the panel's lower
                    ' edge.
                    Panel11.Top = 228 : Panel11.Height = 260 : panPayBot.Height = 29 : panPayBot.Top = Panel11.Height - panPayBot.Height
                    System.Windows.Forms.Application.DoEvents()
                    OptCalc0.Enabled = True : OptBreak0.Enabled = True
                Else
                    ' Open and Round-Robin drop the Flow amount and its controls. The lines after
                    ' this force Random assignment and set the OptCalc and OptBreak sections to
                    ' "NO" with their other option disabled, which carries out what the validation
                    ' notes announced.
                    panBBopt.Visible = False : txtBBACK.Visible = False : PictureBox17.Visible = False : lblBBPMT.Visible = False : tour.Flow = 0
                    labCloseAdd.Visible = False
                    OptRandom0.Checked = True
                    Label31.Visible = False
                    SwitchPanel("FLYER")
                    panInfo.Visible = True
                    ' panPayBot.Top here is 346 - 42 = 304, worked out from the panel, while the
                    ' other branches set it to 303 directly.
                    Panel11.Top = 142 : Panel11.Height = 346 : panPayBot.Height = 42 : panPayBot.Top = Panel11.Height - panPayBot.Height
                    System.Windows.Forms.Application.DoEvents()
                    OptCalc1.Checked = True : OptCalc0.Enabled = False
                    OptBreak1.Checked = True : OptBreak0.Enabled = False
                End If
                lblList.Enabled = False
                ' Chip sessions with CHIPtwosome keep OptRandom3 enabled as the second accepted
                ' assignment. Other sessions have only Random available.
                If (tour.TRaceArr(3, 1) = 1 And tour.TRaceArr(3, 2)) <> 0 Then
                    If CHIPtwosome Then
                        OptRandom1.Enabled = False : OptRandom2.Enabled = False : OptRandom3.Enabled = True
                    Else
                        OptRandom0.Checked = True : OptRandom1.Enabled = False : OptRandom2.Enabled = False : OptRandom3.Enabled = False
                    End If
                Else
                    OptRandom0.Checked = True : OptRandom1.Enabled = False : OptRandom2.Enabled = False : OptRandom3.Enabled = False
                End If
                ' Entry limits can be edited for chip sessions and for Round-Robin. For Open they
                ' are locked at the 2–64 range set during validation.
                If tour.TRaceArr(3, 1) = 1 Then
                    If tour.TRaceArr(3, 2) <> 0 Then
                        lblList.Enabled = True : cmbMin.Enabled = True : cmbEntry.Enabled = True
                    Else
                        cmbMin.Enabled = False : cmbEntry.Enabled = False
                    End If
                Else
                    cmbMin.Enabled = True : cmbEntry.Enabled = True
                End If
            Else
                ' This branch covers every Tsingle other than 1 and 5, so it is the bracket layout
                ' for formats 2–4. It also restores the controls that the session layouts
                ' disabled.
                Panel11.Top = 142 : Panel11.Height = 346 : panPayBot.Height = 42 : panPayBot.Top = 303
                System.Windows.Forms.Application.DoEvents()
                txtPublic.Height = 199
                Label31.Visible = True : labCloseAdd.Visible = True : panInfo.Visible = False : panBBopt.Visible = False : PictureBox17.Visible = True : txtBBACK.Visible = True
                txtBBACK.Text = Format(Pool.FixC(CStr(tour.Flow)), "###0.00")
                OptRandom1.Enabled = True : OptRandom2.Enabled = True : OptRandom3.Enabled = True
                OptCalc0.Enabled = True : OptBreak0.Enabled = True
                lblList.Enabled = True : cmbMin.Enabled = True : cmbEntry.Enabled = True
            End If
            System.Windows.Forms.Application.DoEvents()
            ' The knockout checkbox is hidden for formats 1, 4 and 5. Sessions also hide the
            ' trophy. Otherwise the trophy's bottom edge is placed on the top of PlayRoot(255) for
            ' formats 1 and 4, or PlayRoot(511) for the rest, with its right edge lined up with
            ' that root's right edge.
            If (tour.Tsingle = 1 Or tour.Tsingle = 4 Or tour.Tsingle = 5) Then
                Pool.chkKO.Visible = False
                ' In a single-line If, every statement after Else runs only in the Else case. The
                ' trophy is shown and moved only when the format is not a session.
                If tour.Tsingle = 5 Then Pool.imaTroph.Visible = False Else : Pool.imaTroph.Visible = True : Pool.imaTroph.Top = Pool.PlayRoot(255).Top - Pool.imaTroph.Height : Pool.imaTroph.Left = Pool.PlayRoot(255).Left + Pool.PlayRoot(255).Width - Pool.imaTroph.Width
            Else
                Pool.chkKO.Visible = True : Pool.imaTroph.Visible = True : Pool.imaTroph.Top = Pool.PlayRoot(511).Top - Pool.imaTroph.Height : Pool.imaTroph.Left = Pool.PlayRoot(511).Left + Pool.PlayRoot(511).Width - Pool.imaTroph.Width
            End If
            ' The tour name is refreshed only when the simulator picture is hidden.
            If Pool.PicSim.Visible = False Then Pool.UpdateTourName()
            If tour.Tsingle = 5 Then
                ' Among sessions, only chip formats rebuild the prize table. Open and Round-Robin
                ' leave the prize controls as they were.
                If (tour.TRaceArr(3, 1) = 1 And tour.TRaceArr(3, 2)) <> 0 Then
                    LabREADME.Visible = False
                    ' The payout defaults (12 × 8 from Newset.PayoutArray1) are copied only for a
                    ' new, unstarted tour. A loaded or started tournament keeps its stored
                    ' DblTable.
                    If LoadingTour = False And Tour.Tstatus = 0 Then
                        For MBCnb = 1 To 12 : For MBCnb2 As Integer = 1 To 8 : tour.DblTable(MBCnb, MBCnb2) = Newset.PayoutArray1(MBCnb, MBCnb2) : Next : Next
                    End If
                    ' Chip sessions pay eight single places, so the eight OptDPA rows are named
                    ' 1st to 8th and the extra range rows OPtDP8–OPtDP12 are hidden.
                    For MBCnb = 0 To 7 : OptDPA(MBCnb).Visible = True : txtDcentA(MBCnb).Visible = True : lblDcentA(MBCnb).Visible = True : Next
                    txtPZ0.Visible = True : txtPZ1.Visible = True : txtPZ2.Visible = True : txtPZ3.Visible = True : txtPZ4.Visible = True : txtPZ5.Visible = True : txtPZ6.Visible = True : txtPZ7.Visible = True
                    OptDPA(0).Text = "1st place" : OptDPA(1).Text = "2nd place" : OptDPA(2).Text = "3rd place" : OptDPA(3).Text = "4th place" : OptDPA(4).Text = "5th place" : OptDPA(5).Text = "6th place" : OptDPA(6).Text = "7th place" : OptDPA(7).Text = "8th place"
                    OPtDP8.Visible = False : OPtDP9.Visible = False : OPtDP10.Visible = False : OPtDP11.Visible = False : OPtDP12.Visible = False
                    txtPZ8.Visible = False : txtPZ9.Visible = False : txtPZ10.Visible = False : txtPZ11.Visible = False : txtPZ12.Visible = False
                    EnterPrize()
                End If
            Else
                ' Bracket formats take their default payout (16 × 8 from MyHall.PayOut) under the
                ' same new-and-unstarted rule as the chip table.
                If LoadingTour = False And Tour.Tstatus = 0 Then
                    For MBCnb = 1 To 16 : For MBCnb2 As Integer = 1 To 8 : tour.DblTable(MBCnb, MBCnb2) = MyHall.PayOut(MBCnb, MBCnb2) : Next : Next
                End If
                For MBCnb = 0 To 4 : OptDPA(MBCnb).Visible = True : txtDcentA(MBCnb).Visible = True : lblDcentA(MBCnb).Visible = True : Next
                txtPZ0.Visible = True : txtPZ1.Visible = True : txtPZ2.Visible = True : txtPZ3.Visible = True : txtPZ4.Visible = True
                OptDPA(0).Text = "1st place" : OptDPA(1).Text = "2nd place"
                ' Single elimination (Tsingle 1) pays by rounds that halve each time, up to "65 to
                ' 128th". Rows 5–7 are resized to match OPtDP8 and lose their percentage fields.
                If tour.Tsingle = 1 Then
                    LabREADME.Visible = False
                    OptDPA(2).Text = "3rd - 4th" : OptDPA(3).Text = "5 to 8th" : OptDPA(4).Text = "9 to 16th" : OptDPA(5).Text = "17 to 32nd" : OptDPA(6).Text = "33 to 64th" : OptDPA(7).Text = "65 to 128th"
                    For MBCnb = 5 To 7 : OptDPA(MBCnb).Width = OPtDP8.Width : OptDPA(MBCnb).BackColor = OPtDP8.BackColor : txtDcentA(MBCnb).Visible = False : lblDcentA(MBCnb).Visible = False : Next
                    OPtDP8.Visible = False : OPtDP9.Visible = False : OPtDP10.Visible = False : OPtDP11.Visible = False : OPtDP12.Visible = False
                    txtPZ8.Visible = False : txtPZ9.Visible = False : txtPZ10.Visible = False : txtPZ11.Visible = False : txtPZ12.Visible = False
                ElseIf tour.Tsingle > 1 Then
                    If tour.Tsingle > 3 Then LabREADME.Visible = True Else : LabREADME.Visible = False
                    OptDPA(2).Text = "3rd place" : OptDPA(3).Text = "4th place"
                    For MBCnb = 4 To 7 : OptDPA(MBCnb).Visible = True : OptDPA(MBCnb).Width = OptDPA(3).Width : OptDPA(MBCnb).BackColor = OptDPA(3).BackColor : txtDcentA(MBCnb).Visible = True : lblDcentA(MBCnb).Visible = True : Next
                    OptDPA(4).Text = "5th - 6th" : OptDPA(5).Text = "7th - 8th" : OptDPA(6).Text = "9 to 12th" : OptDPA(7).Text = "13 to 16th"
                    OPtDP8.Visible = True : OPtDP9.Visible = True : OPtDP10.Visible = True : OPtDP11.Visible = True : OPtDP12.Visible = True
                    OPtDP8.Text = "17th to 24th" : OPtDP9.Text = "25th to 32nd" : OPtDP10.Text = "33rd to 48th" : OPtDP11.Text = "49th to 64th" : OPtDP12.Text = "65th to 96th"
                    txtPZ8.Visible = True : txtPZ9.Visible = True : txtPZ10.Visible = True : txtPZ11.Visible = True : txtPZ12.Visible = True
                End If
                EnterPrize()
            End If
            ' Player advice is skipped while a tournament is loading.
            If LoadingTour = False Then AdvisePlayer(False)
            List2Header()
            List2.Items.Clear()
            ' The list is rebuilt from tour.Tsex starting at index 1. It stops at the first value
            ' of 0 or below, or after index 128. For example, Tsex(1)–Tsex(3) positive and Tsex(4)
            ' = 0 gives three rows.
            MBCnb = 1
            Do Until tour.Tsex(MBCnb) <= 0
                List2.Items.Add(Pool.List2Adding(MBCnb))
                MBCnb = MBCnb + 1
                If MBCnb > 128 Then Exit Do
            Loop
            If tour.Tsingle = 3 Then
                ' The first checked of rb1–rb6 sets TknockOut to 1–6, and 0 if none is checked.
                If rb1.Checked Then tour.TknockOut = 1 Else If rb2.Checked Then tour.TknockOut = 2 Else If rb3.Checked Then tour.TknockOut = 3 Else If rb4.Checked Then tour.TknockOut = 4 Else If rb5.Checked Then tour.TknockOut = 5 Else If rb6.Checked Then tour.TknockOut = 6 Else tour.TknockOut = 0
                ' The Pool knockout setup is reset only while the tour has not started (Tstatus
                ' 0). DoGrim still runs either way to refresh the form's side.
                If Tour.Tstatus = 0 Then Pool.SetGrim(False)
                DoGrim(False)
                ShowMixMOD(True, 2)
            ElseIf tour.Tsingle = 4 Then
                tour.TknockOut = 0
                ' TDefinition(6) takes 1–4 from RMB1–RMB4, and falls back to 4 when none is
                ' checked. TDefinition(7) records the CKX checkbox as 1 or 0.
                If RMB1.Checked Then tour.TDefinition(6) = 1 Else If RMB2.Checked Then tour.TDefinition(6) = 2 Else If RMB3.Checked Then tour.TDefinition(6) = 3 Else If RMB4.Checked Then tour.TDefinition(6) = 4 Else tour.TDefinition(6) = 4
                tour.TDefinition(7) = IIf(CKX.Checked = True, 1, 0)
                DoMODGrim(False)
                ShowMixMOD(True, 1)
            Else
                ' Every other format turns the mix panel off and clears TknockOut, so no knockout
                ' setting from format 3 carries over.
                ShowMixMOD(False, 3)
                tour.TknockOut = 0
                Pool.SetGrim(False)
            End If
            ' The score-sheet choice is refreshed last, after the format, layout and entry list
            ' are all settled.
            ScoreSheetChoice()
            End With
            ' Exit Sub keeps normal completion from falling into the error label below.
            Exit Sub
L12:
            ErrorNotice(Err.Number, "optSDC")
            ' Resume Next goes back to the statement after the one that failed, so one bad control
            ' update does not stop the rest of the format switch.
            Resume Next
        End Sub

    End Class
