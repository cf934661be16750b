' Shows a handicap table on a 10 by 10 grid of labels, one table type at a time, and checks
' hand-edited tables. LoadTableHand creates the grid cells HT and the row and column header labels
' PYL and PYT, so it must run before the other routines touch HT. LoadHand resets the panels and
' then fills HT for the chosen type, taking values from hall settings, from the tournament's own
' table or from values computed here. It then sets the explanation text, and for type 16 or during
' EqualMatchPrep it also shows the Elo panel. ValidHand colours custom race cells red when their
' text is not a valid "a/b" pair.
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MyType picks the table: 0 none, 1 tuned races, 2 and 3 fixed tables, 4 spot, 5-7 custom race
    ''' tables, 8-10 custom score tables, 11-13 full-sheet tables, 14 NAPA, 15 Fairmatch, 16 Elo.
    ''' ReFreshOnly leaves the state and caption of btnDefault and btnSelect as they are, so a
    ''' redraw does not reset them.
    ''' </summary>
    Private Sub LoadHand(ByVal MyType As Short, Optional IPdefault As Boolean = False, Optional ReFreshOnly As Boolean = False)
        ' Any error is reported through ErrorNotice and then Resume Next, so execution goes on
        ' with the statement after the one that failed.
        On Error GoTo ErrorDetected
        Dim X1, Y1 As Short
        Dim Notice$ = ""
        ' Notice1 is the shared explanation for types 11, 12 and 13, extended below with the
        ' eligibility warning that fits the FargoRate setting.
        Dim Notice1$ = "Enter any text handicap giving a headstart other than a spot (reduced goal, etc) using up to 10 characters. Works in tandem with the race-settings."
        If FarGOenabled Then Notice1 &= vbCrLf & "NOT ELIGIBLE FOR FARGORATE SUBMISSION OR ELO COMPILATION." Else Notice1 &= vbCrLf & "NOT ELIGIBLE FOR ELO COMPILATION."

        HideText()
        ' Shows an odds pair that always sums to 100, e.g. a TopODDS entry of 60 gives "60/40".
        labODDSgate.Text = CStr(TopODDS(Setting.MemExp + 2)) & "/" & CStr(100 - TopODDS(Setting.MemExp + 2))

        ' During an Elo refresh the panel and button reset below is skipped, so the current layout
        ' stays as it is.
        If RefreshElo Then
            'continue below...
        Else
            ' For these types btnDefault starts grey and disabled. Only types 1 and 4 turn it on
            ' later, when their tuning control differs from the hall default.
            Select Case MyType
                Case 1, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13
                    If Not ReFreshOnly Then
                        btnDefault.BackColor = Color.FromArgb(224, 224, 224)
                        btnDefault.Enabled = False
                        btnDefault.Visible = True
                    End If
                Case Else
                    btnDefault.Visible = False
            End Select

            ' The And operators here do numeric comparisons joined as Boolean, so lblHandiHtml
            ' shows for 1 to 13 and Label4 only for the race-grid types 5-7 and 11-13.
            lblHandiHtml.Visible = MyType > 0 And MyType < 14
            Label4.Visible = (MyType > 4 And MyType < 8) Or (MyType > 10 And MyType < 14)

            panNAPA.Visible = False
            panFargo.Visible = False
            panElo.Visible = False
            PanCoverElo.Visible = False
            labAllElo.Visible = True
            lblBlankFR.Visible = False
            labProbBottom.Cursor = Cursors.Default
            labProbTop.Cursor = Cursors.Default
            ToolTip1.SetToolTip(labProbTop, "")
            ToolTip1.SetToolTip(labProbBottom, "")

            If TourRace Then btnSelect.Visible = True Else btnSelect.Visible = False
            If Not ReFreshOnly Then
                btnSelect.Enabled = False
                btnSelect.Text = "Select Current Table for " & SelText
            End If

            ' SkipCode stays True while LoadHand changes controls and is cleared at the end before
            ' Exit Sub.
            SkipCode = True

            Pan1.Visible = False
            panFlavour.Visible = False
            panHMM.Visible = False
        End If


        ' The Elo section after this Select runs when EqualMatchPrep is set or for type 16. Every
        ' other path ends with GoTo section1 and skips it.
        If EqualMatchPrep Then 'this code block goes with the blnMasterALL routine in frmGameSetting, when rcSelectSkill
        Else
            ' Each case sets Notice$, shows the matching layout and fills HT, with HT(row, column)
            ' indexed by the two players' levels.
            Select Case MyType
                Case 16 'do nothing...
                Case 0 'No handicap selected
                    ' In tournament mode the message depends on the tournament type in Tsingle,
                    ' the race settings in TRaceArr(3, ...) and whether the tournament has started
                    ' (Tstatus > 0).
                    If Pool.TourON Then
                        If Tour.Tsingle = 5 And (Tour.TRaceArr(3, 1) = 0 Or (Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) > 0)) Then
                            Notice$ = "Select your handicap..."
                        ElseIf Tour.Tstatus > 0 Then
                            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
                                Notice$ = "When ""No-Handicap"" is selected, click the Racing icon (top-right) to select the match-race.  A FREE-Race setting is also available where each match have their own target."
                            Else
                                Notice$ = "When ""No-Handicap"" is selected, click the Racing icon (top-right) to edit the races for each bracket-level.  A FREE-Race setting is also available where each match have their own target."
                            End If
                        Else
                            Notice$ = "When ""No-Handicap"" is selected, click the Racing icon (shown top-right after the draw) to edit the races for each bracket-level.  A FREE-Race setting is also available where each match have their own target."
                        End If
                    Else
                        Notice$ = "When ""No-Handicap"" is selected, click the Racing icon (shown top-right after the draw) to edit the races for each level.  Except for CHIP and Round-Robin, A FREE-Race setting is also available."
                    End If
                    ShowNone()

                Case 1 'TunedRaces Handicap 2-7
                    Notice$ = "Race to skill level.  Competing skill from 2 to 7.  Above 7 play as 7, below 2 play as 2."
                    Pan1.Visible = True 'show custheader
                    ShowAPA()

                    ' Each cell is "+spot/race". Both levels are clamped to 2..7, the race is the
                    ' higher level and the spot is the difference. If the higher level is below
                    ' the tuner value, the race grows by the gap. Example with a tuner of 6: row
                    ' 2, column 4 gives levels 2 and 4, the gap is 6-4=2, so the cell is "+2/6".
                    ' Row 3, column 9 gives 3 and 7 with no gap, so "+4/7".
                    For X1 = 1 To 10
                        For Y1 = 1 To 10
                            Dim Deadband As Short = 0
                            Dim EVX, EVY, Tuner As Short
                            Tuner = CShort(numDown1.Value)
                            EVX = X1
                            EVY = Y1
                            If EVX < 2 Then EVX = 2
                            If EVY < 2 Then EVY = 2
                            If EVX > 7 Then EVX = 7
                            If EVY > 7 Then EVY = 7
                            If EVX > EVY Then
                                If EVX < Tuner Then
                                    Deadband = Tuner - EVX
                                End If
                            Else
                                If EVY < Tuner Then
                                    Deadband = Tuner - EVY
                                End If
                            End If
                            If EVX > EVY Then
                                HT(X1, Y1).Text = "+" & CStr(EVX - EVY) & "/" & CStr(EVX + (Deadband))
                            Else
                                HT(X1, Y1).Text = "+" & CStr(EVY - EVX) & "/" & CStr(EVY + (Deadband))
                            End If
                        Next Y1
                    Next X1
                    ' btnDefault lights lime only while numDown1 differs from the hall's stored
                    ' value, which lets the user return to it.
                    If numDown1.Value <> MyHall.PassMinRace1 Then
                        btnDefault.Enabled = True
                        btnDefault.BackColor = Color.Lime
                    Else
                        btnDefault.BackColor = Color.FromArgb(224, 224, 224)
                        btnDefault.Enabled = False
                    End If

                Case 2 '8bp
                    Notice$ = "The Equalizer® 8-Ball / Competing skill from 2 to 7.  Above 7 play as 7, below 2 play as 2."
                    ShowAPA()

                    For X1 = 1 To 10
                        For Y1 = 1 To 10
                            ' The 8-ball table is copied as stored, with no computation.
                            HT(X1, Y1).Text = MyHall.HcpTable1(X1, Y1)
                        Next Y1
                    Next X1

                Case 3 '9bp
                    Notice$ = "The Equalizer® 9-Ball / Race to fixed score."
                    If FarGOenabled Then Notice &= vbCrLf & "NOT ELIGIBLE FOR FARGORATE SUBMISSION OR ELO COMPILATION." Else Notice &= vbCrLf & "NOT ELIGIBLE FOR ELO COMPILATION."
                    ShowScore()

                    ' Score tables use only the first column, one value per level 1 to 10 in
                    ' HT(level, 1).
                    For Y1 = 1 To 10
                        HT(Y1, 1).Text = CStr(MyHall.FixedScoreRace(Y1))
                    Next Y1

                Case 4 'spot handicap
                    pan4.Visible = True
                    Notice$ = "Spot Handicap.  A spot (+X head-start) will be granted to the lowest skilled player.  This table works in tandem with the race settings."
                    ShowAPA()

                    ' SpotRace is read from NumericUpDown1 only when it is zero, so a value set
                    ' earlier is kept.
                    If SpotRace = 0 Then SpotRace = Val(NumericUpDown1.Value)

                    For X1 = 1 To 10
                        For Y1 = 1 To 10
                            ' A race of 1 leaves no room for a spot, so every cell gets the same
                            ' fixed "+0/1".
                            If SpotRace = 1 Then
                                HT(X1, Y1).Text = "+0/1" 'set adjusted value for Zero to avoid double scan by ScanRace & RaceWork
                            Else
                                Dim EXA, EYA As Short
                                EXA = X1
                                EYA = Y1
                                If EXA < 2 Then EXA = 2
                                If EYA < 2 Then EYA = 2
                                If EXA > 7 Then EXA = 7
                                If EYA > 7 Then EYA = 7

                                ' Both clamped levels are raised by 9 - TB1.Value, which brings
                                ' their ratio closer to 1 and shrinks spots as TB1 goes down. The
                                ' spot is SpotRace minus round(low × SpotRace / high). Example
                                ' with SpotRace 7: levels 3 and 7 at TB1 9 give 7 - round(3) = 4,
                                ' so "+4/7". At TB1 5 they become 7 and 11, giving 7 - round(4.45)
                                ' = 3, so "+3/7". Math.Round rounds .5 cases to the even integer.
                                EXA = EXA + (9 - TB1.Value)
                                EYA = EYA + (9 - TB1.Value)

                                If EXA > EYA Then
                                    HT(X1, Y1).Text = "+" & CStr(SpotRace - Math.Round(EYA * (SpotRace / EXA))) & "/" & CStr(SpotRace)
                                Else
                                    HT(X1, Y1).Text = "+" & CStr(SpotRace - Math.Round(EXA * (SpotRace / EYA))) & "/" & CStr(SpotRace)
                                End If
                            End If
                        Next Y1
                    Next X1
                    ' Same default-button rule as type 1, compared against the hall's stored value
                    ' for TB1.
                    If TB1.Value <> MyHall.PassTune1 Then
                        btnDefault.Enabled = True
                        btnDefault.BackColor = Color.Lime
                    Else
                        btnDefault.BackColor = Color.FromArgb(224, 224, 224)
                        btnDefault.Enabled = False
                    End If

                Case 5, 6, 7 'custom handicap
                    ShowCustom()
                    ' The table number shown is MyType - 4, so types 5, 6 and 7 read as tables 1,
                    ' 2 and 3.
                    Notice$ = "Customized Race Handicap Table # " & CStr(MyType - 4)
                    ' A tournament race whose stored table type equals this one shows the
                    ' tournament's own copy in TCustHand. Otherwise the hall table for this type
                    ' is shown.
                    If TourRace And Tour.TPassTable = MyType Then
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = Tour.TCustHand(X1, Y1)
                            Next Y1
                        Next X1
                    Else
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                Select Case MyType
                                    Case 5
                                        HT(X1, Y1).Text = MyHall.CustHand1(X1, Y1)
                                    Case 6
                                        HT(X1, Y1).Text = MyHall.CustHand2(X1, Y1)
                                    Case 7
                                        HT(X1, Y1).Text = MyHall.CustHand3(X1, Y1)
                                End Select
                            Next Y1
                        Next X1
                    End If

                Case 8, 9, 10 'custom score
                    ShowScore()
                    ' Types 8, 9 and 10 are shown as tables 1, 2 and 3.
                    Notice$ = "Customized Scoring Handicap Table # " & CStr(MyType - 7) & "."
                    If FarGOenabled Then Notice &= vbCrLf & "NOT ELIGIBLE FOR FARGORATE SUBMISSION OR ELO COMPILATION." Else Notice &= vbCrLf & "NOT ELIGIBLE FOR ELO COMPILATION."
                    ' Same rule as the race tables, but the tournament copy is the one-column
                    ' TCustScore.
                    If TourRace And Tour.TPassTable = MyType Then
                        For Y1 = 1 To 10
                            HT(Y1, 1).Text = Tour.TCustScore(Y1)
                        Next Y1
                    Else
                        For Y1 = 1 To 10
                            Select Case MyType
                                Case 8
                                    HT(Y1, 1).Text = MyHall.CustScore1(Y1)
                                Case 9
                                    HT(Y1, 1).Text = MyHall.CustScore2(Y1)
                                Case 10
                                    HT(Y1, 1).Text = MyHall.CustScore3(Y1)
                            End Select
                        Next Y1
                    End If

                Case 11 'Sheet-full table
                    ShowCustom()
                    Notice$ = Notice1$

                    ' Types 11 to 13 follow the same choice between the tournament copy and a hall
                    ' table. Only the hall source differs: CustOpen, HcpTable2 or HcpTable3.
                    If TourRace And Tour.TPassTable = MyType Then
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = Tour.TCustHand(X1, Y1)
                            Next Y1
                        Next X1
                    Else
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = MyHall.CustOpen(X1, Y1)
                            Next Y1
                        Next X1
                    End If


                Case 12 'Rocco-63
                    ShowCustom()
                    Notice$ = Notice1$

                    If TourRace And Tour.TPassTable = MyType Then
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = Tour.TCustHand(X1, Y1)
                            Next Y1
                        Next X1
                    Else
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = MyHall.HcpTable2(X1, Y1)
                            Next Y1
                        Next X1
                    End If

                Case 13 'Rocco-66
                    ShowCustom()
                    Notice$ = Notice1$

                    If TourRace And Tour.TPassTable = MyType Then
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = Tour.TCustHand(X1, Y1)
                            Next Y1
                        Next X1
                    Else
                        For X1 = 1 To 10
                            For Y1 = 1 To 10
                                HT(X1, Y1).Text = MyHall.HcpTable3(X1, Y1)
                            Next Y1
                        Next X1
                    End If

                Case 14 'NAPA Handicap
                    Notice$ = "The NAPA is based on the database rating value ""RTG"" (RANGE 10->100).  If you elect to use the Elo-Rating with the NAPA table, Seldato will convert Elo to NAPA on the fly (see conversion in ""Help"").  An ERROR is raised if a RTG value is selected and missing."
                    ShowCustom()
                    If TourRace And Tour.TPassTable = MyType Then
                        ' Only cells on or above the diagonal (column >= row) are written for
                        ' NAPA; cells below it get no value here.
                        For X1 = 1 To 10
                            For Y1 = X1 To 10
                                HT(X1, Y1).Text = Tour.TCustHand(X1, Y1)
                            Next Y1
                        Next X1
                    Else
                        For X1 = 1 To 10
                            For Y1 = X1 To 10
                                HT(X1, Y1).Text = MyHall.HcpTable4(X1, Y1)
                            Next Y1
                        Next X1
                    End If
                    ' LoadNAPA runs after the grid is filled, and then the NAPA panel is shown.
                    LoadNAPA()
                    panNAPA.Visible = True

                Case 15 'FairMatch
                    Notice$ = "Select the Fargo Fairmatch and the weight level (HOT/MED/MILD), and Seldato will make all races selection automatically based on the bracket ""Range"", and the players Fargo-Rating."
                    ShowNone()
                    panFargo.Visible = True

                    'Set action based on table
                    If ShaylaFR = True Then 'Fairmatch in tournament mode
                        If (Pool.TourON Or Pool.TourSim) And Tour.Tstatus < 2 Then
                            ' TRaceArr(3, 21) holds the Fairmatch level: 0 none, 1 HOT, 2 MEDIUM,
                            ' 3 MILD. It is used only when the tournament's table type is 15.
                            If Tour.TPassTable = 15 Then
                                ' With no stored level, a tournament being loaded under the
                                ' TDefinition(3) condition gets a message and level 2 (MEDIUM),
                                ' then jumps to skipA so that radio button is ticked. Any other
                                ' case with no level clears all three buttons.
                                If Tour.TRaceArr(3, 21) = 0 Then
                                    If LoadingTour And Tour.TDefinition(3) < 4060 Then
                                        If Tour.Tstatus < 2 Then
                                            RC = MsgBox("This tournament was created with an earlier version.  The current version sets the Fairmatch races automatically, and requires the specification of the Fairmatch level (HOT, MEDIUM, or MILD) in the race selection window." & vbCrLf & vbCrLf & "Seldato will now set the level to ""Medium"".  Click the blue ""Handicap"" icon at the bottom left to open the race selection window and make changes if necessary before continuing." & vbCrLf & vbCrLf & "Note that any changes to the ""HOT, MEDIUM, MILD"" only affects uncompleted matches.", MsgBoxStyle.OkOnly, GameName & " / " & "Fairmatch")
                                            Tour.TRaceArr(3, 21) = 2
                                            GoTo skipA
                                        ElseIf Tour.Tstatus = 2 Or Tour.Tclose Then
                                            RC = MsgBox("This tournament was created with an earlier version.  The current version sets the Fairmatch races automatically, and requires the specification of the Fairmatch level (HOT, MEDIUM, or MILD) in the race selection window." & vbCrLf & vbCrLf & "Seldato will now set the level to ""Medium"".  To update, click the blue ""Handicap"" icon at the bottom left to open the race selection window and update the level if necessary.  Note that any changes to the ""HOT, MEDIUM, MILD"" level only affects uncompleted matches. Since this event is completed, any updates is only for the records.", MsgBoxStyle.OkOnly, GameName & " / " & "Fairmatch")
                                            Tour.TRaceArr(3, 21) = 2
                                            GoTo skipA
                                        End If
                                    End If
                                    rbHot.Checked = False
                                    rbMED.Checked = False
                                    rbMILD.Checked = False
                                    GoTo skipC
                                End If
skipA:
                                ' Ticks the radio button that matches the stored level, so the
                                ' choice survives reopening the form.
                                Select Case Tour.TRaceArr(3, 21) 'To keep selection each time the form open
                                    Case 1 'HOT
                                        rbHot.Checked = True
                                    Case 2 'MEDIUM
                                        rbMED.Checked = True
                                    Case 3 'MILD
                                        rbMILD.Checked = True
                                End Select
                                GoTo skipC
                            End If

                            ' A tournament that does not use table 15 has its level reset to 0,
                            ' and no button stays ticked.
                            Tour.TRaceArr(3, 21) = 0
                            rbHot.Checked = False
                            rbMED.Checked = False
                            rbMILD.Checked = False
skipC:
                            panFlavour.Visible = True
                            lblBlankFR.Visible = False
                        Else
                            lblBlankFR.Visible = True
                        End If
                    End If

                    ' Under FairMatchPrep the level panel and notice are dropped and the player
                    ' card loads without clearing. Otherwise the card data is cleared first and
                    ' the card loads with True as its first argument.
                    If FairMatchPrep Then 'this code block goes with the blnMasterALL routine in frmGameSetting, when rcSelectSkill is loading
                        panFlavour.Visible = False
                        Notice$ = ""
                        LoadPlayerCard(False, False)
                    Else
                        Pool.ClearCardData()
                        LoadPlayerCard(True, False)
                    End If
                    ' While Tstatus is 1 and ShaylaFR is not set, Pool.ClearCall runs for the
                    ' current card's Alias1.
                    If Tour.Tstatus = 1 Then
                        If Not ShaylaFR Then
                            Pool.ClearCall(CardData.Alias1)
                        End If
                    End If

            End Select
            ' Every type other than 16 jumps to section1 here, skipping the Elo section below.
            If MyType <> 16 Then GoTo section1
        End If

        ' This default Elo notice stays only for type 16. Other types that reach here during
        ' EqualMatchPrep replace it below.
        Notice$ = "When using this handicap, new Elo ratings are compiled after each match, setting subsequent Match-Races accordingly."
        If Tour.TPassTable = 16 Then panHMM.Visible = True Else panHMM.Visible = False
        If MyType = 16 Then
            ShowNone()
        Else
            ' The notice is chosen by comparing the back colour of the selected PlayRoot entry
            ' with SchemeCol(4), and then by TcalcRando.
            If Pool.PlayRoot(CardData.MenuSelectX).BackColor = SchemeCol(4) Then
                If Tour.TcalcRando = 6 Then
                    Notice$ = "The above information displays how these results affect each player's Elo-Rating.  Any subsequent match will be based on these ratings (if an handicap is in use)."
                Else
                    Notice$ = "The above information displays how these results affect each player's Elo-Rating.  The final values will be saved on the player's record at completion of this event."
                End If
            Else
                Notice$ = "You are not running the ""Equal-Match"" Elo-Rating handicap.  The above information is simply displaying this match odds based on the player's Elo-Rating."
            End If
        End If

        ' During EqualMatchPrep the Elo match values are shown at once. Otherwise the description
        ' is shown with the cover panel on top and the Elo fields cleared.
        If EqualMatchPrep Then 'this code block goes with the blnMasterALL routine in frmGameSetting, when rcSelectSkill
            PanCoverElo.Visible = False : labAllElo.Visible = True
            Set_Elo_Match(False)
        Else
            'show the Elo Calculations
            Label7.Text = "Our newest and 100% automated handicap & rating system, based on the proven ELO-Rating algorithm in use by many major organizations.   We offer a fully integrated solution specially adapted for billiard, with progressive update after every match." & vbCrLf & vbCrLf & "The ""Equal-Match"" races are based on " & IIf(Tour.Tsingle = 5, "the specified range, and automatically selected", "the range as set at the top of the bracket, and automatically selected") & " for odds options ranging from 50/50 to 75/25 at 5% increments.  " & "Seldato also converts Elo-Rating to BCA (1 -> 10) or NAPA (0 - > 100) when in use with these handicap tables." & vbCrLf & vbCrLf & "New ratings are calculated, updated and stored on the spot.   The system's accuracy ensures a true reflection of your player's skill, and is a helpful tool in managing other skills. Check out our online tutorial-video at www." & PubWebName & " for full detail."
            PanCoverElo.Visible = True : labAllElo.Visible = False
            ClearEloField()
        End If
        panElo.Visible = True


section1:
        ' Every path reaches here, including types that skipped the Elo section. The skill button
        ' is updated unless frmRaceFromMenuMess is set.
        If frmRaceFromMenuMess = False Then 'Set skill button value
            SetSkillChoice(MyType)
        End If

        ' Ticks the matching skill radio button for types 15 and 16 and sets the skill display for
        ' the types 11 to 13.
        Select Case MyType
            Case 15 'FRAIRMATCH
                RBFR.Checked = True
            Case 16
                RBElo.Checked = True
            Case 11, 12, 13 'ROcco
                SetRoccoSkill()
        End Select

        ' The chosen notice is shown only now. SkipCode is cleared only on this normal path.
        lblEx.Text = Notice$
        SkipCode = False
        Exit Sub

ErrorDetected:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Sub

    ''' <summary>
    ''' Only custom race tables (cmbRace index 5 to 7) are checked, and every other selection turns
    ''' all cells black.
    ''' </summary>
    Private Sub ValidHand()
        Dim LV1 As String
        Dim X1, Y1 As Short
        If cmbRace.SelectedIndex >= 5 And cmbRace.SelectedIndex <= 7 Then
            For X1 = 1 To 10
                For Y1 = 1 To 10
                    ' A cell is black when its trimmed text has at least 3 characters and a single
                    ' "/" that is neither first nor last. Both sides, read with Val, must also be
                    ' from 1 to 20. Otherwise it is red. Example: "3/7" is black. "0/5", "3/25"
                    ' and "/37" are red.
                    LV1 = Trim(HT(X1, Y1).Text)
                    If Len(LV1) >= 3 _
                        AndAlso Not (InStr(LV1, "/") = 0 Or InStr(LV1, "/") < 2 Or InStr(LV1, "//") > 0) _
                        AndAlso InStr(LV1, "/") <> Len(LV1) _
                        AndAlso Not (Val(Mid(LV1, InStr(LV1, "/") + 1)) = 0 Or Val(Mid(LV1, InStr(LV1, "/") + 1)) > 20) _
                        AndAlso Not (Val(Mid(LV1, 1, InStr(LV1, "/") - 1)) = 0 Or Val(Mid(LV1, 1, InStr(LV1, "/") - 1)) > 20) _
                        Then HT(X1, Y1).ForeColor = Color.Black Else HT(X1, Y1).ForeColor = Color.Red
                Next Y1
            Next X1
        Else
            For X1 = 1 To 10
                For Y1 = 1 To 10
                    HT(X1, Y1).ForeColor = Color.Black
                Next Y1
            Next X1
        End If
    End Sub

    ''' <summary>
    ''' Builds 120 labels: 100 grid cells and 10 headers each for rows and columns. Each call adds a
    ''' new set and attaches the click and hover handlers again.
    ''' </summary>
    Private Sub LoadTableHand()
        Dim X1, Y1 As Short
        Dim MyWidth As Short = 58
        ' The arrays are sized 0..10, but only indexes 1 to 10 are used.
        ReDim Preserve HT(10, 10)
        ReDim Preserve PYL(10)
        ReDim Preserve PYT(10)
        For X1 = 1 To 10
            For Y1 = 1 To 10
                HT(X1, Y1) = New Label
                With HT(X1, Y1)
                    .Name = "HandLbl"
                    .Parent = panGrid
                    .UseMnemonic = False
                    .BackColor = Color.White
                    .Font = FontA7
                    .ForeColor = Color.Black
                    .BorderStyle = 1
                    .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    ' Cells are 58 by 21 and are placed every 57 and 20 pixels, so neighbouring
                    ' borders overlap by one pixel.
                    .Left = (Y1 - 1) * (MyWidth - 1)
                    .Top = (X1 - 1) * 20
                    .Visible = False
                    .Width = MyWidth
                    .Height = 21
                    ' The Tag holds row and column as two digits each, e.g. row 3, column 10 gives
                    ' "0310", so handlers can find the cell's position.
                    .Tag = Format(X1, "00") & Format(Y1, "00")
                    AddHandler HT(X1, Y1).Click, AddressOf HTD_Click
                    AddHandler HT(X1, Y1).MouseHover, AddressOf HTM_MouseHover
                    AddHandler HT(X1, Y1).MouseLeave, AddressOf HTM_Mouseleave
                    panGrid.Controls.Add(HT(X1, Y1))
                End With
            Next Y1
        Next X1
        ' The width covers the last column: 9 × 57 + 58 = 571 pixels.
        panGrid.Width = HT(1, 10).Left + HT(1, 10).Width

        For X1 = 1 To 10
            PYL(X1) = New Label
            With PYL(X1)
                .Name = "PYL"
                .Parent = Panel1
                .BackColor = Color.FromArgb(66, 66, 66)
                .Font = New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                .ForeColor = Color.Lime
                .Text = X1
                .BorderStyle = 0
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                .Left = 25
                ' Row headers use the grid's 20-pixel row spacing, moved down by 47.
                .Top = (X1 - 1) * 20 + 47
                .Visible = True
                .Width = 20
                .Height = 21
                .Tag = Format(X1, "00")
                Panel1.Controls.Add(PYL(X1))
            End With
        Next X1

        For Y1 = 1 To 10
            PYT(Y1) = New Label
            With PYT(Y1)
                .Name = "PYT"
                .Parent = Panel1
                .BackColor = Color.FromArgb(66, 66, 66)
                .Font = New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                .ForeColor = Color.Lime
                .Text = Y1
                .BorderStyle = 0
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                ' Column headers use the grid's 57-pixel column spacing, moved right by 48, at a
                ' fixed top of 29.
                .Left = (Y1 - 1) * (MyWidth - 1) + 48
                .Top = 29
                .Visible = True
                .Width = MyWidth
                .Height = 21
                .Tag = Format(Y1, "00")
                Panel1.Controls.Add(PYT(Y1))
            End With
        Next Y1
    End Sub

End Class
