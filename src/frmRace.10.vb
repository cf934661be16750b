' Drives the handicap-table dialog. SetTable fills the table choice, spot tuning and minimum race
' from the tournament record when a tournament or simulation is active, or from the hall settings
' otherwise, then shows the form modally unless told to stay put. A combo change runs
' cmbRace_SelectedIndexChanged, which vets the choice, warns about changes mid-event, records
' PassTable, rebuilds the table through LoadHand and lights btnSelect when the choice differs from
' the stored one. SkipCode is shared state: code that changes the combo sets it True, and the next
' change event returns at once and clears it.
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the handicap table selection, spot tuning and minimum race, then shows the dialog.
    ''' </summary>
    ''' <param name="StayPut">If StayPut, then the PassTable will be retained as the selected Table</param>
    Public Sub SetTable(Optional ByVal StayPut As Boolean = False)
        ' Any runtime error is reported through ErrorNotice with this method's name, then Resume
        ' Next continues at the following statement, so the rest of the setup still runs.
        On Error GoTo E1
        SkipCode = True
        ChangeWarning = False
        ' The gate label shows a pair summing to 100, read from TopODDS at MemExp + 2; a stored 60
        ' shows as 60/40, because the subtraction is done before the string joins.
        labODDSgate.Text = TopODDS(Setting.MemExp + 2) & "/" & 100 - TopODDS(Setting.MemExp + 2)

        ' In a tournament or simulation the handicap panel shows unless TRanMan is 4, and then
        ' only when AllowSkillInScotch is set.
        If Pool.TourON() Or Pool.TourSim Then
            TourRace = True
            If Tour.TRanMan <> 4 Then
                panHCP.Visible = True
            Else
                If AllowSkillInScotch Then
                    panHCP.Visible = True
                End If
            End If
            SetRBSK()

            If frmRaceFromMenuMess Then
                'set for trouble shooting purposes.  Player did NOT get the handicap table selection popup
                'SkipCode will prevent reset of .ChosenHandicap in the CMBrace_SelectedIndexChange procedure for Elo format
                SetSkillOptionEnabled(False)
            Else
                ' Otherwise the skill choice follows the table stored on the tournament.
                SetSkillChoice(Tour.TPassTable)

            End If
        Else
            TourRace = False
            panHCP.Visible = False
        End If
        ' A race of zero or less is raised to 1 before any table uses it.
        If PassRace <= 0 Then PassRace = 1
        ' When Tsingle is 5 the race comes from the round-robin record for the round in play,
        ' replacing the value above.
        If Tour.Tsingle = 5 Then
            PassRace = TourRR.RoundRace(RoundInPlay)
            SetTourData(RoundInPlay)
        End If
        ' Table 4 mirrors the race in NumericUpDown1, whose change handler only acts while
        ' SpotRace is nonzero.
        If PassTable = 4 Then NumericUpDown1.Value = PassRace
        ' Cleared before the early exits below, so that the user's next combo change is not
        ' swallowed.
        SkipCode = False

        ' With StayPut nothing more is done when the combo already shows the passed table, where a
        ' PassTable of -1 counts as index 0.
        If StayPut Then
            If PassTable = -1 Then
                If cmbRace.SelectedIndex = 0 Then Exit Sub
            Else
                If cmbRace.SelectedIndex = PassTable Then Exit Sub
            End If
        End If

        If TourRace Then
            ' SkipCode guards these control assignments while the tune and minimum race are taken
            ' from the tournament.
            SkipCode = True
            TB1.Value = Tour.TPassTune1
            ' A zero tournament minimum race is filled from the hall value, which defaults to 4
            ' and is saved when it is still zero.
            If Tour.TPassMinRace1 = 0 Then
                If MyHall.PassMinRace1 = 0 Then
                    MyHall.PassMinRace1 = 4 'startup default
                    SaveHall()
                End If
                Tour.TPassMinRace1 = MyHall.PassMinRace1
            End If
            ' Table 1 shows the tournament's minimum race, and every other table shows the hall's.
            If Tour.TPassTable = 1 Then 'low choice is under-dog
                numDown1.Value = Tour.TPassMinRace1
            Else
                numDown1.Value = MyHall.PassMinRace1
            End If
            SkipCode = False
            ' During equal-match or fair-match preparation the table choice is locked.
            If EqualMatchPrep Or FairMatchPrep Then
                cmbRace.Enabled = False
                lblWhere.Visible = False
            Else
                lblWhere.Visible = True
            End If
            ' Setting the index raises cmbRace_SelectedIndexChanged, which loads the table with
            ' SkipCode now False; when the index already equals PassTable no event fires, so
            ' LoadHand is called directly.
            If PassTable = -1 Then
                cmbRace.SelectedIndex = 0
            Else
                If cmbRace.SelectedIndex = PassTable Then
                    LoadHand(cmbRace.SelectedIndex, False, False)
                Else
                    cmbRace.SelectedIndex = PassTable
                End If
            End If
        Else
            ' Outside a tournament, the tune and minimum race come only from the hall settings,
            ' with the same default of 4.
            TourRace = False
            SkipCode = True
            TB1.Value = MyHall.PassTune1
            If MyHall.PassMinRace1 = 0 Then
                MyHall.PassMinRace1 = 4 'startup default
                SaveHall()
            End If
            numDown1.Value = MyHall.PassMinRace1
            SkipCode = False
            ' Same pattern as the tournament branch: load directly if the index is unchanged,
            ' otherwise let the change event load it.
            If cmbRace.SelectedIndex = PassTable Then
                LoadHand(cmbRace.SelectedIndex, False, False)
            Else
                cmbRace.SelectedIndex = PassTable
            End If
        End If
        'change null selection button only if TOUR mode has correct selection but the Setup selected is different
        If (TourRace And (PassTable = -1 Or Tour.TPassTable = -1)) Then
            btnSelect.BackColor = Color.Yellow
            btnSelect.Visible = True
            btnSelect.Enabled = True

        Else
            ' Otherwise the button is greyed and disabled, but its visibility is left as it was.
            btnSelect.BackColor = Color.FromArgb(224, 224, 224)
            btnSelect.Enabled = False

        End If
        ' The trackbar is zero-based, so a value of 0 is shown as tuning 1.
        Label2.Text = "Spot Tuning " & TB1.Value + 1
        ' StayPut calls and Elo skill updates only refresh the controls, and RefreshElo also
        ' suppresses the dialog.
        If StayPut Then Exit Sub
        If EloUpdateSkill Then Exit Sub
        ' ShowDialog blocks until the form closes, so the panel check below runs only after the
        ' dialog returns.
        If Not RefreshElo Then Me.ShowDialog()

        If EqualMatchPrep And Not Tour.TPassTable = 16 Then
            panElo.Visible = False
        End If



        Exit Sub
' Error handler: the error is reported, and then execution resumes after the statement that
' failed.
E1:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub cmbRace_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbRace.MouseDown

        ' Marks the next selection change as mouse-driven, which is the only case that shows the
        ' in-progress warning.
        MouseD = True
    End Sub
    Private Sub cmbRace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRace.SelectedIndexChanged
        ' Focus moves off the combo and pending messages are processed before the change is
        ' handled.
        picGuard.Focus()
        System.Windows.Forms.Application.DoEvents()

        Dim CantSelect As Boolean = False
        ' A change made by code with SkipCode set is ignored once, and the flag is used up here.
        If SkipCode Then
            SkipCode = False
            Exit Sub
        End If

        ' The choice is vetted only outside tournament loading, and OrigSel keeps the stored table
        ' so that a refused choice can be rolled back.
        If Not LoadingTour Then
            Dim OrigSel As Short = Tour.TPassTable
            CantSelect = False
            ' Index 16 needs ELO_ON, and in a running tournament also a definition value of at
            ' least 4006, an individual event and a game type of 3 or less.
            If cmbRace.SelectedIndex = 16 Then
                If Not ELO_ON Then
                    RC = MsgBox("The ""Elo-Rating"" functions, including the Equal-Match handicap, are currently in testing.  This handicap cannot be selected at this time.", MsgBoxStyle.OkOnly, GameName)
                    CantSelect = True
                Else
                    If Pool.TourON Then
                        If Tour.TDefinition(3) < 4006 Then
                            RC = MsgBox("This tournament was created with an older, non Elo-Rating enabled Seldato version " & Tour.TDefinition(3) & ".  This handicap option cannot be selected.", MsgBoxStyle.OkOnly, GameName)
                            CantSelect = True
                        Else
                            If Tour.Tteam = True Then
                                RC = MsgBox("The ""Elo-Rating Equal-Match"" handicap is only available for individual play.  This is a team event.", MsgBoxStyle.OkOnly, GameName)
                                CantSelect = True
                            Else
                                If Tour.TGameType > 3 Then
                                    RC = MsgBox("The ""Elo-Rating Equal-Match"" can only be selected for 8, 9 or 10 ball.", MsgBoxStyle.OkOnly, GameName)
                                    CantSelect = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Index 15 runs the same checks, also during simulations through IsTourSim, and then
            ' requires FarGOenabled.
            If cmbRace.SelectedIndex = 15 Then
                If Not FarGO_ON Then
                    RC = MsgBox("All FargoRate functions are activated on a per-account basis." & vbCrLf & vbCrLf & "If you have an active membership and would like to submit your event results to FargoRate (and have the option to use their Fair-Match handicap), send us a quick note at support@" & PubWebName & " and we will activate the functions for your account." & vbCrLf & vbCrLf & "Watch our tutorial video online at www." & PubWebName & " for more information on the submission process." & vbCrLf & vbCrLf & "Thank You" & vbCrLf & "Evledor Software", MsgBoxStyle.OkOnly, GameName)
                    CantSelect = True
                Else
                    If Pool.TourON() Or IsTourSim Then
                        If Tour.TDefinition(3) < 4006 Then
                            RC = MsgBox("This tournament was created with an older, non FargoRate-enabled Seldato version " & Tour.TDefinition(3) & ".  This handicap option cannot be selected, and the results cannot be submitted to FargoRate.", MsgBoxStyle.OkOnly, GameName)
                            CantSelect = True
                        Else
                            If Tour.Tteam = True Then
                                RC = MsgBox("The Fargo-Rating Fair-Match handicap is only available for individual play.  This is a team event.", MsgBoxStyle.OkOnly, GameName)
                                CantSelect = True
                            Else
                                If Tour.TGameType > 3 Then
                                    RC = MsgBox("The Fargo-Rating Fair-Match can only be selected for 8, 9 or 10 ball.", MsgBoxStyle.OkOnly, GameName)
                                    CantSelect = True
                                End If
                            End If
                        End If
                        If Not CantSelect Then
                            If Not FarGOenabled Then
                                RC = MsgBox("The Fargo-Rating functions are currently disabled.  Go to menu ""Setup"", ""Settings and Defaults"" to turn them ON.", MsgBoxStyle.OkOnly, GameName)
                                CantSelect = True
                            End If
                        End If
                    End If
                End If
            End If


            ' A refused choice is undone. With no stored table, index 0 is selected with SkipCode
            ' False, so this handler runs again for it; otherwise the original index comes back
            ' quietly under SkipCode.
            If CantSelect Then
                If Tour.TPassTable = -1 Then
                    SkipCode = False
                    cmbRace.SelectedIndex = 0
                Else
                    SkipCode = True
                    cmbRace.SelectedIndex = OrigSel
                    SkipCode = False
                End If
                Exit Sub
            End If
        End If
        ' A stored table of 15 or 16 forces the Confirm setting on and saves it.
        If (Tour.TPassTable = 15 Or Tour.TPassTable = 16) Then
            If Setting.Confirm = False Then
                Setting.Confirm = True
                SaveSettings(False)
            End If
        End If
        Dim Sender1 As String = vbCrLf & vbCrLf & "(Attempting to modify the results of any match completed using a different handicap may have unexpected results.  You may need to return any completed match to ""In-Progress"" in order to properly edit saved results.)"
        ' The in-progress warning appears at most once per SetTable call, because SetTable resets
        ' ChangeWarning, and only for mouse-driven changes in an event whose Tstatus is above 0.
        If Not CantSelect And Not ChangeWarning And Tour.Tstatus > 0 And Not LoadingTour Then
            'only pool.tournament() can have Tstatus >0
            If MouseD Then
                If Tour.Tsingle = 5 Then
                    ' In round-robin play the warning appears only when the round in play is not
                    ' later than the last round with completed matches; TRaceArr(3, 1) = 1 picks
                    ' the Session wording.
                    If Tour.TRaceArr(3, 1) = 1 Then 'Session mode
                        If RoundInPlay <= Pool.LastRobinRoundWithSomeCompleted() Then
                            RC = MsgBox("The handicap-table and/or rating in use should not be modified once a Session is in progress.  Proceed with caution." & Sender1, MsgBoxStyle.OkOnly, GameName)
                        End If
                    Else
                        If RoundInPlay <= Pool.LastRobinRoundWithSomeCompleted() Then
                            RC = MsgBox("The handicap-table and/or rating in use should not be modified once a Round is completed or in progress.  Proceed with caution." & Sender1, MsgBoxStyle.OkOnly, GameName)
                        End If
                    End If
                Else
                    If Pool.TourSim Then
                        RC = MsgBox("Please note: In a real tournament, the Handicap and Rating is selected during setup, and should not be modified once a tournament is in progress." & Sender1, MsgBoxStyle.OkOnly, GameName)
                    Else
                        RC = MsgBox("The handicap-table and/or rating in use should not be modified once a tournament is in progress.  Proceed with caution." & Sender1, MsgBoxStyle.OkOnly, GameName)
                    End If
                End If
                ChangeWarning = True
                MouseD = False
            End If
        End If
        If cmbRace.SelectedIndex = 0 Then
            lblHCPpick.Text = "Rating Shown:"
        Else
            lblHCPpick.Text = "Rating Used:"
        End If
        If cmbRace.SelectedIndex = 2 Or cmbRace.SelectedIndex = 3 Then
            lblTM.Visible = True
        Else
            lblTM.Visible = False
        End If
        ' The option panels for tables 4, 1, 15 and 16 are only hidden here when another table is
        ' chosen; panHMM alone can be shown again below.
        If cmbRace.SelectedIndex <> 4 Then pan4.Visible = False
        If cmbRace.SelectedIndex <> 1 Then Pan1.Visible = False


        If cmbRace.SelectedIndex <> 15 Then panFlavour.Visible = False

        If cmbRace.SelectedIndex <> 16 Then panHMM.Visible = False

        ' PassTable records the choice before LoadHand rebuilds the table from it.
        PassTable = cmbRace.SelectedIndex

        LoadHand(cmbRace.SelectedIndex, False, False)
        ' btnSelect lights when the shown setup differs from the stored one: a different or unset
        ' table, a changed tune on table 4, or a checked radio button whose TcalcRando code (1 to
        ' 6) does not match.
        If cmbRace.SelectedIndex <> Tour.TPassTable Or Tour.TPassTable = -1 Or (Tour.TPassTable = 4 And TB1.Value <> Tour.TPassTune1) Or
                (RBSK1.Checked And Tour.TcalcRando <> 1) Or (RBSK2.Checked And Tour.TcalcRando <> 2) Or (RBAVG.Checked And Tour.TcalcRando <> 3) _
                Or (RBRTG.Checked And Tour.TcalcRando <> 4) Or (RBFR.Checked And Tour.TcalcRando <> 5) Or (RBElo.Checked And Tour.TcalcRando <> 6) Then
            If TourRace Then
                btnSelect.BackColor = Color.Yellow
                btnSelect.Enabled = True
                btnSelect.Visible = True
                panHMM.Visible = cmbRace.SelectedIndex = 16
            End If
        Else
            btnSelect.BackColor = Color.FromArgb(224, 224, 224)
            btnSelect.Enabled = False
        End If

        ' Reached only by changes that passed the SkipCode and refusal exits.
        ValidHand()
    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Acts only while SpotRace is nonzero. The box value becomes both SpotRace and PassRace,
        ' and table 4 is reloaded with the new race.
        If SpotRace Then
            SpotRace = Val(NumericUpDown1.Value)
            PassRace = Val(NumericUpDown1.Value)
            If cmbRace.SelectedIndex = 4 Then LoadHand(4, False, True)
        End If
    End Sub
    Private Sub TB1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB1.Scroll
        Label2.Text = "Spot Tuning " & TB1.Value + 1

        ' In a tournament or simulation, btnSelect offers to select the shown table when it
        ' differs from the stored one, or to apply a tuning change; it is disabled when both
        ' match.
        If Pool.TourSim() Or Pool.TourON() Then
            If cmbRace.SelectedIndex <> Tour.TPassTable Then
                btnSelect.Text = "Select Current Table for " & SelText
                btnSelect.BackColor = Color.Yellow
                btnSelect.Enabled = True
                btnSelect.Visible = True

            Else
                If TB1.Value <> Tour.TPassTune1 Then
                    btnSelect.Text = "Apply changes to " & SelText
                    btnSelect.BackColor = Color.Yellow
                    btnSelect.Enabled = True
                    btnSelect.Visible = True

                Else
                    If TB1.Value = Tour.TPassTune1 Then
                        btnSelect.Text = "Select Current Table for " & SelText
                        btnSelect.BackColor = Color.FromArgb(224, 224, 224)
                        btnSelect.Enabled = False
                    End If
                End If
            End If
        Else
            btnSelect.BackColor = Color.FromArgb(224, 224, 224)
            btnSelect.Enabled = False
        End If

        ' Table 4 is reloaded on every scroll, and btnDefault lights whenever the tune differs
        ' from the hall default.
        If cmbRace.SelectedIndex = 4 Then LoadHand(4, False, True)
        If TB1.Value <> MyHall.PassTune1 Then
            btnDefault.Enabled = True
            btnDefault.BackColor = Color.Lime
        Else
            btnDefault.BackColor = Color.FromArgb(224, 224, 224)
            btnDefault.Enabled = False
        End If
    End Sub
    Private Sub HTM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The label's Tag holds two 2-digit numbers, row then column; a Tag of 0305 gives MyX 3
        ' and MyY 5, and a zero in either highlights nothing.
        Dim MYTag As String = CType(sender, System.Windows.Forms.Label).Tag
        MyX = Val(MYTag.Substring(0, 2))
        MyY = Val(MYTag.Substring(2, 2))
        If MyX <> 0 And MyY <> 0 Then
            PYL(MyX).ForeColor = Color.Red
            PYT(MyY).ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Restores the header colours set on hover, reading the same Tag layout.
    ''' </summary>
    Private Sub HTM_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MYTag As String = CType(sender, System.Windows.Forms.Label).Tag
        MyX = Val(MYTag.Substring(0, 2))
        MyY = Val(MYTag.Substring(2, 2))
        If MyX <> 0 And MyY <> 0 Then
            PYL(MyX).ForeColor = Color.Lime
            PYT(MyY).ForeColor = Color.Lime

        End If

    End Sub
End Class
