' Handles the tournament form's settings for game type, number of tickets drawn, ticket cost,
' starting pot, house cut and added money. Each field is checked when the user presses Enter or
' Esc, or leaves the box; an accepted value is written into Tour, and a rejected one reverts to
' the stored value. The edit handlers feed the wrap routines TicketDrawWrap, CheckBpot and
' BreakCostWrap, which recompute the totals through UpList2 and then call AdvisePlayer.
' AdvisePlayer warns when a started tournament is changed, or flashes picAdvise until Timer6
' ticks. LoadingTour suppresses the advice and some recalculation while a tournament loads.
' Negative TbreakDrawn or TBreakPOT values mean the setting is unset and show as an empty box.
Option Strict Off
Option Explicit On

Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer6 is a one-shot timer that hides picAdvise on its first tick after AdvisePlayer starts
    ''' it. txtBPot is a Label, despite its prefix, and shows the computed pot.
    ''' </summary>
    Public WithEvents Timer6 As System.Windows.Forms.Timer
    Public WithEvents txtAdded As System.Windows.Forms.TextBox
    Public WithEvents txtCurPot As System.Windows.Forms.TextBox
    Public WithEvents txtBreakCost As System.Windows.Forms.TextBox
    Public WithEvents txtBPot As System.Windows.Forms.Label
    Public WithEvents lblCPot As System.Windows.Forms.Label
    Public WithEvents txtOther As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A single handler serves all four game-type radio buttons. It fires for the button being
    ''' cleared as well as the one being set, so only the newly checked button does any work.
    ''' </summary>
    Private Sub optTypeD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptType2.CheckedChanged, OptType3.CheckedChanged, OptType0.CheckedChanged, OptType1.CheckedChanged

        Dim eventSender As System.Windows.Forms.RadioButton = sender
        If eventSender.Checked Then
            Select Case eventSender.Name
                Case "OptType0"
                    ' OptType0 to OptType2 set game types 1 to 3 and hide the free-text box, which
                    ' only the fourth option uses.
                    Tour.TGameType = 1
                    txtOther.Visible = False
                Case "OptType1"
                    Tour.TGameType = 2
                    txtOther.Visible = False
                Case "OptType2"
                    Tour.TGameType = 3
                    txtOther.Visible = False
                Case "OptType3"
                    ' Pass tables 15 and 16 are refused for the fourth option. Unchecking the
                    ' button re-enters this handler with Checked False, which does nothing. Exit
                    ' Sub leaves TGameType unchanged and skips ScoreSheetChoice.
                    If Tour.TPassTable = 15 Then
                        RC = MsgBox("The FargoRate Fair-Match handicap currently selected applies only to 8,9 or 10 Ball.  Please modify the handicap selection prior to selecting this game-option.", MsgBoxStyle.OkOnly, GameName)
                        OptType3.Checked = False
                        Exit Sub
                    ElseIf Tour.TPassTable = 16 Then
                        RC = MsgBox("The Elo Equal-Match handicap currently selected applies only to 8,9 or 10 Ball.  Please modify the handicap selection prior to selecting this game-option.", MsgBoxStyle.OkOnly, GameName)
                        OptType3.Checked = False
                        Exit Sub
                    End If
                    Tour.TGameType = 4

                    ' A blank free-text box stores "Not set" as the game subtype.
                    If Trim(txtOther.Text) = "" Then
                        Tour.TGameSType = "Not set"
                    Else
                        Tour.TGameSType = Trim(txtOther.Text)
                    End If

                    txtOther.Visible = True
                    ' Focus is moved only when the form is shown, because calling Focus on a
                    ' hidden form has no visible effect.
                    If Me.Visible Then txtOther.Focus()
            End Select

            ' The score sheet choice is refreshed even while loading, but the player advice is
            ' not.
            If Not LoadingTour Then AdvisePlayer()
            ScoreSheetChoice()
        End If
    End Sub
    ''' <summary>
    ''' AdvisePlayer does nothing while loading. Once the tournament has started (Tstatus 1), it
    ''' shows a warning, adding a note about the extra fee when XtraTell is True. Otherwise, if any
    ''' players are listed, it shows picAdvise, lets it paint with DoEvents, plays a sound and
    ''' starts Timer6 to hide it.
    ''' </summary>
    Public Function AdvisePlayer(Optional ByVal XtraTell As Boolean = False) As Boolean
        If LoadingTour = True Then Exit Function
        If Tour.Tstatus = 1 Then
            RC = MsgBox("Making changes once the tournament has started is a bad idea.  Please ensure that everyone gets advised." & IIf(XtraTell, vbCrLf & vbCrLf & "(This event uses the ""Extra Fee +/-"" as an ""Add-on to Payouts"".)", ""), MsgBoxStyle.OkOnly, GameName)
        ElseIf List2.Items.Count > 0 Then
            picAdvise.Visible = True
            System.Windows.Forms.Application.DoEvents()
            PlaySound("bb1.wav", False)
            Timer6.Enabled = True
        End If
    End Function

    Private Sub Text1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Click
        ' In SendKeys syntax, Home followed by Shift+End selects the whole text, so the next
        ' keystroke replaces it. The other Click and Enter handlers here use the same call.
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtPublic_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPublic.KeyPress
        ' Only a NUL character is swallowed, and every other key passes through unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter and Esc move focus to the pot box, which raises Text1.Leave and so runs
        ' TicketDrawWrap. Other keys are limited to digits 0 to 9 and Backspace (8).
        If KeyAscii = 13 Or KeyAscii = 27 Then
            txtCurPot.Focus()
        Else
            If ((KeyAscii > 47) And (KeyAscii < 58)) Or (KeyAscii = 8) Then
                'OK
            Else
                RC = MsgBox("Only Digits are accepted in this field.", 0, GameName)
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        Call TicketDrawWrap()
    End Sub
    ''' <summary>
    ''' TicketDrawWrap accepts a draw count from 1 to 99, or blank, which is stored as -1 meaning
    ''' not set. For example, typing 120 shows the maximum message and restores the previous count,
    ''' or a blank box if it was -1. Non-numeric text gives Val 0, which is forced to 1.
    ''' </summary>
    Private Sub TicketDrawWrap()

        On Error GoTo LocalErr
        ' A blank box with an already unset count has nothing to validate.
        If Trim(Text1.Text) = "" And Tour.TbreakDrawn = -1 Then Exit Sub
        ' Re-entering the stored count only normalises the text and skips the advice.
        If Tour.TbreakDrawn > 0 And Val(Text1.Text) = Tour.TbreakDrawn Then Text1.Text = IIf(Tour.TbreakDrawn = -1, "", Tour.TbreakDrawn) : Exit Sub
        If Val(Text1.Text) > 99 Then
            RC = MsgBox("A maximum of 99 tickets can be draw from all tickets purchased.", 0, GameName)
            Text1.Text = IIf(Tour.TbreakDrawn = -1, "", Tour.TbreakDrawn)
            Text1.Focus()
            SendKeys.Send("{home}+{end}")
        ElseIf Val(Text1.Text) < 1 And Trim(Text1.Text) <> "" Then
            RC = MsgBox("A minimum of 1 ticket must be draw if the " & Tour.Tweb & " option is set to 'Yes'.", 0, GameName)
            Tour.TbreakDrawn = 1
            Text1.Text = Tour.TbreakDrawn
            Text1.Focus()
            SendKeys.Send("{home}+{end}")
        Else
            If Trim(Text1.Text) = "" Then
                Tour.TbreakDrawn = -1
            Else
                Tour.TbreakDrawn = Val(Text1.Text)
            End If
            ' The box is rewritten from the stored value, so a typed "007" is shown as "7".
            Text1.Text = IIf(Tour.TbreakDrawn = -1, "", Tour.TbreakDrawn)
            If Trim(Text1.Text) = "" Then
                RC = MsgBox("You must specify the number of " & Tour.Tweb & " ticket to draw.", 0, GameName)
            Else
                If LoadingTour = False Then Call AdvisePlayer()
            End If
        End If

        Exit Sub

LocalErr:   ErrorNotice(Err.Number, "TicketDrawWrap")

    End Sub
    ''' <summary>
    ''' Timer5 fires once: it reveals List2, hides Image1 and re-enables Command5.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer5.Tick
        List2.Visible = True
        Timer5.Enabled = False
        Image1.Visible = False
        Command5.Enabled = True
        SetSplitRandomIcon()
    End Sub
    Private Sub Timer6_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer6.Tick
        Timer6.Enabled = False
        picAdvise.Visible = False
    End Sub

    Private Sub txtAdded_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAdded.Click
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtAdded_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAdded.Enter
        ' Taking focus away to picGuard blocks any edit of the added money once the tournament is
        ' closed.
        If Tour.Tclose = True Then
            RC = MsgBox("This tournament is now closed and compiled.  No modification allowed to Payout.", 0, GameName)
            picGuard.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txtAdded_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAdded.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Both period and comma are turned into the separator chosen by Comma. This lets the box
        ' and Pool.FixC agree on a single decimal character, whichever key the user presses.
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        If KeyAscii = 13 Or KeyAscii = 27 Then
            ' Enter or Esc leaves the box through picGuard, which raises txtAdded.Leave to
            ' validate the value.
            If Me.Visible Then picGuard.Focus() : System.Windows.Forms.Application.DoEvents()
        Else
            If ((KeyAscii > 47) And (KeyAscii < 58)) Or (KeyAscii = 46) Or (KeyAscii = 44) Or (KeyAscii = 8) Then
                'OK
            Else
                RC = MsgBox("Only Digits and the decimal separator are accepted in this field.", 0, GameName)
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtAdded_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAdded.Leave
        ' Fix drops the fraction before the comparison, so 99999.50 passes while 100000 is capped
        ' at 99999.00. The value is then formatted with two decimals and handed to WrapAdded.
        If Fix(Pool.FixC(txtAdded.Text)) > 99999.0# Then
            RC = MsgBox("Money added cannot exceed " & DolSign & "99999.00", 0, GameName)
            txtAdded.Text = "99999.00"
        End If
        txtAdded.Text = Format(Pool.FixC(txtAdded.Text), "####0.00")
        Call WrapAdded()
    End Sub
    ''' <summary>
    ''' CapIt upper-cases the first character after the start of the text, a space or a hyphen. A
    ''' space or hyphen met while a capital is pending is dropped, so "jean-luc  smith" becomes
    ''' "Jean-Luc Smith", with the double space collapsed. CapGo and TempIn are shared class-level
    ''' state, and the ByRef argument is not changed.
    ''' </summary>
    Function CapIt(ByRef CapMe As String) As String

        On Error GoTo LocalErr
        Dim X As Short
        CapGo = True
        TempIn = ""
        For X = 1 To Len(CapMe)
            If CapGo = True Then
                If Mid(CapMe, X, 1) <> " " And Mid(CapMe, X, 1) <> "-" Then
                    TempIn = TempIn & UCase(Mid(CapMe, X, 1))
                    CapGo = False
                End If
            Else
                TempIn = TempIn & Mid(CapMe, X, 1)
                If Mid(CapMe, X, 1) = " " Or Mid(CapMe, X, 1) = "-" Then
                    CapGo = True
                End If
            End If
        Next
        CapIt = TempIn

        Exit Function

LocalErr:   ErrorNotice(Err.Number, "CapIt")
        Resume Next

    End Function
    Private Sub txtCurPot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCurPot.Click
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtCurPot_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCurPot.Enter
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtCurPot_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCurPot.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Or KeyAscii = 27 Then
            ' CheckBpot runs here, and then the focus change raises Leave, which runs it again.
            ' The second call finds the text equal to TBreakPOT and returns early.
            Call CheckBpot()
            If Me.Visible Then picGuard.Focus()
        Else
            If ((KeyAscii > 47) And (KeyAscii < 58)) Or (KeyAscii = 8) Then
                'OK
            Else
                RC = MsgBox("Only Digits are accepted in this field.", 0, GameName)
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtCurPot_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCurPot.Leave
        Call CheckBpot()
    End Sub
    ''' <summary>
    ''' CheckBpot validates the starting pot (0 to 100000) and also commits the house cut. When
    ''' called with DoHouseUpdate it skips the unchanged-value shortcut, so a house-cut change alone
    ''' still gets saved and recomputed.
    ''' </summary>
    Private Sub CheckBpot(Optional ByVal DoHouseUpdate As Boolean = False)
        On Error GoTo LocalErr
        ' A blank box stays unset when the stored pot is already negative. Otherwise a blank is
        ' treated as 0.00.
        If Trim(txtCurPot.Text) = "" And Tour.TBreakPOT < 0 Then Exit Sub
        If Trim(txtCurPot.Text) = "" Then txtCurPot.Text = "0.00"

        If Pool.FixC(txtCurPot.Text) > 100000.0# Then
            RC = MsgBox(Tour.Tweb & " pot cannot exceed " & DolSign & "100000. Now resetting previous value...", 0, GameName)
            ' The reverted text is blank when the stored pot is below 1, and formatted with two
            ' decimals otherwise.
            txtCurPot.Text = IIf(Tour.TBreakPOT < 1, "", Format(Tour.TBreakPOT, "###0.00"))
            txtCurPot.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If
        If Pool.FixC(txtCurPot.Text) < 0 Then
            RC = MsgBox("The " & Tour.Tweb & " Pot must be in the positive range.", 0, GameName)
            txtCurPot.Text = IIf(Tour.TBreakPOT < 1, "", Format(Tour.TBreakPOT, "###0.00"))
            txtCurPot.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If
        If Not DoHouseUpdate And Pool.FixC(txtCurPot.Text) = Tour.TBreakPOT Then
            txtCurPot.Text = Format(Tour.TBreakPOT, "###0.00")
            Exit Sub
        End If
        Dim X As Short
        If List2.Items.Count > 0 Then
            ' Arrays on Tour are indexed from 1 per player, while List2 rows start at 0. The first
            ' player who has bought tickets triggers one confirmation, and the loop then stops.
            For X = 1 To List2.Items.Count
                If Tour.TBreakBought(X) > 0 Then
                    If DoHouseUpdate Then
                        RC = MsgBox("The House cut should be set prior to selling any " & Tour.Tweb & " ticket as this affects the pot.  Continue with change of House cut?", MsgBoxStyle.YesNo, GameName)
                        ' 7 is the No result of MsgBox. SkipCode is set around resetting the combo
                        ' back to the saved house-cut index.
                        If RC = 7 Then
                            SkipCode = True : cmbHouseCut.SelectedIndex = Tour.TRaceArr(3, 15) : SkipCode = False
                            If Me.Visible Then picGuard.Focus() : System.Windows.Forms.Application.DoEvents()
                            Exit Sub
                        End If
                    Else
                        RC = MsgBox("The cumulative " & Tour.Tweb & " pot is updated as tickets are sold.  The starting pot should be enter prior to any registration and should definitely not be changed once tickets have been sold.  Continue with change of starting " & Tour.Tweb & " pot?", MsgBoxStyle.YesNo, GameName)
                        If RC = 7 Then
                            txtCurPot.Text = Format(Tour.TBreakPOT, "###0.00")
                            If Me.Visible Then picGuard.Focus() : System.Windows.Forms.Application.DoEvents()
                            Exit Sub
                        End If
                    End If
                    Exit For
                End If
            Next X
        End If
        ' The house-cut index is stored in the tournament, shown as a percentage, copied to
        ' setting 13 and saved before the pot itself is stored.
        Tour.TRaceArr(3, 15) = Me.cmbHouseCut.SelectedIndex
        labHouseCut.Text = HouseCutPer(Tour.TRaceArr(3, 15))
        Newset.ShortVar(13) = Tour.TRaceArr(3, 15)
        SaveNewSet()
        If Pool.FixC(txtCurPot.Text) < 0 Then txtCurPot.Text = "0"
        Tour.TBreakPOT = Pool.FixC(txtCurPot.Text)
        txtCurPot.Text = Format(Tour.TBreakPOT, "###0.00")
        ' True makes UpList2 rebuild every player row and recompute all totals.
        Call UpList2(True)

        Exit Sub

LocalErr:   ErrorNotice(Err.Number, "CheckBPot")
        Resume Next

    End Sub
    Private Sub txtBreakCost_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBreakCost.Click
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtBreakCost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBreakCost.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtBreakCost_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBreakCost.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' After the cost is wrapped, focus moves to the ticket draw box, and the resulting Leave
        ' calls BreakCostWrap again. That call exits at once because the fee already matches.
        If KeyAscii = 13 Or KeyAscii = 27 Then
            Call BreakCostWrap()
            Text1.Focus()
        Else
            If ((KeyAscii > 47) And (KeyAscii < 58)) Or (KeyAscii = 8) Then
                'OK
            Else
                RC = MsgBox("Only Digits are accepted in this field.", 0, GameName)
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtBreakCost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBreakCost.Leave
        ' Focus is parked on picGuard and pending messages are processed before the cost is
        ' validated.
        If Me.Visible Then
            picGuard.Focus()
            System.Windows.Forms.Application.DoEvents()
        End If
        Call BreakCostWrap()
    End Sub

    ''' <summary>
    ''' BreakCostWrap accepts a ticket cost above 0 and up to 1000.00. If tickets are already sold,
    ''' it asks for confirmation and then recalculates every player's ticket cost and balance. A
    ''' zero entry reverts to TBreakFee and falls through to the unchanged check, which exits. With
    ''' UpdateForBundling, validation is skipped and only the recalculation runs.
    ''' </summary>
    Private Sub BreakCostWrap(Optional ByVal UpdateForBundling As Boolean = False)

        On Error GoTo LocalErr

        ' Val always reads a period as the decimal point, so "12.5" becomes "12.50" before FixC
        ' compares it with the stored fee.
        txtBreakCost.Text = Format(Val(txtBreakCost.Text), "###0.00")
        If Pool.FixC(txtBreakCost.Text) = 0 Then
            RC = MsgBox("The minimum cost per " & Tour.Tweb & " ticket is $1.  Returning to previous value...", 0, GameName)
            txtBreakCost.Text = Format(Tour.TBreakFee, "###0.00")
            If Me.Visible Then picGuard.Focus() : System.Windows.Forms.Application.DoEvents()
        End If
        Dim X As Short
        If UpdateForBundling Then
            'skip entirely
        Else
            ' An unchanged fee exits without recalculating or advising.
            If Not (Tour.TBreakFee = Pool.FixC(txtBreakCost.Text)) Then
                If Pool.FixC(txtBreakCost.Text) > 1000.0# Then
                    RC = MsgBox("The maximum cost per " & Tour.Tweb & " ticket is 1000.00  Now resetting previous value...", 0, GameName)
                    txtBreakCost.Text = Format(Tour.TBreakFee, "###0.00")
                    If Me.Visible Then picGuard.Focus() : System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End If
                For X = 1 To List2.Items.Count
                    If Tour.TBreakBought(X) > 0 Then
                        RC = MsgBox("Some player have already purchased " & Tour.Tweb & " ticket at " & Format(Tour.TBreakFee, "###0.00") & " each.  Although this amount should not be changed at this time, if you wish to continue, all player's balance due will be re-calculate accordingly.  Continue?", MsgBoxStyle.YesNo, GameName & " / " & Tour.Tweb & " Ticket Cost Update")
                        If RC = 7 Then txtBreakCost.Text = Format(Tour.TBreakFee, "###0.00") : Exit Sub
                        Exit For
                    End If
                Next X
                txtBreakCost.Text = Format(Val(txtBreakCost.Text), "###0.00")
                Tour.TBreakFee = Pool.FixC(txtBreakCost.Text)
            Else
                Exit Sub
            End If
        End If

        ' The loading path skips the ticket-cost recalculation, but it still refreshes the totals
        ' and the list.
        If Not LoadingTour Then Call Pool.RTticketCost(0, True, False, False, False)
        Call TotalDue()
        Call UpList2(True)
        If Not LoadingTour Then Call AdvisePlayer()

        Exit Sub

LocalErr:   ErrorNotice(Err.Number, "BreakCostWrap")
        Resume Next

    End Sub
    ''' <summary>
    ''' UpList2 with One False refreshes only the selected player's row, using the 1-based
    ''' SelectedRecord, and returns when no player is selected. With One True every row is rebuilt.
    ''' In both cases the totals are summed across all players.
    ''' </summary>
    Public Sub UpList2(Optional ByRef One As Boolean = False)
        Dim X As Short
        Dim CTickAmt As Double
        Dim CTK As Double
        Dim CTIK As Short
        Dim MyD As Double
        Dim RBP As Short
        On Error GoTo LocalErr
        If Not One And SelectedRecord = 0 Then Exit Sub
        If Not One Then List2.Items.Item(SelectedRecord - 1) = Pool.List2Adding(SelectedRecord)
        For X = 1 To List2.Items.Count
            CTickAmt = CTickAmt + Tour.TCalcAmount(X)
            CTIK = CTIK + Tour.TBreakBought(X)
            ' The pot is built from each player's ticket cost as priced by RTticketCost for the
            ' number of tickets bought, not from the amounts charged.
            CTK = CTK + Pool.RTticketCost(Tour.TBreakBought(X), False, False, False, False)
            MyD = MyD + Module1.Mydue((X), False)
            If One Then List2.Items.Item(X - 1) = Pool.List2Adding(X)
        Next X
        If CTK + Tour.TBreakPOT = -1 Then 'not even available
            txtBPot.Text = ""
        Else
            ' BreakPool 2 leaves the pot display untouched. A house-cut index outside 0 to 6 is
            ' reset to 0 before its percentage is looked up.
            If Tour.BreakPool <> 2 Then 'show BP
                If Tour.TRaceArr(3, 15) < 0 Or Tour.TRaceArr(3, 15) > 6 Then
                    Tour.TRaceArr(3, 15) = 0
                End If
                ' House cut is taken from ticket sales only, never from the starting pot, and
                ' Math.Round rounds halves to even. Example: tickets total 125.00 and HouseCutPer
                ' gives 10, so 12.5 rounds to 12, and with a 50.00 starting pot the box shows
                ' 163.00. A starting pot left unset (negative) adds nothing.
                RBP = CShort(Math.Round(CTK * (HouseCutPer(Tour.TRaceArr(3, 15)) / 100), 0))
                txtBPot.Text = Format(CTK + IIf(Tour.TBreakPOT < 0, 0, Tour.TBreakPOT) - RBP, "####0.00")
                lblBPool.Text = DolSign & Format(Val(txtBPot.Text), "0.00")
                ' UpdatePBreak is called only when NewBP is set and no tournament is loading.
                If NewBP Then If Not LoadingTour Then Call UpdatePBreak(False)
            End If
        End If

        lblCPot.Text = Format(CTickAmt, "####0.00")

        ' lblCPot and lblTC both show the total charged. lblTB shows the total tickets and lblBD
        ' the total still due.
        lblTC.Text = Format(CTickAmt, "####0.00")
        lblTB.Text = Format(CTIK, "##0")
        lblBD.Text = Format(MyD, "####0.00")
        ' The selected player's label turns yellow while that player still owes money, and sky
        ' blue otherwise.
        If Not One Then lblED0.ForeColor = IIf(Module1.Mydue((SelectedRecord), False) > 0, Color.Yellow, Color.SkyBlue)

        Exit Sub

LocalErr:   ErrorNotice(Err.Number, "UpList2")
        Resume Next

    End Sub
    Private Sub txtED_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtED.Click
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtED_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtED.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter and Esc are swallowed and move focus to picGuard, which raises Leave and runs
        ' WrapBreakBought. Any non-digit except Backspace is rejected with only a beep, with no
        ' message.
        If KeyAscii = 13 Or KeyAscii = 27 Then
            KeyAscii = 0
            picGuard.Focus()
        ElseIf ((KeyAscii < 48) Or (KeyAscii > 57)) And (KeyAscii <> 8) Then
            KeyAscii = 0
            Beep()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtED_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtED.Leave
        Call WrapBreakBought()
    End Sub
End Class
