' Shows one player's buy-back choice and records the answer on the main bracket form, Pool. The
' player is read from the global LoserToBB when the form is built, along with that player's
' partner. Load then writes the captions for either a CHIP buy-back (CHIPBBack set and
' ProcessingCHIPBB above -1) or a cash buy-back. Accepting records the payment through Pool and,
' in CHIP mode, adds chips. A cash decline blocks the player's bracket slot and marks a bracket
' change, while a CHIP decline only closes. Each completed decision ends in Close, and FormClosing
' passes the form to DisposeLater.
Option Explicit On

Public Class frmBuyBack
    Dim MyAlias As String = ""
    Dim LoadingBB As Boolean
    ''' <summary>
    ''' Appended to the purchase confirmation and to the cash decline confirmation; the CHIP decline
    ''' uses its own wording instead.
    ''' </summary>
    Dim WarnUndoing As String = vbCrLf & vbCrLf & "(****THIS ACTION CANNOT BE REVERSED****)"
    ''' <summary>
    ''' Read once, when the form is constructed, so LoserToBB must be set before New; later changes
    ''' to LoserToBB do not move this window to another player.
    ''' </summary>
    Dim PlayerDeciding As Short = LoserToBB
    ''' <summary>
    ''' Used only by the cash decline path, to settle the deciding player's match in the partner's
    ''' favour.
    ''' </summary>
    Dim PlayerVSDeciding As Short = Pool.Partner(PlayerDeciding)

    Private Sub frmBuyBack_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub
    Private Sub frmBuyBack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        LoadingBB = True

        ' Trimmed so it can match the trimmed TPlayName entries below even if either side has
        ' padding.
        MyAlias = Trim(Pool.PlayRoot(PlayerDeciding).Text)

        ' Centres horizontally over Pool and sits a third of the way down Lheight; e.g. Pool.Left
        ' 100, Pool.Width 1000, Width 400 gives Left 400, and Lheight 900 with Height 300 gives
        ' Top 200.
        Me.Left = CInt(Pool.Left + (Pool.Width - Me.Width) / 2)
        Me.Top = CInt((Lheight - Me.Height) / 3)
        ' Keeps the title bar on screen when the form is taller than Lheight.
        If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / " & Pool.PlayRoot(PlayerDeciding).Text & "'s Buy-Back Options"

        Dim P As Short = 1
        If Tour.TRanMan = 4 Then 'R0 alias, no BYE nor vacants exist
            If ProcessingCHIPBB > -1 Then
                lblPlayBB.Text = "Team " & MyAlias & vbCrLf & "is OUT-OF-" + "CHIP" + vbCrLf & "*" & DolSign & CStr(CInt(Tour.Flow)) + " BUY-BACK OPTION*"
            Else
                lblPlayBB.Text = UCase(Tour.Tname) & vbCrLf & "Team " & MyAlias
            End If
        ElseIf Tour.TRanMan <> 4 Then 'singles or doubles, R1 alias
            ' Scans entries 1 to 128, stopping at the first zero ID or the first alias match; if
            ' nothing matches, lblPlayBB keeps its designer text.
            Do While Tour.TPlayNameMainID(P) <> 0 'prevents zero (Bye) and null (vacants) if there are no aliases at R1
                If Trim(Tour.TPlayName(P)) = MyAlias Then
                    If ProcessingCHIPBB > -1 Then
                        lblPlayBB.Text = MyAlias & " is OUT-OF-" + "CHIP" + vbCrLf & "(" & Tour.TPlayFullName(P) & ")" & vbCrLf & "*" & DolSign & CStr(CInt(Tour.Flow)) + " BUY-BACK OPTION*"
                    Else
                        lblPlayBB.Text = UCase(Tour.Tname) & vbCrLf & MyAlias & vbCrLf & "(" & Tour.TPlayFullName(P) & ")"
                    End If
                    Exit Do
                End If
                P += 1
                If P = 129 Then Exit Do
            Loop

        End If
        Dim Botsarme As String
        ' Same CHIP-mode test as in the click handlers, so captions and actions always agree on
        ' the mode.
        If CHIPBBack = True And ProcessingCHIPBB > -1 Then
            lblTop.Text = "CHIP Buy-Back Options"
            ButDec.TextAlign = ContentAlignment.TopCenter
            ButDec.Text = "No Thank You" & vbCrLf & "I'm done!"
            ButDec.Image = Pool.PoolChipDead
            butClose.Text = "NOT SURE YET"
            If Tour.TRaceArr(3, 9) = 1 Then
                Botsarme = "  To delay the decision, hit " + Chr(34) + "NOT SURE YET" + Chr(34) + " and follow instructions.  If no decision is made prior to the next Commit/Shuffle action, a final NO is registered by default.  Players buying-back are shown in blue.  The " + Chr(34) + "Buy-Back" + Chr(34) + " pot is shown at the top, click-it or check the Log for by-player detail."
            Else
                Botsarme = "  To delay the decision, hit " + Chr(34) + "NOT SURE YET" + Chr(34) + " and the match will remain at " + Chr(34) + "Commit" + Chr(34) + " stage.  Players taking the buy-back are shown in blue.  The accumulating " + Chr(34) + "Buy-Back" + Chr(34) + " pot is shown at the top, click-it or check the Log for by-player detail."
            End If
            labBBoption.Visible = True
            SkipCode = True
            ' 0 shows ProcessingCHIPBB as the already computed chip count, 1 offers a single chip;
            ' any other value leaves butBB and labDelay with their designer text.
            Select Case Tour.TRaceArr(3, 16)
                Case 0 '50% case above
                    butBB.Text = "Pay " & DolSign & CStr(CInt(Tour.Flow)) & " and receive 50% more (" & CStr(ProcessingCHIPBB) & ")" & vbCrLf & " additional chip(s)"
                    ' ShortVar(19) only changes the wording; the number shown is whatever
                    ' ProcessingCHIPBB already holds.
                    If Newset.ShortVar(19) = 1 Then 'round up
                        labBBoption.Text = "50% CHIPS Buy-Back" & vbCrLf & "(Rounded UP)"
                        labDelay.Text = MyAlias & " will received " & CStr(ProcessingCHIPBB) & " extra CHIP, which is 50% the quantity issued prior to the buy-back, rounded UP." & Botsarme
                    Else 'round down or plain divided by 2
                        labBBoption.Text = "50% CHIPS Buy-Back" & vbCrLf & "(Rounded DOWN)"
                        labDelay.Text = MyAlias & " will received " & CStr(ProcessingCHIPBB) & " extra CHIP, which is 50% the quantity issued prior to the buy-back, rounded DOWN, with a minimum of 1." & Botsarme
                    End If
                Case 1 '1 do-or-die case above
                    labBBoption.Text = "ONE extra Do-or-Die CHIP"
                    butBB.Text = "Pay " & DolSign & CStr(CInt(Tour.Flow)) & " and receive" & vbCrLf & "ONE Do-or-Die" & vbCrLf & "additional chip"
                    labDelay.Text = MyAlias & " will received ONE last do-or-die chip." + Botsarme
            End Select
            SkipCode = False
        Else ' dealing with cash buy-back (always single cash only)

            lblTop.Text = "Buy-Back Options"

            labDelay.Text = "If the decision is delayed, you can re-open this window at any time by right-clicking " + Pool.PlayRoot(PlayerDeciding).Text + "'s current position in the bracket, and selecting menu-item " + Chr(34) + "Buy-Back Options…" + Chr(34) + ".   Seldato will not allow any further match to proceed with " + Pool.PlayRoot(PlayerDeciding).Text + " until the Buy-Back is answered."
            butBB.Text = MyAlias & "," & vbCrLf & "pay the " & DolSign & CStr(CInt(Tour.Flow)) & " Buy-Back" & vbCrLf & "and keep COMPETING"
            ButDec.Text = MyAlias & "," & vbCrLf & "decline the Buy-Back" & vbCrLf & "and be ELIMINATED"
            butClose.Text = "Close"
            labBBoption.Visible = False
        End If

        ' lblWhatBB appears whenever a message is pending; clicking it appends that same message
        ' to its explanation.
        If BBuyYetFalseMess <> "" Then 'full solution decisions off until buy-back answers
            Me.lblWhatBB.Visible = True
        End If
        ' In a CHIP simulation the purchase is taken at once, and butBB_Click skips its
        ' confirmation when RunningCHIPsim is set.
        If RunningCHIPsim Then
            butBB_Click(sender, e)
        End If

        Exit Sub

ErrHandler:
        ' Resume Next carries on after the failing statement, so one bad caption still lets the
        ' form open.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub
    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        ' Only this path clears LoserToBB; the buy and decline handlers close without resetting
        ' it.
        LoserToBB = 0 'processing done
        ' The reminder appears only when the button is in its CHIP "NOT SURE YET" role and
        ' TRaceArr(3, 9) is set.
        If Tour.TRaceArr(3, 9) And butClose.Text = "NOT SURE YET" Then
            RC = MsgBox("To bring back the " + Chr(34) + "Buy-Back" + Chr(34) + " decision window, right-click the match, and select the 1st menu item.  The window will popup following " + Chr(34) + "Save" + Chr(34) + "." + vbCrLf + vbCrLf + "IMPORTANT: If no decision is made prior to the next Commit/Shuffle action leading to the next round, a final NO is registered by default.", , GameName)
        End If

        Close()

    End Sub

    Private Sub butBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBB.Click
        ' Shown before the modal confirmation so the hint stays up while the user decides; a
        ' cancel hides it again.
        labB.Visible = True
        labD.Visible = False

        If Not RunningCHIPsim Then
            RC = MsgBox("Please confirm " & Pool.PlayRoot(PlayerDeciding).Text & " is buying the Buy-Back option." & WarnUndoing, MsgBoxStyle.OkCancel, GameName)
            If RC = MsgBoxResult.Cancel Then
                labB.Visible = False
                Exit Sub
            End If
        End If


        ' Runs before any chip change, so the payment is on record even in CHIP mode.
        Pool.RecordBuyBackPayment(PlayerDeciding, False)

        Dim ChipBuyBack As Boolean = CHIPBBack = True And ProcessingCHIPBB > -1
        If ChipBuyBack Then
            Select Case Tour.TRaceArr(3, 16)
                Case 0 '50% case above
                ' Do-or-die forces exactly one chip whatever count was computed, while case 0
                ' keeps the count shown in the caption.
                Case 1 '1 do-or-die case 
                    ProcessingCHIPBB = 1
            End Select
            ' Called only when the CHIP flags were set on entry, so a cash purchase never adds
            ' chips.
            Pool.AddRemChip(PlayerDeciding, True, False, False, True)
        End If

        ' Blue marks buyers in CHIP mode, as both explanation texts in Load describe, and under
        ' the TRaceArr(3, 9) setting. AddRemChip clears ProcessingCHIPBB, so the mode is read before it.
        If Tour.TRaceArr(3, 9) = 1 Or ChipBuyBack Then Pool.PlayRoot(PlayerDeciding).ForeColor = Color.Blue

        ' Both choices are disabled first so the decision cannot be repeated while Pool refreshes.
        ButDec.Enabled = False : butBB.Enabled = False
        Pool.LbLTemp(Trim(Pool.PlayRoot(PlayerDeciding).Text) + " bought the Buy-Back")
        Pool.UpdateStatus(False, False, False)
        Close()
    End Sub

    Private Sub ButDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDec.Click

        labD.Visible = True
        labB.Visible = False
        ' Informational only: the OK-only notice appears when Tsingle is not 5 and Pool's imaPay
        ' is visible, and the confirmation below follows either way.
        If Not Tour.Tsingle = 5 And Pool.imaPay.Visible Then
            RC = MsgBox("The first " + Chr(34) + "DECLINED" + Chr(34) + " Buy-Back removes the Late-Entry option.  You may hit " + Chr(34) + "Close" + Chr(34) + " and record the DECLINE decision later when you no longer accept " + Chr(34) + "Late-Entry" + Chr(34) + " for this tournament.  Your call, a confirmation follows..." + vbCrLf + vbCrLf + "(ACCEPTING the Buy-Back does not affect the Late-Entry option)", , GameName)
        End If

        If CHIPBBack = True And ProcessingCHIPBB > -1 Then
            RC = MsgBox("Please confirm " & Pool.PlayRoot(PlayerDeciding).Text & " is declining the CHIP Buy-Back option and will be ELIMINATED..." + vbCrLf + vbCrLf + "(This action is final once the match is " + Chr(34) + "Committed" + Chr(34) + ".)", MsgBoxStyle.OkCancel, GameName)
        Else
            RC = MsgBox("Please confirm " & Pool.PlayRoot(PlayerDeciding).Text & " is declining the Buy-Back option..." & WarnUndoing, MsgBoxStyle.OkCancel, GameName)
        End If
        If RC = MsgBoxResult.Cancel Then
            labD.Visible = False
            Exit Sub
        End If

        ' A CHIP decline only closes: the next Commit eliminates the player (Pool.ChipDefaultNo), as confirmed above.
        If CHIPBBack = True And ProcessingCHIPBB > -1 Then
            Close()
            Exit Sub
        End If

        ' Held True across the slot changes and cleared just before UpdateStatus.
        SkipVirginCheck = True

        ' Only these two scheme colours change the bracket; any other back colour just logs,
        ' refreshes status and marks a bracket change.
        If Pool.PlayRoot(PlayerDeciding).BackColor = SchemeCol(3) Then 'resigned in advance case
            Pool.SetRoot(PlayerDeciding, 6) 'blocking designation
            ' The -2 score is written against the player's game ID, and UpTime copies it into the
            ' winner data sets.
            Tour.TWinScore(Pool.GameID(PlayerDeciding, True)) = -2
            Pool.UpTime() 'refresh winner data sets to arrays (TWinScore)
        ElseIf Pool.PlayRoot(PlayerDeciding).BackColor = SchemeCol(2) Then
            Pool.DecWinnerByNoBBack(PlayerVSDeciding) 'must be BEFORE the following as Players1 collection is effected in DecWinnerByNoBBack
            Pool.SetRoot(PlayerDeciding, 6) 'blocking designation
            Tour.TWinScore(Pool.GameID(PlayerDeciding, True)) = -2
            Pool.UpTime() 'refresh winner data sets to arrays (TWinScore)
        End If
        Pool.LbLTemp(Trim(Pool.PlayRoot(PlayerDeciding).Text) + " declined Buy-Back")
        ButDec.Enabled = False : butBB.Enabled = False
        SkipVirginCheck = False
        Pool.UpdateStatus(False, False, False)

        ' Runs on every cash decline, whether or not a slot was blocked.
        Pool.BracketChange() 'with BB assigned its a bracket change
        Close()
    End Sub

    Private Sub ButDec_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButDec.MouseEnter
        labD.Visible = True
    End Sub

    Private Sub ButDec_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButDec.MouseLeave
        labD.Visible = False
    End Sub

    Private Sub butBB_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBB.MouseEnter
        labB.Visible = True
    End Sub

    Private Sub butBB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBB.MouseLeave
        labB.Visible = False
    End Sub

    Private Sub lblWhatBB_Click(sender As Object, e As EventArgs) Handles lblWhatBB.Click
        ' IsTourSim only changes the wording; both variants append BBuyYetFalseMess.
        If IsTourSim Then
            RC = MsgBox("In a live event, this window comes up when a " + Chr(34) + "Buy-Back" + Chr(34) + " amount is specified in section " + Chr(34) + "Payout" + Chr(34) + " of tournament setup." & BBuyYetFalseMess, , Nothing)
        Else
            RC = MsgBox("This window comes up because you've specified a Buy-Back amount in section " + Chr(34) + "Payout" + Chr(34) + " of tournament setup." & BBuyYetFalseMess, , Nothing)
        End If
    End Sub

    Private Sub lblTop_Click(sender As Object, e As EventArgs) Handles lblTop.Click
        ' The caption doubles as the mode flag: it equals this text only after Load took the CHIP
        ' branch, so renaming it there would stop the paid list from opening.
        If lblTop.Text = "CHIP Buy-Back Options" Then
            Pool.ListPaidBB()
        End If
    End Sub
End Class
