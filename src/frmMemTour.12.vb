' Handles the part of a tournament setup form that controls the Mixed-KO cutoff radio buttons, the
' missed-bracket and extended-level options, and the roster ordering and split-randomization
' controls, plus team size, the public note and the help links. Every handler reads or writes
' fields of the shared Tour record. SkipCode is raised whenever the code sets a control itself, so
' that the handlers testing it return early instead of re-entering. Once Tour.Tstatus is above 0,
' the option handlers put back the stored value instead of saving the user's choice. The number of
' entries in List2 decides which choices are enabled in DoGrim and SetSplitRandomIcon, and
' lblList_Click reorders the roster, resets randomization and then calls TriggerSplitRandom to
' choose between Command5 and panSplit.
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    'Private variables
    '============================================================
    Private Sub DoGrim(Optional IsOff As Boolean = False)
        'THIS PROCEDURE MANAGES THE "MIXED KNOCKOUT" RADIO BUTTONS
        If IsOff = True Then
            ' FULLY DISABLE RB6 TO RB1
            rb6.Enabled = False
            rb5.Enabled = False
            rb4.Enabled = False
            rb3.Enabled = False
            rb2.Enabled = False
            rb1.Enabled = False
            rb6.Checked = False
            rb5.Checked = False
            rb4.Checked = False
            rb3.Checked = False
            rb2.Checked = False
            rb1.Checked = False
            ' The off path also unchecks every knockout button and sets CutOff to 300, which the
            ' enabling path below never changes.
            CutOff = 300
        Else
            'MANAGE SELECTED KNOCKOUT LEVEL.
            Select Case IIf(Tour.TRanMan = 4, Fix(List2.Items.Count / 2), List2.Items.Count)
                ' The count tested is List2.Items.Count, halved and truncated by Fix when
                ' Tour.TRanMan is 4. Each higher band enables one more button from rb6 upward. For
                ' example, 70 entries with TRanMan 4 gives Fix(35) = 35, which falls into Case Is
                ' > 31, so rb3 to rb6 are enabled and rb1 and rb2 are disabled.
                Case Is > 127
                    ' BoingRB runs only outside loading, with panMix shown, and only when this
                    ' band's top button was still disabled, so it fires when the count has just
                    ' risen into this band and not on later calls at the same size.
                    If Loading = False And rb1.Enabled = False And panMix.Visible = True Then BoingRB(rb1)
                    rb6.Enabled = True
                    rb5.Enabled = True
                    rb4.Enabled = True
                    rb3.Enabled = True
                    rb2.Enabled = True
                    rb1.Enabled = True
                Case Is > 63
                    If Loading = False And rb2.Enabled = False And panMix.Visible = True Then BoingRB(rb2)
                    rb6.Enabled = True
                    rb5.Enabled = True
                    rb4.Enabled = True
                    rb3.Enabled = True
                    rb2.Enabled = True
                    rb1.Enabled = False
                Case Is > 31
                    If Loading = False And rb3.Enabled = False And panMix.Visible = True Then BoingRB(rb3)
                    rb6.Enabled = True
                    rb5.Enabled = True
                    rb4.Enabled = True
                    rb3.Enabled = True
                    rb2.Enabled = False
                    rb1.Enabled = False
                Case Is > 15
                    If Loading = False And rb4.Enabled = False And panMix.Visible = True Then BoingRB(rb4)
                    rb6.Enabled = True
                    rb5.Enabled = True
                    rb4.Enabled = True
                    rb3.Enabled = False
                    rb2.Enabled = False
                    rb1.Enabled = False
                Case Is > 7
                    If Loading = False And rb5.Enabled = False And panMix.Visible = True Then BoingRB(rb5)
                    rb6.Enabled = True
                    rb5.Enabled = True
                    rb4.Enabled = False
                    rb3.Enabled = False
                    rb2.Enabled = False
                    rb1.Enabled = False
                ' With 4 to 7 entries only rb6, which the message below labels "Final", is
                ' available, and no BoingRB call is made.
                Case Is > 3
                    rb6.Enabled = True
                    rb5.Enabled = False
                    rb4.Enabled = False
                    rb3.Enabled = False
                    rb2.Enabled = False
                    rb1.Enabled = False
                ' With 3 or fewer entries every button is disabled, but only rb4 is unchecked
                ' here; the other buttons keep their Checked state, which the block below clears
                ' only when Tour.Tsingle is 3.
                Case Else
                    rb6.Enabled = False
                    rb5.Enabled = False
                    rb4.Enabled = False
                    rb3.Enabled = False
                    rb2.Enabled = False
                    rb1.Enabled = False
                    rb4.Checked = False
            End Select
            '---Reset knockout selection if option is not relevant anymore
            If Tour.Tsingle = 3 Then
                Dim TT As String = ""
                ' SkipCode is raised around the unchecking so that the CheckedChanged handlers
                ' that test it return early.
                SkipCode = True
                'Knockout level starts: 32nd, 16th, 8th, 4th, Semi, Final, None
                If rb1.Enabled = False And rb1.Checked Then
                    ' The ElseIf chain clears at most one button: the first one, from rb1 down to
                    ' rb6, that is still checked while disabled. Its label is kept for the
                    ' message.
                    rb1.Checked = False : TT = "32nd"
                ElseIf rb2.Enabled = False And rb2.Checked Then
                    rb2.Checked = False : TT = "16th"
                ElseIf rb3.Enabled = False And rb3.Checked Then
                    rb3.Checked = False : TT = "8th"
                ElseIf rb4.Enabled = False And rb4.Checked Then
                    rb4.Checked = False : TT = "4th"
                ElseIf rb5.Enabled = False And rb5.Checked Then
                    rb5.Checked = False : TT = "Semi"
                ElseIf rb6.Enabled = False And rb6.Checked Then
                    rb6.Checked = False : TT = "Final"
                End If
                SkipCode = False
                If TT <> "" Then
                    RC = MsgBox("Your current Mixed-KO cutout at " & TT & " is no longer valid and had to be removed, please re-enter your cutout selection as required.", , GameName)
                    ' Setting TknockOut to 0 matches rbD_CheckedChanged, which stores 0 when no
                    ' knockout button is checked.
                    Tour.TknockOut = 0
                End If
            End If
        End If
    End Sub
    '*****************************************************************
    Private Sub rbD_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles rb1.CheckedChanged, rb6.CheckedChanged, rb5.CheckedChanged, rb4.CheckedChanged, rb3.CheckedChanged, rb2.CheckedChanged
        ' CheckedChanged fires for the button losing its check and for the one gaining it, so only
        ' the newly checked button is acted on and each change is handled once.
        If CType(eventSender, RadioButton).Checked Then
            If SkipCode = True Then Exit Sub
            ' After the draw the stored TknockOut is restored: values 1 to 6 re-check rb1 to rb6
            ' under SkipCode so that the restoring check does not reach the saving branch below.
            ' The message is shown afterwards.
            If Tour.Tstatus > 0 Then
                SkipCode = True
                Select Case Tour.TknockOut
                    Case 1 : rb1.Checked = True
                    Case 2 : rb2.Checked = True
                    Case 3 : rb3.Checked = True
                    Case 4 : rb4.Checked = True
                    Case 5 : rb5.Checked = True
                    Case 6 : rb6.Checked = True
                End Select
                SkipCode = False
                RC = MsgBox("The draw took place, the knockout level can no longer be changed.", , GameName)
            Else
                ' Before the draw, the checked button's position is stored as 1 to 6, or 0 if none
                ' is checked. After that, Pool.SetGrim runs, and LockMe runs only while panFlyer
                ' is shown.
                If rb1.Checked Then
                    Tour.TknockOut = 1
                ElseIf rb2.Checked Then
                    Tour.TknockOut = 2
                ElseIf rb3.Checked Then
                    Tour.TknockOut = 3
                ElseIf rb4.Checked Then
                    Tour.TknockOut = 4
                ElseIf rb5.Checked Then
                    Tour.TknockOut = 5
                ElseIf rb6.Checked Then
                    Tour.TknockOut = 6
                Else
                    Tour.TknockOut = 0
                End If
                Pool.SetGrim(False)
                If panFlyer.Visible = True Then LockMe(False)
            End If
        End If
    End Sub
    '============================================================
    Private Sub CKX_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles CKX.CheckedChanged
        'This is to manage the extended hirearchy system. 0=No extension, 1=Has extension.
        If SkipCode = True Then Exit Sub
        ' TDefinition(7) holds 1 when the extended level is on and 0 when it is off. After the
        ' draw the message appears only if the box now differs from the stored value. For example,
        ' stored 1 with the box unchecked shows the message, and the box is then re-checked.
        If Tour.Tstatus > 0 Then
            If (Tour.TDefinition(7) = 1 And CKX.Checked = False) Or (Tour.TDefinition(7) = 0 And CKX.Checked = True) Then RC = MsgBox("The draw took place, the EXTENDED-LEVEL option can no longer be changed.", , GameName)
            SkipCode = True
            ' The box is forced back to the stored value under SkipCode, so this handler does not
            ' run its own logic again.
            CKX.Checked = IIf(Tour.TDefinition(7) = 0, False, True)
            SkipCode = False
        Else
            ' Before the draw the box state is stored as 1 or 0. Unlike the other option handlers,
            ' this one calls LockMe when chkLock is checked rather than when panFlyer is visible.
            Tour.TDefinition(7) = CShort(IIf(CKX.Checked = True, 1, 0))
            If chkLock.Checked = True Then LockMe(False)
        End If
    End Sub
    '============================================================
    Private Sub RMBD_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles RMB4.CheckedChanged, RMB3.CheckedChanged, RMB2.CheckedChanged, RMB1.CheckedChanged
        'MANAGES MISSED BRACKET SELECTIONS
        If CType(eventSender, RadioButton).Checked Then
            If SkipCode = True Then Exit Sub
            ' Same pattern as the knockout buttons, using TDefinition(6) with values 1 to 4 for
            ' RMB1 to RMB4. After the draw the stored button is re-checked silently, with no
            ' message.
            If Tour.Tstatus > 0 Then
                SkipCode = True
                Select Case Tour.TDefinition(6)
                    Case 1 : RMB1.Checked = True
                    Case 2 : RMB2.Checked = True
                    Case 3 : RMB3.Checked = True
                    Case 4 : RMB4.Checked = True
                End Select
                SkipCode = False
            Else
                If RMB1.Checked Then
                    Tour.TDefinition(6) = 1
                ElseIf RMB2.Checked Then
                    Tour.TDefinition(6) = 2
                ElseIf RMB3.Checked Then
                    Tour.TDefinition(6) = 3
                ElseIf RMB4.Checked Then
                    Tour.TDefinition(6) = 4
                End If
                ' LockMe runs only while panFlyer is shown, the same as in rbD_CheckedChanged.
                If panFlyer.Visible = True Then LockMe(False)
            End If
        End If
    End Sub
    '*****************************************************************
    Private Sub PictureBox3_Click(eventSender As Object, eventArgs As EventArgs) Handles PictureBox3.Click
        'SHOW HELP
        Topics = "mixedko.html"
        ' Each help click sets the shared Topics value first and then calls Pool.HelpMe with the
        ' same fixed arguments.
        Pool.HelpMe(False, "", False)
    End Sub
    '*****************************************************************
    Private Sub lblList_Click(eventSender As Object, eventArgs As EventArgs) Handles lblList.Click
        'DETERMINES IF ROSTER IS ORDERED BY SKILL OR REGISTRATION
        Dim SeedReset As Boolean = False
        '----BLIND-DRAW---------------------------------------------
        If Tour.TRanMan = 4 Then
            ' In the TRanMan 4 branch, fewer than two entries leaves nothing to reorder.
            If List2.Items.Count < 2 Then RC = MsgBox("No registration yet for this event.") : Exit Sub
            '-- REGISTATION ORDER ALREADY ----
            Dim CH As Short, SameOrder As Boolean
            SameOrder = False
            For CH = 1 To List2.Items.Count
                ' SameOrder becomes True as soon as any position CH holds a registration sequence
                ' other than CH, so True means the list is out of registration order. For example,
                ' TRegisterSeq 1, 3, 2 sets it at CH = 2.
                If Tour.TRegisterSeq(CH) <> CH Then
                    SameOrder = True : Exit For
                End If
            Next CH
            ' False here means every position already matches its registration number, so the
            ' method stops without asking.
            If SameOrder = False Then RC = MsgBox("The current listing is already in the original registration order.", , GameName) : Exit Sub
            RC = MsgBox("You are returning the listing to its original registration order.  All teams will be re-matched according to the new order.  Continue?", vbYesNo, GameName)
            If RC = vbNo Then Exit Sub
            ' Only the first seeded entry triggers the seeding confirmation, and the loop then
            ' stops. Answering No cancels the whole click before anything has been changed.
            For CH = 1 To List2.Items.Count
                If Tour.Tseeded(CH) = True Then
                    SeedReset = True
                    RC = MsgBox("Some player(s) were already ""seeded"" at their starting line-up position. Returning the line-up to the original registration sequence will result in Seldato removing all ""Seeding"" prior to re-sorting.  Continue?", vbYesNo, GameName)
                    If RC = vbNo Then Exit Sub
                    Exit For
                End If
            Next CH
            ' Each seeded flag is cleared and its list text rebuilt through Pool.List2Adding.
            ' List2 is indexed from 0 while the Tour arrays start at 1, hence CH - 1. The tour is
            ' saved once after the loop.
            If SeedReset = True Then
                For CH = 1 To List2.Items.Count
                    If Tour.Tseeded(CH) = True Then
                        Tour.Tseeded(CH) = False
                        List2.Items(CH - 1) = Pool.List2Adding(CH)
                    End If
                Next CH
                Pool.SaveTour(False, False, False)
            End If
            ' The selection, the record pointer and the detail frame are cleared because the
            ' entries are about to move.
            List2.SelectedIndex = -1
            SelectedRecord = 0
            Frame8.Visible = False
            picPerson.Image = Nothing
            ' Tlisting is set to 1 before RegistSeq runs. The randomization markers TRaceArr(3,
            ' 19) and Trandomized are then zeroed, so Command5 reads "Randomize Roster (0)".
            Tour.Tlisting = 1
            lblList.Text = "Return to Registration Order"
            lblHeadList.Text = "Ordered by Registration"
            ToolTip1.SetToolTip(frmtour.lblList, "")
            RegistSeq()
            Tour.TRaceArr(3, 19) = 0
            Tour.Trandomized = 0
            Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"

        Else
            '-----------------------------------------------
            If (Tour.TRanMan = 1 And Tour.Trandomized > 0) Or Tour.TRanMan = 2 Then
                If Tour.TRanMan = 1 And Tour.Trandomized > 0 Then
                    RC = MsgBox("The bracket assignment is set to ""At Random"" and has already been randomized.  Changing the sorting line-up now will void and reset the previously randomized line-up.  Continue?", vbYesNo, GameName)
                    If RC = vbNo Then Exit Sub
                    Tour.TRaceArr(3, 19) = 0
                    Tour.Trandomized = 0
                    Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
                ElseIf Tour.TRanMan = 2 Then
                    RC = MsgBox("The bracket assignment is set to ""Manual Draw"".  This sorting option is irrelevant.", , GameName)
                    Exit Sub
                ElseIf Tour.TRanMan = 4 Then
                    RC = MsgBox("The bracket assignment is set to """ & DoubleID & """.  This sorting option is irrelevant.", , GameName)
                    Exit Sub
                End If
            End If
            ' Seeding is cleared here in the same way as in the branch above, with one
            ' confirmation and one save.
            Dim CH As Integer
            For CH = 1 To List2.Items.Count
                If Tour.Tseeded(CH) = True Then
                    SeedReset = True
                    RC = MsgBox("Some player(s) were already ""seeded"" at their starting line-up position. Changing the sorting line-up will result in Seldato removing all ""Seeding"" prior to re-sorting.  Continue?", vbYesNo, GameName)
                    If RC = vbNo Then Exit Sub
                    Exit For
                End If
            Next CH
            If SeedReset = True Then
                For CH = 1 To List2.Items.Count
                    If Tour.Tseeded(CH) = True Then
                        Tour.Tseeded(CH) = False
                        List2.Items(CH - 1) = Pool.List2Adding(CShort(CH))
                    End If
                Next CH
                Pool.SaveTour(False, False, False)
            End If
            ' The selected player's trimmed name is kept only while the detail frame is shown, so
            ' that the same player can be reselected after the reorder.
            If Frame8.Visible = True Then
                HoldPlay = Trim(Tour.TPlayName(SelectedRecord))
            Else : HoldPlay = ""
            End If
            ' Tlisting toggles between 1 and 2; the labels show that 2 is skill-level order and 1
            ' is registration order. Both directions reset randomization.
            If Tour.Tlisting = 1 Then
                Tour.Tlisting = 2
                ' The wording depends on whether a randomization existed and whether TRanMan is 3,
                ' the split-bracket case.
                If Tour.Trandomized > 0 Then
                    If Tour.TRanMan = 3 Then
                        RC = MsgBox("Switching to ""Split Bracket"" randomization.  Previous randomization will be reset.", , GameName)
                    Else
                        RC = MsgBox("Previous randomization will be reset.", , GameName)
                    End If
                ElseIf Tour.TRanMan = 3 Then
                    RC = MsgBox("Switching to ""Split Bracket"" randomization in section 10).", , GameName)
                End If
                Tour.TRaceArr(3, 19) = 0
                Tour.Trandomized = 0
                Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
                ' SetSplitRandomIcon runs only when switching to skill order, after TRaceArr(3,
                ' 19) has been zeroed, so no split option is highlighted.
                SetSplitRandomIcon()
                lblList.Text = "Order by Registration"
                lblHeadList.Text = "Ordered by Skill-Level"
                ToolTip1.SetToolTip(frmtour.lblList, "Click to Order by Registration")
                SkillBubble(True)
            Else
                Tour.Tlisting = 1
                If Tour.Trandomized > 0 Then RC = MsgBox("Previous randomization will be reset.", , GameName)
                Tour.TRaceArr(3, 19) = 0
                Tour.Trandomized = 0
                Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
                lblList.Text = "Order by Skill-Level"
                lblHeadList.Text = "Ordered by Registration"
                ToolTip1.SetToolTip(frmtour.lblList, "Click to Order by Skill Level")
                RegistSeq()
            End If
            If HoldPlay <> "" Then
                For CH = 1 To List2.Items.Count
                    ' Entries are matched on characters 5 through 16 of their text (Mid$ start 5,
                    ' length 12), trimmed and compared with HoldPlay. The first match is selected
                    ' and shown through List2Select.
                    If Trim(Mid$(List2.Items(CH - 1).ToString, 5, 12)) = HoldPlay Then
                        List2.SelectedIndex = CH - 1
                        List2Select()
                        Exit For
                    End If
                Next CH
            End If
            ' TriggerSplitRandom runs after Tlisting has changed, so Command5 and panSplit reflect
            ' the new order.
            TriggerSplitRandom()
        End If
    End Sub
    '=======================================================
    Private Sub labSplit_Click(eventSender As Object, eventArgs As EventArgs) Handles labSplit.Click
        Topics = "splibrack"
        Pool.HelpMe(False, "", False)
    End Sub
    '=======================================================
    Private Sub SetSplitRandomIcon()
        ' The enabled options follow the entry count: 65 or more enables all four, 33 to 64 drops
        ' RBS16, 17 to 32 keeps RBS4 and RBS2, 1 to 16 keeps only RBS2, and 0 disables them all.
        ' For example, 40 entries enables RBS8, RBS4 and RBS2.
        Dim C As Integer = List2.Items.Count
        'No longer visible icons will be uncheck and disabled
        If C >= 65 Then                         'Enable all rand option
            RBS16.Enabled = True
            RBS8.Enabled = True
            RBS4.Enabled = True
            RBS2.Enabled = True
        ElseIf C >= 33 Then                     'DISABLE 16's
            RBS16.Enabled = False : RBS16.Checked = False
            RBS8.Enabled = True
            RBS4.Enabled = True
            RBS2.Enabled = True
        ElseIf C >= 17 Then                     'DISABLE 8's
            RBS16.Enabled = False : RBS16.Checked = False
            RBS8.Enabled = False : RBS8.Checked = False
            RBS4.Enabled = True
            RBS2.Enabled = True
        ElseIf C >= 1 Then                   'DISABLE 4's
            RBS16.Enabled = False : RBS16.Checked = False
            RBS8.Enabled = False : RBS8.Checked = False
            RBS4.Enabled = False : RBS4.Checked = False
            RBS2.Enabled = True
        ElseIf C < 1 Then                  'DISABLE ALL
            RBS16.Enabled = False : RBS16.Checked = False
            RBS8.Enabled = False : RBS8.Checked = False
            RBS4.Enabled = False : RBS4.Checked = False
            RBS2.Enabled = False : RBS2.Checked = False
        End If
        ' Every button ends unchecked whatever the count; the stored choice is shown by a gold
        ' background instead.
        RBS16.Checked = False
        RBS8.Checked = False
        RBS4.Checked = False
        RBS2.Checked = False
        RBS16.BackColor = Color.White
        RBS8.BackColor = Color.White
        RBS4.BackColor = Color.White
        RBS2.BackColor = Color.White

        ' TRaceArr(3, 19) values 1 to 4 mark RBS2, RBS4, RBS8 and RBS16 in turn. A value of 0 or
        ' any other value leaves all four white.
        Select Case Tour.TRaceArr(3, 19)
            Case 1 : RBS2.BackColor = Color.Gold
            Case 2 : RBS4.BackColor = Color.Gold
            Case 3 : RBS8.BackColor = Color.Gold
            Case 4 : RBS16.BackColor = Color.Gold
            Case 0 'DO NOTHING
            Case Else 'DO NOTHING
        End Select

    End Sub
    '=====================================================================================
    Public Sub TriggerSplitRandom()
        ' With TRanMan 3, skill order (Tlisting 2) replaces Command5 with panSplit, and
        ' registration order brings Command5 back.
        If Tour.TRanMan = 3 Then
            If Tour.Tlisting = 2 Then
                Command5.Enabled = False
                panSplit.Visible = True
                Command5.Visible = False
                ' The split icons are refreshed here only while LoadingTour is set; lblList_Click
                ' calls SetSplitRandomIcon itself before calling this.
                If LoadingTour = True Then
                    SetSplitRandomIcon()
                End If
            ElseIf Tour.Tlisting = 1 Then
                Command5.Visible = True
                panSplit.Visible = False
                Command5.Enabled = True
            End If
        Else
            Command5.Visible = True
            panSplit.Visible = False
            ' With any other TRanMan value, Command5 is shown and is enabled only for values 1 and
            ' 4.
            Select Case Tour.TRanMan
                Case 1, 4 : Command5.Enabled = True
                Case 2 : Command5.Enabled = False
                Case Else : Command5.Enabled = False
            End Select
        End If
    End Sub
    '============================================================
    Private Sub lblUpload_Click(eventSender As Object, eventArgs As EventArgs) Handles lblUpload.Click
        ' Focus moves to picGuard and pending window messages are processed before the upload call
        ' runs.
        picGuard.Focus()
        Application.DoEvents()
        Pool.UptourClick(False)
    End Sub
    '============================================================
    Private Sub lblCalcmgr_Click(eventSender As Object, eventArgs As EventArgs) Handles lblCalcmgr.Click
        ' Clicking this label runs the same handler as labManager, with the same arguments passed
        ' through.
        labManager_Click(eventSender, eventArgs)
    End Sub
    '============================================================
    Private Sub lblHeadList_Click(eventSender As Object, eventArgs As EventArgs) Handles lblHeadList.Click
        ' Only a message is shown; no listing or Tour state changes here.
        If Tour.TRanMan = 4 Then
            RC = MsgBox("The Line-up remains by ""Registration"" in a " & DoubleID & ".  Randomizing (section 10) will mix the registration order, creating the Blind-Draw.", , GameName)
        Else
            RC = MsgBox("Change the listing order in section(9).  N/A for Round-Robin format & " & DoubleID & " assignment.", , GameName)
        End If
    End Sub
    '============================================================
    Private Sub Label36_Click(eventSender As Object, eventArgs As EventArgs) Handles Label36.Click
        EditRecDat()
    End Sub
    '============================================================
    Private Sub cmbTeam_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cmbTeam.SelectedIndexChanged
        If SkipCode = True Then Exit Sub
        ' SelectedIndex counts from 0 and TteamOf from 1, so index 4 stores 5. An empty selection
        ' (-1) stores 0.
        Tour.TteamOf = cmbTeam.SelectedIndex + 1
        'Round-Robin limited to 5 team members
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
            If Tour.TteamOf > 5 Then
                RC = MsgBox("The ""Round-Robin"" format is limited to teams of 5 (+ 2 substitutes).", , GameName)
                SkipCode = True
                cmbTeam.SelectedIndex = 4
                Tour.TteamOf = 5
                SkipCode = False
            End If
        End If
        ScoreSheetChoice()
    End Sub

    Private Sub txtPublic_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtPublic.TextChanged
        ' The counter shows the trimmed length against 2000; for example, "  abc " shows
        ' "(3/2000)". The same trimmed text is stored, and this handler does not enforce the
        ' limit.
        lblChar.Text = "(" & CStr(Len(Trim(txtPublic.Text))) & "/2000)"
        Tour.TpublicNote = Trim(txtPublic.Text)
    End Sub
    '============================================================
    Private Sub PictureBox6_Click(eventSender As Object, eventArgs As EventArgs) Handles PictureBox6.Click
        Topics = "5lines.html"
        Pool.HelpMe(False, "", False)
    End Sub
    '============================================================
    Private Sub PictureBox7_Click(eventSender As Object, eventArgs As EventArgs) Handles PictureBox7.Click
        Topics = "public.html"
        Pool.HelpMe(False, "", False)
    End Sub
    '============================================================
    Private Sub PictureBox8_Click(eventSender As Object, eventArgs As EventArgs) Handles PictureBox8.Click
        Topics = "time.html"
        Pool.HelpMe(False, "", False)
    End Sub
    '============================================================
    Private Sub PictureBox9_Click(eventSender As Object, eventArgs As EventArgs) Handles PictureBox9.Click
        Topics = "flyer.html"
        Pool.HelpMe(False, "", False)
    End Sub
    '============================================================
    Private Sub lblRosterHtml_Click(eventSender As Object, eventArgs As EventArgs) Handles lblRosterHtml.Click
        ' Focus moves to picGuard before the roster is written out by RosterToHTML.
        picGuard.Focus()
        RosterToHTML()
    End Sub
End Class
