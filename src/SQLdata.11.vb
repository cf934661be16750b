' Saves the player record shown on this form and carries the change into the open tournament. It
' also gates the picture crop behind membership and fills and filters the alias field.
' btnUpdate_Click calls UpdateRec first. When the player's card is shown and Tour.Tstatus is not
' 2, it then brings the tournament slot at PanCardLine in line: league, full name, skill value and
' PRO flag. In a super race it updates every slot holding the same alias instead. It then
' refreshes frmtour if it is open and saves the tournament through Pool. All state is shared
' through Tour, TourRR, PlayMan, PanCardLine, RC and ProMe, which the methods read and write
' directly.
Option Compare Binary
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Math

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Update/Insert button. A red button or a disabled labGetDatabase stops it before
    ''' anything is read. Invalid entries skip the save but still reach the Elo flag check at the
    ''' end.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Any runtime error is reported through ErrorNotice, and Resume Next carries on with the
        ' statement after the failing one, so later steps still run.
        On Error GoTo L3

        Dim SkillChanged As Boolean = False
        If Me.btnUpdate.BackColor = Color.Red Then Call TellAboutRed() : Exit Sub
        If Not labGetDatabase.Enabled Then Beep() : Exit Sub

        Dim ContactChanged As Boolean = False, TourChanged As Boolean = False, skilled As Double

        ' Moving focus off the edited control and pumping messages lets that control's leave and
        ' validation events finish before ValidEntry reads the fields.
        picGuard.Focus()
        Application.DoEvents()

        If ValidEntry() Then

            If LongName And lblScissor.Tag = 3 Then
                RC = MsgBox("This would be a good time to split this player's name into First & " _
                           & "Last before saving.  All you have to do is click where First & Last " _
                           & "should be split (hit the Target icon for more info)." & vbCrLf & vbCrLf _
                           & "Continue saving without splitting?", vbYesNo, GameName)
                ' 7 is the No result, so the save is abandoned and the user can split the name
                ' first.
                If RC = 7 Then Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            DatabaseUpdateHit = True

            ' Registration stays disabled for the whole save and is turned back on at Finish.
            cmdRegister.Enabled = False

            'determine if change in email or home number
            If (chkEmail.Checked <> PlayMan.TourAdvise) Or Trim(txtHomeN.Text) <> Trim(PlayMan.Hnumber) Then ContactChanged = True
            ' -like change in contact info - 

            '----------------
            'here is where it all happens
            Call UpdateRec()
            '----------------

            If FarGOenabled Then
                ' The Fargo quick check runs only when the card is shown and TDefinition(1) is 0.
                If picCard.Visible And Tour.TDefinition(1) = 0 Then Fargo.QuickCheckStatus(False, False, False, False)
            End If

            ' The tournament is reconciled only when the player's card is visible and Tstatus is
            ' not 2. Otherwise control drops straight to Finish.
            If picCard.Visible And Not Tour.Tstatus = 2 Then

                'use PanCardLine to avoid changing OTHER enteries in Tour.TWorldStd when adding from announce screen
                If Tour.TWorldStd(PanCardLine) <> PlayMan.spareLong Then

                    ' CShort overflows above 32767. The handler then resumes on the next line,
                    ' leaving the stored league unchanged.
                    Tour.TWorldStd(PanCardLine) = CShort(PlayMan.spareLong)
                    Me.lblLea.Text = RTleagueC(Tour.TWorldStd(PanCardLine))
                    ' Keeps the open tournament form's league label and list in step with this
                    ' form.
                    If IsTourUp() Then frmtour.lblLea.Text = RTleagueC(Tour.TWorldStd(PanCardLine)) : frmtour.UpList2(False)
                    TourChanged = True
                End If

                ' Saves at once when the league changed, because some paths below return through
                ' Finish without the later save.
                If TourChanged Then Call Pool.SaveTour(False, False, False)

                'initialize Signup
                If PanCardLine = 0 Then Call IsSigned(Trim(Me.txtNickName.Text), False)

                'resolve the complications of converting from one system to another
                Select Case VB.IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                    ' Picks where the new skill value comes from. A Tsingle of 5 with
                    ' TScoringSystem 1 forces case 3: for example, TcalcRando 2 then reads
                    ' Val(txtGRating.Text). Cases 5 and 6 copy the stored skill, so no skill
                    ' change is ever detected for them. Any value outside 1 to 6 leaves skilled at
                    ' 0.
                    Case 1
                        skilled = cmbSkill.SelectedIndex
                    Case 2
                        skilled = cmbSkillB.SelectedIndex
                    Case 3
                        skilled = Val(txtGRating.Text)
                    Case 4
                        skilled = Val(txtNewRating.Text)
                    Case 5
                        skilled = Tour.Tskill(PanCardLine)
                    Case 6
                        skilled = Tour.Tskill(PanCardLine)
                End Select

                'has made a change in PRO categorization resulting in change in rating, yet skill level same
                If Tour.Tskill(PanCardLine) = skilled And Ispro(0, cmbSkill.SelectedIndex, Tour.TProCutOut) <> Tour.IsSQLplayer(PanCardLine) And Tour.TProFee > 0 Then

                    'the plyr saved below
                    'note: xtra PRO fee FOR RR is handled when entering rating given scores for a RR match
                    'note: SUPER RACE ISN'T INTERESTED IN SKILL RANK PER SE
                Else

                    ' ********************************* NEW FEATURE ********************************   
                    If Trim(Tour.TPlayFullName(PanCardLine)) <> RTFName(2, False) And Tour.Tskill(PanCardLine) = skilled Then
                        ' Only the full name differs, so it is synced and the skill and PRO
                        ' handling is skipped.
                        Tour.TPlayFullName(PanCardLine) = RTFName(2, False)
                        GoTo Endnow
                    End If
                    ' ********************************* NEW FEATURE ********************************   

                    If Tour.Tskill(PanCardLine) <> skilled Then

                        ' Round-robin and super-race events apply the change without asking. A
                        ' notice is shown only under scoring system 0.
                        If Tour.Tsingle = 5 Then
                            If TourRR.TScoringSystem = 0 Then
                                If Tour.TRaceArr(3, 1) = 1 Then
                                    RC = MsgBox("The updated skill will be loaded in the current session where used.", vbOKOnly, GameName)
                                Else
                                    RC = MsgBox("The updated skill will be loaded in the current Round-Robin where used.", vbOKOnly, GameName)
                                End If
                            End If
                            RC = vbYes
                        ElseIf PUnewSkillwhenSetup And Tour.Tstatus = 0 Then
                            ' During setup (Tstatus 0) with PUnewSkillwhenSetup on, the change is
                            ' applied without a prompt.
                            RC = vbYes
                        Else
                            RC = MsgBox("Update " & RTFName(2, False) & "'s " & Pool.RTskillVar(False) & " for current tournament " & UCase(Trim(Tour.Tname)) & "?", vbYesNo, GameName & " - EVENT IN PROGRESS")
                        End If

                        ' Declining still syncs a changed full name and goes on to refresh and
                        ' save.
                        If RC = vbNo And Trim(Tour.TPlayFullName(PanCardLine)) <> RTFName(2, False) Then
                            Tour.TPlayFullName(PanCardLine) = RTFName(2, False)
                            GoTo Endnow
                        End If

                        If RC = vbYes Then
                            'not enough to have same skill, must always use same name as SQL
                            SkillChanged = True

                            ' In a super race the same player can fill several of the 64 slots.
                            ' Every occupied slot (Tsex > 0) whose alias matches is updated.
                            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then 'SUPER RACE

                                For X As Integer = 1 To 64 'change all name occorances in participants
                                    If Tour.Tsex(X) > 0 Then
                                        If Trim(Tour.TPlayName(X)) = Trim(Me.txtNickName.Text) Then
                                            If Trim(Tour.TPlayFullName(X)) <> RTFName(2, False) Then Tour.TPlayFullName(X) = RTFName(2, False)
                                            ' Same selector as above, but case 3 is rounded here
                                            ' and case 6 reads labELO. Any other value, such as
                                            ' TcalcRando 0, falls to Case Else. That case switches
                                            ' the tournament to method 1 and stores the Skill-A
                                            ' index.
                                            Select Case VB.IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                                                Case 1
                                                    Tour.Tskill(X) = cmbSkill.SelectedIndex
                                                Case 2
                                                    Tour.Tskill(X) = cmbSkillB.SelectedIndex
                                                Case 3
                                                    ' Math.Round rounds halves to even: 4.5 becomes 4
                                                    ' and 5.5 becomes 6.
                                                    Tour.Tskill(X) = Round(Val(txtGRating.Text), 0)
                                                Case 4
                                                    Tour.Tskill(X) = CShort(Val(txtNewRating.Text))
                                                Case 6
                                                    Tour.Tskill(X) = CShort(Val(labELO.Text))
                                                Case Else
                                                    Tour.TcalcRando = 1
                                                    Tour.Tskill(X) = cmbSkill.SelectedIndex
                                            End Select
                                            'NOTE: skillscore compressed to PRIMARY NEW RATING
                                        End If
                                    End If 'NOT IN PLACE HOLDER
                                Next


                            Else 'SINGLE OR RR *******************

                                ' Singles and round-robin touch only the slot at PanCardLine.
                                If Trim(Tour.TPlayFullName(PanCardLine)) <> RTFName(2, False) Then Tour.TPlayFullName(PanCardLine) = RTFName(2, False)

                                Select Case VB.IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
                                    Case 1
                                        Tour.Tskill(PanCardLine) = cmbSkill.SelectedIndex
                                    Case 2
                                        Tour.Tskill(PanCardLine) = cmbSkillB.SelectedIndex
                                    Case 3
                                        Tour.Tskill(PanCardLine) = Round(Val(txtGRating.Text), 0)
                                    Case 4
                                        Tour.Tskill(PanCardLine) = CShort(Val(txtNewRating.Text))
                                    Case 6
                                        Tour.Tskill(PanCardLine) = CShort(Val(labELO.Text))
                                    Case Else
                                        Tour.TcalcRando = 1
                                        Tour.Tskill(PanCardLine) = cmbSkill.SelectedIndex
                                End Select 'finished with complex code!
                                'NOTE: skillscore compressed to PRIMARY NEW RATING
                            End If
                        Else
                            ' Declined with no name difference, so nothing is refreshed or saved.
                            GoTo Finish
                        End If 'skill change confirmed Or not
                    Else
                        ' With the skill unchanged, the refresh and save run only if the contact
                        ' details changed.
                        GoTo NoSkillChange
                    End If 'skill change? 

                End If 'change in skill

                'note - skill rank does NOT factor into SUPER RACE

                'next resolve if PRO designation has come into effect
                ' resolve if make change in skill also changes PRO status
                ProMe = Ispro(0, cmbSkill.SelectedIndex, Tour.TProCutOut)
                ' PRO status is worked out from the Skill-A index. It matters only when a PRO fee
                ' is set and the result differs from the slot's current flag.
                If ProMe <> Tour.IsSQLplayer(PanCardLine) And Tour.TProFee > 0 Then

                    If Not Tour.IsSQLplayer(PanCardLine) Then
                        ' The prompt wording follows the current flag: an amateur slot is offered
                        ' the charge, a PRO slot its removal.
                        RC = MsgBox("Changing Skill-A categorizes " & RTFName(2, False) & " as a PRO for this tournament. Apply the " & Format(Tour.TProFee, "0.00") & " PRO X-Charge to " & RTFName(2, False) & "?", MsgBoxStyle.YesNo, GameName)
                    Else
                        RC = MsgBox("Changing Skill-A categorizes " & RTFName(2, False) & " as AMATEUR for this tournament. Remove the " & Format(Tour.TProFee, "0.00") & " PRO X-Charge for " & RTFName(2, False) & "?", MsgBoxStyle.YesNo, GameName)
                    End If

                    If RC = vbYes Then
                        ' Same slot matching as the super-race skill loop: occupied slots with the
                        ' same alias.
                        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then 'SUPER RACE

                            For X As Integer = 1 To 64
                                If Tour.Tsex(X) > 0 Then

                                    If Trim(Tour.TPlayName(X)) = Trim(Me.txtNickName.Text) Then Tour.IsSQLplayer(X) = ProMe
                                Else
                                    ' Slots whose Tsex is 0 are skipped, so this loop checks all
                                    ' 64 slots like the name and skill loop above.
                                    Continue For
                                End If
                            Next

                        Else
                            Tour.IsSQLplayer(PanCardLine) = ProMe 'see note in  2wk code above
                        End If 'range of plyrs to update
                    End If 'update required
                End If 'PRO definition change?

' Reached from a name-only change, a declined skill change, a contact change, or straight after
' the skill and PRO steps.
Endnow:
                If IsTourUp() Then

                    SkipCode = True

                    frmtour.lblRating.Text = Pool.RTskillRankToShow(PanCardLine, "", False, False, False, False)
                    ' The shown fee adds TProFee when ProMe is set, plus TProFee again when Tsex
                    ' is 1 and TlastUpload is 1. For example, a fee of 5 with both true shows
                    ' 10.00.
                    frmtour.lblPro.Text = Format(VB.IIf(ProMe, Tour.TProFee, 0) + VB.IIf(Tour.Tsex(PanCardLine) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0), "###0.00")
                    Call TotalDue()
                    frmtour.UpList2(False)

                    SkipCode = False

                End If

                'BIASED RANDO - REINITIATE IF MADE SKILL CHANGE
                '========================================
                'If RANDO TO BE SKILL BASED AFTER TOUR STATUS = 0
                If Tour.Tstatus = 0 And Tour.Tlisting = 2 And SkillChanged Then
                    ' A skill change in a setup that sorts by skill invalidates the order. An open
                    ' tournament form re-sorts through SkillBubble, otherwise the randomized state
                    ' is cleared.
                    If IsTourUp() Then
                        frmtour.SkillBubble(True)
                    Else
                        If Tour.Trandomized > 0 Then
                            RC = MsgBox("Setup is set to " & Chr(34) & "Sort by Skill Level" & Chr(34) & ", randomizing will be reset following this change.", vbOKOnly, GameName)
                            ' Both randomized markers are cleared together so they cannot
                            ' disagree.
                            Tour.TRaceArr(3, 19) = 0 'reset randomized flag
                            Tour.Trandomized = 0
                        End If
                    End If
                End If 'RANDO IS SKILL LEVEL
                '======================================

                If PanCard.Visible Then Call LoadCard()

                ' The card and stamp are shown only if the alias is still signed in to the
                ' tournament.
                picCard.Visible = IsSigned(Trim(txtNickName.Text), False)
                labStamp.Visible = picCard.Visible

                ' Table time is updated before the save, and the rank display is refreshed after
                ' it.
                Call Pool.UpdateTableTime(0, False)
                Call Pool.SaveTour(False, False, False)
                Call Pool.UpdateRankSkillDisplay(True, False)
                GoTo Finish

NoSkillChange:
                If ContactChanged Then GoTo Endnow

            End If 'has made a change to a locked tournament

' Reached by every valid entry, whether or not the tournament was touched.
Finish:
            cmdRegister.Enabled = True
            Me.Cursor = Cursors.Default

            ' The grid is refreshed only after an insert. Team entries turn the report and rating
            ' links off, and single players turn them on.
            If btnUpdate.Text = "Insert" Then
                If chkTeam.Checked Then
                    Call RefreshGrid(Trim(txtNickName.Text), False, True)
                    labReport1.Enabled = False
                    labRating.Enabled = False
                Else
                    Call RefreshGrid(Trim(txtNickName.Text), False, False)
                    labReport1.Enabled = True
                    labRating.Enabled = True
                End If

            End If

            ' Removes the NewEloChar marker from the Elo label when PlayMan.SpareBool3 is set.
            If PlayMan.SpareBool3 Then labELO.Text = labELO.Text.Replace(NewEloChar, "")

            btnNew.Focus()
            Application.DoEvents()
            btnNew.Text = "New Entry"
            btnUpdate.Text = "Update"
            ' Leaves the form idle: Update stays disabled until something enables it again.
            btnUpdate.Enabled = False

        End If

        ' Runs even when validation failed, as long as LearnFlag(38) is off.
        If Not Setting.LearnFlag(38) Then Call Pool.RaiseEloFlag(False)

        Exit Sub
L3:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Continues after the statement that raised the error, so a failure does not abort the
        ' rest of the save.
        Resume Next

    End Sub

    ''' <summary>
    ''' Pictures need membership. Without a logged user file, SetStringVal decides the offer. When
    ''' it is false, the subscription page is offered and the method always exits. When it is true,
    ''' validation is offered, and the crop continues only if the user is then logged in.
    ''' </summary>
    Private Sub btnCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrop.Click
        If Not UserFileLogged Then
            If Not SetStringVal Then
                RC = MsgBox("The player's picture feature is only available with an active membership." & vbCrLf & vbCrLf & "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
                Call ReachMem()
                Exit Sub
            Else
                RC = MsgBox("Player's picture available with membership only.  Would you like to validate your membership?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub
                Call ShowMemberForm()

                ' The picture line follows the login state right after the membership form closes.
                picLine.Visible = UserFileLogged

                If Not UserFileLogged Then Exit Sub
                If Setting.LearnFlag(30) Then Call GetUserDataStatus(False)
            End If
        End If

        ' Cropping needs a loaded image.
        If CropBitmap.Image Is Nothing Then
            RC = MsgBox("You must first load a picture.", vbOKOnly, GameName)
        Else
            ' Mono's ShowDialog disables this form before frmImage_Load reads Update (it reads False there): an
            ' Update that was on is given back once the window is closed (a crop only turns it on).
            Dim UpdateWas As Boolean = btnUpdate.Enabled
            frmImage.ShowDialog()
            If UpdateWas Then btnUpdate.Enabled = True
        End If
    End Sub 'btnCROP 

    ''' <summary>
    ''' Shortens a name to about 12 characters for use as an alias, then passes it to CapIt; any
    ''' error returns an empty string. Spaces holds the word count. With two or more words, the
    ''' first word is cut to its initial: "john smith" gives "j smith". Only results longer than 12
    ''' are cut further.
    ''' </summary>
    Public Function CapAndNick(ByVal CapMe As String) As String
        On Error GoTo L3

        CapMe = LCase(Trim(CapMe))
        ' A single Replace can leave double spaces behind when there are runs of three or more, so
        ' it repeats until none remain.
        Do While CapMe.IndexOf(Space(2)) >= 0   'no extra spaces in hyphenated names
            CapMe = CapMe.Replace(Space(2), Space(1))
        Loop
        Dim Spaces As Short = (Split(CapMe, Space(1)).Length)

        If Spaces = 1 Then
            ' A single word keeps its first 12 characters: "bartholomewson" becomes
            ' "bartholomews".
            CapMe = Mid(CapMe, 1, 12)
            CapMe = CapIt(CapMe)
        Else 'more than one space
            CapMe = Mid(CapMe, 1, 1) & " " & Mid(CapMe, InStr(CapMe, " ") + 1)

            If Len(CapMe) > 12 Then

                If Spaces = 2 Then
                    ' Two words keep the first 12 characters: "j washingtonsmithers" becomes "j
                    ' washington".
                    CapMe = Mid(CapMe, 1, 2) & Mid(CapMe, 3, 10)
                ElseIf Spaces = 3 Then
                    ' Three words keep the initial, the second word's first letter and up to 8
                    ' letters of the last word. For example, "m ann elizabeth" becomes "m a
                    ' elizabet".
                    CapMe = Mid(CapMe, 1, 3) & " " & Mid(CapMe, InStr(4, CapMe, " ") + 1, 8)
                ElseIf Spaces = 4 Then
                    'first drop 2nd name
                    CapMe = Mid(CapMe, 1, 3) & " " & Mid(CapMe, InStr(4, CapMe, " ") + 1)
                    'second drop 3rd name
                    CapMe = Mid(CapMe, 1, 5) & " " & Mid(CapMe, InStr(6, CapMe, " ") + 1, 6)
                ElseIf Spaces = 5 Then
                    'first drop 2nd name
                    CapMe = Mid(CapMe, 1, 3) & " " & Mid(CapMe, InStr(4, CapMe, " ") + 1)
                    'second drop 3rd name
                    CapMe = Mid(CapMe, 1, 5) & " " & Mid(CapMe, InStr(6, CapMe, " ") + 1)
                    'second drop 4th name
                    CapMe = Mid(CapMe, 1, 7) & " " & Mid(CapMe, InStr(8, CapMe, " ") + 1, 4)
                Else
                    'keep the first 12 characters
                    CapMe = Mid(CapMe, 1, 12)
                End If
            End If
        End If

Endit:
        Return CapIt(CapMe)

L3:
        Return ""

    End Function

    ''' <summary>
    ''' On Insert with an empty alias, the alias is filled from the full name when LongName is set,
    ''' otherwise from txtName. Names of 12 characters or fewer are used as they are, and longer
    ''' ones go through CapAndNick.
    ''' </summary>
    Private Sub txtNickName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNickName.Enter

        If LongName Then

            Dim RealNm As String = Me.RTFulltxtName() 'note: funtion know how to rread fullname field

            If btnUpdate.Text = "Insert" And Trim(txtNickName.Text) = "" And RealNm <> "" Then
                If Trim(txtNickName.Text) = "" Then
                    'make the stored name be the nickname for better sorting
                    If Len(RealNm) <= 12 Then
                        txtNickName.Text = RealNm 'original code
                    Else
                        txtNickName.Text = CapAndNick(RealNm)
                    End If

                End If
            End If

        ElseIf btnUpdate.Text = "Insert" And Trim(txtNickName.Text) = "" And Trim(txtName.Text) <> "" Then

            'note - DONT ALIAS TO WHOLE NAME IF MORE THAN 12 BYTE FIRST NAME
            If Trim(txtNickName.Text) = "" Then
                'make the stored name be the nickname for better sorting
                If Len(Trim(txtName.Text)) <= 12 Then
                    txtNickName.Text = Trim(txtName.Text)
                Else
                    txtNickName.Text = CapAndNick(Trim(txtName.Text))
                End If
            End If
        End If

        ' For an existing record, focus skips past the alias field unless ToAliasField was set.
        ' ToAliasField works once: it is cleared whenever focus is allowed to stay here.
        If btnUpdate.Text <> "Insert" And Not ToAliasField Then
            If chkTeam.Checked = True Then
                ' Team entries jump to the city field, players to the street field.
                txtCity.Focus()
            Else
                txtStreet.Focus()
            End If
        Else
            ToAliasField = False
        End If
    End Sub

    ''' <summary>
    ''' Allows only A–Z, a–z and backspace (8). Accepted letters are upper-cased, so typing "b"
    ''' enters "B". Rejected keys show a message and are swallowed.
    ''' </summary>
    Private Sub txtGroup_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGroup.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not ((KeyAscii >= 65 And KeyAscii <= 90) Or (KeyAscii >= 97 And KeyAscii <= 122) Or KeyAscii = 8) Then
            RC = MsgBox("Only letters are allowed for the group.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If

        ' A rejected key has become 0 here, and Handled below stops it from being inserted.
        eventArgs.KeyChar = UCase(Chr(KeyAscii))

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, letters, space (32), backspace (8), Enter (13), hyphen (45) and underscore
    ''' (95). Anything else shows a message and the key is dropped.
    ''' </summary>
    Private Sub txtNickName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNickName.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not ((KeyAscii > 47 And KeyAscii < 58) Or (KeyAscii > 64 And KeyAscii < 91) Or (KeyAscii > 96 And KeyAscii < 123) Or KeyAscii = 32 Or KeyAscii = 8 Or KeyAscii = 13 Or KeyAscii = 45 Or KeyAscii = 95) Then
            RC = MsgBox("Only letters, digits, ""-"" and ""_"" are allowed for Alias.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
