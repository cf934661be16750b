' Handles the extra-fee, billing, help-video and CHIP-distribution controls of the tournament
' form. The extra fee can either be added to the payouts or kept as a separate pot. The two
' context-menu items switch each other off, ask for confirmation before money already collected
' changes role during a running event, and then call SetXtraPot. SetXtraPot records the choice in
' Tour.TRaceArr(5, 2) and offers to store it as the default in Newset.ShortVar(27). CountXtra
' totals the collected extra fees for these prompts, and a closed tournament refuses payout
' changes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    Private Sub picXtra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picXtra.Click
        Topics = "extrafee"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub txtXtra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtXtra.Click
        ' A value of 0 in TRaceArr(5, 2) means the extra fee is an add-on to payouts (see
        ' SetXtraPot), so a closed event blocks editing only in that mode; in separate-pot mode it
        ' still reaches the text selection below.
        If Tour.Tclose = True AndAlso Tour.TRaceArr(5, 2) = 0 Then
            'guard
            picGuard.Focus()
            ' Focus is moved to picGuard before the refusal message and the handler exits without
            ' selecting the text.
            RC = MsgBox("This tournament is now closed and compiled, no modification allowed to Payout." + vbCrLf + vbCrLf + "(This event uses this " + ChrW(34) + "Extra Fee +/-" + ChrW(34) + " as an " + ChrW(34) + "Add-on to Payouts" + ChrW(34) + ".)",, GameName)
            Exit Sub
        ElseIf Tour.Tstatus > 0 And Tour.TRaceArr(5, 2) = 0 Then
            AdvisePlayer(True)
        End If

        ' Home followed by Shift+End selects the current line of the box, so typing replaces the
        ' existing amount.
        SendKeys.Send("{home}" + "+{end}")
    End Sub

    Private Sub labBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labBill.Click
        ' Focus leaves the label and DoEvents processes pending messages before the bill is raised
        ' for SelectedRecord.
        picGuard.Focus()
        Application.DoEvents()
        Pool.RaiseBill(SelectedRecord)
    End Sub

    Private Sub Label46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label46.Click
        GoToVideo("23")
    End Sub

    Private Sub labFeeVid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labFeeVid.Click
        GoToVideo("43")
    End Sub

    Private Sub lblTeleMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTeleMain.Click
        ' With Tstatus 0 the click explains the inherited-template icon, saying "Skill 1-10" when
        ' TRaceArr(4, 21) is 2 and "Fargo" otherwise; with any other status the click is passed on
        ' to Pool.LabTruck_Click with the same arguments.
        If Tour.Tstatus = 0 Then
            RC = MsgBox("This icon indicates that the " & IIf((Tour.TRaceArr(4, 21) = 2), "Skill 1-10", "Fargo") & " CHIP distribution data have been inherited from a template.  To review and/or clear the inherited distribution data, hit " & ChrW(34) & "Open CHIP Distribution Table" & ChrW(34) & " in section 11." & vbCrLf & vbCrLf & "If an alternate distribution option is selected in section 11 of setup, the inherited data will simply be ignored at draw time.",, GameName)
        Else
            Pool.LabTruck_Click(sender, e)
        End If
    End Sub

    Public Sub SetSKABchip()
        ' A TcalcRando of 2 labels the chip option as Skill-B; every other value, 0 included,
        ' shows Skill-A.
        Select Case Tour.TcalcRando
            Case 2
                RBChip2.Text = "Issue Chips based on Skill-B (1->10)"

            Case Else
                RBChip2.Text = "Issue Chips based on Skill-A (1->10)"

        End Select
    End Sub

    Private Sub Label49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label49.Click
        RC = MsgBox("You may select " + ChrW(34) + "Skill-B" + ChrW(34) + " in section 6) to distribute CHIPs as per Skill-B instead of the default option Skill-A.",, GameName)
    End Sub

    Private Sub mnuAddToPayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddToPayout.Click
        Dim P As Double
        ' Clicking the item while it is already checked never toggles it; it only offers to make
        ' add-on the default when ShortVar(27) is 1 (separate-pot default). MsgBox style 4 is
        ' Yes/No and a result of 6 is Yes.
        If mnuAddToPayout.Checked = True Then
            If Newset.ShortVar(27) = 1 Then
                RC = MsgBox(ChrW(34) + "Add-on to Payout" + ChrW(34) + " is already selected, would you like to make it the default for future tournaments?", 4, GameName)
                If RC = 6 Then
                    Newset.ShortVar(27) = 0
                    SaveNewSet()
                    Exit Sub
                End If
            End If
        Else
            P = CountXtra()
            ' The warning appears only when collected extras are non-zero and the event has
            ' started; a result of 7 (No) abandons the switch. For example, extras of 5, 5 and -2
            ' show "8.00".
            If P <> 0 And Tour.Tstatus > 0 Then
                RC = MsgBox("Contributions of " + Format(P, "#0.00") + DolSign + " to this " + ChrW(34) + "Extra Fee +/-" + ChrW(34) + " already exist. Adding this money to the Payouts will affect the prizes while the event is already on the way." + vbCrLf + vbCrLf + "Are you sure you want to do this?", 4, GameName)
                If RC = 7 Then Exit Sub
            End If
            ' This item flips and the other is set to its opposite, keeping exactly one checked
            ' before SetXtraPot applies the mode.
            mnuAddToPayout.Checked = Not (mnuAddToPayout.Checked)
            mnuKeepAsSep.Checked = Not (mnuAddToPayout.Checked)
            SetXtraPot()
        End If
    End Sub

    Private Sub mnuKeepAsSep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKeepAsSep.Click
        Dim P As Double
        ' Mirror of mnuAddToPayout_Click with the roles of 0 and 1 in ShortVar(27) swapped.
        If mnuKeepAsSep.Checked = True Then
            If Newset.ShortVar(27) = 0 Then
                RC = MsgBox(ChrW(34) + "Separate Pot" + ChrW(34) + " is already selected, would you like to make it the default for future tournaments?", 4, GameName)
                If RC = 6 Then
                    Newset.ShortVar(27) = 1
                    SaveNewSet()
                    Exit Sub
                End If
            End If
        Else
            P = CountXtra()
            If P <> 0 And Tour.Tstatus > 0 Then
                RC = MsgBox("Contributions of " + Format(P, "#0.00") + DolSign + " to this " + ChrW(34) + "Extra Fee +/-" + ChrW(34) + " already exist. Assigning this money to a separate pot will affect the Payouts while the event is already on the way." + vbCrLf + vbCrLf + "Are you sure you want to do this?", 4, GameName)
                If RC = 7 Then Exit Sub
            End If
            mnuKeepAsSep.Checked = Not (mnuKeepAsSep.Checked)
            mnuAddToPayout.Checked = Not (mnuKeepAsSep.Checked)
            SetXtraPot()
        End If
    End Sub

    Private Sub SetXtraPot()
        Dim AdviseMsg As String = ""
        Dim CurMsg As String = "(currently at " + Format(CountXtra(), "#0.00") + DolSign + ")"
        ' If the chosen mode differs from the stored default, the user is asked whether to make it
        ' the new default. If it matches, an advisory message is prepared instead and shown after
        ' the state is applied.
        If mnuAddToPayout.Checked = True Then
            If Newset.ShortVar(27) = 1 Then
                RC = MsgBox("Setting " + ChrW(34) + "Extra Fee +/-" + ChrW(34) + " " + CurMsg + " as an " + ChrW(34) + "Add-on to Payout" + ChrW(34) + "." + vbCrLf + vbCrLf + "Do you want to update the default for future events to " + ChrW(34) + "Add-on to Payout" + ChrW(34) + "?", 4, GameName)
                If RC = 6 Then
                    Newset.ShortVar(27) = 0
                    SaveNewSet()
                End If
            Else
                AdviseMsg = ChrW(34) + "Extra Fee +/-" + ChrW(34) + " " + CurMsg + " has been returned to your default setting " + ChrW(34) + "Add-on to Payout" + ChrW(34) + "."
            End If
        Else
            If Newset.ShortVar(27) = 0 Then
                RC = MsgBox("Setting " + ChrW(34) + "Extra Fee +/-" + ChrW(34) + " " + CurMsg + " as a " + ChrW(34) + "Separate Pot" + ChrW(34) + "." + vbCrLf + vbCrLf + "Do you want to update the default for future events to " + ChrW(34) + "Separate Pot" + ChrW(34) + "?", 4, GameName)
                If RC = 6 Then
                    Newset.ShortVar(27) = 1
                    SaveNewSet()
                End If
            Else
                AdviseMsg = ChrW(34) + "Extra Fee +/-" + ChrW(34) + " " + CurMsg + " has been returned to your default setting as a " + ChrW(34) + "Separate Pot" + ChrW(34) + "."
            End If
        End If

        ' The menu state, not the default, decides this tournament's stored mode: 0 for add-on, 1
        ' for separate pot.
        If mnuAddToPayout.Checked = True Then
            Tour.TRaceArr(5, 2) = 0
        Else
            Tour.TRaceArr(5, 2) = 1
        End If

        ' TourStat runs before the advisory message appears.
        TourStat()
        If AdviseMsg <> "" Then RC = MsgBox(AdviseMsg,, GameName)

        ' When Tstatus is 1 or List2 holds entries, picAdvise is shown and painted by DoEvents
        ' before the sound plays and Timer6 starts.
        If Tour.Tstatus = 1 Or List2.Items.Count > 0 Then
            picAdvise.Visible = True
            Application.DoEvents()

            PlaySound("bb1.wav", False)
            Timer6.Enabled = True
        End If
    End Sub

    Private Sub lblXtra_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXtra.MouseDown
        ' On a closed tournament any mouse button is refused and Context2 is closed, so the menu
        ' choices cannot be used.
        If Tour.Tclose = True Then
            RC = MsgBox("This tournament is now closed and compiled.  No modification allowed to Payout.",, GameName)
            Context2.Close()
            Exit Sub
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right-click relabels the items so that "(default)" marks the stored default; a
            ' ShortVar(27) other than 0 or 1 leaves the texts as they were.
            If Newset.ShortVar(27) = 0 Then
                mnuAddToPayout.Text = ChrW(34) + "Add-on to Payout" + ChrW(34) + " (default)"
                mnuKeepAsSep.Text = "Keep as " + ChrW(34) + "Separate Pot" + ChrW(34)
            ElseIf Newset.ShortVar(27) = 1 Then
                mnuAddToPayout.Text = ChrW(34) + "Add-on to Payout" + ChrW(34)
                mnuKeepAsSep.Text = "Keep as " + ChrW(34) + "Separate Pot" + ChrW(34) + " (default)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Extra-fee payments sit at TPlayFeePaid(slot + 128) for player slots 1 to 128. The loop stops
    ''' at the first slot whose main ID is 0, so entries after a gap are not counted. For example,
    ''' slots 1 to 3 holding 5, 5 and -2 with slot 4 empty give 8; no players give 0.
    ''' </summary>
    Private Function CountXtra() As Double
        Dim T As Double = 0
        For tmpos As Short = 1 To 128
            If Tour.TPlayNameMainID(tmpos) = 0 Then Exit For
            T += Tour.TPlayFeePaid(tmpos + 128)
        Next tmpos
        CountXtra = T
    End Function

End Class
