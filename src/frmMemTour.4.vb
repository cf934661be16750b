' Handles roster upkeep for the tournament form: removing a registered player, printing the
' roster, shuffling non-seeded players and running the pool-break ticket draw. Player data sits in
' parallel 1-based arrays on Tour, where slot n matches List2 item n-1, so removing a player
' shifts every array down one slot and renumbers draw entries that pointed past it. After each
' change, List2 is rebuilt from Pool.List2Adding. RemovePlayer, Command4_Click and RandoBreak
' first move focus to picGuard and pump messages, then check conditions with message boxes before
' changing anything. Errors go to ErrorNotice, and execution resumes at the next statement.
Option Strict Off
Option Explicit On

Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form

	Public WithEvents Timer5 As System.Windows.Forms.Timer
	Public WithEvents txtPaid As System.Windows.Forms.TextBox
	Public WithEvents txtED As System.Windows.Forms.TextBox
	Public WithEvents Frame8 As System.Windows.Forms.Panel
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	
	''' <summary>
	''' Removes the player at SelectedRecord, a 1-based roster slot. It refuses while a fee or
	''' auction result is still recorded. Ticket totals and the removed player's ticket count are
	''' read before the arrays shift, because the shift overwrites that slot.
	''' </summary>
	Private Sub RemovePlayer()
		Dim k, m, IDX, SelBought, i, j As Short
		
		On Error GoTo MyFirstErr
		
		' Pumping messages after the focus move lets events queued by the focus change run before
		' the checks below read form state.
		picGuard.Focus()
		System.Windows.Forms.Application.DoEvents()
		System.Windows.Forms.Application.DoEvents()
		
		If List2.Items.Count = 0 Then
			RC = MsgBox("No player registered yet.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		If List2.SelectedIndex = - 1 Then
			RC = MsgBox("Please select player to remove.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		' A recorded payment blocks removal. The amount box is focused and its text selected so
		' the user can clear it.
		If Tour.TPlayFeePaid(SelectedRecord) > 0 Then
			RC = MsgBox(Trim(Tour.TPlayName(SelectedRecord)) & " has already paid " & Format(Tour.TPlayFeePaid(SelectedRecord), "###0.00") & " to this tournament.  Please clear the amount paid from the player's Roster card before removing from the tournament.", MsgBoxStyle.OkOnly, GameName)
			txtPaid.Focus()
			SendKeys.Send("{home}+{end}")
			Exit Sub
		End If
		
		If Trim(Tour.TCalcOwner(SelectedRecord)) <> "" Or Tour.TCalcAmount(SelectedRecord) > 0 Then
			RC = MsgBox(Trim(Tour.TPlayName(SelectedRecord)) & " has already been auctioned " & IIf(Trim(Tour.TCalcOwner(SelectedRecord)) <> "", " to " & Trim(Tour.TCalcOwner(SelectedRecord)), "") & " for the amount of " & Format(Tour.TCalcAmount(SelectedRecord), "####0.00") & ".  Please clear this information from the player's Roster card using the " & MyAuction & " manager before removing from the tournament.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		' BreakPool 1 means the pool-break is on. RandoBreak treats 0 as not set and 2 as off.
		If Tour.BreakPool = 1 Then
			If NewBP Then
				If Tour.TBreakBought(SelectedRecord) <> 0 Then
					' TRandoBreak above zero means a draw was already generated. The withdrawal is
					' noted at the front of the TbreakWinner log, ahead of earlier entries.
					If Tour.TRandoBreak > 0 Then
						If Tour.TBreakWon(SelectedRecord) > 0 Then
							RC = MsgBox("The Pool-Break draw already took place, and " & Trim(Tour.TPlayName(SelectedRecord)) & " already cashed in " & DolSign & Format(Tour.TBreakWon(SelectedRecord), "0.00") & "." & vbCrLf & vbCrLf & "Removing this player will improve the " & Tour.Tweb & " draw-position of all other players, and " & UCase("the pot will be refunded the " & DolSign & Format(Tour.TBreakWon(SelectedRecord), "0.00")) & ".  (Only registered players can participate in the " & Tour.Tweb & " contest)" & vbCrLf & vbCrLf & "Continue?", MsgBoxStyle.OkCancel, GameName)
							If RC = MsgBoxResult.Cancel Then Exit Sub
							Tour.TbreakWinner = Trim(Tour.TPlayName(SelectedRecord)) & " withdraw / " & DolSign & Format(Tour.TBreakWon(SelectedRecord), "0.00") & " returned to Pot, " & Tour.TBreakBought(SelectedRecord) & " ticket(s) refunded." & vbCrLf & Trim(Tour.TbreakWinner)
						Else
							RC = MsgBox("The Pool-Break draw already took place, removing " & Trim(Tour.TPlayName(SelectedRecord)) & " will improve the " & Tour.Tweb & " draw-position of all other players, continue?", MsgBoxStyle.OkCancel, GameName)
							If RC = MsgBoxResult.Cancel Then Exit Sub
							Tour.TbreakWinner = Trim(Tour.TPlayName(SelectedRecord)) & " withdrawn on " & Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbCrLf & Trim(Tour.TbreakWinner)
						End If
					Else
						RC = MsgBox(Tour.TBreakBought(SelectedRecord) & " Pool-Break ticket" & IIf(Tour.TBreakBought(SelectedRecord) > 1, "s", "") & " purchased by " & Trim(Tour.TPlayName(SelectedRecord)) & " will be voided.", MsgBoxStyle.OkCancel, GameName)
						If RC = MsgBoxResult.Cancel Then Exit Sub
					End If
				End If
			Else
				' Old-style draw: Yes empties TRandoList and zeroes the draw count so the sequence
				' can be regenerated. Either way, the ticket box is set to 0 before
				' WrapBreakBought runs.
				If Tour.TBreakBought(SelectedRecord) > 0 And Tour.TRandoBreak > 0 Then
					RC = MsgBox(Trim(Tour.TPlayName(SelectedRecord)) & " had purchased " & Tour.TBreakBought(SelectedRecord) & " " & Tour.Tweb & " tickets.  You may either handle the modification manually from the existing sequence list, or reset and re-generate the sequence.  Reset and regenerate " & Tour.Tweb & " sequence later?", MsgBoxStyle.YesNoCancel)
					If RC = MsgBoxResult.Cancel Then Exit Sub
					If RC = MsgBoxResult.Yes Then
						Array.Clear(Tour.TRandoList, 0, Tour.TRandoList.Length)
						Tour.TRandoBreak = 0
						lblBC.Text = CStr(Tour.TRandoBreak)
						RC = MsgBox(Tour.Tweb & " draw has been reset.  " & Trim(Tour.TPlayName(SelectedRecord)) & " will now be removed from tournament.", MsgBoxStyle.OkOnly, GameName)
					Else
						RC = MsgBox(Tour.Tweb & " draw has NOT been changed.  " & Trim(Tour.TPlayName(SelectedRecord)) & " will now be removed from tournament.", MsgBoxStyle.OkOnly, GameName)
					End If
					txtED.Text = CStr(0)
					WrapBreakBought()
				ElseIf Tour.TBreakBought(SelectedRecord) > 0 Then 
					txtED.Text = CStr(0)
					WrapBreakBought()
				End If
			End If
		End If
		
		' Restores the normal colour of the manual-draw label this player held.
		If Tour.TManDraw(SelectedRecord) > 0 Then
			lblRMA(Tour.TManDraw(SelectedRecord)).BackColor = ManNonSelectCol
		End If
		
		CountReg = SignUpCount
		Player = CountReg
		
		' IDX ends as the total tickets bought by all players. For example, counts 2, 0 and 3 give
		' IDX = 5. This bounds the TRandoList scan below.
		If NewBP Then
			k = List2.Items.Count
			For i = 1 To k
				m = Tour.TBreakBought(i)
				For j = 1 To m
					IDX = IDX + 1
				Next j
			Next i
		End If
		
		SelBought = Tour.TBreakBought(SelectedRecord)
		
		' Shifts every later slot down one. For example, with 5 players, removing player 2 copies
		' 3→2, 4→3 and 5→4, and the loop exits with i = 6. The fee array keeps a second bank 128
		' slots higher, which is shifted in step.
		For i = SelectedRecord + 1 To List2.Items.Count
			Tour.TbyEmail(i - 1) = Tour.TbyEmail(i)
			Tour.TWagerAddress(i - 1) = Tour.TWagerAddress(i)
			Tour.TWagerCity(i - 1) = Tour.TWagerCity(i)
			Tour.TWagerContact(i - 1) = Tour.TWagerContact(i)
			Tour.IsSQLplayer(i - 1) = Tour.IsSQLplayer(i)
			Tour.TPlayName(i - 1) = Tour.TPlayName(i)
			Tour.TPlayFullName(i - 1) = Tour.TPlayFullName(i)
			Tour.TPlayNameMainID(i - 1) = Tour.TPlayNameMainID(i)
			Tour.Tsex(i - 1) = Tour.Tsex(i)
			Tour.TWorldStd(i - 1) = Tour.TWorldStd(i)
			Tour.TPlayFeePaid(i - 1) = Tour.TPlayFeePaid(i)
			Tour.TPlayFeePaid(i + 128 - 1) = Tour.TPlayFeePaid(i + 128)
			Tour.TCalcOwner(i - 1) = Tour.TCalcOwner(i)
			Tour.TCalcAmount(i - 1) = Tour.TCalcAmount(i)
			Tour.TBreakBought(i - 1) = Tour.TBreakBought(i)
			Tour.TBreakWon(i - 1) = Tour.TBreakWon(i)
			Tour.Tseeded(i - 1) = Tour.Tseeded(i)
			Tour.TManDraw(i - 1) = Tour.TManDraw(i)
			Tour.TWagerNote(i - 1) = Tour.TWagerNote(i)
			Tour.TWagerPaid(i - 1) = Tour.TWagerPaid(i)
			Tour.TWagerID(i - 1) = Tour.TWagerID(i)
			Tour.TfreeBoolean(i - 1) = Tour.TfreeBoolean(i)
			Tour.Tskill(i - 1) = Tour.Tskill(i)
			Tour.TskillDouble(i - 1) = Tour.TskillDouble(i)
			Tour.TRegisterSeq(i - 1) = Tour.TRegisterSeq(i)
			Tour.GameComment(i - 1) = Tour.GameComment(i)
		Next i
		
		' i is one past the old count here, so i - 1 is the old last slot, which still holds a
		' duplicate after the shift.
		Pool.ClearPlayerTour(i - 1)
		
		' Removes the player's tickets from the draw sequence while keeping order, zeroes the
		' freed tail, then decrements indices above the removed slot to match the shift. For
		' example, the list 3,1,2,3 with player 2 removed compacts to 3,1,3,0 and then becomes
		' 2,1,2.
		If NewBP And Tour.BreakPool = 1 And Tour.TRandoBreak > 0 Then
			If SelBought > 0 Then
				j = 0
				m = IDX
				For i = 1 To m
					If Tour.TRandoList(i) <> SelectedRecord Then
						j = j + 1
						Tour.TRandoList(j) = Tour.TRandoList(i)
					End If
				Next i
				For i = j + 1 To IDX
					Tour.TRandoList(i) = 0
				Next i
				m = IDX - SelBought
				For i = 1 To m
					If Tour.TRandoList(i) > SelectedRecord Then Tour.TRandoList(i) = Tour.TRandoList(i) - 1
				Next i
			Else
				' The player held no tickets, so only the renumbering is needed.
				For i = 1 To IDX
					If Tour.TRandoList(i) > SelectedRecord Then Tour.TRandoList(i) = Tour.TRandoList(i) - 1
				Next i
			End If
		End If
		
		' List2 is zero-based, while SelectedRecord is 1-based.
		List2.Items.RemoveAt(SelectedRecord - 1)
		
		' Every remaining item is re-rendered because roster numbers shifted.
		For i = 0 To List2.Items.Count - 1
			List2.Items.Item(i) = Pool.List2Adding(i + 1)
		Next i
		
		SetLblRegist()
		
		Pool.SetPubStat()
		
		TourStat()
		
		' Brackets are regenerated for format 3 with knockout and for format 4.
		If Tour.Tsingle = 3 And Tour.TknockOut > 0 Then
			DoGrim(False)
		End If
		If Tour.Tsingle = 4 Then
			DoMODGrim(False)
		End If
		
		' Clears the selection and the detail panel so no stale record stays in view.
		SelectedRecord = 0
		Frame8.Visible = False
		picPerson.Image = Nothing
		TotalDue()
		Dim clear As Boolean = True
		UpList2(clear)
		
		If FarGOenabled Then
			Fargo.QuickCheckStatus(False, False, False, False)
		End If
		
		Exit Sub
MyFirstErr: 
		' Resume Next carries on with the statement after the one that failed.
		ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
		
		Resume Next
	End Sub
	
	''' <summary>
	''' Sends the roster to frmPrint with item code 6, but only when at least one player is
	''' registered.
	''' </summary>
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		
		picGuard.Focus()
		System.Windows.Forms.Application.DoEvents()
		System.Windows.Forms.Application.DoEvents()
		
		Player = List2.Items.Count
		
		If Player = 0 Then
			RC = MsgBox("No registration yet / Roster list empty.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		frmPrint.SetItems(6)
	End Sub
	
	''' <summary>
	''' Shuffles the roster positions of non-seeded players through Pool.switchPlace. Seeded players
	''' keep their slots. UneditedPlayer(1..qq) lists the non-seeded slots in roster order.
	''' </summary>
	Private Sub MixAll()
		Dim qq, ptr, Pstart, Pend, i, j, SplitMod, RoundNum, MODnon, nEND As Short
		Dim UneditedPlayer() As Short
		On Error GoTo MyFirstErr
		nEND = List2.Items.Count
		
		ReDim UneditedPlayer(128)
		For j = 1 To nEND
			If Not Tour.Tseeded(j) Then
				qq = qq + 1
				UneditedPlayer(qq) = j
			End If
		Next j
		
		' At least two non-seeded players are needed for a swap to move anything.
		If qq < 2 Then
			RC = MsgBox("You need at least 2 non-seeded registered players to randomize.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		' The shuffle count is kept in Tour and shown on the button caption.
		Tour.Trandomized = Tour.Trandomized + 1
		Command5.Text = "Randomize Roster (" & CStr(Tour.Trandomized) & ")"
		Image1.Visible = True
		System.Windows.Forms.Application.DoEvents()
		List2.Visible = False
		
		Timer5.Enabled = True
		
		' In split mode, players are only swapped within their own split group. RacePerMod is the
		' group size, and 16, 8, 4 or 2 splits give 8, 16, 32 or 64 slots, so each choice covers
		' 128 slots.
		If panSplit.Visible Then
			Dim RaceArr1(16), RacePerMod, Sum As Short
			
			Sum = 0
			RoundNum = 0
			For j = 1 To 16
				RaceArr1(j) = 0
			Next j
			
			nEND = List2.Items.Count
			If StartList(1) = 0 Then Pool.Startup(False)
			
			If RBS16.Checked Then
				Tour.TRaceArr(3, 19) = 4
				RacePerMod = 8
			ElseIf RBS8.Checked Then 
				RacePerMod = 16
				Tour.TRaceArr(3, 19) = 3
			ElseIf RBS4.Checked Then 
				RacePerMod = 32
				Tour.TRaceArr(3, 19) = 2
			ElseIf RBS2.Checked Then 
				RacePerMod = 64
				Tour.TRaceArr(3, 19) = 1
			End If
			
			For i = 1 To nEND
				' Ceiling division that gives the 1-based group of a start position. For example,
				' StartList 9 with group size 8 gives -Int(-1.125) = 2.
				MODnon = -Int(-StartList(i) / RacePerMod)
				If Not Tour.Tseeded(i) Then RaceArr1(MODnon) = RaceArr1(MODnon) + 1
			Next i
			
			' The group counts mark off consecutive ranges of UneditedPlayer. For example, counts
			' 3 and 2 give ranges 1–3 and 4–5. Random swaps stay inside each range.
			Pstart = 1
			Pend = 0
			For i = 1 To 16
				If RaceArr1(i) > 0 Then
					Pend = Pend + RaceArr1(i)
					'start to randomize from this set of PStart to PEND
					For j = Pstart To Pend
						For SplitMod = Pstart To Pend
							ptr = GetRandomNumber(Pstart, Pend)
							Pool.switchPlace(UneditedPlayer(SplitMod), UneditedPlayer(ptr), False)
						Next SplitMod
					Next j
					Pstart = Pstart + RaceArr1(i)
				End If
			Next i
		Else
			
			' Without splits, qq rounds of qq random swaps run across the whole non-seeded range.
			Pstart = 1
			Pend = qq
			For RoundNum = 1 To qq
				'For actions inside each RaceSet
				For j = 1 To qq
					ptr = GetRandomNumber(Pstart, Pend)
					Pool.switchPlace(UneditedPlayer(j), UneditedPlayer(ptr), False)
				Next j
			Next RoundNum
			
		End If
		
		' The list is rebuilt from slot 1 and stops at the first slot whose Tsex is 0, which marks
		' the end of the roster.
		List2.Items.Clear()
		
		For i = 1 To 128
			If Tour.Tsex(i) > 0 Then
				List2.Items.Add(Pool.List2Adding(i))
			Else
				Exit For
			End If
		Next i
		
		Exit Sub
MyFirstErr: 
		ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
		
		Resume Next
	End Sub
	
	''' <summary>
	''' Checks the pool-break settings and ticket sales, asks for confirmation, bumps the draw
	''' counter, then calls Pool.DrawBreak.
	''' </summary>
	Private Sub RandoBreak()
		Dim BTix, i As Short
		
		On Error GoTo MyFirstErr
		
		picGuard.Focus()
		System.Windows.Forms.Application.DoEvents()
		System.Windows.Forms.Application.DoEvents()
		
		If Tour.BreakPool = 0 Then
			RC = MsgBox("The " & Tour.Tweb & " option as not yet been set for this tournament.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		If Tour.BreakPool = 2 Then
			RC = MsgBox("The " & Tour.Tweb & " option is set to 'No' for this tournament.  No " & Tour.Tweb & " draw generated.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		' A TbreakDrawn of -1 means no ticket count has been entered yet.
		If Tour.TbreakDrawn = -1 Then
			RC = MsgBox("You must specify the number of tickets to draw.", MsgBoxStyle.OkOnly, GameName)
			Text1.Focus()
			SendKeys.Send("{home}+{end}")
			Exit Sub
		End If
		
		' Totals the tickets sold across all registered players.
		For i = 1 To List2.Items.Count
			BTix = BTix + Tour.TBreakBought(i)
		Next i
		
		If BTix = 0 Then
			RC = MsgBox(Tour.Tweb & " ticket sold: 0.  Cannot generate " & Tour.Tweb & ".", vbOKOnly, GameName)
			Exit Sub
		End If
		
		' Old-style mode allows redrawing after confirmation, with stronger warnings once play has
		' started or finished. New mode, below, requires a reset first.
		If Not NewBP Then
			If Tour.Tstatus = 1 Then
				RC = MsgBox("Brackets are loaded, and the tournament is now in progress.  The " & Tour.Tweb & " should be completed by now...  Still want to draw a " & Tour.Tweb & "?", vbYesNo, GameName)
				If RC = MsgBoxResult.No Then Exit Sub
			End If
			If Tour.Tstatus = 2 Or Tour.Tclose Then
				RC = MsgBox("The tournament is now completed.  Still want to draw a " & Tour.Tweb & "?", vbYesNo, GameName)
				If RC = MsgBoxResult.No Then Exit Sub
			End If
			
			' A TbreakWinner that starts with something other than two spaces holds a recorded
			' winner. The value set below, three spaces plus "Shoot-Out", marks that no winner is
			' recorded yet.
			If Tour.TRandoBreak > 0 And Mid(Tour.TbreakWinner, 1, 2) <> "  " Then 'the break is over
				RC = MsgBox("The " & Tour.Tweb & " list was already generated " & CStr(Tour.TRandoBreak) & " time(s) and " & Trim(lblBreakWin.Text) & " has already won the Pot, are sure you want to reset the " & Tour.Tweb & " and draw new " & Tour.Tweb & " ticket?" & vbCrLf & vbCrLf & "(Note: To reprint the current " & Tour.Tweb & " draw, use the """ & Tour.Tweb & " report"" link)", MsgBoxStyle.YesNo, GameName)
				If RC = MsgBoxResult.No Then Exit Sub
			ElseIf Tour.TRandoBreak > 0 Then 
				RC = MsgBox("The " & Tour.Tweb & " list was already generated " & CStr(Tour.TRandoBreak) & " time(s). Are sure you want to randomize and generate again?" & vbCrLf & vbCrLf & "(Note: To reprint the full current " & Tour.Tweb & " draw sequence, use the """ & Tour.Tweb & " Report"" link)", MsgBoxStyle.YesNo, GameName)
				If RC = MsgBoxResult.No Then Exit Sub
			Else
				RC = MsgBox("The " & Tour.Tweb & " draw of " & CStr(Tour.TbreakDrawn) & " tickets will now be generated.  Continue?", MsgBoxStyle.YesNo, GameName)
				If RC = MsgBoxResult.No Then Exit Sub
			End If
			
			Tour.TbreakWinner = "   " & "Shoot-Out"
			
			' The break-winner picker is reset to its first entry and replaces the winner label.
			cmbBreak.SelectedIndex = 0
			cmbBreak.Visible = True
			lblBreakWin.Visible = False
			
		Else 'new bp
			If Tour.TRandoBreak > 0 Then
				RC = MsgBox("The " & Tour.Tweb & " list was already generated. You need to RESET the draw first." & vbCrLf & vbCrLf & "(Note: To reprint the full current " & Tour.Tweb & " draw sequence, use ""PRINT"")", MsgBoxStyle.OkOnly, GameName)
				Exit Sub
			End If
			
			RC = MsgBox("The " & Tour.Tweb & " draw of " & CStr(Tour.TbreakDrawn) & " tickets will now be generated.  Continue?", MsgBoxStyle.YesNo, GameName)
			If RC = MsgBoxResult.No Then Exit Sub
			' The draw link is disabled in new mode, so a second draw can't start before the draw
			' is reset.
			labPBdraw.Enabled = False
			System.Windows.Forms.Application.DoEvents()
		End If
		
		' The counter is raised before the draw, and other routines read it as "a draw exists".
		Tour.TRandoBreak = Tour.TRandoBreak + 1
		
		lblBC.Text = CStr(Tour.TRandoBreak)
		
		' A wait cursor is shown around DrawBreak. DoEvents lets the cursor change paint first.
		Me.Cursor = Cursors.WaitCursor
		System.Windows.Forms.Application.DoEvents()
		
		Pool.DrawBreak()
		
		Me.Cursor = Cursors.Default
		System.Windows.Forms.Application.DoEvents()
		
		' New mode refreshes the pool-break display and tells the user where the results appear,
		' depending on which panels are visible.
		If NewBP Then
			frmtour.UpdatePBreak(False)
			If Pool.panFlyer.Visible And Pool.PanBreak.Visible Then
				RC = MsgBox("Draw results are displayed on the main screen.  Use ""PRINT"" for a complete " & Tour.Tweb & " contest status.", MsgBoxStyle.OkOnly, GameName)
			Else
				RC = MsgBox("Hit ""SHOW"" to display the draw results on the main screen, or ""PRINT"" for a complete " & Tour.Tweb & " contest status.", MsgBoxStyle.OkOnly, GameName)
			End If
		End If
		
		Exit Sub
MyFirstErr: 
		ErrorNotice(Err.Number, "RandoBreak")
		
		Resume Next
	End Sub

End Class
