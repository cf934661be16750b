' Registers the player or team loaded in this form into the open tournament held in Tour, or hands
' the selection on for a replacement or a late entry. RegisterMe first runs a long chain of checks
' against the form's controls, PlayMan and Tour: unsaved edits, tournament state, format,
' capacity, duplicates, team makeup, gender, pro level, rating and name split. A failed check
' usually shows a message and leaves, mostly clearing EnteringLate first. Replace mode only fills
' ReplacementData, and late-entry mode only parks the alias on Pool's late-entry label, so neither
' writes into Tour here. Otherwise the entry is appended at slot SignUpCount()+1 of Tour's
' parallel arrays, the tour window and grid are refreshed, the tournament is saved, and
' GoodRegister is set True only at that last step.
Imports System.IO.IsolatedStorage
Imports VB = Microsoft.VisualBasic
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Callers can read GoodRegister afterwards: it is cleared on entry and set True only after
        ''' the tournament has been saved. A positive EnterLateRegistration skips every check and
        ''' jumps straight to the writing part at bypass.
        ''' </summary>
        Sub RegisterMe()
            ' Called before any check because nearly every test below reads PlayMan's fields.
            LoadPlayman()
            GoodRegister = False
            Dim sp As String = ""
            Dim ct As Double
            Dim tn As Short
            ' Any runtime error goes to err_, where error 91 resumes at NotSorted and every other
            ' error is reported and execution continues with the next line.
            On Error GoTo err_

            ' An enabled Update button whose caption is not "Insert" means the record on screen
            ' has edits that are not stored. A red button marks edits that cannot be saved at all,
            ' so the user is told to reload from the grid instead of pressing Update.
            If btnUpdate.Enabled And btnUpdate.Text <> "Insert" Then
                If btnUpdate.BackColor = Color.Red Then
                    RC = MsgBox("Changes were made to this record which cannot be saved.  Click the record in the grid to reload the original record prior to registering.", 0, GameName)
                Else
                    RC = MsgBox("Changes were made to this record.  Please hit ""Update"" prior to registering this player, or click the record in the grid to reload original record.", 0, GameName)
                End If
                EnteringLate = False
                Exit Sub
            Else
                ' Replace mode, shown by a visible Replace button, skips the tournament-state
                ' checks below because it never adds a new slot to Tour.
                If cmdReplace.Visible = True Then
                    PlayerRecord = Val(lblID.Text)
                Else
                    If Pool.TourON = False Then
                        ' The "UNTITLED" test on the heading tells apart a setup that was never
                        ' saved from having no tournament at all; both cases leave without
                        ' registering.
                        If InStr(UCase(lblSQLhead.Text), "UNTITLED") <> 0 Then
                            RC = MsgBox("The tournament currently in setup must be saved prior to registering players.", 0, GameName)
                        Else
                            RC = MsgBox("No Tournament currently open.", 0, GameName)
                        End If
                        Exit Sub
                    End If
                    PlayerRecord = Val(lblID.Text)
                    ' A pending late registration skips all validation, since the player was
                    ' already accepted earlier.
                    If EnterLateRegistration > 0 Then GoTo bypass
                    ' Tsingle = 5 with TRaceArr(3, 1) = 1 is the CHIP/Open family; a nonzero
                    ' TRaceArr(3, 2) selects CHIP and zero selects Open, as the messages below
                    ' show.
                    If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And EnteringLate = False Then
                        If Tour.TRaceArr(3, 2) Then
                            ' For CHIP, registering here is allowed only while Tstatus is 0 (not
                            ' started); status 2 means closed, and any other status points the
                            ' user to the clipboard's late sign-up.
                            If Tour.Tstatus = 0 Then
                            Else
                                If Tour.Tstatus = 2 Then
                                    RC = MsgBox("This CHIP event is now completed and closed.", 0, GameName)

                                Else
                                    RC = MsgBox("Late registration for " & ChipNameC & " format competition are taken using the ""Late Sign-Up"" link on the clipboard (visible at the top-right once the session is started)." & vbNewLine & vbNewLine & "Note that Late Registrations are not allowed during a " & DoubleID & " event.", 0, GameName)
                                End If
                                Exit Sub
                            End If
                        Else
                            ' Open competitions never register through this form: before the start
                            ' the user is told to wait, and afterwards to use the clipboard's
                            ' sign-up link.
                            If Tour.Tstatus = 0 Then
                                RC = MsgBox("Registration for ""Open"" format competition are taken after the session is started, and using the ""Sign-Up Player"" link on the clipboard (visible once the session is started).", 0, GameName)
                            Else
                                RC = MsgBox("Please use the ""Sign-Up Player"" link on the clipboard for all Open competition registrations.", 0, GameName)
                            End If
                            Exit Sub
                        End If
                    End If
                    ' Once the draw has run (Tstatus 1), a normal registration is refused; a
                    ' visible pay image means a late-entry spot exists and the user is sent to the
                    ' bracket window to select one.
                    If Tour.Tstatus = 1 And Pool.imaPay.Visible = True And EnteringLate = False Then
                        RC = MsgBox("The draw took place and the tournament is now in progress. / Registrations are no longer possible.  If you wish to select a late entry, you must hit ""Select Player..."" from the bracket window (top-Left).  If so return to the bracket window and retry.", 0, GameName)
                        Exit Sub
                    ElseIf Tour.Tstatus = 1 And Pool.imaPay.Visible = False And EnteringLate = False Then
                        RC = MsgBox("The draw took place and the tournament is now in progress. No late entry spot available / Registrations are no longer possible.", 0, GameName)
                        Exit Sub
                    ElseIf Tour.Tstatus = 2 Then
                        RC = MsgBox("The draw took place and this tournament is now completed.", 0, GameName)
                        Exit Sub
                    End If
                End If
                ' A record still marked "NEW" has no database record number yet, so it cannot be
                ' stored as TPlayNameMainID.
                If lblID.Text = "NEW" Then
                    RC = MsgBox("You must save this new player before registering.", 0, GameName)
                    EnteringLate = False
                    Exit Sub
                End If
                If Val(lblID.Text = 0) Then
                    RC = MsgBox("You must load a player from the Player database first.", 0, GameName)
                    EnteringLate = False
                    Exit Sub
                End If
                ' CountReg is the number of filled slots; the new entry will go to slot CountReg +
                ' 1 in Tour's 1-based arrays.
                CountReg = SignUpCount()
                If cmdReplace.Visible = True Then

                Else
                    If Tour.Tsingle = 5 And (Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0) Then
                        ' In Open format entries pair up in order, so with an odd count the
                        ' newcomer is paired with the entry in slot CountReg. Example: with 3
                        ' signed up, slot 3's name is compared so a player is not paired against
                        ' themselves.
                        If CountReg Mod 2 = 0 Then

                        Else
                            If Pool.PlayRoot(CountReg).Text = txtNickName.Text Then
                                RC = MsgBox("Cannot Sign-Up " & txtNickName.Text & " to play against " & IIf(PlayMan.Male = True, "himself", "herself") & ".", 0, GameName)
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If

                    End If
                    If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                        ' CHIP twosomes with TRanMan = 4 are exempt from the 64-entry cap; every
                        ' other CHIP/Open session stops at 64.
                        If (CHIPtwosome And Tour.TRaceArr(3, 2)) And Tour.TRanMan = 4 Then
                        Else
                            If CountReg >= 64 Then
                                RC = MsgBox("You currently have the session's maximum number of players signed up (64).", 0, GameName)
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Reaching Tmaxentry refuses normal registration. A late entry may instead
                    ' raise the limit by one: with 32 registered and Tmaxentry 32, answering Yes
                    ' (6) sets it to 33.
                    If CountReg >= Tour.Tmaxentry Then
                        If EnteringLate = False Then
                            RC = MsgBox("According to this tournament setup, you currently have the maximum number of players registered.  You must first increase the ""Max Entries"" specified in section 5) of tournament setup.", 0, GameName)
                            EnteringLate = False
                            Exit Sub
                        Else
                            RC = MsgBox("You currently have the maximum amount of players registered as per this tournament setting.  Would you like to increase you Maximum-Entry limit to " & CountReg + 1 & "?  (Ensure that everyone agrees when changing basic tournament criterias.)", 4, GameName)
                            If RC = 6 Then
                                Tour.Tmaxentry = CountReg + 1
                            Else
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' In Open format the same name may appear in several slots, so the duplicate
                ' search is skipped there and only the self-pairing test above applies.
                If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then

                Else
                    ' Names are compared trimmed, so "Ace " and "Ace" count as the same
                    ' registration, and the message reports the slot it already holds.
                    For dX As Integer = 1 To CountReg
                        If Trim(Tour.TPlayName(dX)) = Trim(PlayMan.NickName) Then
                            RC = MsgBox(IIf(PlayMan.IsAteam = True, "Team ", "Player ") & Trim(Tour.TPlayFullName(dX)) & " alias """ & UCase(Trim(Tour.TPlayName(dX))) & """ is already registered to the " & Trim(Tour.Tname) & " tournament, currently holding position " & dX & ".", 0, GameName)
                            EnteringLate = False
                            Exit Sub
                        End If
                    Next dX
                End If

                ' ValidPoolTour gives no message here; the call is left as soon as it returns
                ' False.
                If Pool.ValidPoolTour = False Then
                    EnteringLate = False
                    Exit Sub
                End If
                ' A team flag on the player must match the tournament's team setting in both
                ' directions.
                If PlayMan.IsAteam = False And Tour.Tteam = True Then
                    RC = MsgBox(Trim(PlayMan.NickName) & " is currently categorized as 'Single player' in the player's database, and this tournament is open to Team only.", 0, GameName)
                    EnteringLate = False
                    Exit Sub
                End If
                If PlayMan.IsAteam = True And Tour.Tteam = False Then
                    RC = MsgBox(Trim(PlayMan.NickName) & " is currently categorized as 'TEAM' in the player's database, and this tournament is open to single player only.", 0, GameName)
                    EnteringLate = False

                    Exit Sub
                End If

                ' Only runs for single-gender team events. Each character of PlayMan.Street stands
                ' for one member; the messages treat "." and "\" as female markers and "-" and "/"
                ' as male markers.
                If PlayMan.IsAteam = True And Tour.Tteam = True And (Tour.TMen = False Or Tour.Twomen = False) Then
                    If (InStr(PlayMan.Street, ".") Or (InStr(PlayMan.Street, "\") And Tour.Twomen = False)) Then
                        RC = MsgBox(Trim(PlayMan.NickName) & " currently has female member(s) and this tour is an ALL-MALE team only.", 0, GameName)
                        EnteringLate = False
                        Exit Sub
                    End If
                    If (InStr(PlayMan.Street, "-") Or (InStr(PlayMan.Street, "/") And Tour.TMen = False)) Then
                        RC = MsgBox(Trim(PlayMan.NickName) & " currently has male member(s) and this tour is an ALL-FEMALE team only.", 0, GameName)
                        EnteringLate = False
                        Exit Sub
                    End If
                End If

                ' Team size is the trimmed length of Street. Example: TteamOf 4 and a 6-character
                ' Street reports "2 too many" and asks Yes/No; No (7) cancels.
                If PlayMan.IsAteam = True And Tour.Tteam = True Then
                    If Tour.Tsingle = 5 Then
                        ' In CHIP/Open team events at least two members are required, except for
                        ' the placeholder named "OPEN SPOT".
                        If UCase(Trim(PlayMan.NickName)) <> "OPEN SPOT" And Len(Trim(PlayMan.Street)) < 2 Then
                            RC = MsgBox("A minimum of 2 members in the team is required at time of registration.  " & BTN(Trim(PlayMan.NickName)) & " currently has " & Len(Trim(PlayMan.Street)) & " members.", 0, GameName)
                            EnteringLate = False
                            Exit Sub
                        End If
                        If Len(Trim(PlayMan.Street)) > Tour.TteamOf Then
                            RC = MsgBox(BTN(Trim(PlayMan.NickName)) & " currently has " & Len(Trim(PlayMan.Street)) - Tour.TteamOf & " too many members VS tourney setup of " & CInt(Tour.TteamOf) & "." & vbNewLine & vbNewLine & "Extra member(s) will be used as substitute(s) (maximum 2) on the Round-Robin scorecard (if ""Points-Scoring"" is selected), and you can select the player(s) acting as substitute from the scorecard at each round." & vbNewLine & vbNewLine & "Continue with registration?", 4, GameName)
                            If RC = 7 Then
                                EnteringLate = False
                                Exit Sub
                            End If
                        ElseIf Len(Trim(PlayMan.Street)) < Tour.TteamOf Then
                            RC = MsgBox(BTN(Trim(PlayMan.NickName)) & " is currently short " & Tour.TteamOf - Len(Trim(PlayMan.Street)) & " members VS tourney setup of " & CInt(Tour.TteamOf) & ".  Continue with registration?", 4, GameName)
                            If RC = 7 Then
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If
                    Else
                        If Len(Trim(PlayMan.Street)) > Tour.TteamOf Then
                            RC = MsgBox(BTN(Trim(PlayMan.NickName)) & " currently has " & Len(Trim(PlayMan.Street)) - Tour.TteamOf & " too many members VS tourney setup of " & CInt(Tour.TteamOf) & ".  Continue with registration?", 4, GameName)
                            If RC = 7 Then
                                EnteringLate = False
                                Exit Sub
                            End If
                        ElseIf Len(Trim(PlayMan.Street)) < Tour.TteamOf Then
                            RC = MsgBox(BTN(Trim(PlayMan.NickName)) & " is currently short " & Tour.TteamOf - Len(Trim(PlayMan.Street)) & " members VS tourney setup of " & CInt(Tour.TteamOf) & ".  Continue with registration?", 4, GameName)
                            If RC = 7 Then
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' Team checks read member records directly from player.ipp on file channel 4,
                ' opened as random access with a record length of Len(PlayM) so each FileGet
                ' record number maps to one player record.
                If Tour.Tteam Then
                    LoadTLMan()
                    FileClose(4)
                    FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random,
                             OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                    ' PlayManTL lists this team's member record numbers; the list ends at the
                    ' first zero or after 10 entries.
                    For px As Integer = 1 To 10
                        If PlayManTL(px) = 0 Then
                            Exit For
                        Else
                            FileGet(4, PlayM, PlayManTL(px))
                            ProMe = Ispro(0, PlayM.Handicap, Tour.TProCutOut)
                            ' Each member's pro status is tested against the Pro-Fee cutout; after
                            ' the first mismatch the user decides once for the whole team, and Yes
                            ' stops checking the remaining members.
                            If ProMe And Not Tour.Tpro Then
                                RC = MsgBox("According to your Pro-Fee cutout (Skill-A), one or more member of this team is categorized as ""Pro"" while this tournament's setting indicates ""Amateur"" only.  Continue with registration? (Your call)", 4, GameName)
                                If RC = 7 Then
                                    EnteringLate = False
                                    FileClose(4)
                                    Exit Sub
                                Else
                                    Exit For
                                End If
                            ElseIf Not ProMe And Not Tour.Tamateur Then
                                RC = MsgBox("According to your Pro-Fee cutout (Skill-A), one or more member of this team is categorized as ""Amateur"" while this tournament's setting indicates ""PRO"" only.  Continue with registration? (Your call)", 4, GameName)
                                If RC = 7 Then
                                    EnteringLate = False
                                    FileClose(4)
                                    Exit Sub
                                Else
                                    Exit For
                                End If
                            End If
                        End If
                    Next px
                    ' Cross-checking members of registered teams relies on Tour.TPlayNameMainID
                    ' matching records in this database, so a mismatch stops the operation.
                    If CorrectDatabase = False Then
                        RC = MsgBox("Unable to continue Switching Operation.  This event may have been created using a different database then the one in use.", 0, GameName)
                        FileClose(4)
                        EnteringLate = False
                        Exit Sub
                    Else
                        ' For every registered entry, its record is loaded into PlayM and its
                        ' member list into PlayMTL, and each member is compared with this team's
                        ' members by record number.
                        If CountReg > 0 Then
                            For cx As Integer = 1 To CountReg
                                FileGet(4, PlayM, Tour.TPlayNameMainID(cx))
                                LoadTLM()
                                For px As Integer = 1 To 10
                                    If PlayMTL(px) = 0 Then
                                        Exit For
                                    Else
                                        For cy As Integer = 1 To 10
                                            If PlayManTL(cy) = 0 Then
                                                Exit For
                                            Else
                                                If PlayManTL(cy) = PlayMTL(px) Then
                                                    ' A shared member triggers the prompt only when this
                                                    ' team's marker at that member's position is "/" or
                                                    ' "\"; PlayM is reloaded with that member so the
                                                    ' message can show the nickname.
                                                    If Mid(PlayMan.Street, cy, 1) = "/" Or Mid(PlayMan.Street, cy, 1) = "\" Then
                                                        FileGet(4, PlayM, PlayManTL(cy))
                                                        RC = MsgBox(Trim(PlayM.NickName) & ", member of " & BTN(PlayMan.FullName) & " is already registered in this tournament as a member of " & BTN(Trim(Tour.TPlayName(cx))) & ".  Do you still wish to register " & BTN(PlayMan.FullName) & " as is?" & vbNewLine & vbNewLine & "(Definitely not recommended, but it's your call)", 4, GameName)
                                                    End If
                                                    If RC = 7 Then
                                                        FileClose(4)
                                                        EnteringLate = False
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        Next cy
                                    End If
                                Next px
                            Next cx
                        End If
                    End If
                    ' Channel 4 is closed on every path out of the team block, including each
                    ' early exit above.
                    FileClose(4)
                End If

                ' Gender restrictions for individual entries; teams reach here too, so these tests
                ' use PlayMan's Male and Female flags.
                If PlayMan.Male = True And Tour.TMen = False Then
                    RC = MsgBox(Trim(PlayMan.NickName) & " is currently categorized as 'Male' in the player's database, and this tournament is open to Female only.", 0, GameName)
                    EnteringLate = False


                    Exit Sub
                ElseIf PlayMan.Female = True And Tour.Twomen = False Then
                    RC = MsgBox(Trim(PlayMan.NickName) & " is currently categorized as 'Female' in the player's database, and this tournament is open to Male only.", 0, GameName)
                    EnteringLate = False

                    Exit Sub
                End If
                ' For CHIP events whose chips follow Skill-B (TcalcRando = 2), Skill-B index 0 is
                ' treated as unrated and blocks registration.
                If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) > 0 Then
                    If Tour.TcalcRando = 2 Then
                        If cmbSkillB.SelectedIndex = 0 Then
                            RC = MsgBox("CHIPs are distributed as per Skill-B for this event.  Please update this record's Skill-B info so Seldato can distribute the correct amount of CHIPs.", 0, GameName)
                            EnteringLate = False
                            Exit Sub
                        End If
                    End If
                End If
                ' Handicapped tournaments (TPassTable > 0) need a nonzero rating from the chosen
                ' source. A CHIP/Open round robin with scoring system 1 always uses source 3
                ' (txtGRating), whatever TcalcRando says.
                If Tour.TPassTable > 0 Then
                    Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                        Case 1
                            ct = cmbSkill.SelectedIndex
                        Case 2
                            ct = cmbSkillB.SelectedIndex
                        Case 3
                            ct = Val(txtGRating.Text)
                        Case 4
                            ct = Val(txtNewRating.Text)
                        Case 5
                            ct = Val(lblFargoBase.Text)
                        Case 6
                            ct = Val(labELO.Text)
                    End Select
                    ' A zero rating passes only when the source is Fargo (TcalcRando = 5); every
                    ' other source blocks the entry.
                    If ct = 0 And Tour.TcalcRando <> 5 Then
                        RC = MsgBox("This is an 'Handicapped' tournament using table """ & HandiInfo(0, True) & """ based on skill """ & Pool.RTskillVar(False) & """, and " & Trim(PlayMan.NickName) & " is not rated yet.  Please insert " & Trim(PlayMan.NickName) & "'s rating before registering" & IIf(EnteringLate = False, ", or select ""No Handicap"" from the table selection.", "."), 0, GameName)
                        EnteringLate = False
                        Exit Sub
                    End If
                End If

                If Tour.Tteam = False Then
                    ' Individual entries get the same pro/amateur test as team members, with the
                    ' fee consequence explained in the prompt.
                    ProMe = Ispro(0, PlayMan.Handicap, Tour.TProCutOut)
                    If ProMe And Not Tour.Tpro Then
                        RC = MsgBox("According to your Pro-Fee cutout (Skill-A), " & Trim(PlayMan.NickName) & " is categorized as ""Pro"" while this tournament's setting indicates ""Amateur"" only.  If registered as is without a level adjustment, this entry will be charged the XPro Fee.  Continue with registration? (Your call)", 4, GameName)
                        If RC = 7 Then
                            EnteringLate = False
                            Exit Sub

                        End If
                    ElseIf Not ProMe And Not Tour.Tamateur Then
                        RC = MsgBox("According to your Pro-Fee cutout (Skill-A), " & Trim(PlayMan.NickName) & " is categorized as ""Amateur"" while this tournament's setting indicates ""PRO"" only.  If registered as is without a level adjustment, this entry will not be charged the XPro Fee.  Continue with registration? (Your call)", 4, GameName)
                        If RC = 7 Then
                            EnteringLate = False
                            Exit Sub
                        End If
                    End If

                End If

                If Tour.Tteam = False Then
                    If LongName Then
                        ' A Tag of 3 on the scissor label means the long name was never split,
                        ' which is required before continuing; a split name with an empty given
                        ' name only warns, and only when Fargo is on.
                        If lblScissor.Tag = 3 Then 'not click once. Ask to divide the name as per global column.
                            If FarGO_ON = True Then
                                RC = MsgBox("Before proceding, please split the first and last names. Simply click the point where the First & Last names should be separated (click the Target icon for more info)." & vbNewLine & vbNewLine & "(Improper name formatting may impede Fargo submission.)", 0, GameName)
                            Else
                                RC = MsgBox("Before proceding, please split the first and last names. Simply click the point where the First & Last names should be separated (click the Target icon for more info).", 0, GameName)
                            End If
                            EnteringLate = False
                            Exit Sub
                        ElseIf Trim(txtGivenName.Text) = "" And FarGO_ON = True Then
                            RC = MsgBox("This player's name is incomplete.  A correction will need to be made prior to submitting results to Fargo." & vbNewLine & vbNewLine & "Proceed as is for now?", 4, GameName)
                            If RC = 7 Then
                                EnteringLate = False
                                Exit Sub
                            End If
                        End If
                    End If

                End If

                ' Replace mode records the chosen player in ReplacementData and
                ' Pool.mnuSwithPlayer.Tag and leaves; the slot in Tour is not changed here.
                If cmdReplace.Visible = True Then
                    Replacement = True
                    Pool.mnuSwithPlayer.Tag = PlayerRecord
                    If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                        ' In CHIP/Open the rating defaults to labELO but is taken from the newest
                        ' slot holding the same nickname when one exists, by reading 5 characters
                        ' from column 130 of its GameComment. sp is padded to 5 characters.
                        sp = Trim(labELO.Text).PadRight(5, " ")
                        For bx As Integer = CountReg To 1 Step -1
                            If Tour.TPlayName(bx) = txtNickName.Text Then
                                sp = Trim(Str(Val(Mid(Tour.GameComment(bx), 130, 5)))).PadRight(5, " ")
                                Exit For
                            End If
                        Next bx
                    End If
                    ' The skill copied into the replacement follows the same source choice as the
                    ' handicap check above, with case 6 using sp in CHIP/Open.
                    Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                        Case 1
                            ReplacementData.Tskill = cmbSkill.SelectedIndex
                        Case 2
                            ReplacementData.Tskill = cmbSkillB.SelectedIndex
                        Case 3
                            ReplacementData.Tskill = Val(txtGRating.Text)
                        Case 4
                            ReplacementData.Tskill = Val(txtNewRating.Text)
                        Case 5
                            ReplacementData.Tskill = Val(lblFargoBase.Text)
                        Case 6
                            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then

                                ReplacementData.Tskill = Val(sp)
                            Else
                                ReplacementData.Tskill = Val(labELO.Text)
                            End If
                    End Select

                    If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                        ReplacementData.EloRating = Val(sp)
                    Else
                        ReplacementData.EloRating = labELO.Text
                    End If
                    ReplacementData.FargoRating = lblFargoBase.Text
                    ReplacementData.TPlayNameMainID = PlayerRecord

                    ReplacementData.TPlayFullName = RTFName(2, False)
                    ReplacementData.TPlayName = txtNickName.Text
                    ReplacementData.TWorldStd = PlayMan.spareLong ' global id
                    ' Tsex uses 3 for a team, 1 for male and 2 for female, the same coding written
                    ' into Tour.Tsex for new entries.
                    If chkTeam.Checked = True Then
                        ReplacementData.Tsex = 3
                    Else
                        ReplacementData.Tsex = IIf(radMale.Checked = True, 1, 2)
                    End If

                    ReplacementData.TfreeBoolean = PlayMan.SpareBool2 ' if part of team or not
                    Exit Sub
                End If
            End If
            ' A late entry is only staged: the alias and record number are placed on Pool's
            ' late-entry label, and the bracket window completes the entry later.
            If EnteringLate = True Then
                If Pool.lblGuyLate.Text <> "Select Player..." Then
                    RC = MsgBox("You had previously selected " & Pool.lblGuyLate.Text & " as a late-entry player but didn't register him...  Continue with new selection?", 4, GameName)
                    ' Answering No keeps the earlier staged selection untouched.
                    If RC = 7 Then Exit Sub
                End If
                Pool.lblGuyLate.Text = Trim(PlayMan.NickName)
                Pool.lblKillLate.Visible = True
                Pool.lblGuyLate.Tag = PlayerRecord
                If Tour.Tsingle = 5 Then
                    If Tour.TRaceArr(3, 1) = 1 Then
                        RC = MsgBox(Trim(PlayMan.NickName) & " is verified and can be entered in this competition.  Confirm selection?", 4, GameName)
                        ' In CHIP/Open a No restores the label and clears its Tag to 0 so no late
                        ' entry stays pending.
                        If RC = 7 Then
                            Pool.lblGuyLate.Text = "Select Player..."
                            Pool.lblGuyLate.Tag = 0
                            EnteringLate = False
                            Exit Sub
                        Else
                            ' On Yes the wait cursor and yellow notices are shown and DoEvents
                            ' lets them paint before returning; the sign-up itself continues
                            ' elsewhere.
                            Pool.Cursor = Cursors.WaitCursor
                            Pool.lblWAIT.Text = "Signing up player..."
                            If Tour.TRaceArr(3, 1) = 1 Then
                                KeepLabMid = Pool.labMiddleRobInfo.Text
                                Pool.labMiddleRobInfo.ForeColor = Color.Yellow
                                Pool.labMiddleRobInfo.Text = "Signing up player, please wait..."
                            End If
                            Pool.lblWAIT.ForeColor = Color.Yellow
                            Pool.lblWAIT.Visible = True
                            System.Windows.Forms.Application.DoEvents()
                            Exit Sub
                        End If
                    Else
                        RC = MsgBox(Trim(PlayMan.NickName) & " is verified and can be registered to this Round-Robin. " & Trim(PlayMan.NickName) & "'s alias now shows at the top left of the main bracket window.  Click on the cue ball above his/her name to confirm the entry.  All adjustments will take place when confirmed.  Remember to collect Entry fee!", 0, GameName)
                    End If
                Else
                    ' The "BCABYE" setting chooses between the two bracket instructions; with "1"
                    ' the message leaves out the red-highlighted official bye.
                    If Pool.GetTversionData("BCABYE") = "1" Then
                        RC = MsgBox(Trim(PlayMan.NickName) & " is verified and can be registered to this tournament. " & Trim(PlayMan.NickName) & "'s alias now shows at the top left of the main bracket window." & vbNewLine & vbNewLine & "Drag the alias to any available " & ByeName & ".  If there are no " & ByeName & " available, Seldato will offer to increase the bracket." & vbNewLine & vbNewLine & "You can accept late-entries as long as you have available " & ByeName & " positions" & IIf(Tour.Tsingle > 1, ", and nothing is started on the loser side.", ".") & "  All adjustments will take place following final confirmation.  Remember to collect Entry fee!", 0, GameName)
                    Else
                        RC = MsgBox(Trim(PlayMan.NickName) & " is verified and can be registered to this tournament. " & Trim(PlayMan.NickName) & "'s alias now shows at the top left of the main bracket window." & vbNewLine & vbNewLine & "Drag the alias to any available " & ByeName & ".  If you wish to follow the official " & ByeName & " table, drop the player on the " & ByeName & " highlighted in red.  If there are no " & ByeName & " available, Seldato will offer to increase the bracket." & vbNewLine & vbNewLine & "You can accept late-entries as long as you have available " & ByeName & " positions" & IIf(Tour.Tsingle > 1, ", and nothing is started on the loser side.", ".") & "  All adjustments will take place following final confirmation.  Remember to collect Entry fee!", 0, GameName)
                    End If
                End If
                Exit Sub
            End If
bypass:

            ' For a pending late registration, the record number being entered replaces
            ' PlayerRecord, and the form's own ID is kept in tn so it can be restored near the
            ' end.
            If EnterLateRegistration > 0 Then
                tn = Val(lblID.Text)
                PlayerRecord = EnterLateRegistration
            End If
            ' The count is taken again because this point can be reached directly through bypass;
            ' tot is the last filled slot, and tot + 1 receives the new entry.
            CountReg = SignUpCount()
            Dim tot As Short = CountReg
            SkipCode = True
            ' labELO is rewritten with its numeric value while SkipCode is True; for example "
            ' 1500x" becomes "1500".
            labELO.Text = Val(labELO.Text)
            SkipCode = False
            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                ' Same newest-slot rating lookup as in replace mode, so a player signed up again
                ' in CHIP/Open keeps the rating stored with the earlier slot.
                picCard.Visible = IsSigned(Trim(txtNickName.Text), False)
                labStamp.Visible = picCard.Visible
                sp = Trim(labELO.Text).PadRight(5, " ")
                For bx As Integer = CountReg To 1 Step -1
                    If Tour.TPlayName(bx) = txtNickName.Text Then
                        sp = Trim(Str(Val(Mid(Tour.GameComment(bx), 130, 5)))).PadRight(5, " ")
                        Exit For
                    End If
                Next bx
                ' GameComment keeps its first 125 characters, then a 5-wide Fargo field and a
                ' 5-wide rating field. Example: Fargo "512" and sp "1500 " give "512  1500 ". A
                ' shorter comment (a new entry's is empty) is padded to 125 first, so the fields
                ' stand at 126 and 131.
                Tour.GameComment(tot + 1) = LSet(Tour.GameComment(tot + 1), 125) & Trim(Str(Val(lblFargoBase.Text))).PadRight(5, " ") & sp
            Else
                ' Outside CHIP/Open, the first 130 characters are kept (padded) and only the 5-wide
                ' rating field is appended, at 131.
                Tour.GameComment(tot + 1) = LSet(Tour.GameComment(tot + 1), 130) & Trim(labELO.Text).PadRight(5, " ")
            End If
            ' The stored skill comes from PlayMan, not from the form. Cases 2 and 4 read
            ' 5-character fields at columns 6 and 1 of Last25match, for example "   7 " gives 7.
            ' Any source outside 1 to 6 resets TcalcRando to 1 and uses the rounded Handicap.
            Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                Case 1
                    Tour.Tskill(tot + 1) = CShort(System.Math.Round(System.Math.Round(PlayMan.Handicap, 0)))
                Case 2
                    Tour.Tskill(tot + 1) = CShort(Val(Trim(Mid(PlayMan.Last25match, 6, 5))))
                Case 3
                    Tour.Tskill(tot + 1) = CShort(System.Math.Round(System.Math.Round(PlayMan.LastHandiFactor, 0)))
                Case 4
                    Tour.Tskill(tot + 1) = CShort(Val(Trim(Mid(PlayMan.Last25match, 1, 5))))
                Case 5
                    Tour.Tskill(tot + 1) = CShort(Val(lblFargoBase.Text))
                Case 6
                    If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                        Tour.Tskill(tot + 1) = CShort(Val(sp))
                    Else
                        Tour.Tskill(tot + 1) = CShort(Val(labELO.Text))
                    End If
                Case Else
                    Tour.TcalcRando = 1
                    Tour.Tskill(tot + 1) = CShort(System.Math.Round(System.Math.Round(PlayMan.Handicap, 0)))
            End Select
            ' IsSQLplayer keeps the pro result computed from Skill-A and the tournament's cutout.
            ProMe = Ispro(0, PlayMan.Handicap, Tour.TProCutOut)
            Tour.IsSQLplayer(tot + 1) = ProMe
            Tour.TPlayNameMainID(tot + 1) = PlayerRecord
            Tour.TPlayFullName(tot + 1) = RTFName(2, False)
            Tour.TPlayName(tot + 1) = txtNickName.Text
            Tour.TWorldStd(tot + 1) = PlayMan.spareLong ' global id
            Tour.TfreeBoolean(tot + 1) = PlayMan.SpareBool2 ' if part of team or not
            ' CHIP events already in progress assign chips to the new entry at once; before the
            ' start none are assigned here.
            If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                If Tour.Tstatus = 1 Then
                    Pool.CHIPassignment(Tour.TPlayName(tot + 1), tot + 1, PlayMan.Handicap)
                End If
            End If
            ' For individual players, SpareBool3 is set and the record is written back to channel
            ' 3 at the form's ID, but only the first time, when the flag is still False.
            If PlayMan.IsAteam = False Then
                If PlayMan.SpareBool3 = False Then
                    PlayMan.SpareBool3 = True
                    RDCurRecord = CInt(Val(lblID.Text)) ' record #
                    FilePut(3, PlayMan, RDCurRecord) ' save record in database.
                End If
            End If

            If chkTeam.Checked = True Then
                Tour.Tsex(tot + 1) = 3
            Else
                Tour.Tsex(tot + 1) = IIf(radMale.Checked = True, 1, 2)
            End If

            ' The register sequence starts equal to the slot number, so the first entry gets 1 and
            ' the next gets 2.
            Tour.TRegisterSeq(tot + 1) = tot + 1
            ' When the tour window is open, the new row goes in at 0-based index tot, which is
            ' slot tot + 1, and is selected and scrolled to before the statistics refresh.
            If IsTourUp() = True Then
                Dim tx As String
                frmtour.List2.Items.Insert(tot, Pool.List2Adding(tot + 1))
                tx = Trim(Tour.TPlayName(tot + 1))
                frmtour.List2.SelectedIndex = frmtour.GetList2Num(Trim(tx))
                frmtour.List2.TopIndex = frmtour.List2.SelectedIndex
                frmtour.List2Select()
                frmtour.TourStat()
            End If

            ' With "Sort by Skill Level" before the start, an open tour window re-sorts at once;
            ' otherwise any earlier randomizing is cleared, since the order is no longer valid.
            If Tour.Tstatus = 0 And Tour.Tlisting = 2 Then
                If IsTourUp() = True Then
                    frmtour.SkillBubble(True)
                Else
                    If Tour.Trandomized > 0 Then
                        RC = MsgBox("Setup is set to ""Sort by Skill Level"", randomizing will be reset following this registration change.", 0, GameName)
                        Tour.TRaceArr(3, 19) = 0
                        Tour.Trandomized = 0
                    End If


                End If

            End If

' Error 91 also resumes here, so the grid refresh, status update and save still run after such a
' failure in the steps above.
NotSorted:
            picCard.Visible = IsSigned(Trim(txtNickName.Text), False)
            labStamp.Visible = picCard.Visible

            ' The grid row whose column 2 matches the nickname gets a light coral name cell; only
            ' the first match is marked.
            For G As Integer = 0 To SDGV.RowCount - 1
                If SDGV.Rows(G).Cells(2).Value = txtNickName.Text Then
                    SDGV.Rows(G).Cells("Name").Style.BackColor = Color.LightCoral
                    Exit For
                End If
            Next G
            Pool.SetPubStat()
            ' Puts back the form's own record number, swapped out at bypass for a late
            ' registration.
            If EnterLateRegistration > 0 Then
                PlayerRecord = tn
            End If

            ' Saving happens before GoodRegister is set, so GoodRegister is True only once the
            ' tournament has been written.
            Pool.SaveTour(False, False, False)
            GoodRegister = True
            If FarGOenabled = True Then
                Fargo.QuickCheckStatus(False, False, False, False)
            End If

            Me.Cursor = Cursors.Default
            Exit Sub
err_:
            ' Error 91 jumps to NotSorted and skips the remaining steps of the block that failed.
            ' Every other error is reported with the routine name and execution resumes at the
            ' next line.
            If Err.Number = 91 Then Resume NotSorted
            ErrorNotice(Err.Number, "RegisterMe")
            Resume Next
        End Sub


End Class
