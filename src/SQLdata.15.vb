' Shows one roster slot of the open tournament as a player card, and writes the user's edits to
' seeding, money paid, extra charges and bought tickets back into the Tour arrays. PanCardLine is
' the shared state: IsSigned sets it to the matching slot or to 0, and every later handler reads
' and writes Tour entries at that index, so IsSigned and then LoadCard must run before any edit.
' When IsTourUp is true, each change is copied to the matching control or list row on frmtour.
' TotalDue is rerun after every money or ticket change, and SkipCode stops handlers from reacting
' to values set in code.
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when Malias equals a trimmed TPlayName, checking slots from 1 until Tsex is not
    ''' positive or slot 128 is passed. Without TellOnly, a match sets PanCardLine and picCard.Tag,
    ''' tints cmdRegister and selects the player on frmtour. With TellOnly, it jumps out at once, so
    ''' PanCardLine stays 0.
    ''' </summary>
    Private Function IsSigned(ByVal Malias As String, Optional ByVal TellOnly As Boolean = False) As Boolean
        On Error GoTo PROC_ERR
        IsSigned = False
        Me.panFargoEdit.Visible = False
        PanCardLine = 0
        ' The roster is searched only for a real open tournament, so the function returns False
        ' under either of these two headers.
        If Me.lblSQLhead.Text <> "No Open Tournament" And Me.lblSQLhead.Text <> "Tournament Simulation" Then
            Dim i As Short = 1
            Do While Tour.Tsex(i) > 0
                If Trim(Tour.TPlayName(i)) = Malias Then
                    IsSigned = True
                    If TellOnly Then GoTo PROC_EXIT
                    Me.cmdRegister.BackColor = Color.FromArgb(255, 128, 128)
                    PanCardLine = i
                    Me.picCard.Tag = PanCardLine
                    If IsTourUp() Then
                        frmtour.List2.SelectedIndex = frmtour.GetList2Num(Malias)
                        frmtour.List2.TopIndex = frmtour.List2.SelectedIndex
                        frmtour.List2Select()
                    End If
                    GoTo PROC_EXIT
                End If
                i += 1
                ' The roster holds at most 128 slots, so the scan also stops after slot 128 even
                ' if every slot is filled.
                If i > 128 Then Exit Do
            Loop
            Me.cmdRegister.BackColor = Color.FromArgb(224, 224, 224)
            Me.picCard.Tag = 0
        End If
PROC_EXIT:
        If SQLloading Then Exit Function
        If IsSigned Then
            Me.lblFargoBase.Text = Pool.RTskillRankToShow(PanCardLine, "", True, False, True, False)
            If Not FarGOenabled Then Exit Function
            If FromBlueCard Then
                Me.panFargoEdit.Visible = False
                Exit Function
            End If
            Me.panFargoEdit.Visible = True
            Exit Function
        End If
        Me.lblFargoBase.Text = ""
        Exit Function
PROC_ERR:
        ' Error 91 jumps back to PROC_EXIT so the label and panel are still updated. Any other
        ' error leaves with whatever IsSigned already held.
        If Err.Number = 91 Then Resume PROC_EXIT
        Exit Function
    End Function

    Private Sub chkSeed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSeed.CheckedChanged
        If SkipCode Then Exit Sub
        ' After the draw, the box is reset to the stored seed. SkipCode is set around that so this
        ' handler does not run again.
        If Tour.Tstatus > 0 Then
            SkipCode = True
            Me.chkSeed.Checked = Tour.Tseeded(PanCardLine)
            SkipCode = False
            RC = MsgBox("The draw already took place.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        Tour.Tseeded(PanCardLine) = Me.chkSeed.Checked
        If IsTourUp() Then
            ' List2 indexes from 0 while roster slots start at 1, so slot n is row n - 1.
            frmtour.List2.Items(PanCardLine - 1) = Pool.List2Adding(PanCardLine)
            SkipCode = True
            frmtour.chkSeed.Checked = Me.chkSeed.Checked
            SkipCode = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving either money box commits both of them.
    ''' </summary>
    Private Sub txtPaid_Leave(sender As System.Object, e As System.EventArgs) Handles txtPaid.Leave, txtXtra.Leave
        PaidWrap()
    End Sub
    Private Sub txtPaid_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPaid.TextChanged
        If IsTourUp() Then frmtour.txtPaid.Text = Me.txtPaid.Text
    End Sub
    Private Sub txtPaid_Click(eventSender As Object, eventArgs As EventArgs) Handles txtPaid.Click
        ' When Tsingle is 5, a click switches the amount between 0 and the total due, after the
        ' user confirms. Otherwise the box is filled with the total due and all its text is
        ' selected so it can be typed over.
        If Tour.Tsingle = 5 Then
            If Val(Me.txtPaid.Text) = Val(Me.lblTotalDue.Text) Then
                RC = MsgBox("Mark as Unpaid?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
                Me.txtPaid.Text = 0
            Else
                RC = MsgBox("Mark as Paid?", MsgBoxStyle.YesNo, GameName)
                If RC = vbNo Then Exit Sub
                Me.txtPaid.Text = Me.lblTotalDue.Text
            End If
            ' Moving the focus fires txtPaid.Leave, which commits the new value through PaidWrap.
            Me.picGuard.Focus()
        Else
            Me.txtPaid.Text = Me.lblTotalDue.Text
            SendKeys.Send("{home}+{end}")
        End If
    End Sub
    Private Sub txtPaid_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtPaid.KeyPress, txtXtra.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        On Error GoTo err_KeyPress
        ' The key is turned into the separator the Comma setting uses. For example, with Comma
        ' set, '.' (46) becomes ',' (44).
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        ' Enter, Escape and 17 commit. Moving the focus also fires Leave, so PaidWrap runs once
        ' more.
        If KeyAscii = 13 Or KeyAscii = 27 Or KeyAscii = 17 Then
            If IsTourUp() Then PaidWrap()
            Me.picGuard.Focus()
        ElseIf KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 46 Or KeyAscii = 45 Or KeyAscii = 44 Or KeyAscii = 8 Then
        Else
            ' Only digits, '.', ',', '-' and backspace are accepted. Any other key is replaced by
            ' 0 and dropped.
            RC = MsgBox("Only numerical values are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If
err_KeyPress:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' The extra charge for slot n is kept at TPlayFeePaid(n + 128). For example, slot 5 has its
    ''' payment at 5 and its extra at 133. Both boxes are rewritten with two decimals before they
    ''' are stored.
    ''' </summary>
    Private Sub PaidWrap()
        Me.txtXtra.Text = Format(Val(Me.txtXtra.Text), "###0.00")
        Tour.TPlayFeePaid(PanCardLine + 128) = Pool.FixC((Me.txtXtra.Text))
        Me.txtPaid.Text = Format(Val(Me.txtPaid.Text), "###0.00")
        Tour.TPlayFeePaid(PanCardLine) = Pool.FixC((Me.txtPaid.Text))
        TotalDue()
        If IsTourUp() Then
            frmtour.UpList2(False)
            frmtour.TourStat()
        End If
    End Sub

    ''' <summary>
    ''' Fills every card control from slot PanCardLine. An error is reported and the next line still
    ''' runs, so one bad field does not stop the rest.
    ''' </summary>
    Public Sub LoadCard()
        On Error GoTo PROC_ERR
        SkipCode = True
        Me.chkSeed.Checked = Tour.Tseeded(PanCardLine)
        SkipCode = False
        Me.lblSeq.Text = Tour.TRegisterSeq(PanCardLine)
        If Shayla Then
            ' Characters 26 to 30 of TWagerCity hold a count shown as "+n". For example, "00012"
            ' shows "+12", "00000" shows "+0", and anything else hides the label.
            If Val(Mid(Tour.TWagerCity(PanCardLine), 26, 5)) > 0 Then
                Me.lblBNR.Text = "+" & Val(Mid(Tour.TWagerCity(PanCardLine), 26, 5))
                Me.lblBNR.Visible = True
            ElseIf Mid(Tour.TWagerCity(PanCardLine), 26, 5) = "00000" Then
                Me.lblBNR.Text = "+0"
                Me.lblBNR.Visible = True
            Else
                Me.lblBNR.Text = ""
                Me.lblBNR.Visible = False
            End If
        Else
            Me.lblBNR.Text = ""
            Me.lblBNR.Visible = False
        End If
        Me.lblUnderRank.Visible = IIf(Tour.TfreeBoolean(PanCardLine), True, False)
        ' TWagerNote is padded to 35 characters so that character 35 can always be read. A "1"
        ' there means the player is checked in.
        If Len(Tour.TWagerNote(PanCardLine)) < 35 Then Tour.TWagerNote(PanCardLine) = Trim(Tour.TWagerNote(PanCardLine)).PadRight(35, " "c)
        If Mid(Tour.TWagerNote(PanCardLine), 35, 1) = "1" Then
            Me.labCheckedIn.Visible = True
            Me.labCheckedOut.Visible = False
        Else
            Me.labCheckedIn.Visible = False
            Me.labCheckedOut.Visible = True
        End If
        If Tour.Tsex(PanCardLine) = 3 Then
            Me.lblED0.Text = BTN(Trim(Tour.TPlayFullName(PanCardLine)))
        Else
            Me.lblED0.Text = Trim(Tour.TPlayFullName(PanCardLine))
        End If
        If Tour.TWorldStd(PanCardLine) > 0 Then
            Me.lblLea.Text = RTleagueC(Tour.TWorldStd(PanCardLine))
        Else
            Me.lblLea.Text = ""
        End If
        Me.lblED1.Text = "POS#" & PanCardLine
        If Tour.TRanMan = 4 Then
            Me.lblOwner1.Text = ""
            Me.lblOwner2.Text = ""
        Else
            Me.lblOwner1.Text = Trim(Tour.TCalcOwner(PanCardLine))
            Me.lblOwner2.Text = Format(Tour.TCalcAmount(PanCardLine), "####0.00")
        End If

        Me.txtED.Enabled = IIf(Tour.BreakPool = 1, True, False)
        Me.txtED.Text = Tour.TBreakBought(PanCardLine)
        Me.lblPfee.Text = Format(Tour.TentryFee, "###0.00")
        Me.lblGreen.Text = Format(Tour.TgreenFee, "###0.00")
        ProMe = Ispro(PanCardLine, 0, 0)
        ' The pro fee can be counted twice: once when Ispro is true, and again when Tsex is 1 and
        ' TlastUpload is 1. A fee of 10 would then show 20.00. TotalDue adds the fee the same way.
        Me.lblPro.Text = Format(IIf(ProMe, Tour.TProFee, 0) + IIf((Tour.Tsex(PanCardLine) = 1) And (Tour.TlastUpload = 1), Tour.TProFee, 0), "###0.00")
        Me.lblRating.Text = Pool.RTskillRankToShow(PanCardLine, "", False, False, False, False)
        If FromBlueCard Then
            Me.panFargoEdit.Visible = False
        Else
            Me.panFargoEdit.Visible = FarGOenabled
        End If

        Me.txtPaid.Text = Format(Tour.TPlayFeePaid(PanCardLine), "###0.00")
        Me.txtXtra.Text = Format(Tour.TPlayFeePaid(PanCardLine + 128), "###0.00")
        If Tour.TRanMan <> 2 Then
            Me.lblMD.Text = "N/A"
        Else
            ' A positive TManDraw is shown as a number. Zero or less shows "Draw".
            Me.lblMD.Text = IIf(Tour.TManDraw(PanCardLine) > 0, Tour.TManDraw(PanCardLine), "Draw")
        End If

        TotalDue()
        ' The name turns yellow while Mydue reports a positive amount.
        If Mydue(PanCardLine, False) > 0 Then
            Me.lblED0.ForeColor = Color.Yellow
        Else
            Me.lblED0.ForeColor = Color.SkyBlue
        End If
        NoClick = False
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub
    Private Sub txtED_Click(sender As Object, e As EventArgs) Handles txtED.Click
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtED_Enter(sender As Object, e As EventArgs) Handles txtED.Enter
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtED_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtED.Leave
        WrapBreakBought()
    End Sub
    ''' <summary>
    ''' Commits the ticket count from txtED. Nothing happens when no slot is chosen or the count did
    ''' not change. After the ticket draw (TRandoBreak &gt; 0), the only change allowed is
    ''' withdrawing a player who has won nothing, by setting the count to 0. Before the draw, the
    ''' count is capped per player and against the event total.
    ''' </summary>
    Private Sub WrapBreakBought()
        On Error GoTo PROC_ERR
        If PanCardLine = 0 Then Exit Sub
        If Tour.TBreakBought(PanCardLine) = Val(Me.txtED.Text) Then Exit Sub
        If Tour.TRandoBreak > 0 Then
            If Val(Me.txtED.Text) <> 0 Then
                RC = MsgBox("The " & Tour.Tweb & " ticket draw already took place, the number of tickets purchased cannot be modified unless you first reset the draw from tourney setup.  You may withdraw a player from the contest by zeroing his tickets bought.", MsgBoxStyle.OkOnly, GameName)
                Me.txtED.Text = Tour.TBreakBought(PanCardLine)
                Exit Sub
            End If
            If Tour.TBreakWon(PanCardLine) <= 0 Then
                RC = MsgBox("Withdraw " & Trim(Tour.TPlayName(PanCardLine)) & " from the " & Tour.Tweb & " contest?" & vbNewLine & vbNewLine &
                       "This will improve the " & Tour.Tweb & " draw-position of all other players, and CANNOT BE UNDONE.", MsgBoxStyle.OkCancel, GameName)
                If RC = vbCancel Then
                    Me.txtED.Text = Tour.TBreakBought(PanCardLine)
                    Exit Sub
                End If
                ' A timestamped withdrawal line is added at the top of the TbreakWinner text.
                Tour.TbreakWinner = Trim(Tour.TPlayName(PanCardLine)) & " withdrawn on " & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbNewLine & Trim(Tour.TbreakWinner)
                ' UpBound becomes the total tickets bought over the occupied slots, which is the
                ' length of TRandoList in use. For example, slots holding 2, 0 and 4 tickets give
                ' 6.
                Dim UpBound As Short = 0
                Dim i As Short = 1
                Dim j As Short
                Do While Tour.Tsex(i) > 0
                    j = Tour.TBreakBought(i)
                    Dim ja As Short = 1
                    Do While ja <= j
                        UpBound += 1
                        ja += 1
                    Loop
                    i += 1
                    If i > 128 Then Exit Do
                Loop
                ' Removes every entry for this player from TRandoList in place and keeps the
                ' others in order, then sets the freed tail to zero. For example, [2,1,3,1] with
                ' PanCardLine 1 becomes [2,3,0,0].
                i = 0
                For j = 1 To UpBound
                    If Tour.TRandoList(j) <> PanCardLine Then
                        i += 1
                        Tour.TRandoList(i) = Tour.TRandoList(j)
                    End If
                Next j
                For j = i + 1 To UpBound
                    Tour.TRandoList(j) = 0
                Next j
            Else
                RC = MsgBox("The " & Tour.Tweb & " ticket draw took place, and " & Trim(Tour.TPlayName(PanCardLine)) & " already cashed in " &
                             DolSign & Format(Tour.TBreakWon(PanCardLine), "0.00") & ", the number of tickets purchased can not be modified.", MsgBoxStyle.OkOnly, GameName)
                Me.txtED.Text = Tour.TBreakBought(PanCardLine)
                Exit Sub
            End If
        Else
            ' A count above MaxBPOOLticket is lowered to that maximum, and the total check below
            ' still runs.
            If Val(Me.txtED.Text) > MaxBPOOLticket Then
                RC = MsgBox("The maximum tickets that can be purchased is " & MaxBPOOLticket & ".  Adjusting value...", MsgBoxStyle.OkOnly, GameName)
                Me.txtED.Text = Tour.TBreakBought(PanCardLine)
                Me.txtED.Text = MaxBPOOLticket
            End If
            ' Sums paid tickets plus the participation count held in characters 26 to 30 of
            ' TWagerCity, over every occupied slot. This player's old paid count is left out.
            Dim TTick As Short = 0
            For i As Short = 1 To 128
                If Tour.Tsex(i) > 0 Then
                    TTick += (IIf(i = PanCardLine, 0, Tour.TBreakBought(i)) + Val(Mid(Tour.TWagerCity(i), 26, 5)))
                End If
            Next i
            ' For example, 2400 tickets already logged plus 150 entered gives 2550, which is over
            ' 2500, so the entry is refused.
            If Val(Me.txtED.Text) + TTick > 2500 Then
                RC = MsgBox("A total of 2500 paid + participation tickets can be issued per event. " & TTick & " are currently logged.  This purchase would exceed the limit.", MsgBoxStyle.OkOnly, GameName)
                Me.txtED.Text = Tour.TBreakBought(PanCardLine)
                Exit Sub
            End If

            ' With TRaceArr(3, 11) at 0 and TBreakFee at 1, an entry of exactly 5 is raised to 6,
            ' as the message describes.
            If Tour.TRaceArr(3, 11) = 0 Then
                If Tour.TBreakFee = 1 Then
                    Dim tempValue As Short = 0
                    If Val(Me.txtED.Text) = 5 Then
                        tempValue = 6
                        RC = MsgBox("Based on the rebate structure for " & DolSign & "1 ticket (6 for " & DolSign & "5), " & Trim(Tour.TPlayName(PanCardLine)) & " can get " & tempValue & " tickets for the same " & DolSign & Val(Me.txtED.Text) & "), updating...", MsgBoxStyle.OkOnly, GameName)
                        Me.txtED.Text = tempValue
                    End If
                End If
            End If
        End If
        ' The count is stored first, because TotalDue reads TBreakBought and then writes it back
        ' into txtED.
        Tour.TBreakBought(PanCardLine) = Val(Me.txtED.Text)
        TotalDue()
        If IsTourUp() Then
            frmtour.TotalDue()
            frmtour.UpList2(False)
        End If
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, "WrapBreakBought")
        Resume Next
    End Sub

    ''' <summary>
    ''' Allows only digits and backspace, and beeps on other keys. Enter, Escape or 17 move the
    ''' focus, which fires Leave and so WrapBreakBought.
    ''' </summary>
    Private Sub txtED_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtED.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Or KeyAscii = 27 Or KeyAscii = 17 Then
            Me.picGuard.Focus()
            KeyAscii = 0
        ElseIf (KeyAscii < 48 Or KeyAscii > 57) And Not KeyAscii = 8 Then
            KeyAscii = 0
            Beep()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtED_TextChanged(sender As Object, e As EventArgs) Handles txtED.TextChanged
        If IsTourUp() Then frmtour.txtED.Text = Me.txtED.Text
    End Sub

    Private Sub lblTotalDue_TextChanged(sender As Object, e As EventArgs) Handles lblTotalDue.TextChanged
        If IsTourUp() Then frmtour.lblTotalDue.Text = Me.lblTotalDue.Text
    End Sub

    ''' <summary>
    ''' Adds the extra charge, the cost of the bought tickets from Pool.RTticketCost, the entry fee,
    ''' the green fee and the pro fee or fees. For example, 5 + 10 + 20 + 15 with no pro fee gives
    ''' "50.00". Changing lblTotalDue also updates frmtour through lblTotalDue_TextChanged.
    ''' </summary>
    Private Sub TotalDue()
        If PanCardLine > 0 Then
            Me.lblTotalDue.Text = Format(Tour.TPlayFeePaid(PanCardLine + 128) +
                                     Pool.RTticketCost(Tour.TBreakBought(PanCardLine), False, False, False, False) +
                                     Tour.TentryFee + Tour.TgreenFee +
                                     IIf(Ispro(PanCardLine, 0, 0), Tour.TProFee, 0) +
                                     IIf((Tour.Tsex(PanCardLine) = 1) And (Tour.TlastUpload = 1), Tour.TProFee, 0), "###0.00")
            Me.txtED.Text = Tour.TBreakBought(PanCardLine)
        End If
    End Sub
End Class
