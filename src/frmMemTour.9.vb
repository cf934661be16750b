' Validates and commits the money-related edits on the member tour form: the draw tickets a
' selected player buys, a player's withdrawal after the draw, the draw reset, the added money, and
' the entry, green and pro fees. Each edit is checked against the stored Tour record and, once
' accepted, is written into Tour at the row given by SelectedRecord. TotalDue then rebuilds the
' amount shown, and UpList2 or TourStat refresh the rest of the form. Tour.TRandoBreak tells
' whether the draw has run; ResetPBreak sets it back to zero and empties TRandoList. Errors in the
' Wrap routines go to ErrorNotice and resume at the next statement.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form

	Public WithEvents lblTotalDue As System.Windows.Forms.Label
	''' <summary>
	''' WrapFee reformats these two boxes to two decimals and commits them to Tour.TProFee and
	''' Tour.TgreenFee.
	''' </summary>
	Public WithEvents txtPro As System.Windows.Forms.TextBox
	Public WithEvents txtGreen As System.Windows.Forms.TextBox

	''' <summary>
	''' Commits txtED into TBreakBought(SelectedRecord). After the draw, only a zero is accepted,
	''' and only as a withdrawal. Before the draw, the count is capped at MaxBPOOLticket, checked
	''' against the 2500 event total and raised by the rebate rule. Every accepted path ends at
	''' ExitJl, which stores the count, recomputes the total and refreshes List2.
	''' </summary>
	Private Sub WrapBreakBought()
		' to correctly show total due
		Dim i As Short
		On Error GoTo BreakErr
		' An unchanged value exits early so no prompt or log entry appears for a mere focus
		' change.
		If SelectedRecord = 0 Then Exit Sub
		If Tour.TBreakBought(SelectedRecord) = VB.Val(txtED.Text) Then Exit Sub

		Dim Ipoint As Short
		Dim L As Short
		If Tour.TRandoBreak > 0 Then
			' break pool is locked in - we can't change the number of tickets bought unless we first reset the draw
			If VB.Val(txtED.Text) <> 0 Then
				RC = MsgBox("The " & Tour.Tweb & " ticket draw already took place, the number of tickets purchased cannot be modified unless you first reset the draw.  You may withdraw a player from the contest by zeroing his tickets bought.", MsgBoxStyle.OkOnly, GameName)
				txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))
				Exit Sub
			End If

			' Withdrawal is allowed only while the player has no winnings (zero or less).
			If Tour.TBreakWon(SelectedRecord) <= 0 Then
				' - by zeroing the tickets bought, we can allow withdrawal; this needs to be confirmed
				RC = MsgBox("Withdraw " & Trim(Tour.TPlayName(SelectedRecord)) & " from the " & Tour.Tweb & " contest?" & vbCrLf & vbCrLf & "This will improve the " & Tour.Tweb & " draw-position of all other players, and CANNOT BE UNDONE.", MsgBoxStyle.OkCancel, GameName)
				' RC 2 is Cancel, so the stored count goes back into the box.
				If RC = 2 Then
					txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))
					Exit Sub
				End If
				' The log line is put in front of TbreakWinner, so the newest event reads first.
				Tour.TbreakWinner = Trim(Tour.TPlayName(SelectedRecord)) & " withdrawn on " & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbCrLf & Trim(Tour.TbreakWinner)

				' we need to repopulate the Trandolist
				For L = 1 To 128 ' recalculate Ipoint
					If Tour.Tsex(L) > 0 Then
						For I = 1 To Tour.TBreakBought(L)
							Ipoint = Ipoint + 1
						Next I
					Else
						Exit For
					End If
				Next L

				Dim n As Short
				Dim M As Short
				n = 0
				' Compacts the list in place, keeping the order of the other players' entries.
				' With SelectedRecord 5, the list 2,5,2,3,5 becomes 2,2,3,0,0.
				For M = 1 To Ipoint

					If Tour.TRandoList(M) <> SelectedRecord Then
						n = n + 1
						Tour.TRandoList(n) = Tour.TRandoList(M)
					End If

				Next M
				' Zeroes the tail left behind by the removed entries.
				For I = n + 1 To Ipoint
					Tour.TRandoList(I) = 0
				Next I
			Else
				RC = MsgBox("The " & Tour.Tweb & " ticket draw took place, and " & Trim(Tour.TPlayName(SelectedRecord)) & " already cashed in " & DolSign & Format(Tour.TBreakWon(SelectedRecord), "0.00") & ", the number of tickets purchased can not be modified." & vbCrLf & vbCrLf & "To withdraw this player from the contest, you must first clear his winnings, then zero his tickets purchase.", MsgBoxStyle.OkOnly, GameName)
				txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))
				Exit Sub

			End If
			' Skips the pre-draw checks and stores the zero typed in.
			GoTo ExitJl

		End If

		' the break pool was not drawn yet - we can change the number of tickets as long as we don't exceed the players Break Pool ticket limit & the overall limit
		If VB.Val(txtED.Text) > MaxBPOOLticket Then
			RC = MsgBox("The maximum tickets that can be purchased is " & CStr(MaxBPOOLticket) & ".  Adjusting value...", MsgBoxStyle.OkOnly, GameName)
			txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))
			txtED.Text = CStr(MaxBPOOLticket)
		End If

		' count tickets sold to other players
		Dim TicketsSold As Short

		' Each record up to List2's count but the selected one adds its bought tickets, and every
		' record adds the number held in characters 26 to 30 of TWagerCity.
		TicketsSold = 0
		With frmtour.List2
			For L = 1 To .Items.Count
				TicketsSold = TicketsSold + (IIf(L = SelectedRecord, 0, Tour.TBreakBought(L)) + VB.Val(Mid(Tour.TWagerCity(L), 26, 5)))
			Next
		End With

		' Example: 2490 tickets already logged plus 20 requested makes 2510, so the request is
		' refused and the stored count is restored.
		If VB.Val(txtED.Text) + TicketsSold > 2500 Then
			RC = MsgBox("A total of 2500 paid + participation tickets can be issued per event. " & CStr(TicketsSold) & " are currently logged.  This purchase would exceed the limit.", MsgBoxStyle.OkOnly, GameName)
			txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))
			Exit Sub
		End If

		Dim really_I As Short
		' The rebate bump applies only while TRaceArr(3,11) is 0 and TBreakFee is 1.
		If Tour.TRaceArr(3, 11) = 0 Then
			' Competitor Has Not Placed
			If (Tour.TBreakFee = 1) Then
				' $ per ticket fixed
				really_I = 0
				' flag to see if any special condition exist
				Select Case VB.Val(txtED.Text)
					' A count one short of a multiple of 6 is raised to that multiple. For 11, the
					' count becomes 12, and the message quotes Fix(11/5)*5 = 10 as the cost.
					Case 5
						really_I = 6
					Case 11
						really_I = 12
					Case 17
						really_I = 18
					Case 23
						really_I = 24
				End Select
				If really_I > 0 Then
					RC = MsgBox("Based on the rebate structure for " & DolSign & "1 ticket (6 for " & DolSign & "5), " & Trim(Tour.TPlayName(SelectedRecord)) & " can get " & CStr(really_I) & " tickets for the same " & DolSign & Format(Fix(VB.Val(txtED.Text) / 5) * 5, "0.00") & ", updating...", MsgBoxStyle.OkOnly, GameName)
					txtED.Text = CStr(really_I)
				End If
			End If
		End If

ExitJl:
		' Val of blank text gives 0, so an emptied box stores zero tickets.
		Tour.TBreakBought(SelectedRecord) = CShort(VB.Val(txtED.Text))
		TotalDue()
		UpList2(False)
		Exit Sub

BreakErr:
		Call ErrorNotice(Err.Number, "WrapBreakBought")
		' Resume Next continues after the statement that failed, so the later steps still run.
		Resume Next

	End Sub

	''' <summary>
	''' Resets the draw only after it has taken place, with a stronger warning when winnings are
	''' already registered.
	''' </summary>
	Private Sub lblResetPB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResetPB.Click

		If Tour.TRandoBreak = 0 Then
			RC = MsgBox("The draw did not took place yet.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If


		If Pool.RTcurrentBPWins(True) > 0 Then
			' break pool winnings were already registered. are you sure?
			RC = MsgBox("Some " & Tour.Tweb & " winnings are already registered!! If these winnings are legitimate, ensure you have a hard-copy report of this " & Tour.Tweb & " contest before resetting." & vbCrLf & vbCrLf & "CONTINUE WITH RESET?", MsgBoxStyle.YesNo, GameName)
		Else
			RC = MsgBox("Reset the " & Tour.Tweb & " draw?", MsgBoxStyle.YesNo, GameName)
		End If

		' RC 7 is No.
		If RC = 7 Then Exit Sub

		Call ResetPBreak()
	End Sub

	Private Sub lblPBprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPBprint.Click, LinkBPreport.LinkClicked
		' Printing requires either the tour lock or chkBP to be checked.
		If Tour.Tlock = False And chkBP.Checked = False Then
			RC = MsgBox("You must hit the ""Padlock"" in section 10 and lock the option-panel prior to printing the " & Tour.Tweb & " status.", MsgBoxStyle.OkOnly, GameName)
		Else
			picGuard.Focus()
			frmPrint.SetItems(7)
		End If

	End Sub

	Private Sub labPBdraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labPBdraw.Click
		Call RandoBreak()
	End Sub

	''' <summary>
	''' Clearing TRandoList and setting TRandoBreak to 0 sends WrapBreakBought back to its pre-draw
	''' path. The reset is logged and UpdatePBreak is called only when NewBP is set.
	''' </summary>
	Private Sub ResetPBreak()

		Array.Clear(Tour.TRandoList, 0, Tour.TRandoList.Length)
		Tour.TRandoBreak = 0
		lblBC.Text = CStr(Tour.TRandoBreak)

		If NewBP = True Then
			Tour.TbreakWinner = Tour.Tweb & " reset on " & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbCrLf & Trim(Tour.TbreakWinner)
			UpdatePBreak(False)
		End If

		RC = MsgBox(Tour.Tweb & " draw has been reset.", MsgBoxStyle.OkOnly, GameName)
	End Sub

	''' <summary>
	''' Sums TPlayFeePaid at SelectedRecord+128, the ticket cost from RTticketCost, the entry fee
	''' and the green fee. It adds the pro fee once when Ispro holds, and once more when Tsex is 1
	''' and TlastUpload is 1. It also builds the ticket info label, which stays empty unless
	''' BreakPool is 1.
	''' </summary>
	Sub TotalDue()
		Dim PoolBuy As Double

		PoolBuy = 0

		If SelectedRecord > 0 Then
			PoolBuy = Pool.RTticketCost(Tour.TBreakBought(SelectedRecord), False, False, False, True)

			lblTotalDue.Text = Format(Tour.TPlayFeePaid(SelectedRecord + 128) + PoolBuy + Tour.TentryFee + Tour.TgreenFee + IIf(Ispro(SelectedRecord, 0, 0), Tour.TProFee, 0) + IIf((Tour.Tsex(SelectedRecord) = 1) And (Tour.TlastUpload = 1), Tour.TProFee, 0), "###0.00")

			' Resyncs the box with the stored count, so the box always shows the committed value.
			txtED.Text = CStr(Tour.TBreakBought(SelectedRecord))

			If Tour.BreakPool = 1 Then
				If Tour.TBreakFee = 0 Then
					labBPinfo.Text = Tour.Tweb & " ticket cost not set."
				Else

					If Tour.TBreakBought(SelectedRecord) > 0 Then
						labBPinfo.Text = Tour.Tweb & ": " & Format(PoolBuy, "$0") & " /" & DetailStr
					Else
						labBPinfo.Text = Tour.Tweb & " ticket sold at" & DetailStr
					End If

				End If

			Else
				labBPinfo.Text = ""
			End If

		Else
			' Built static info - no selected player
			If Tour.BreakPool = 1 Then
				If Tour.TBreakFee = 0 Then
					labBPinfo.Text = Tour.Tweb & " ticket cost not set."

				Else

					PoolBuy = Pool.RTticketCost(0, False, False, False, True)

					labBPinfo.Text = Tour.Tweb & " ticket sold at" & DetailStr
				End If

			Else
				labBPinfo.Text = ""

			End If

		End If

	End Sub

	''' <summary>
	''' Commits txtAdded to Tour.Tadded, asking for confirmation when players are listed and payouts
	''' are automatic.
	''' </summary>
	Private Sub WrapAdded()

		On Error GoTo ErrForgive
		Dim ErrMom As Short
		Dim temp As Double

		' If the value is unchanged, the box is only reformatted.
		If Tour.Tadded = Pool.FixC(txtAdded.Text) Then
			txtAdded.Text = Format(Pool.FixC(Tour.Tadded), "###0.00")
			Exit Sub
		End If

		If List2.Items.Count > 0 And Tour.TpayManual = False Then

			If Tour.Tstatus = 0 Then
				RC = MsgBox("Some player have already register, are you sure you want To change the money added To " & Format(Pool.FixC(txtAdded.Text), "####0.00") & "?", MsgBoxStyle.YesNo, GameName)
			Else
				If Tour.Tclose = False Then
					' temp is the old amount minus the new one, so a negative value means money is
					' being added. From 100 to 150 gives -50, and the prompt reads "adding 50.00".
					temp = Tour.Tadded - Pool.FixC(txtAdded.Text)
					If temp < 0 Then
						RC = MsgBox("You are adding an amount Of " & Format(Math.Abs(temp), "####0.00") & " to the current prizes while the tournament is in progress.  Continue?" & vbCrLf & vbCrLf & "Total money added previously: " & Format(Pool.FixC(Tour.Tadded), "####0.00") & vbCrLf & "New total money added amount: " & Format(Pool.FixC(txtAdded.Text), "####0.00"), MsgBoxStyle.YesNo, GameName)
					Else
						RC = MsgBox("You are deducting an amount Of " & Format(Math.Abs(temp), "####0.00") & " to the current prizes while the tournament is in progress.  Continue?" & vbCrLf & vbCrLf & "Total money added previously: " & Format(Pool.FixC(Tour.Tadded), "####0.00") & vbCrLf & "New total money added amount: " & Format(Pool.FixC(txtAdded.Text), "####0.00"), MsgBoxStyle.YesNo, GameName)
					End If
				End If
			End If

			' RC 7 is No, so the box is restored from Tour.Tadded and nothing is committed.
			If RC = 7 Then
				txtAdded.Text = Format(Pool.FixC(Tour.Tadded), "###0.00")
				If Visible Then picGuard.Focus()
				System.Windows.Forms.Application.DoEvents()
				Exit Sub
			End If
		End If

		Tour.Tadded = Pool.FixC(txtAdded.Text)
		If Tour.Tadded > -1 Then
			' A blank or zero entry is stored as 0 and written back as 0.00.
			If (Trim(txtAdded.Text) = "") Or (Pool.FixC(Trim(txtAdded.Text)) = 0) Then
				Tour.Tadded = 0
				txtAdded.Text = Format(Pool.FixC(Tour.Tadded), "####0.00")
			Else
				Tour.Tadded = Pool.FixC(txtAdded.Text)
			End If
		End If

		Call TourStat()
		' Players are advised only when no tour is loading, the status is 0 and payouts are not
		' manual.
		If LoadingTour = False And Tour.Tstatus = 0 And Tour.TpayManual = False Then
			Call AdvisePlayer(False)
		End If

Exitbloc:
		Exit Sub
ErrForgive:
		ErrMom = Err.Number
		Call ErrorNotice(ErrMom, "WrapAdded")
		Resume Next
	End Sub

	''' <summary>
	''' Commits the entry, green and pro fee boxes. Push forces the work even when no fee changed
	''' and switches the prompt to the Pro-criteria wording. PushHard skips both confirmation
	''' prompts.
	''' </summary>
	Sub WrapFee(Optional ByRef Push As Boolean = False, Optional ByRef PushHard As Boolean = False)

		Dim ErrMom As Short
		Dim NothingChanged As Boolean

		On Error GoTo ErrForgive

		' The boxes are normalized first, so the comparisons below use two-decimal text.
		If Trim(txtFee.Text) <> "" Then txtFee.Text = Format(VB.Val(txtFee.Text), "###0.00")
		txtGreen.Text = Format(VB.Val(txtGreen.Text), "###0.00")
		txtPro.Text = Format(VB.Val(txtPro.Text), "###0.00")

		NothingChanged = True

		If Tour.TentryFee = Pool.FixC(txtFee.Text) Then
			txtFee.Text = Format(Pool.FixC(Tour.TentryFee), "###0.00")
		Else
			NothingChanged = False
		End If
		If Tour.TgreenFee = Pool.FixC(txtGreen.Text) Then
			txtGreen.Text = Format(Pool.FixC(Tour.TgreenFee), "###0.00")
		Else
			NothingChanged = False
		End If
		If Tour.TProFee = Pool.FixC(txtPro.Text) Then
			txtPro.Text = Format(Pool.FixC(Tour.TProFee), "###0.00")
		Else
			NothingChanged = False
		End If

		' With no change and no Push, nothing runs. A fee still at -1 with a blank box also exits.
		If NothingChanged And Push = False Then
			Exit Sub
		ElseIf Tour.TentryFee = -1 And Trim(txtFee.Text) = "" Then
			' return from hitting a member status change
			Exit Sub
		End If

		txtPro.Enabled = True
		txtGreen.Enabled = True
		txtPro.BackColor = System.Drawing.Color.White
		txtGreen.BackColor = System.Drawing.Color.White

		If PushHard = False Then
			If List2.Items.Count > 0 And Push = True Then
				RC = MsgBox("Some player have already register, are you sure you want To modify the Pro criteria?", MsgBoxStyle.YesNo, GameName)
				If RC = 7 Then
					txtFee.Text = Format(Tour.TentryFee, "###0.00")
					txtGreen.Text = Format(Tour.TgreenFee, "###0.00")
					txtPro.Text = Format(Tour.TProFee, "###0.00")
					If Visible Then picGuard.Focus()
					System.Windows.Forms.Application.DoEvents()
					Exit Sub
				End If
			End If
			If List2.Items.Count > 0 And Push = False Then
				RC = MsgBox("Some player have already register, are you sure you want To modify the fees?", MsgBoxStyle.YesNo, GameName)
				If RC = 7 Then
					txtFee.Text = Format(Tour.TentryFee, "###0.00")
					txtGreen.Text = Format(Tour.TgreenFee, "###0.00")
					txtPro.Text = Format(Tour.TProFee, "###0.00")
					If Visible Then picGuard.Focus()
					System.Windows.Forms.Application.DoEvents()
					Exit Sub
				End If
			End If
		End If

		' An entry fee never set (-1) is kept while its box is blank.
		If Tour.TentryFee > -1 Or Trim(txtFee.Text) <> "" Then
			If (Trim(txtFee.Text) = "") Or (Pool.FixC(Trim(txtFee.Text)) = 0) Then
				Tour.TentryFee = 0
				txtFee.Text = Format(Tour.TentryFee, "###0.00")
			Else
				Tour.TentryFee = Pool.FixC(txtFee.Text)
			End If
		End If

		Tour.TProFee = Pool.FixC(txtPro.Text)
		Tour.TgreenFee = Pool.FixC(txtGreen.Text)
		' Refreshes the selected player's fee, pro, rating and total labels. TotalDue then
		' overwrites lblTotalDue with its own sum.
		If SelectedRecord > 0 Then
			lblPfee.Text = Format(Tour.TentryFee, "###0.00")
			ProMe = Ispro(SelectedRecord, 0, 0)
			lblPro.Text = Format(IIf(ProMe, Tour.TProFee, 0) + IIf((Tour.Tsex(SelectedRecord) = 1) And (Tour.TlastUpload = 1), Tour.TProFee, 0), "###0.00")
			lblRating.Text = Pool.RTskillRankToShow(SelectedRecord, "", False, False, False, False)
			lblMemFargo.Text = Pool.RTskillRankToShow(SelectedRecord, "", True, False, True, False)
			panMemFargo.Visible = FarGOenabled
			lblGreen.Text = Format(Tour.TgreenFee, "###0.00")
			lblTotalDue.Text = Format(Pool.RTticketCost(Tour.TBreakBought(SelectedRecord), False, False, False, False) + Tour.TentryFee + Tour.TgreenFee + IIf(Ispro(SelectedRecord, 0, 0), Tour.TProFee, 0) + IIf((Tour.Tsex(SelectedRecord) = 1) And (Tour.TlastUpload = 1), Tour.TProFee, 0), "###0.00")
			TotalDue()
		End If
ExitArraStupidArray:
		' UpList2 and TourStat run only when at least one fee changed.
		If NothingChanged Then GoTo ExitBlock
		Call UpList2(True)
		Call TourStat()
ExitBlock:
		Exit Sub
ErrForgive:
		' Error 5 is resumed silently, without a notice.
		If Err.Number = 5 Then Resume Next
		ErrMom = Err.Number
		Call ErrorNotice(ErrMom, "WrapFee")
		Resume Next
	End Sub

	Private Sub txtFee_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFee.Click
		' Selects the whole text so that typing replaces it.
		SendKeys.Send("{home}+{End}")
	End Sub

	Private Sub txtFee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFee.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Whichever of period or comma is typed is swapped to the separator selected by Comma.
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Comma = False And KeyAscii = 44 Then
			KeyAscii = 46
		End If
		' Enter or Escape commits the fees, then moves to the green box with its text selected.
		If KeyAscii = 13 Or KeyAscii = 27 Then
			Call WrapFee()
			txtGreen.Focus()
			SendKeys.Send("{home}+{End}")
		Else
			' Allows digits (48 to 57), period, comma and backspace; any other key is blanked.
			If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8) Then
				RC = MsgBox("Only Digits And the Decimal separator are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
				KeyAscii = 0
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' A key reduced to 0 is marked handled, so the box never receives it.
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
	End Sub

End Class
