' Runs the draw for a tournament from the registration form. AssignGo checks membership, draw
' status, entry counts and format-specific settings, and asks the user to continue or abort at
' each doubtful point. It then shows one summary prompt built from the format, eligibility, start
' time and handicap. On approval it saves the tournament, copies it to a pre-draw backup, reloads
' it and, in some license states, adds to the used-credit counter in the registry. It then seats
' entrants into the 128 start positions on the Pool board and fills the rest with byes. Tour, Pool
' and the credit globals are shared state that this routine both reads and changes.
Partial Public Class frmMemTour

    Inherits System.Windows.Forms.Form

    Private Sub AssignGo()
        ' Any runtime error is reported by the handler at the end, which resumes at the next
        ' statement. A failing step therefore does not stop the draw midway; later steps still
        ' run.
        On Error GoTo Problem
        Dim tempNote As String = ""

        ' Moving focus away and pumping messages lets any control still being edited finish its
        ' leave/validation handling before Tour settings are read below.
        picGuard.Focus()
        Application.DoEvents()

        ' Tsingle 5 with TRaceArr(3,1) = 0 is the Round-Robin format, as the format label built
        ' further down shows. It is gated behind a logged-in member file.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
            If (Not UserFileLogged) Then
                ' Without SetStringVal the user is offered the subscription page; with it, the
                ' user is offered the member form. Both Yes and No end here unless the member form
                ' leaves the user logged in.
                If Not SetStringVal Then
                    RC = MsgBox("The Round-Robin format is an advance feature requiring a valid membership.  " _
                        & "You may freely experiment with the format's basic functions using the simulator." & vbCrLf & _
                        "Would you like to proceed to the online subscription page now?" & vbCrLf & vbCrLf &
                         "(A detailed Round-Robin tutorial video showcasing the automated 10-points system is available at www." & PubWebName & ")", MsgBoxStyle.YesNo, GameName)
                    If RC = vbNo Then Exit Sub
                    ReachMem()
                    Exit Sub
                Else
                    RC = MsgBox("The Round-Robin format is available with membership only. " _
        & "You may freely experiment with the format's basic functions using the simulator.  " & _
        "Would you like to validate your membership?" & vbCrLf & vbCrLf &
         "(A detailed Round-Robin tutorial video showcasing the automated 10-points system is available at www." & PubWebName & ")", MsgBoxStyle.YesNo, GameName)
                    If RC = vbNo Then Exit Sub
                    ShowMemberForm()
                    ' The draw continues only if the member form actually logged the user in.
                    If Not UserFileLogged Then Exit Sub
                End If
            End If
        End If

        ' Tstatus 1 means the draw is done and 2 means the tournament is finished; a draw cannot
        ' be assigned twice.
        If Tour.Tstatus = 1 Then
            RC = MsgBox("The draw already took place.", vbOKOnly, GameName)
            Exit Sub
        End If

        If Tour.Tstatus = 2 Then
            RC = MsgBox("The draw already took place and this tournament is now completed.", vbOKOnly, GameName)
            Exit Sub
        End If

        ' The minimum-entry check is skipped for an open session (Tsingle 5, TRaceArr(3,1) = 1,
        ' TRaceArr(3,2) = 0).
        If Not (Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0) Then
            If List2.Items.Count < Tour.TminEntry Then
                RC = MsgBox("You don't have the minimum registration required as set in -Section 5.", vbOKOnly, GameName)
                Exit Sub
            End If
        End If

        ' Assignment type 4 pairs consecutive list entries into teams, so an odd count would leave
        ' one player without a partner.
        If Tour.TRanMan = 4 And List2.Items.Count Mod 2 <> 0 Then
            RC = MsgBox("You must have an even # of players in order for Seldato to create the " & Chr(34) & DoubleID & Chr(34) & " teams.", vbOKOnly, GameName)
            Exit Sub
        End If

        If Tour.TRanMan = 4 Then
            RC = MsgBox("Since this is a " & DoubleID & " assignment, players will be paired as displayed in the registration listing " & _
                        "(#1 with #2, #3 with #4, etc.)." & vbCrLf & vbCrLf & "WARNING: The " & Chr(34) & "Late-Entry" & Chr(34) & " and " & Chr(34) & "Replacement" & Chr(34) & _
                         " features are not available with this type of assignment, so ensure that all your registrations are properly processed and paired as intended." & vbCrLf & vbCrLf & _
                         "Continue creating bracket?", MsgBoxStyle.YesNo, GameName)
            If RC = vbNo Then Exit Sub
        End If

        ' Once validation passes, setup is locked through chkLock, but only if it is not already
        ' checked.
        If Not ValidTour(False) Then Exit Sub
        If Not chkLock.Checked Then
            chkLock.Checked = True
            LockMe(False)
        End If
        Application.DoEvents()
        Dim K As Short
        Dim Second As String
        Dim Third As String
        Dim Declaration As Boolean
        Dim NoIssue As Boolean
        Dim nextN As String
        Dim My_End As String

        ' The whole validation block below is skipped for an open session, which has no chips,
        ' pairing or draw checks. In that case Player is not refreshed here and is set again later
        ' from the list count.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
        Else
            Player = List2.Items.Count()

            ' Mixing a Boolean with a numeric And makes this true when TRaceArr(3,1) is 1 and
            ' TRaceArr(3,2), the chip count, is nonzero. That combination marks a chip session.
            If ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2)) Then
                ' Slots 6 to 8 are copied from the Newset values. Slot 6 is the win-in-a-row
                ' count, slot 7 the win-streak monitoring flag and slot 8 the back-to-back flag,
                ' as the note text below shows.
                Tour.TRaceArr(3, 6) = Newset.ShortVar(10)
                Tour.TRaceArr(3, 7) = Newset.ShortVar(9)
                Tour.TRaceArr(3, 8) = Newset.ShortVar(11)

                ' tempNote starts empty, so direct assignment and appending give the same result
                ' in these branches. The note is later inserted into the chip-session summary.
                If Tour.TRaceArr(3, 8) = 1 And Tour.TRaceArr(3, 7) = 1 Then
                    tempNote = "-Monitoring Back-to-Back players and " & Tour.TRaceArr(3, 6) & " win-in-a-row."
                ElseIf Tour.TRaceArr(3, 8) = 1 Then
                    tempNote = tempNote & "-Monitoring Back-to-Back players."
                ElseIf Tour.TRaceArr(3, 7) = 1 Then
                    tempNote = tempNote & "-Monitoring " & Tour.TRaceArr(3, 6) & " win-in-a-row."
                Else
                    tempNote = "-Back to back players and win-in-a-row not monitored."
                End If

                ' The winner/loser-stays note applies only when TRaceArr(3,9) is 0, the non-2.0
                ' session, and NewWinUpOption is on. ShortVar(14) = 0 selects the winner wording.
                If Tour.TRaceArr(3, 9) = 0 Then
                    If NewWinUpOption Then
                        If Newset.ShortVar(14) = 0 Then
                            tempNote = tempNote & vbCrLf & "-Winner stays at the " & GameApparatus & "."
                        Else
                            tempNote = tempNote & vbCrLf & "-Loser stays at the " & GameApparatus & "."
                        End If
                    End If
                End If
                ' Buy-back counts as in play only when Tour.Flow reaches MinBuyBack.
                ' TRaceArr(3,16) 0 adds 50% extra chips, rounded by ShortVar(19); 1 adds a single
                ' chip; any other value adds no detail.
                If CHIPBBack = True Then
                    If Tour.Flow >= MinBuyBack Then
                        tempNote = tempNote + vbCrLf & "-Chip BUY-BACK of " & DolSign & Tour.Flow & " in play."
                        Select Case Tour.TRaceArr(3, 16)
                            Case 0 : If Newset.ShortVar(19) = 1 Then
                                    tempNote = tempNote & " (50% Extra Chips / Rounded UP)"
                                Else
                                    tempNote = tempNote & " (50% Extra Chips / Rounded DOWN)"
                                End If
                            Case 1 : tempNote = tempNote & " (1 Do-or-Die Chip)"
                        End Select
                    Else
                        tempNote = tempNote & vbCrLf & "-NO Chip BUY-BACK option."
                    End If
                End If
                nextN = ""
                ' TRaceArr(3,3) picks the chip basis: 1 is a fixed count, 2 is player skill and 3
                ' is Fargo ratings. For case 1 no check is needed.
                Select Case Tour.TRaceArr(3, 3)
                    Case 1
                    Case 2
                        ' TcalcRando chooses which skill is used. A value of 1 needs no warning, 2
                        ' requires every player to have a nonzero Skill-B, and 6 asks to convert
                        ' Elo. Any other value warns that SkillA will be used despite the display
                        ' choice.
                        If Tour.TcalcRando = 1 Then
                            'Proceed as is
                        ElseIf Tour.TcalcRando = 2 Then
                            nextN = ""
                            ' Every entrant whose Tskill is 0 is listed, and any such entry aborts
                            ' the draw until the database is completed.
                            For K = 1 To Player
                                If Tour.Tskill(K) = 0 Then
                                    nextN = nextN & Tour.TPlayFullName(K) & vbCrLf
                                End If
                            Next K
                            If nextN <> "" Then
                                RC = MsgBox("CHIPs are to be distributed as per Skill-B, as set in section 6)." _
                                    & "  The following player(s) do not have a Skill-B specified in their database record.  " _
                                    & "Open the database, add the missing info and retry." & vbCrLf & vbCrLf & nextN, vbOKOnly, (GameName & "/ CHIPS DISTRIBUTION ABORT"))
                                Exit Sub
                            End If
                        ElseIf Tour.TcalcRando = 6 Then
                            RC = MsgBox("You currently have " & Chr(34) & ("Elo Rating") & Chr(34) & " selected as the Skill in use (section 6)." &
                                    "  Seldato will make an Elo to SkillA conversion on the fly in order to determine the number of chips to issue to " &
                                    "each player." & vbCrLf & vbCrLf &
                                    "Continue?" & vbCrLf & vbCrLf & "(See menu " & Chr(34) & ("Elo") & Chr(34) & "-" & Chr(34) & ("Elo-Rating Conversion Table...") & Chr(34) & " for conversion detail)", MsgBoxStyle.OkCancel, (GameName))
                            If RC = vbCancel Then Exit Sub

                        Else
                            RC = MsgBox("CHIPS will be distributed as per the current players SkillA, even though you have selected to display " & Pool.RTskillVar(False) & " in Section 6." & vbCrLf & vbCrLf & "Hit the " & Chr(34) & ("Chip-Stand") & Chr(34) & " icon (top of the green board) to display the original CHIP table assignment.", vbOKOnly, GameName)
                        End If
                    Case 3
                        If Tour.TcalcRando <> 5 Then
                            RC = MsgBox("CHIPS will be distributed as per Fargo Ratings, even though you have selected to display " & Pool.RTskillVar(False) & " in Section 6." & vbCrLf & vbCrLf & "Hit the " & Chr(34) & ("Chip-Stand") & Chr(34) & " icon (top of the green board) to display the original CHIP table assignment.", vbOKOnly, GameName)
                        End If
                        nextN = ""

                        ' With TcalcRando 5 the rating is taken from Tskill. Otherwise it is read
                        ' from characters 126 to 128 of the player's GameComment. A zero value
                        ' lists the player, who is then given the 400 average unless the user
                        ' cancels.
                        For K = 1 To Player
                            If Tour.TcalcRando = 5 Then
                                If Tour.Tskill(K) = 0 Then
                                    nextN = nextN & Tour.TPlayFullName(K) & vbCrLf
                                End If
                            Else
                                If Val(Mid(Tour.GameComment(K), 126, 3)) = 0 Then
                                    nextN = nextN & Tour.TPlayFullName(K) & vbCrLf
                                End If
                            End If
                        Next K
                        If nextN <> "" Then
                            RC = MsgBox("No Fargo rating is specified for the player(s) listed below.  Seldato will issue CHIPS based on a 400 average in those cases.  Or hit " & Chr(34) & ("Cancel") & Chr(34) & ", select each player from the list on the right, and click " & Chr(34) & ("Fargorate N/A") & Chr(34) & " at the bottom-right of their card to enter a rating" & IIf(Not FarGOenabled, " (Fargorate functions must be enabled in menu " & Chr(34) & "Setup" & Chr(34) & "-" & Chr(34) & "Settings and Defaults" & Chr(34) & ").", ".") & vbCrLf & vbCrLf & "Continue using average of 400?" & vbCrLf & vbCrLf & nextN, MsgBoxStyle.OkCancel, (GameName & "/ CHIPS DISTRIBUTION"))
                            If RC = vbCancel Then Exit Sub
                        End If
                End Select
            End If

            ' NoIssue records that positions were not randomized so that the final summary can
            ' repeat the warning. Assignment type 1 and split-bracket listing under type 3 both
            ' require a prior randomize.
            If Tour.TRanMan = 1 And Tour.Trandomized = 0 Then
                NoIssue = True
                RC = MsgBox("Starting positions have not yet been randomized.  Continue with draw without randomizing?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
            ElseIf Tour.TRanMan = 3 And Tour.Tlisting = 2 And Tour.Trandomized = 0 Then
                NoIssue = True
                RC = MsgBox("Split-Bracket starting positions have not yet been randomized.  Continue with draw without randomizing?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
            ElseIf Tour.TRanMan = 2 Then
                Second = ""

                For K = 1 To List2.Items.Count
                    If Tour.TManDraw(K) = 0 Then
                        Second = Second & Trim(Tour.TPlayName(K)) & vbCrLf
                    End If
                Next K

                If Second <> "" Then
                    RC = MsgBox("The following " & IIf(Not Tour.Tteam, "player", "team") & "(s) do not have a starting number in their Roster card and are at the bottom of the list by default... " & vbCrLf & vbCrLf & Second & vbCrLf & "Continue with the draw?", MsgBoxStyle.YesNo, GameName)
                    If RC = vbNo Then Exit Sub
                End If
            End If

            ' A positive amount in lblBD means unpaid entries. Declaration carries this into the
            ' final summary.
            If Pool.FixC((lblBD.Text)) > 0 Then
                Declaration = True
                RC = MsgBox("Some " & IIf(Not Tour.Tteam, "players", "teams") & " have not yet fully paid their entry, continue with assigning draw?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
            End If

            ' Mixed Knockout with no switch position selected falls back to double elimination by
            ' setting Tsingle to 2. The change stays on Tour even if a later prompt is declined.
            If Tour.Tsingle = 3 And Tour.TknockOut = 0 Then
                If rb1.Checked = False And rb2.Checked = False And rb3.Checked = False And rb4.Checked = False And rb5.Checked = False And rb6.Checked = False Then
                    RC = MsgBox("You selected Mixed Knockout format, but did not select a position when to switch to single " &
                            "(these options are at the bottom of the registration listing).  The tournament will be executed as a " & _
                            "Double Elimination format.  Continue with draw?", MsgBoxStyle.YesNo, GameName)

                    If RC = vbNo Then Exit Sub

                    Tour.Tsingle = 2
                End If
            End If

            Dim Again As Short = 0

            ' For paired assignment the count is in teams. The even-count check above makes the
            ' division exact; for example, 40 players give 20 teams.
            If Tour.TRanMan = 4 Then
                Again = List2.Items.Count / 2
            Else
                Again = List2.Items.Count
            End If

            Dim Extend As Boolean = False

            ' Tsingle 4 with TDefinition(7) = 0 is the non-extended form of this format. Counts of
            ' 65–96, 33–48, 17–24, or under 13 trigger the suggestion to use Extended. For
            ' example, 20 teams prompt, while 30 go to the default-settings check below.
            If Tour.Tsingle = 4 And Tour.TDefinition(7) = 0 Then
                If Again > 64 And Again < 97 Then
                    Extend = True
                ElseIf Again > 32 And Again < 49 Then
                    Extend = True
                ElseIf Again > 16 And Again < 25 Then
                    Extend = True
                ElseIf Again <= 16 And Again < 13 Then
                    Extend = True
                End If

                If Extend = True Then
                    If Tour.TRanMan = 4 Then
                        RC = MsgBox("Based on the number of " & DoubleID & " teams (" & Again & ")" & ", the " & Chr(34) & ("Extended") & Chr(34) & " option is normally selected. Continue as is?" & vbCrLf & vbCrLf & "(These settings are shown directly below the Roster-listing on the right.)", MsgBoxStyle.YesNo, GameName)
                    Else
                        RC = MsgBox("Based on the number of registrations, the " & Chr(34) & ("Extended") & Chr(34) & " option is normally selected. Continue as is?" & vbCrLf & vbCrLf & "(These settings are shown directly below the Roster-listing on the right.)", MsgBoxStyle.YesNo, GameName)
                    End If

                    If RC = vbNo Then Exit Sub
                Else
                    ' When no Extended suggestion applies and the losers' side is set to 4 (the
                    ' "/2L" label), RMB4 is checked and the user confirms the default settings.
                    If Tour.TDefinition(6) = 4 Then
                        RMB4.Checked = True
                        RC = MsgBox("You have selected the " & Chr(34) & (ModName) & Chr(34) & " bracket format, using the default settings; " & Chr(34) & "2L/Non-Extended" & Chr(34) & ". Continue with these settings?" & vbCrLf & vbCrLf & "(These settings are shown directly below the Roster-listing on the right, and becomes enabled as the registration count increases)", MsgBoxStyle.YesNo, GameName)
                        If RC = vbNo Then Exit Sub
                    End If
                End If
            End If
        End If

        Dim DrawType As String = RTranMan(Tour.TRanMan)

        Dim theselection As String
        Dim theFormat As String
        Dim Ans As String = ""
        Third = ""
        Dim MyStart As String
        ' The draw stops when TL is zero and SetStringVal is false, or when DataSheet is false.
        If TL = False And Not SetStringVal Then
            BadNews()
            Exit Sub
        End If
        If Not DataSheet Then
            BadNews()
            Exit Sub
        End If

        theFormat = ""

        If Tour.TRanMan = 4 Or Tour.Tteam Then : theFormat = "teams"
        Else : theFormat = "players"
        End If

        MyStart = ""

        ' TknockOut 1 to 6 maps to the switch point of 128, 64, 32, 16, 8 or 4 entrants, with half
        ' on each side. A value of 0 leaves MyStart empty, and the summaries include it only when
        ' TknockOut is above 0.
        If Tour.TknockOut = 1 Then MyStart = "Mixed knockout switching to Single at 128 " & theFormat & " (64 each side)"
        If Tour.TknockOut = 2 Then MyStart = "Mixed knockout switching to Single at 64 " & theFormat & " (32 each side)"
        If Tour.TknockOut = 3 Then MyStart = "Mixed knockout switching to Single at 32 " & theFormat & " (16 each side)"
        If Tour.TknockOut = 4 Then MyStart = "Mixed knockout switching to Single at 16 " & theFormat & " (8 each side)"
        If Tour.TknockOut = 5 Then MyStart = "Mixed knockout switching to Single at 8 " & theFormat & " (4 each side)"
        If Tour.TknockOut = 6 Then MyStart = "Mixed knockout switching to Single at 4 " & theFormat & " (2 each side)"

        Dim TheGame As String = Pool.ReturnGame()

        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
        Else
            HandiInfo(0, False)
        End If

        theselection = ""

        ' Team combinations are tested first and include the team size. When neither Men nor Women
        ' is set, the prefix stays empty and only the Pro/Amateur part follows.
        If Tour.TMen = True And Tour.Twomen = True And Tour.Tteam Then
            theselection = "Open to all Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen = True And Tour.Twomen = False And Tour.Tteam Then
            theselection = "Open to Male Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen = False And Tour.Twomen = True And Tour.Tteam Then
            theselection = "Open to Female Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen = True And Tour.Twomen = True Then
            theselection = "Open to Men & Women / "
        ElseIf Tour.TMen = True And Tour.Twomen = False Then
            theselection = "Open to Men / "
        ElseIf Tour.TMen = False And Tour.Twomen = True Then
            theselection = "Open to Women / "
        End If

        If Tour.Tpro = True And Tour.Tamateur = True Then
            theselection = theselection & "Pro & Amateur"
        ElseIf Tour.Tpro = True And Tour.Tamateur = False Then
            theselection = theselection & "Pro"
        ElseIf Tour.Tpro = False And Tour.Tamateur = True Then
            theselection = theselection & "Amateur"
        End If

        Dim WhenStart As String = MakeDate(Tour.EventDate, False, False, False)
        ' MakeDate's result is read by position. Characters 1–2 give the day, 3–4 the month index
        ' passed to MonthID, and 5–6 a two-digit year to which 2000 is added. The draw time is
        ' appended.
        WhenStart = MonthID(Val(WhenStart.Substring(2, 2))) & " " & Val(WhenStart.Substring(0, 2)) & "/" & 2000 + Val(WhenStart.Substring(4, 2)) & " at " & Tour.TDrawTime

        Dim LoserSide As String = ""

        ' Third is the format label. Tsingle 1 is single elimination; 2 and 3 are double
        ' elimination or Mixed Knockout depending on TknockOut; 4 is ModName with its losers' side
        ' and Extended suffix; 5 is a session or Round-Robin.
        If Tour.Tsingle = 1 Then
            Third = "Single elimination"
        ElseIf Tour.Tsingle = 2 Or Tour.Tsingle = 3 Then
            If Tour.TknockOut = 0 Then
                Third = "Double elimination"
            Else
                Third = "Mixed Knockout"
            End If
        ElseIf Tour.Tsingle = 4 Then
            Select Case Tour.TDefinition(6)
                Case 1 : LoserSide = "/16L"
                Case 2 : LoserSide = "/8L"
                Case 3 : LoserSide = "/4L"
                Case 4 : LoserSide = "/2L"
            End Select
            Third = ModName & LoserSide & IIf(Tour.TDefinition(7) = 1, " Extended", "")
        ElseIf Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 1 Then
                If Tour.TRaceArr(3, 2) Then
                    If (Tour.TRaceArr(3, 9) = 1) Then
                        Third = ChipNameC & " 2.0 Session"
                    Else
                        Third = ChipNameC & " Session"
                    End If
                Else
                    Third = "Open Session"
                End If
            Else : Third = "Round-Robin"
            End If
        End If

        ' There are four confirmation variants: Round-Robin, open session, chip session and
        ' standard bracket. Each shows remaining credits, computed as hidenum minus the
        ' unscrambled used count, only when SetStringVal is false.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
            Ans = "Format: " & TheGame & " / " & Third
            If Not SetStringVal Then
                RC = MsgBox("Assigning the players to the Round-Robin will reduce the Tournament credit by one." & vbCrLf & vbCrLf &
                            IIf(Declaration, "-Some " & IIf(Not Tour.Tteam, "players", "teams") & " have not yet fully paid their entry." & vbCrLf, "") &
                            IIf(NoIssue And (Tour.TRanMan = 1 Or Tour.TRanMan = 4), "-Starting positions have not been randomized." & vbCrLf, "") &
                            "-" & lblRegist.Text & vbCrLf &
                            "-" & theselection & vbCrLf &
                            "-" & Ans & vbCrLf &
                            IIf(Tour.TknockOut > 0, "-" & MyStart & vbCrLf, "") &
                            vbCrLf & vbCrLf &
                            "Continue with draw?" & vbCrLf & vbCrLf &
                            IIf(Not SetStringVal, "Current credit(s): " & Val(hidenum) - Val(unscramble(BackHideNum, True)), "") _
                             , MsgBoxStyle.YesNo, GameName)
            Else
                RC = MsgBox(IIf(Declaration, "-Some " & IIf(Not Tour.Tteam, "players", "teams") & " have not yet fully paid their entry." & vbCrLf, "") &
                            IIf(NoIssue And (Tour.TRanMan = 1 Or Tour.TRanMan = 4), "-Starting positions have not been randomized." & vbCrLf, "") &
                            "-" & lblRegist.Text & vbCrLf &
                            "-" & theselection & vbCrLf &
                            "-" & Ans & vbCrLf &
                            IIf(Tour.TknockOut > 0, "-" & MyStart & vbCrLf, "") &
                            vbCrLf & vbCrLf &
                            "Continue with draw?" & vbCrLf & vbCrLf &
                            IIf(Not SetStringVal, "Current credit(s): " & Val(hidenum) - Val(unscramble(BackHideNum, True)), "") _
                             , MsgBoxStyle.YesNo, GameName)
            End If
        ElseIf Tour.TRaceArr(3, 1) = 1 Then
            If Tour.TRaceArr(3, 2) = 0 Then
                Ans = "Format: " & TheGame & " / " & Third & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap") & vbCrLf &
                            "(Race and Handicap can be adjusted once in-progress)"

                RC = MsgBox("Starting this session will lock all setup options on the left-pane" & IIf(Not SetStringVal, ", and reduce the demo credits by one.", ".") & vbCrLf & vbCrLf &
                            "-" & theselection & vbCrLf &
                            "-" & Ans & vbCrLf & vbCrLf &
                            "Continue with draw?" & vbCrLf & vbCrLf &
                            IIf(Not SetStringVal, "Current credit(s): " & Val(hidenum) - Val(unscramble(BackHideNum, True)) & vbCrLf & vbCrLf, "") &
                             "Should you need to return this session to pre-started status, select menu " & Chr(34) & "Setup" & Chr(34) & "-" & Chr(34) & "Return Tourney to Pre-draw Status" & Chr(34) & ")", MsgBoxStyle.YesNo, GameName)
            Else
                ' The chip-session format line depends on the chip basis. Case 1 shows the fixed
                ' chip count from TRaceArr(3,2). " (Inherited)" is added when TRaceArr(3,20) is 1
                ' and TRaceArr(4,21) equals the current basis.
                Select Case Tour.TRaceArr(3, 3)
                    Case 1
                        Ans = "Format: " & TheGame & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap") & vbCrLf &
                            "(Race and Handicap can be adjusted once in-progress)" & vbCrLf & "-" _
                            & Third & " / " & Tour.TRaceArr(3, 2) & " Chips issued."

                    Case 2
                        If Tour.TcalcRando = 6 Then
                            Ans = "Format: " & TheGame & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap") & vbCrLf &
                            "(Race and Handicap can be adjusted once in-progress)" & vbCrLf & "-" _
                            & Third & " / " & "Chips issued as per Elo conversion to Skill 1-10." & IIf(Tour.TRaceArr(3, 20) = 1 And Tour.TRaceArr(4, 21) = Tour.TRaceArr(3, 3), " (Inherited)", "")
                        Else
                            Ans = "Format: " & TheGame & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap") & vbCrLf &
                            "(Race and Handicap can be adjusted once in-progress)" & vbCrLf & "-" _
                            & Third & " / " & "Chips issued as per " & IIf(Tour.TcalcRando = 2, "Skill-B", "Skill-A") & IIf(Tour.TRaceArr(3, 20) = 1 And Tour.TRaceArr(4, 21) = Tour.TRaceArr(3, 3), " (Inherited)", "")
                        End If

                    Case 3
                        Ans = "Format: " & TheGame & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap") & vbCrLf &
                            "(Race and Handicap can be adjusted once in-progress)" & vbCrLf & "-" _
                            & Third & " / " & "Chips issued as per Fargo ratings." & IIf(Tour.TRaceArr(3, 20) = 1 And Tour.TRaceArr(4, 21) = Tour.TRaceArr(3, 3), " (Inherited)", "")

                End Select

                RC = MsgBox("Assigning the draw will lock all tournament setup options on the left-pane" & IIf(Not SetStringVal, ", and reduce the demo credits by one.", ".") & IIf(Tour.Calcutta = 1, "  The " & MyAuction & " will also be closed, preventing any further modification.", "") & vbCrLf & vbCrLf &
                            IIf(Declaration, "-Some " & IIf(Not Tour.Tteam, "players", "teams") & " have not yet fully paid their entry." & vbCrLf, "") &
                            IIf(NoIssue And (Tour.TRanMan = 1 Or Tour.TRanMan = 4), "-Starting positions have not been randomized." & vbCrLf, "") &
                            "-" & lblRegist.Text & vbCrLf &
                            "-" & theselection & vbCrLf &
                            "-Scheduled start time: " & WhenStart & vbCrLf &
                            "-" & Ans & vbCrLf &
                            tempNote & vbCrLf &
                            "-Assignment: " & DrawType & vbCrLf &
                            IIf(Tour.TPassTable > 0, "-Handicap in use: " & HandiInfo(0, False) & vbCrLf, "") & vbCrLf &
                            "Continue with draw?" & vbCrLf & vbCrLf &
                            IIf(Not SetStringVal, "Current credit(s): " & Val(hidenum) - Val(unscramble(BackHideNum, True)) & vbCrLf & vbCrLf, "") &
                            "(For security, should you need to process the draw again, a pre-draw copy of the tournament will be saved in " & GamePath & BackupPath & " as " & Chr(34) & "BU" & Trim(Tour.Tname) & ".tmn" & Chr(34) & ".  " &
                             "To return the Tournament to pre-draw status, select menu " & Chr(34) & "Setup" & Chr(34) & "-" & Chr(34) & "Return Tourney to Pre-draw Status" & Chr(34) & ")", MsgBoxStyle.YesNo, GameName)
            End If
        Else

            Ans = "Format: " & TheGame & " / " & Third & " / " & IIf(Tour.TPassTable > 0, "Handicapped", "No handicap")

            RC = MsgBox("Assigning the draw will lock all tournament setup options on the left-pane" & IIf(Not SetStringVal, ", and reduce the demo credits by one.", ".") & IIf(Tour.Calcutta = 1, "  The " & MyAuction & " will also be closed, preventing any further modification.", "") & _
                        "  Note that the Payout will remain accessible for adjustment (special contest, 50/50's, etc.) " & _
                        "while the tournament is in progress." & vbCrLf & vbCrLf &
                        IIf(Declaration, "-Some " & IIf(Not Tour.Tteam, "players", "teams") & " have not yet fully paid their entry." & vbCrLf, "") &
                        IIf(NoIssue And ((Tour.TRanMan = 3 And Tour.Tlisting = 2) Or (Tour.TRanMan = 1 Or Tour.TRanMan = 4)), "-Starting positions have not been randomized." & vbCrLf, "") &
                        "-" & lblRegist.Text & vbCrLf &
                        "-" & theselection & vbCrLf &
                        "-Scheduled start time: " & WhenStart & vbCrLf &
                        "-" & Ans & vbCrLf &
                        "-Buy-Back cost: " & IIf(Tour.Flow < MinBuyBack, " N/A", Format(Tour.Flow, "0.00")) & vbCrLf &
                        "-Assignment: " & DrawType & vbCrLf &
                        IIf(Tour.TPassTable > 0, "-Handicap in use: " & HandiInfo(0, False) & vbCrLf, "") &
                        IIf(Tour.TknockOut > 0, "-" & MyStart & vbCrLf, "") & vbCrLf &
                        "Continue with draw?" & vbCrLf & vbCrLf &
                        IIf(Not SetStringVal, "Current credit(s): " & Val(hidenum) - Val(unscramble(BackHideNum, True)) & vbCrLf & vbCrLf, "") &
                        "(For security, should you need to process the draw again, a pre-draw copy of the tournament will be saved in " & GamePath & BackupPath & " as " & Chr(34) & "BU" & Trim(Tour.Tname) & ".tmn" & Chr(34) & ".  " &
                         "To return the Tournament to pre-draw status, select menu " & Chr(34) & "Setup" & Chr(34) & "-" & Chr(34) & "Return Tourney to Pre-draw Status" & Chr(34) & ")", MsgBoxStyle.YesNo, GameName)

        End If

        ' Declining any of the summary prompts ends the routine before anything is saved or
        ' changed on disk.
        If RC = vbNo Then Exit Sub

        ' These controls are disabled before DoEvents calls pump messages, so a second click
        ' cannot re-enter the draw while it is being built. cmdAssign is enabled again near the
        ' end.
        RBChip1.Enabled = False
        RBChip2.Enabled = False
        RBChip3.Enabled = False
        NUDchip.Enabled = False
        cmdAssign.Enabled = False

        Application.DoEvents()

        Pool.CustToBlack(True)
        Pool.lblWAIT.Visible = True
        Application.DoEvents()
        lblHID.Text = Trim(MyHall.Hall)
        lblTID.Text = "Setting up " & Trim(Tour.Tname) & " brackets..."
        panWait.Visible = True
        panWait.BringToFront()
        Application.DoEvents()

        'A pre-draw copy is first saved -------------------------------------------
        Pool.SaveTour(False, False, False)
        ' Channel 1 is closed before the copy so the saved file is not held open. The backup name
        ' matches the one shown in the confirmation prompt.
        FileClose(1)
        My_End = Tour.TourFullPath
        nextN = GamePath & BackupPath & "BU" & Trim(Tour.Tname) & ".tmn"
        FileCopy(My_End, nextN)

        recordLenght = Len(Tour)
        '----------------------------------------------------------------------------

        FileClose(1)
        ' The saved tournament is read back from the start of the file so the in-memory Tour
        ' matches what was written. TconfirmWinner is then cleared for the new draw.
        FileOpen(1, Tour.TourFullPath, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FileGet(1, Tour, -1)
        Tour.TconfirmWinner = False
        FileClose(1)

        Pool.SetGrim(False)

        ' When not a full member, or on an unregistered trial session, the unscrambled used-credit
        ' count is increased by one. It is padded to 8 characters, rescrambled and stored under
        ' the "Bitmap" value. Remaining credit is hidenum minus that count, floored at 0.
        If Not SetStringVal Or (Not TrueReg And Mid(SessionUser, 1, 5) = "TRIAL") Then
            BackHideNum = Scramble((Val(unscramble(BackHideNum, True)) + 1).ToString().PadLeft(8, " "c), True)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & e, True)
            regKey.SetValue("Bitmap", BackHideNum)
            regKey.Close()
            TL = Val(hidenum) - Val(unscramble(BackHideNum, True))
            If TL <= 0 Then TL = 0
            Pool.mnuTour.Text = "Credit: " & TL
            If TL = 0 And Not SetStringVal Then
                ' The last-credit notice is shown only for users who are neither registered nor in
                ' a TRIAL session.
                If Not TrueReg And Mid(SessionUser, 1, 5) <> "TRIAL" Then
                    RC = MsgBox("For your information, this draw is using your last draw demo-credit.  " & _
                        "Select menu item 'CREDIT:' -> 'My Membership' to subscribe online before your next tournament.", MsgBoxStyle.OkOnly, GameName)
                End If
            End If
            Tour.TdBaseID = "DEMO"
        Else
            Tour.TdBaseID = SOFTIDV3
        End If

        ' Game types 1 to 3 need the Billiard graphics, so the sport is switched if another is
        ' selected.
        Select Case Tour.TGameType
            Case 1, 2, 3
                If Pool.mnuBil.Checked = False Then
                    RC = MsgBox("You currently have " & Chr(34) & (Pool.ReturnGame()) & Chr(34) & " selected in section 2) of setup.  Graphics will now return to Billiard.", vbOKOnly, GameName)
                    Pool.SwitchSport(Pool.mnuBil)
                End If
        End Select

        Player = List2.Items.Count()

        ' Clone keeps the original names of the first half of the list, the slots about to be
        ' overwritten with team names, so they can be restored after the bracket is built.
        Dim Clone(Player / 2) As String
        Dim Namer As String
        Dim Pairs As Short = 0

        If Tour.TRanMan = 4 Then
            ' Each pass reads entries K and K+1 and writes the team into slot Pairs, where Pairs =
            ' (K+1)/2. Because Pairs never exceeds K, the entries still to be read are never
            ' overwritten first. For example, K = 3 reads entries 3 and 4 and writes slot 2.
            For K = 1 To Player Step 2
                Pairs = Pairs + 1
                Namer = MakeScotchName(Trim(Tour.TPlayName(K)))
                Tour.TWagerID(K) = Namer
                nextN = MakeScotchName(Trim(Tour.TPlayName(K + 1)))
                Tour.TWagerID(K + 1) = nextN

                Clone(Pairs) = Tour.TPlayName(Pairs)

                Tour.TCalcOwner(Pairs) = Namer & "-" & nextN

                Tour.TWagerAddress(Pairs) = Trim(Tour.TPlayName(K)) & " / " & Trim(Tour.TPlayName(K + 1))

                ' The partners' Tsex values set a pairing code: 1 and 1 gives 1, 1 and 2 gives 2,
                ' 2 and 1 gives 3, 2 and 2 gives 4. Any other combination leaves the code
                ' unchanged.
                If Tour.Tsex(K) = 1 And Tour.Tsex(K + 1) = 1 Then
                    Tour.TCalcPayout(Pairs) = 1
                ElseIf Tour.Tsex(K) = 1 And Tour.Tsex(K + 1) = 2 Then
                    Tour.TCalcPayout(Pairs) = 2
                ElseIf Tour.Tsex(K) = 2 And Tour.Tsex(K + 1) = 1 Then
                    Tour.TCalcPayout(Pairs) = 3
                ElseIf Tour.Tsex(K) = 2 And Tour.Tsex(K + 1) = 2 Then
                    Tour.TCalcPayout(Pairs) = 4
                End If

                Tour.TPlayName(Pairs) = Namer & "-" & nextN
            Next K

            ' From here on Player counts teams, not individual players.
            Player = Pairs
        End If

        Pool.Startup(False)

        Pool.lblPlayList.Items.Clear()
        Pool.lblAll.Text = ""

        SetByeLine(Player)

        ' Each entrant K is placed at seat StartList(K), and the name shown comes from list entry
        ' UpLine(K).
        For K = 1 To Player
            Pool.SetRoot(StartList(K), 0)
            Pool.PlayRoot(StartList(K)).Text = Tour.TPlayName(UpLine(K))
            Pool.LoadPlayList(UpLine(K), False)
        Next K

        Dim Position As Short

        'If player on drawn position only is listed, then 'Hot seat rearrange' is at BBall format and cascading must be used
        If Setting.MiscBool(14) = True Or Tour.TRanMan = 3 Then
            ' Non-empty, non-bye seats are renamed in seat order from 1 to 128, so names follow
            ' the list order rather than the drawn mapping.
            Position = 1
            For K = 1 To 128
                If Pool.PlayRoot(K).Text <> ByeName And Pool.PlayRoot(K).Text <> "" Then
                    Pool.PlayRoot(K).Text = Tour.TPlayName(Position)
                    Position = Position + 1
                End If
            Next K
        End If

        If Tour.Tsingle <> 5 Then Pool.PrepLabel(False, False)

        ' Every seat after the last entrant, up to 128, is marked as a bye.
        For K = Player + 1 To 128
            Pool.SetRoot(StartList(K), 6)
            Pool.PlayRoot(StartList(K)).Text = ByeName
        Next K

        SoundPrio = True

        Dim G As Short

        If Tour.TRanMan = 4 Then : G = List2.Items.Count / 2
        Else : G = List2.Items.Count
        End If

        ' Bk is the bracket size, the smallest of 16, 32, 64 or 128 that holds G. For example, G =
        ' 40 gives 64.
        If G > 64 Then
            Bk = 128
        ElseIf G < 65 And G > 32 Then
            Bk = 64
        ElseIf G < 33 And G > 16 Then
            Bk = 32
        ElseIf G < 17 Then
            Bk = 16
        End If

        Pool.PrepTour(G, True, False)

        If Tour.Tsingle = 5 Then
            GoRound = 1
            Pool.GoRoundRobin(GoRound)
        End If

        ' Elo tracking is on only above the TDefinition(3) threshold, with ELO_ON set and a
        ' race-driven handicap. The event must also be individual (not team), use game type 3 or
        ' lower, and not use paired assignment.
        If Tour.TDefinition(3) >= 4006 And ELO_ON = True And Tour.Tteam = False And Pool.RaceDrivenHandicap() = True And Tour.TGameType <= 3 And Tour.TRanMan <> 4 Then
            EloRateON = True
        Else
            EloRateON = False
        End If

        EloHasChangedSinceREG = ""
        Dim NewRate As String = ""

        ' Each entrant's database record is read by TPlayNameMainID, and the current Elo is
        ' compared with the value stored in characters 131 to 135 of GameComment. Changes are
        ' collected in EloHasChangedSinceREG and written back into that field.
        If EloRateON And CorrectDatabase Then
            FileClose(4)
            FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

            For K = 1 To Player
                FileGet(4, PlayM, Tour.TPlayNameMainID(K))
                NewRate = EloCurrentFromCSV(Trim(Tour.TPlayName(K)), PlayM.Handicap, False, False, False, False, 0)
                If Val(NewRate) <> Val(Mid(Tour.GameComment(K), 131, 5)) Then
                    EloHasChangedSinceREG = EloHasChangedSinceREG & Trim(Tour.TPlayName(K)) & ": From " & Val(Mid(Tour.GameComment(K), 131, 5)) & " to " & Val(NewRate) & vbCrLf
                    ' Tskill is refreshed only when it is Elo-based (TcalcRando 6) or taken from
                    ' the record's Handicap (TcalcRando 1).
                    If Tour.TcalcRando = 6 Then
                        Tour.Tskill(K) = Val(NewRate)
                    ElseIf Tour.TcalcRando = 1 Then
                        Tour.Tskill(K) = PlayM.Handicap
                    End If
                    ' The comment is padded or cut to 130 characters so the new rating always
                    ' starts at character 131 and occupies 5 characters.
                    Tour.GameComment(K) = LSet(Tour.GameComment(K), 130) & Trim(NewRate).PadRight(5, " "c)
                End If
            Next K

            FileClose(4)
        End If

        Pool.lblEloMini.Image = IIf(EloRateON, Pool.labEloON.Image, Pool.labEloOFF.Image)

        If FarGOenabled Then
            If Not Setting.MiscBool(16) Then
                Setting.MiscBool(16) = True
                SaveSettings(False)
            End If
        End If

        ' A chip session turns on scheduling with TimeLock 2 and hands out chips before byes are
        ' assigned.
        If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) Then
            Tour.EnableScheduling = True
            Tour.TimeLock = 2
            Pool.CHIPassignment("", 0, 0)
        End If

        Pool.AssignBye(False)

        If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) Then
            ' SkipCode is set only for the duration of this check, so the check is applied without
            ' its usual follow-up, and BattleUpdate is then called explicitly.
            SkipCode = True
            Pool.OptBW.Checked = True
            SkipCode = False
            Pool.BattleUpdate()
        End If

        If Tour.Tsingle = 5 Then
            ' For Round-Robin, the cutoff is updated only when the current round needs sessions.
            ' All tables are then closed and scheduling is locked as for chip sessions.
            If TourRR.NeedSessions(RoundInPlay) Then
                Pool.UpdateRRCutoff(False)
                Pool.SessionInfo(True)
            Else : Pool.SessionInfo(False)
            End If
            Pool.CloseAllTable()
            Tour.EnableScheduling = True
            Tour.TimeLock = 2
        End If

        SoundPrio = False
        Pool.mnuPreDraw.Enabled = True

        ' The KO checkbox is shown only for plain double elimination, not for Mixed Knockout or
        ' other formats.
        If (Tour.Tsingle = 2 Or Tour.Tsingle = 3) And Tour.TknockOut = 0 Then Pool.chkKO.Visible = True Else Pool.chkKO.Visible = False
        panWait.Visible = False
        Application.DoEvents()

        Pool.lblWAIT.Visible = False
        Application.DoEvents()

        cmdAssign.Enabled = True

        ' The one-time tip 25 is shown only for a non-2.0 chip session whose learn flag is still
        ' unset.
        If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) > 0 And Tour.TRaceArr(3, 9) = 0 Then If Setting.LearnFlag(25) = False Then DidYou.PrepMe(25, False, False, False)

        ' The form is disposed here; everything after this works only on Tour and Pool.
        MyBase.Dispose()
        Pool.Focus()
        Application.DoEvents()

        If Tour.Tsingle = 5 Then
            RRjustAssigned = True
            Pool.ScoreANDrace()
        End If

        ' The original individual names saved in Clone are put back into the first Pairs slots,
        ' and the play list is reloaded from them, now that the bracket holds the team names.
        If Tour.TRanMan = 4 Then
            For K = 1 To Pairs
                Tour.TPlayName(K) = Clone(K)
            Next K

            Pool.lblPlayList.Items.Clear()
            Pool.lblAll.Text = ""

            For K = 1 To Player
                Pool.LoadPlayList(UpLine(K), False)
            Next K

            Pool.PrepLabel(False, False)
        End If

        Fargo.QuickCheckStatus(False, False, True, True)

        ' In session modes, tip 26 is shown once for the handicap table values listed.
        If Tour.TRaceArr(3, 1) = 1 Then
            Select Case Tour.TPassTable
                Case 0, 4, 15, 16
                    If Setting.LearnFlag(26) = False Then DidYou.PrepMe(26, False, False, False)
            End Select
        End If

        Pool.SetELOimage()
        Pool.CustToBlack(False)

        Exit Sub

Problem:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

End Class
