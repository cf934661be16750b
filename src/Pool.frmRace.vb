' Applies the handicap table, skill measure and tuning chosen on this form to the current
' tournament, or to one round's stored settings when Tour.Tsingle is 5. btnSelect_Click validates
' the choice, writes it into the shared Tour and TourRR arrays and the HT grid copies, then asks
' Pool to recompute races, save, and refresh timers, labels and indicators before closing the
' form. txtgrid_KeyPress limits what can be typed into the grid for the selected table type.
' RtSpot turns a typed target-race pair into the "+spot/race" form, or returns "ERROR".
Imports System.Windows.Forms
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Validation runs first and leaves by Exit Sub before anything is stored, so a rejected click
    ''' changes no tournament data.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' Error 91 (object variable not set) resumes at L2000, skipping the label and table
        ' refresh but still storing the grid and saving. Any other error is reported and execution
        ' resumes at the next statement.
        On Error GoTo ohoh

        If Tour.Tclose = True Then
            RC = MsgBox("This tournament is now closed.  No modifications allowed.", , GameName)
            Exit Sub
        End If

        HideText()

        MouseD = False

        ' Each handicap family, whether no handicap, NAPA, indexes 11 to 13 or the range above
        ' HndHDCP and below 11, needs one skill radio button checked. Otherwise the click is
        ' refused.
        If cmbRace.SelectedIndex = HndHDCP Then
            If Not (RBSK1.Checked Or RBSK2.Checked Or RBAVG.Checked Or RBRTG.Checked Or RBFR.Checked Or RBElo.Checked) Then
                RC = MsgBox("You have selected ""NO HANDICAP"", please select a Skill to display." _
                    & vbNewLine & vbNewLine & "(Skill-A, Skill-B, AVG, RTG" & IIf(EloRateON, ", Elo", "") & IIf(FarGO_ON, ", FargoRate", "") & ")", , GameName)
                Exit Sub
            End If
        ElseIf cmbRace.SelectedIndex = NapaHDCP Then
            If Not (RBSK1.Checked Or RBSK2.Checked Or RBAVG.Checked Or RBRTG.Checked Or RBFR.Checked Or RBElo.Checked) Then
                RC = MsgBox("Please select a Skill to use with your NAPA handicap selection (RTG" & IIf(EloRateON, ", or Elo", "") & ").", , GameName)
                Exit Sub
            End If
        ElseIf cmbRace.SelectedIndex >= 11 And cmbRace.SelectedIndex <= 13 Then
            If Not (RBSK1.Checked Or RBSK2.Checked Or RBAVG.Checked Or RBRTG.Checked Or RBFR.Checked Or RBElo.Checked) Then
                RC = MsgBox("Please select the skill to use with your custom handicap selection (Skill-A or Skill-B or Elo-Rating).", , GameName)
                Exit Sub
            End If
        ElseIf cmbRace.SelectedIndex > HndHDCP And cmbRace.SelectedIndex < 11 Then
            If Not (RBSK1.Checked Or RBSK2.Checked Or RBAVG.Checked Or RBRTG.Checked Or RBFR.Checked Or RBElo.Checked) Then
                RC = MsgBox("Please select the skill to use with your handicap selection (Skill-A or Skill-B or Elo-Rating).", , GameName)
                Exit Sub
            End If
        End If

        ' The HOT, MEDIUM and MILD levels apply only to the ShayODDS table, and one of them must
        ' be picked before that table is accepted.
        If ShaylaFR = True Then
            If cmbRace.SelectedIndex = ShayODDS Then
                If Not (rbHot.Checked Or rbMED.Checked Or rbMILD.Checked) Then
                    RC = MsgBox("Please select the handicap level HOT, MEDIUM or MILD.", , GameName)
                    Exit Sub
                End If
            End If
        End If

        ' Indexes 11 to 13 alter the rules of play, so the user is warned that the event leaves
        ' rating submission and Elo. Cancel aborts with nothing stored.
        If FarGO_ON Then
            If cmbRace.SelectedIndex >= 11 And cmbRace.SelectedIndex <= 13 Then
                RC = MsgBox("*** WARNING / NOT ELIGIBLE FOR FARGORATE SUBMISSION ***" & vbNewLine & vbNewLine & _
                            "Fargo ratings are based on games Won & Loss where both players are competing under the same rules.  Rule altering handicaps (Custom HCP table 1,2 and 3) are not eligible for submission.  The ELO compiler uses a similar algorythm and will also be turned OFF.  Continue?", MsgBoxStyle.OkCancel, GameName)
                If RC = MsgBoxResult.Cancel Then Exit Sub
            End If
        End If

        ' The CHIP case is TRaceArr(3,1) = 1 with TRaceArr(3,2) nonzero. Once the event has
        ' started and chips were handed out by Skill-B (TRaceArr(3,3) = 2, TcalcRando = 2), the
        ' radio is forced back to Skill-B and the click is dropped.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
            If Tour.Tstatus > 0 Then                                             'This code restricts user from altering CHIP skill
                If RBSK2.Checked = False And Tour.TRaceArr(3, 3) = 2 And Tour.TcalcRando = 2 Then      'distribution in progress
                    RC = MsgBox("This CHIP event is in progress, and CHIPs were distributed as per Skill-B.  The Skill in use can not be changed.", , GameName)
                    SkipCode = True
                    RBSK2.Checked = True
                    SkipCode = False
                    Exit Sub
                End If
            End If
        End If

        ' During a CHIP event only indexes 0 to 2, 4, 5 to 7 and 14 to 16 are accepted. The empty
        ' cases mean "allowed"; any other index aborts.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
            Select Case cmbRace.SelectedIndex
                Case 0 To 2, 4
                Case 5 To 7
                Case 14, 15, 16
                Case Else
                    RC = MsgBox("You must select a race driven handicap during CHIP competition.", , GameName)
                    Exit Sub
            End Select
        End If

        ' Both branches clear TRaceArr(3,4) and uncheck the open-race box. The box and its label
        ' stay hidden only for a non-CHIP-count event with open race on and a table above HndHDCP.
        ' Otherwise they are shown again at a fixed left position.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 And Tour.TRaceArr(3, 4) = 1 And cmbRace.SelectedIndex > HndHDCP Then
            Tour.TRaceArr(3, 4) = 0
            SkipCode = True
            Pool.chkOpenRace.Checked = False
            SkipCode = False
            Pool.chkOpenRace.Visible = False
            Pool.labOP.Visible = False
        Else
            Tour.TRaceArr(3, 4) = 0
            SkipCode = True
            Pool.chkOpenRace.Checked = False
            SkipCode = False
            Pool.chkOpenRace.Left = 177
            Pool.labOP.Left = Pool.chkOpenRace.Left + 82
            Pool.chkOpenRace.Visible = True
            Pool.labOP.Visible = True
        End If

        HideText()

        ' Each radio is matched against TcalcRando codes 1 to 6. The constants stored below must
        ' equal these codes, or the skill would look changed on every click.
        If (RBSK1.Checked And (Tour.TcalcRando <> 1)) Or _
        (RBSK2.Checked And (Tour.TcalcRando <> 2)) Or _
        (RBAVG.Checked And (Tour.TcalcRando <> 3)) Or _
        (RBRTG.Checked And (Tour.TcalcRando <> 4)) Or _
        (RBFR.Checked And (Tour.TcalcRando <> 5)) Or _
        (RBElo.Checked And (Tour.TcalcRando <> 6)) Then

            ' With a player database that does not belong to this tournament, the skill change is
            ' refused. Only the Elo-with-race-table case lets the user continue through CONT.
            ' Otherwise SetRBSK restores the radios and the button is disabled.
            If CorrectDatabase = False Then  'db is not set to this tournament database

                If RBFR.Checked Then
                    RC = MsgBox("Seldato needs database support to submit data to FargoRate.  The current Player database is not the one associated with this tournament.  Operation aborted.", , GameName)
                Else
                    If RBElo.Checked = True And Pool.RaceDrivenHandicap Then
                        RC = MsgBox("Seldato needs database support to update the Player's Elo-Rating.  The current Player database is not the one associated with this tournament.  Elo-Rating will not be updated at completion of this event.  Continue?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.Yes Then GoTo CONT
                    Else
                        RC = MsgBox("The current Player database is not the one associated with this tournament.  Operation aborted, returning Skill to original selection...", , GameName)
                    End If
                End If
                SkipCode = True
                SetRBSK() : SkipCode = False

                btnSelect.BackColor = Color.FromArgb(224, 224, 224) 'Button not pushed
                btnSelect.Enabled = False

                Exit Sub

            End If
CONT:
            If RBSK1.Checked Then
                Tour.TcalcRando = SK1
            ElseIf RBSK2.Checked Then
                Tour.TcalcRando = SK2
            ElseIf RBAVG.Checked Then
                Tour.TcalcRando = SKAVG
            ElseIf RBRTG.Checked Then
                Tour.TcalcRando = RTG
            ElseIf RBFR.Checked Then
                Tour.TcalcRando = FG
            ElseIf RBElo.Checked Then
                Tour.TcalcRando = ELO
            End If
            ' The new skill is pushed to the other screens only when it actually changed.
            UpdateTourSkill() 'Updates skill selection for other screens
        End If

        ' Tsingle = 5 stores settings per round sheet in TourRR. A FromRRsheet of 0 means the form
        ' was not opened for a specific sheet, so the round in play is used.
        Dim XX1, XX2 As Int16
        If Tour.Tsingle = 5 Then
            If FromRRsheet = 0 Then FromRRsheet = RoundInPlay
            TourRR.TPassTable(FromRRsheet) = cmbRace.SelectedIndex
            TourRR.TPassTune1(FromRRsheet) = TB1.Value
            TourRR.TPassMinRace1(FromRRsheet) = Convert.ToInt16(numDown1.Value)
            TourRR.TRoundSkillinUse(FromRRsheet) = Tour.TcalcRando
            If TourRR.TPassTable(FromRRsheet) = ShayODDS Then
                If rbHot.Checked Then : TourRR.TPointsSysSPAREpointsValue(FromRRsheet, 3) = ShayHOT
                ElseIf rbMED.Checked Then : TourRR.TPointsSysSPAREpointsValue(FromRRsheet, 3) = ShayMED
                ElseIf rbMILD.Checked Then : TourRR.TPointsSysSPAREpointsValue(FromRRsheet, 3) = ShayMILD
                End If
            End If
            ' Custom tables are packed as the upper triangle, row by row, into one index. If the
            ' bounds are 1 and 10, cell (1,1) goes to slot 1, (1,10) to 10, (2,2) to 11 and
            ' (10,10) to 55.
            Dim k1 As Int16 = shortOne : Dim sw1 As Int16
            sw1 = TourRR.TPassTable(FromRRsheet)
            Select Case sw1
                Case 5, 6, 7, 11, 12, 13, 14 'custom handicap
                    For XX1 = shortOne To shortTEN
                        For XX2 = XX1 To shortTEN
                            TourRR.TCustHand(FromRRsheet, k1) = HT(XX1, XX2).Text 'load return data into global array
                            k1 = k1 + 1
                        Next XX2
                    Next XX1
                ' Scoring tables use only the first column of HT, one target per skill level.
                Case 8, 9, 10 'scoring handicap
                    For XX2 = shortOne To shortTEN
                        TourRR.TCustScore(FromRRsheet, XX2) = HT(XX2, shortOne).Text
                    Next XX2
            End Select
            btnSelect.BackColor = Color.FromArgb(224, 224, 224) 'Button not pushed
            btnSelect.Enabled = False
            ' Outside limbo, settings for the round in play are copied into the live Tour fields
            ' at once. Other rounds wait in TourRR until their round is reached.
            If Tour.Tstatus <> TournInLimbo Then
                If RoundInPlay = FromRRsheet Then
                    Tour.TPassTable = TourRR.TPassTable(FromRRsheet)
                    Tour.TPassTune1 = TourRR.TPassTune1(FromRRsheet)
                    Tour.TPassMinRace1 = TourRR.TPassMinRace1(FromRRsheet)
                    Tour.TcalcRando = TourRR.TRoundSkillinUse(FromRRsheet)
                    Tour.TRaceArr(3, 21) = TourRR.TPointsSysSPAREpointsValue(FromRRsheet, 3)
                    ' k1 restarts at 1 to unpack the same triangle the packing loop above wrote.
                    ' Each value is mirrored to (XX2, XX1) so TCustHand stays symmetric.
                    k1 = 1
                    For XX1 = shortOne To shortTEN
                        For XX2 = XX1 To shortTEN
                            Tour.TCustHand(XX1, XX2) = TourRR.TCustHand(FromRRsheet, k1)
                            Tour.TCustHand(XX2, XX1) = Tour.TCustHand(XX1, XX2)
                            k1 = k1 + 1
                        Next XX2
                    Next XX1
                    For XX2 = shortOne To shortTEN
                        Tour.TCustScore(XX2) = TourRR.TCustScore(FromRRsheet, XX2)
                    Next XX2
                    Pool.ScoreANDrace()
                    Pool.SaveTour(False, False, False)
                    If Pool.TourON = True Or Pool.TourSim = True Then Pool.UpdateTableTime(0, False)
                End If
                ' The rating-prompt controls are shown for every table except ShayODDS.
                If Tour.TPassTable <> ShayODDS Then
                    Fargo.lblInfoFG.Visible = True
                    Fargo.chkPrompt.Visible = True
                    Fargo.chkPrompt.Checked = True
                Else
                    Fargo.lblInfoFG.Visible = False
                    Fargo.chkPrompt.Visible = False
                    Fargo.chkPrompt.Checked = False
                End If
                ' The per-round path ends here and skips the single-table path below. In limbo it
                ' falls through, so the live Tour fields also take the combo choice.
                GoTo FINI
            End If
        End If

        ' PassTable and PassTune1 mirror the Tour values as globals. RaceSet keeps the combo's
        ' display text.
        Tour.TPassTable = cmbRace.SelectedIndex
        Tour.TPassTune1 = TB1.Value
        If Tour.TPassTable = ShayODDS Then
            If rbHot.Checked Then : Tour.TRaceArr(3, 21) = ShayHOT
            ElseIf rbMED.Checked Then : Tour.TRaceArr(3, 21) = ShayMED
            ElseIf rbMILD.Checked Then : Tour.TRaceArr(3, 21) = ShayMILD
            End If
        End If
        Tour.TPassMinRace1 = Convert.ToInt16(numDown1.Value)
        PassTable = Tour.TPassTable
        PassTune1 = Tour.TPassTune1
        btnSelect.BackColor = Color.FromArgb(224, 224, 224) 'Button not pushed
        btnSelect.Enabled = False
        RaceSet = cmbRace.Text             'This code defines STRING
        If Pool.IsTourUp = True Then
            ' The handicap label and table screen are refreshed only when a tournament screen is
            ' up. An index of -1 means no combo selection, and the label then loses its text.
            If Tour.TPassTable > 0 Then
                frmtour.lblHandicap.Text = "Handicap: " + HandiInfo(0, True)
                frmTable.SetTable(True)                                          'can be called from frmTable
            Else
                If Tour.TPassTable = HndHDCP Then frmtour.lblHandicap.Text = "Handicap: " + HandiInfo(0, True)
                If Tour.TPassTable = -1 Then frmtour.lblHandicap.Text = "Handicap:"
            End If
        End If
' This is the target of the error-91 resume, so the grid is still copied and saved even if the
' tournament screens are unavailable.
L2000:
        'CUSTOMS SKIPPING BEGIN:
        Select Case Tour.TPassTable
            ' Unlike the per-round path, the full 10-by-10 grid is copied as typed, with no
            ' mirroring.
            Case 5, 6, 7, 11, 12, 13, 14 'custom handicap
                For XX1 = shortOne To shortTEN
                    For XX2 = shortOne To shortTEN
                        Tour.TCustHand(XX1, XX2) = HT(XX1, XX2).Text 'load return data into global array
                    Next XX2
                Next XX1
            Case 8, 9, 10 'scoring handicap
                For XX2 = shortOne To shortTEN
                    Tour.TCustScore(XX2) = HT(XX2, shortOne).Text
                Next XX2
        End Select
        'CUSTOMS SKIPPING ENDS:
        Pool.ScoreANDrace()
        Pool.SaveTour(False, False, False)
        If Pool.TourON = True Or Pool.TourSim = True Then
            ' The timer's tick routine is called directly when the timer is stopped, so the clock
            ' logic runs once for the new settings.
            If Pool.Timer5.Enabled = False Then Pool.Timer5_Tick(sender, e)
            ' For ShayODDS the form is hidden and DoEvents lets the screen repaint before the
            ' table times are recalculated.
            If Tour.TPassTable = ShayODDS Then
                HideText()
                Me.Visible = False
                System.Windows.Forms.Application.DoEvents()
            End If
            Pool.UpdateTableTime(0, False)
            If Tour.Tsingle <> 5 Then Pool.panPic.Visible = False
        End If

FINI:
        ' Resetting FromRRsheet makes the next opening default to RoundInPlay again.
        FromRRsheet = 0

        If Pool.TourON = True And (Tour.Tstatus = TournInProgress) Then Pool.SetLblMessInProgress()
        ' Choosing a handicap turns on the skill display if it was off, so the selected skill is
        ' visible.
        If ShowSkill = False Then
            Pool.labSSS.Visible = False
            Pool.labSS.Visible = True
            ShowSkill = True
            DisplaySkill = True
            Pool.Label16.ForeColor = Color.Black
            Pool.lblAll.Visible = ShowSkill
        Else
            If DisplaySkill = False Then
                DisplaySkill = True
                Pool.Label16.ForeColor = Color.Black
            End If
        End If

        Pool.PrepLabel(True, False)

        If Tour.TcalcRando = ELO Then
            ' Select Case takes the first matching case, so HndHDCP, ShayODDS and NapaHDCP are
            ' handled before the range 1 To 10. The notices only inform the user; RC is not
            ' checked.
            Select Case Tour.TPassTable
                Case HndHDCP, ShayODDS
                    'ignore
                Case NapaHDCP
                    RC = MsgBox("You have selected to use the Elo-Rating with the NAPA handicap.  " _
                                & "Seldato will convert the Elo-Rating to its NAPA equivalent, which " _
                                & "will be displayed as (C##) as shown at the bottom of the screen. " _
                                & " See menu ""Elo"" for Conversion table.  " _
                                & "Elo-Ratings are recompiled and updated at the end of each match.", , GameName)
                ' Elo is updated only from race-driven tables, so the two messages differ on
                ' whether this event will change ratings.
                Case 1 To 10 'race driven table
                    If Pool.RaceDrivenHandicap Then
                        RC = MsgBox("You have selected to use the Elo-Rating with a race-driven table that uses the BCA handicap range 1->10.  " _
                            & "Seldato will convert the Elo-Rating to its BCA equivalent, and display the conversion as (C##) to the right of the Elo-Rating.  " _
                            & " All Elo-Ratings will be recompiled and updated at the end of each match based on results.  " _
                            & "See menu ""Elo"" for Conversion table.", , GameName)
                    Else
                        RC = MsgBox("You have selected to use the Elo-Rating with a target-score table that uses the BCA handicap range 1->10.  " _
                            & "Seldato will convert the Elo-Rating to its BCA equivalent, and display the conversion as (C##) to the right of the Elo-Rating.  " _
                            & "Elo-Ratings are only updated from race-driven matches, this event will NOT affect the Elo-Ratings.  " _
                            & "See menu ""Elo"" for Conversion table.  ", , GameName)
                    End If
            End Select
        End If

        If FarGOenabled = True Then Fargo.QuickCheckStatus(False, False, False, False)

        If ELO_ON Then Pool.UpdateELOicon()

        If Setting.MiscBool(16) = True Then Pool.UpTime()

        ' Once a CHIP event is past limbo, the battle view is refreshed if selected. When
        ' TRaceArr(3,3) > 1 the user is reminded that the chip distribution stays as drawn.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) And Tour.Tstatus > TournInLimbo Then
            If Pool.OptBW.Checked Then
                Pool.BattleUpdate()
            End If
            If Tour.TRaceArr(3, 3) > 1 Then RC = MsgBox("Note that the CHIP distribution as selected in section 11 of setup is locked-in when the draw takes place, and does not get updated afterward.", , GameName)
        End If

        Me.Close()

        Exit Sub

ohoh:
        If Err.Number = 91 Then Resume L2000
        ErrorNotice(Err.Number, Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub txtgrid_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGrid.KeyPress

        ' The codes accepted are 48 to 57 for digits, 46 for ".", 44 for ",", 8 for backspace and
        ' 13 for Enter.
        Dim Keyascii As Int16 = Asc(eventArgs.KeyChar)
        ' Score tables (index 3 and 8 to 10) take digits only. The spot branch also allows 47,
        ' "/", by starting at 46. Indexes 11 to 13 are not filtered.
        If cmbRace.SelectedIndex = 3 Or (cmbRace.SelectedIndex >= 8 And cmbRace.SelectedIndex <= 10) Then 'Score
            If Not ((Keyascii > 47 And Keyascii < 58) Or Keyascii = 46 Or Keyascii = 44 Or Keyascii = 8 Or Keyascii = 13) Then
                RC = MsgBox("Only Digits are accepted to specify scoring target.", , GameName)
                Keyascii = 0
            End If
        Else    'NOT NO/9/10BALL - SPOTS
            If Not (cmbRace.SelectedIndex = 11 Or cmbRace.SelectedIndex = 12 Or cmbRace.SelectedIndex = 13) Then
                If Not ((Keyascii > 46 And Keyascii < 58) Or Keyascii = 46 Or Keyascii = 44 Or Keyascii = 8 Or Keyascii = 13) Then
                    RC = MsgBox("Only Digits, and ""/"" are accepted in this field to specify the target races based on skill.  " & GameName & " will convert to spot format on the fly.", , GameName)
                    Keyascii = 0
                End If
            End If
        End If

        ' A rejected key becomes character 0 and is marked handled, so nothing reaches the text
        ' box.
        eventArgs.KeyChar = Chr(Keyascii)
        If Keyascii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The result is either a "+spot/race" string or "ERROR". Any runtime error, such as a
    ''' non-numeric left part failing the Int16 conversion, also lands on L1000.
    ''' </summary>
    Function RtSpot(ByVal HSTR As String, Optional ByVal AVG11 As Boolean = False) As String
        On Error GoTo L1000
        ' For table 11 the input is returned untouched unless AVG11 is True.
        If Tour.TPassTable = 11 Then If Not AVG11 Then Return HSTR 'AVG skill form handled elsewhere
        HSTR = Trim(HSTR)                                              'Remove unwanted spaces
        If Trim(HSTR) = "" Then GoTo L1000                             'Capture Input String
        ' InStr returns 0 when the text is not found, and False converts to 0, so "= False" tests
        ' that the text is absent.
        If HSTR.Substring(0, 1) = "+" Then
            If Len(HSTR) >= 4 Then
                ' A leading "+" form is returned unchanged if it has at least 4 characters, a
                ' single "/" at position 3 or later that is not the last character, a nonzero
                ' race, and a spot smaller than the race. For example, "+2/7" passes because 2 <
                ' 7.
                If Not (InStr(HSTR, "/") = False Or InStr(HSTR, "/") < 3 Or InStr(HSTR, "//") > 0) Then
                    If InStr(HSTR, "/") <> Len(HSTR) Then
                        If Val(Mid(HSTR, InStr(HSTR, "/") + 1)) <> 0 Then
                            If Val(Mid(HSTR, 2, InStr(HSTR, "/") - 2)) < Val(Mid(HSTR, InStr(HSTR, "/") + 1)) Then
                                Return HSTR
                            End If
                        End If
                    End If
                End If
            End If
        Else 'no leading +
            If Len(HSTR) >= 3 Then
                Dim spotlead, spotfoll As Int16
                Dim flag As Char
                ' The separator is taken in priority order: "/", then "-", then ",". A string with
                ' none of them is an error.
                If InStr(HSTR, "/") = False Then
                    If InStr(HSTR, "-") = False Then
                        If InStr(HSTR, ",") = False Then
                            GoTo L1000
                        Else
                            flag = ","
                        End If
                    Else
                        flag = "-"
                    End If
                Else
                    flag = "/"
                End If
                ' The separator must follow at least one character, must not be doubled and must
                ' not end the string, and both sides must be nonzero.
                If Not (InStr(HSTR, flag) = False Or InStr(HSTR, flag) < 2 Or InStr(HSTR, StrDup(2, flag)) > 0) Then
                    If InStr(HSTR, flag) <> Len(HSTR) Then
                        If Val(Mid(HSTR, InStr(HSTR, flag) + 1)) <> 0 Then
                            If Val(Mid(HSTR, 1, InStr(HSTR, flag) - 1)) <> 0 Then
                                spotlead = HSTR.Substring(0, InStr(HSTR, flag) - 1)
                                spotfoll = Val(Mid(HSTR, InStr(HSTR, flag) + 1))
                                ' The larger number becomes the race and the difference becomes
                                ' the spot. "5/7" and "7-5" both give "+2/7", and "6,6" gives
                                ' "+0/6".
                                If spotlead = spotfoll Then
                                    HSTR = "+0/" & spotfoll
                                    If spotfoll <> 0 Then Return HSTR
                                    GoTo L1000
                                ElseIf spotlead < spotfoll Then
                                    HSTR = "+" & spotfoll - spotlead & "/" & spotfoll
                                    If spotfoll <> 0 Then Return HSTR
                                    GoTo L1000
                                ElseIf spotfoll < spotlead Then
                                    HSTR = "+" & spotlead - spotfoll & "/" & spotlead
                                    If spotlead <> 0 Then
                                        Return HSTR
                                    Else
                                        GoTo L1000
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
' Every failed check falls through to here, as do empty input and runtime errors.
L1000:
        Return "ERROR"
    End Function
End Class
