' Lets the user enter each player's Fargo rating on the race form and guards the Fair-Match race
' fields until both ratings exist. The two skill text boxes take digits only. On leaving one, the
' rating is range-checked and written into fixed columns of the player's Tour.GameComment string:
' columns 126-128 hold the rating and column 129 holds an N/F flag. The same rating is copied into
' Tour.Tskill, FargoCSV and CardData, after which the text box is swapped for a label and the card
' is reloaded. The chkNew boxes switch between an Elo substitute read from columns 131-134 and
' "N/A" by running the Leave handler again, while the shared SkipCode flag stops that handler from
' re-running when a checkbox is set programmatically.
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    Private Sub txtFM1_Click(sender As Object, e As System.EventArgs) Handles txtFM2.Click, txtFM1.Click

        ' Moving focus away first means a blocked click leaves no text box active.
        panGuard.Focus()

        If ShaylaFR Then Exit Sub
        System.Windows.Forms.Application.DoEvents()

        Dim tmp As TextBox = sender

        ' A non-empty HoldSTR blocks editing of the race fields, and its text is shown inside the
        ' explanation.
        If HoldSTR <> "" Then
            If IsTourSim Then
                RC = MsgBox("Both players must have a valid Fargo-Rating prior to specifying the Fair-Match races." & vbNewLine & HoldSTR & vbNewLine & vbNewLine & "You would normally fetch the ratings from FargoRate using the link ""FargoRate APP"", then Click ""N/A"" to update.  But since this is a simulation, let's pretend these 2 players are new to FargoRate, and check-mark ""Elo-Rating"" to use their local rating.  You can then go to the FargoRate APP using the link, and select the Fair-Match race based on their rating.", vbOKOnly, GameName)
            Else
                RC = MsgBox("Both players must have their current Fargo-Rating recorded prior to specifying their first Fair-Match races. " & vbNewLine & HoldSTR & vbNewLine & vbNewLine & "Click ""N/A"" to update, or checkmark ""Elo-Rating"" to use their local rating.", vbOKOnly, GameName)
            End If
            panGuard.Focus()
            Exit Sub
        End If

        tmp.Focus()
        ' Home then Shift+End selects the whole entry so typing replaces it.
        SendKeys.Send("{home}+{end}")

    End Sub

    Private Sub lblFirst1_Click(sender As Object, e As System.EventArgs) Handles lblFirst1.Click

        ' Val gives 0 both for an empty skill and for "N/A", so either one triggers the stronger
        ' reminder.
        If Val(FargoCSV.Player1Skill) = 0 Then
            ' A Tsex value of 1 picks "his"; any other value picks "her".
            RC = MsgBox("This is " & FargoCSV.Player1Name & "'s first match in this event.  Please ensure " & IIf(Tour.Tsex(CardData.Line1) = 1, "his", "her") & " current FargoRate is properly recorded.", vbOKOnly, GameName)
        Else
            RC = MsgBox("This is " & FargoCSV.Player1Name & "'s first match in this event.", vbOKOnly, GameName)
        End If

    End Sub

    Private Sub lblFirst2_Click(sender As Object, e As System.EventArgs) Handles lblFirst2.Click

        If Val(FargoCSV.Player2Skill) = 0 Then
            RC = MsgBox("This is " & FargoCSV.Player2Name & "'s first match in this event.  Please ensure " & IIf(Tour.Tsex(CardData.Line2) = 1, "his", "her") & " current FargoRate is properly recorded.", vbOKOnly, GameName)
        Else
            RC = MsgBox("This is " & FargoCSV.Player2Name & "'s first match in this event.", vbOKOnly, GameName)
        End If

    End Sub

    Private Sub LabLink_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LabLink.MouseDown

        panGuard.Focus()
        Application.DoEvents()
        PlaySound("Nb1.wav", False)
        ' Nudges the link one pixel down and right as a pressed look, and Timer1_Tick undoes it.
        ' The Enabled check stops repeated clicks before the tick from piling up offsets.
        If Not Timer1.Enabled Then LabLink.Left = LabLink.Left + 1 : LabLink.Top = LabLink.Top + 1
        Timer1.Enabled = True
        BringFargo()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick

        ' Disabling the timer first makes this a one-shot restore, which pairs with the single
        ' nudge in LabLink_MouseDown.
        Timer1.Enabled = False
        LabLink.Left = LabLink.Left - 1 : LabLink.Top = LabLink.Top - 1

    End Sub

    Private Sub labPic12_Click(sender As Object, e As System.EventArgs) Handles labPic12.Click

        If ShaylaFR Then
            RC = MsgBox("During a live event, use the Fargo APP or follow this link to look up a player's rating." & vbNewLine & vbNewLine & "Unlike other ratings, a player's Fargo rating is stored in the event file, not the database.  This requirement is based on the fact that a player's rating is subject to modification by FargoRate.com between visits to your joint." & vbNewLine & vbNewLine & "To update the link to the FargoRate App, select menu ""Tool""-""Open Data Directory"" and modify the file IPoolINIT.txt at the line ""FARGORATINGLINK:"" ", vbOKOnly, GameName)
        Else
            RC = MsgBox("During a live event, follow this link to the FargoRate App to look-up a player's current rating, and/or manually make a Fair-Match race selection." & vbNewLine & vbNewLine & "Unlike other ratings, a player's Fargo rating is stored in the event file, not the database.  This requirement is based on the fact that a player's rating is subject to modification by FargoRate.com between visits to your joint." & vbNewLine & vbNewLine & "To update the link to the FargoRate App, select menu ""Tool""-""Open Data Directory"" and modify the file IPoolINIT.txt at the line ""FARGORATINGLINK:"" ", vbOKOnly, GameName)
        End If

    End Sub

    Private Sub txtSkill1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSkill2.KeyPress, txtSkill1.KeyPress

        Dim Keyascii As Short = CShort(Asc(eventArgs.KeyChar))

        ' And binds tighter than Or, so this allows the digits 0-9 (codes 48-57), Backspace (8)
        ' and Tab (9), and these pass through unchanged.
        If Keyascii > 47 And Keyascii < 58 Or Keyascii = 8 Or Keyascii = 9 Then

        ElseIf Keyascii = 13 Or Keyascii = 27 Then
            ' Enter or Esc moves focus to panGuard, which raises the text box's Leave event and
            ' commits the rating.
            panGuard.Focus()
            Keyascii = 0
        Else
            RC = MsgBox("Only Digits are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
            Keyascii = 0
        End If

        ' Turning a rejected key into Chr(0) and setting Handled keeps the character out of the
        ' box.
        eventArgs.KeyChar = Chr(Keyascii)
        If Keyascii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub txtSkill1_Leave(sender As Object, e As System.EventArgs) Handles txtSkill1.Leave

        On Error GoTo toend

        ' SkipCode lets one Leave be ignored and then clears itself, so only the next leave is
        ' skipped.
        If SkipCode Then SkipCode = False : Exit Sub

        ' Zero means unknown and is accepted. Otherwise the value must be 10-999, so "5" or "1000"
        ' is rejected and the previous value (or "N/A") is put back.
        If Val(txtSkill1.Text) <> 0 And (Val(txtSkill1.Text) < 10 Or Val(txtSkill1.Text) > 999) Then
            'ensure valid entry
            RC = MsgBox("Please enter a valid Fargo Rating between 10 and 999, or 0 if unknown.", vbOKOnly, GameName)
            txtSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill)
            txtSkill1.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If

        Dim needupdate As Boolean = False
        ' The comparison is made before the stored skill is overwritten, because it decides later
        ' whether the tour is saved and redisplayed.
        If Tour.Tskill(CardData.Line1) <> Val(txtSkill1.Text) Then needupdate = True

        ' A blank comment is padded to 135 spaces so the fixed-column Mid slices below have
        ' positions to keep.
        If Trim(Tour.GameComment(CardData.Line1)) = "" Then Tour.GameComment(CardData.Line1) = StrDup(135, " ")

        ' When TRaceArr(3,1) is 1, every occupied slot (Tsex > 0) with the same player name among
        ' slots 1-64 gets the new rating. Otherwise only this player's line is changed.
        If Tour.TRaceArr(3, 1) = 1 Then

            For I As Integer = 1 To 64
                If Tour.Tsex(I) > 0 Then
                    If Tour.TPlayName(I) = Tour.TPlayName(CardData.Line1) Then
                        Tour.Tskill(I) = Val(txtSkill1.Text)
                        ' The string is rebuilt as columns 1-125 unchanged, the rating padded to 3
                        ' (for example "520" or "0  "), "N " or "F " from the Elo checkbox, and
                        ' columns 131-135 unchanged, for 135 characters in total.
                        Tour.GameComment(I) = Mid(Tour.GameComment(I), 1, 125) & Trim(txtSkill1.Text).PadRight(3, CChar(" ")) & IIf(chkNew1.Checked, "N ", "F ") & Mid(Tour.GameComment(I), 131, 5)
                    End If
                End If
            Next I

        Else
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 125) & Trim(txtSkill1.Text).PadRight(3, CChar(" ")) & IIf(chkNew1.Checked, "N ", "F ") & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        End If

        Tour.Tskill(CardData.Line1) = Val(txtSkill1.Text)
        ' Str puts a leading space before a positive number, which Trim removes.
        FargoCSV.Player1Skill = Trim(Str(Tour.Tskill(CardData.Line1)))
        CardData.Skill1 = CShort(Val(FargoCSV.Player1Skill))
        ' For example, 520 with the Elo box checked shows "520*", while 0 shows "N/A". Val still
        ' reads "520*" as 520 in the comparisons below.
        lblSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill & IIf(chkNew1.Checked, "*", ""))
        lblSkill1Head.Image = IIf(chkNew1.Checked, labIMER.Image, labImgFG.Image)
        txtSkill1.Visible = False : lblSkill1.Visible = True

        CheckRatingIn()

        If needupdate Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Application.DoEvents() 'needed to display changes
            ' The main window's person panel is refreshed only when the tree item selected from
            ' the menu is this player's alias.
            If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias1 Then
                Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line1)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line1, "", False, False, False, False)
                Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line1))
            End If
            ' Saving and refreshing the rankings happen only when the stored rating actually
            ' changed, which avoids a save on every leave.
            Pool.SaveTour(False, False, False)
            Pool.UpdateRankSkillDisplay(True, True)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Application.DoEvents()
        End If

        LoadPlayerCard(False, False)

        'check for equal strength - Should only happen during simulations
        If (lblSkill1.Text = "N/A" Or lblSkill2.Text = "N/A") And Val(txtFM1.Text) > 0 Then
            SetFairMatch(True)
            Exit Sub
        End If

        ' For example, two labels of 600 with races of 7 and 8 raise the warning. The check only
        ' warns and changes no data.
        If Val(lblSkill1.Text) = Val(lblSkill2.Text) And Val(txtFM1.Text) <> Val(txtFM2.Text) Then
            RC = MsgBox("WARNING: Both players are of equal strength.  Races should be identical.", vbOKOnly, GameName)
        End If
        Exit Sub

toend:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        ' Resume Next continues with the statement after the one that failed, so a single failure
        ' does not abandon the rest of the update.
        Resume Next

    End Sub

    ''' <summary>
    ''' Does the same work as txtSkill1_Leave, but on Line2, Player2Skill, chkNew2 and the second
    ''' label. A change to either handler usually needs the same change in the other.
    ''' </summary>
    Private Sub txtSkill2_Leave(sender As Object, e As System.EventArgs) Handles txtSkill2.Leave

        On Error GoTo toend

        If SkipCode Then SkipCode = False : Exit Sub

        If Val(txtSkill2.Text) <> 0 And (Val(txtSkill2.Text) < 10 Or Val(txtSkill2.Text) > 999) Then
            'ensure valid entry
            RC = MsgBox("Please enter a valid Fargo Rating between 10 and 999, or 0 if unknown.", vbOKOnly, GameName)
            txtSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill)
            txtSkill2.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If

        Dim needupdate As Boolean = False
        If Tour.Tskill(CardData.Line2) <> Val(txtSkill2.Text) Then needupdate = True

        If Trim(Tour.GameComment(CardData.Line2)) = "" Then Tour.GameComment(CardData.Line2) = StrDup(135, " ")

        ' Uses the same multi-slot propagation rule as the first player, keyed on the name in
        ' Line2.
        If Tour.TRaceArr(3, 1) = 1 Then

            For I As Integer = 1 To 64
                If Tour.Tsex(I) > 0 Then
                    If Tour.TPlayName(I) = Tour.TPlayName(CardData.Line2) Then
                        Tour.Tskill(I) = Val(txtSkill2.Text)
                        ' Keeps the same 125 / 3 / 2 / 5 column layout as the first player's
                        ' comment.
                        Tour.GameComment(I) = Mid(Tour.GameComment(I), 1, 125) & Trim(txtSkill2.Text).PadRight(3, CChar(" ")) & IIf(chkNew2.Checked, "N ", "F ") & Mid(Tour.GameComment(I), 131, 5)
                    End If
                End If
            Next I

        Else
            Tour.GameComment(CardData.Line2) = Mid(Tour.GameComment(CardData.Line2), 1, 125) & Trim(txtSkill2.Text).PadRight(3, CChar(" ")) & IIf(chkNew2.Checked, "N ", "F ") & Mid(Tour.GameComment(CardData.Line2), 131, 5)
        End If

        Tour.Tskill(CardData.Line2) = Val(txtSkill2.Text)
        FargoCSV.Player2Skill = Trim(Str(Tour.Tskill(CardData.Line2)))
        CardData.Skill2 = CShort(Val(FargoCSV.Player2Skill))
        lblSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill & IIf(chkNew2.Checked, "*", ""))
        lblSkill2Head.Image = IIf(chkNew2.Checked, labIMER.Image, labImgFG.Image)
        txtSkill2.Visible = False : lblSkill2.Visible = True

        CheckRatingIn()

        If needupdate Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Application.DoEvents() 'needed to display changes
            If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias2 Then
                Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line2)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line2, "", False, False, False, False)
                Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line2))
            End If
            Pool.SaveTour(False, False, False)
            Pool.UpdateRankSkillDisplay(True, True)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Application.DoEvents()
        End If

        LoadPlayerCard(False, False)

        'check for equal strength - Should only happen during simulations
        If (lblSkill1.Text = "N/A" Or lblSkill2.Text = "N/A") And Val(txtFM1.Text) > 0 Then
            SetFairMatch(True)
            Exit Sub
        End If

        If Val(lblSkill1.Text) = Val(lblSkill2.Text) And Val(txtFM1.Text) <> Val(txtFM2.Text) Then
            RC = MsgBox("WARNING: Both players are of equal strength.  Races should be identical.", vbOKOnly, GameName)
        End If
        Exit Sub

toend:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub lblState1_Click(sender As Object, e As System.EventArgs) Handles lblState1.Click
        ' The state hint is shown only when WrapMatch() returns True. A State of "?" marks a
        ' player whose location was never recorded.
        If WrapMatch() Then
            If FargoCSV.Player1State = "?" Then
                RC = MsgBox("The player's ""State/Prov."" must ALWAYS be specified to ensure positive identification in the FargoRate database.  Click the blue card-icon at the top-left of the photo to access the player's database record and make the proper correction.", vbOKOnly, GameName)
            End If
        End If
    End Sub

    Private Sub lblState2_Click(sender As Object, e As System.EventArgs) Handles lblState2.Click
        If WrapMatch() Then
            If FargoCSV.Player2State = "?" Then
                RC = MsgBox("The player's ""State/Prov."" must ALWAYS be specified to ensure positive identification in the FargoRate database.  Click the blue card-icon at the top-left of the photo to access the player's database record and make the proper correction.", vbOKOnly, GameName)
            End If
        End If
    End Sub

    Private Sub lblNewInfo1_Click(sender As Object, e As System.EventArgs) Handles lblNewInfo1.Click, lblNewInfo.Click

        ' The help text depends on the tour settings: a TPassTable of 15 gets the Fair-Match
        ' wording, a TcalcRando of 5 gets the display-only wording, and anything else says the
        ' rating may stay "N/A".
        If Tour.TPassTable = 15 Then
            RC = MsgBox("If a player is not yet rated at FargoRate, click here to display and use his current local Elo-Rating to set the ""Fair-Match""." & vbNewLine & vbNewLine & "(Note: When the Elo-Rating is selected as a substitute, a ""*"" follows the rating on all screens.)", vbOKOnly, GameName)
        ElseIf Tour.TcalcRando = 5 Then
            RC = MsgBox("If a player is not yet rated at FargoRate, click here to display his current local Elo-Rating as a substitute, or you may leave the field at ""N/A"" since the Fair-Match handicap is not in use.  A player's current Fargo-Rating does not need to be specified during submission." & vbNewLine & vbNewLine & "(Note: When the Elo-Rating is selected as a substitute, a ""*"" follows the rating on all screens.)", vbOKOnly, GameName)
        Else
            RC = MsgBox("Since you are not using the Fargo Fair-Match handicap, and neither displaying the Fargo-Ratings, you may leave the Rating field at ""N/A"".  A player's current Fargo-Rating does not need to be specified during submission.", vbOKOnly, GameName)
        End If

    End Sub

    Private Sub chkNew1_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkNew1.CheckedChanged

        On Error GoTo toend

        ' Changes made while the card is loading, or while SkipCode is set, are ignored so that
        ' only user clicks run this logic.
        If LoadingCard Then Exit Sub
        If SkipCode Then Exit Sub

        ' When WrapMatch() fails, the checkbox is flipped back. SkipCode is set during the flip so
        ' the resulting CheckedChanged exits immediately.
        If Not WrapMatch() Then
            SkipCode = True
            chkNew1.Checked = Not chkNew1.Checked
            SkipCode = False
            Exit Sub
        End If

        ' Switching to Elo asks for confirmation only when a real Fargo value would be
        ' overwritten. Answering No unchecks the box under SkipCode.
        If chkNew1.Checked And lblSkill1.Text <> "N/A" Then
            RC = MsgBox("A value of " & lblSkill1.Text & " already exist in the Fargo-Rating field for " & Trim(CardData.Alias1) & ", are you sure you wish to override it with the Elo-Rating value?", vbYesNo, GameName)
            If RC = MsgBoxResult.No Then
                SkipCode = True
                chkNew1.Checked = False
                SkipCode = False
                Exit Sub
            End If
        End If

        If chkNew1.Checked Then
            ' Columns 131-134 of the comment hold the local Elo rating. It is loaded into the text
            ' box and committed through the Leave handler, which also range-checks it.
            txtSkill1.Text = CStr(Val(Mid(Tour.GameComment(CardData.Line1), 131, 4)))
            txtSkill1_Leave(sender, e)
            ' Columns 1-128 keep the rating that was just written, and the flag is set to "N ". A
            ' rating of 0 shows as "N/A" but still carries the Elo flag.
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 128) & "N " & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        Else
            ' "N/A" reads as 0 in the Leave handler, which clears the rating and keeps the value
            ' valid.
            txtSkill1.Text = "N/A"
            txtSkill1_Leave(sender, e)
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 128) & "F " & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        End If

        ' The rankings are refreshed here unconditionally because only the flag may have changed,
        ' and the Leave handler refreshes only when the number itself changed.
        Pool.UpdateRankSkillDisplay(True, True)
        If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias1 Then
            Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line1)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line1, "", False, False, False, False)
            Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line1))
        End If
        LoadPlayerCard(False, False)
        Exit Sub

toend:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

End Class
