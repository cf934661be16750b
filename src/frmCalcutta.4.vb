' Lets the user edit a Calcutta payout grid, enter wager details, run the auction horn and bid
' signals, and save the setup. LoadPayout builds an 8x8 grid of labels whose Tag encodes row and
' column. A click on a cell decodes that Tag into MyX/MyY and hands it to FillPay, and leaving
' txtGridPay writes the edited value into TempTable through PlayWrite or CellWrite. CalcSave
' refuses to save while CheckPlay or the total row flags an error, copies TempTable into the
' single or double table on Tour, and then calls Pool.SaveTour. Timer1 drives the horn cycle and
' Timer2 flashes the bid labels.
Option Strict Off
Option Explicit On

Partial Friend Class frmCalcutta
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Comma selects the decimal separator: when it is set, '.' becomes ','; otherwise ',' becomes
	''' '.'. After that swap, only digits, backspace, Enter and Escape get through. Any other key
	''' shows a message and is cancelled by setting KeyChar to Chr(0) and Handled.
	''' </summary>
	Private Sub txtPlay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 
			KeyAscii = 46
		End If
		If Not (KeyAscii = 8) Then
			If (KeyAscii < 48 Or KeyAscii > 57) And Not (KeyAscii = 13 Or KeyAscii = 27) Then
				RC = MsgBox("Only digits are accepted in this field.", 0, GameName)
				KeyAscii = 0
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub LoadPayout()
		
		Dim Y As Short
		Dim X As Short
		'UPGRADE_WARNING: La matriz PY se restableció al límite inferior de 0 Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD9B0-F26F-4D1D-8F98-23A8D12A5B41"'
		ReDim Preserve PY(8, 8)
		' Rows and columns run 1 to 8, so index 0 of PY is left unused. Each label is placed 42 px
		' across and 14 px down but sized 43x15, so neighbouring cells overlap by one pixel and
		' share a single border line.
		For Y = 1 To 8
			For X = 1 To 8
				PY(Y, X) = New System.Windows.Forms.Label
				With PY(Y, X)
					.Name = "BetLbl"
					.Parent = PicGrid
					' Row 8 is the dark green totals row, and cell (1,1) is the black corner cell;
					' PY(8,1) is labelled "Total %:" after the loop.
					If Y = 8 Then
						.BackColor = System.Drawing.Color.DarkGreen
					ElseIf Y = 1 And X = 1 Then 
						.BackColor = System.Drawing.Color.Black
					End If
					.Font = FontSM7
					.ForeColor = System.Drawing.Color.Black
					.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
					.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
					.Left = (X - 1) * 42
					.Top = (Y - 1) * 14
					.Visible = True
					.Width = 43
					.Height = 15
					' The Tag is the zero-padded row followed by the column, e.g. row 3, column 2
					' gives "0302". PYD_Click and PlayWrite decode it by position.
					.Tag = Format(Y, "00") & Format(X, "00")
				End With
				AddHandler PY(Y, X).Click, AddressOf PYD_Click
				
				PicGrid.Controls.Add(PY(Y, X))
			Next X
		Next Y
		' CheckPlay later uses the text and back colour of this corner cell as the row-1 error
		' flag.
		PY(1, 1).ForeColor = System.Drawing.Color.Red
		PY(8, 1).Text = "Total %:"
		
	End Sub
	
	'UPGRADE_NOTE: tbL se actualizó a tbL_Renamed. Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private Sub PYD_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		Dim tbL_Renamed As String
		If Command1.Visible = False Then Exit Sub
		tbL_Renamed = CType(sender, System.Windows.Forms.Label).Tag
		On Error GoTo PicGridMD
		'UPGRADE_WARNING: Val se actualizó a Val(Object) Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		MyX = CShort(Val(tbL_Renamed.Substring(0, 2)))
		'UPGRADE_WARNING: Val se actualizó a Val(Object) Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		MyY = CShort(Val(tbL_Renamed.Substring(2, 2)))
		' Column 1 holds the row captions and is never edited.
		If MyY = 1 Then Exit Sub
		' In single mode (Tsingle 1 or 4, or AlwaysSingle), only rows up to 5 are editable;
		' otherwise rows up to 7. Row 8 is always out of reach.
		If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True Then
			If MyX > 5 Then Exit Sub
		Else 
			If MyX > 7 Then Exit Sub
		End If
		If MyX = 0 Or MyY = 0 Then Exit Sub
		FillPay(MyX, MyY)
		
		Exit Sub
' Any error is reported and execution resumes at the next statement, so a bad Tag cannot stop the
' handler.
PicGridMD: 
		ErrorNotice(Err.Number, "PicGridMD")
		Resume Next
	End Sub
	
	''' <summary>
	''' Returns True only after the grid checks pass and SaveTour has been called. With TableOnly
	''' set, just the table is stored and the prize and beneficiary fields are neither checked nor
	''' copied.
	''' </summary>
	Private Function CalcSave(Optional ByRef TableOnly As Boolean = False) As Boolean
		Dim jpass As Short
		Dim X As Short
		
		KillAll = False
		' CheckPlay writes "Error >" into the corner cell when row 1 is not in order, and a red
		' cell in total row 8 also blocks the save.
		If PY(1, 1).Text = "Error >" Then
			RC = MsgBox("There are errors in your " & MyAuction & " distribution.  The table must be balanced prior to saving or printing report.", 0, GameName)
			GoTo LocalError
		End If
		For X = 2 To 8
			If PY(8, X).BackColor = System.Drawing.Color.Red Then
				RC = MsgBox("There are errors in your " & MyAuction & " distribution.  The table must be balanced prior to saving or printing report.", 0, GameName)
				GoTo LocalError
			End If
		Next X
		' The table copy runs before the field checks. A failed check below therefore leaves
		' Tour's table updated even though SaveTour is never reached.
		For jpass = 1 To Mrow
			For X = 1 To mCol
				If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True Then
					Tour.TCalcTableS(jpass, X) = TempTable(jpass, X)
				Else
					Tour.TCalcTableD(jpass, X) = TempTable(jpass, X)
				End If
			Next X
		Next jpass
		If TableOnly = False Then
			If Pool.FixC((txtRetain.Text)) < 1 Or Pool.FixC((txtRetain.Text)) > 100 Then
				RC = MsgBox("The prize allotment percentage must be between 1 and 100.", 0, GameName)
				txtRetain.Focus()
				SendKeys.Send("{home}+{end}")
				GoTo LocalError
			End If
			' These checks apply only when the second OptRetain option is chosen. They cover a
			' missing beneficiary name below 100%, a name given at 100%, and neither given at
			' 100%. They use OK/Cancel prompts, so RC can be 2 on reaching LocalError.
			If OptRetain(1).Checked = True And Trim(txtCharity(0).Text) = "" And Pool.FixC((txtRetain.Text)) < 100 Then
				RC = MsgBox("Since 'Other' is selected as beneficiary, you must at the minimum identify the beneficiary's name.", 1, GameName)
				txtCharity(0).Focus()
				SendKeys.Send("{home}+{end}")
				GoTo LocalError
			End If
			If OptRetain(1).Checked = True And Trim(txtCharity(0).Text) <> "" And Pool.FixC((txtRetain.Text)) = 100 Then
				RC = MsgBox("Since 'Other' is selected as beneficiary, allocating a minimum percentage of the " & MyAuction & " is expected.  The prize allotment is currently set to 100% towards prizes", 1, GameName)
				txtRetain.Focus()
				SendKeys.Send("{home}+{end}")
				GoTo LocalError
			End If
			If OptRetain(1).Checked = True And Trim(txtCharity(0).Text) = "" And Pool.FixC((txtRetain.Text)) = 100 Then
				RC = MsgBox("Since 'Other' is selected as beneficiary, allocating a minimum percentage of the " & MyAuction & " is expected along with the name of the beneficiary.  The prize allotment is currently set to 100% towards prizes, and the beneficiary is not identified either.", 1, GameName)
				txtRetain.Focus()
				SendKeys.Send("{home}+{end}")
				GoTo LocalError
			End If
			ShowPrize()
			lstPLR.Enabled = True
			Command5.Text = "Edit"
			Frame1.Text = Trim(Tour.Tname) & " / " & MyAuction & " payout table"
			Frame1.ForeColor = System.Drawing.ColorTranslator.FromOle(&H800000)
			Command1.Visible = False
			Command2.Visible = False
			Command3.Visible = False
			Command7.Visible = False
			' The allotment is normalised to one decimal place, e.g. "12.46" becomes "12.5",
			' before it is stored in Tallotment.
			txtRetain.Text = Format(System.Math.Round(Pool.FixC((txtRetain.Text)), 1), "##0.0")
			
			'property update section
			Tour.TgamingStamp = Trim(txtStamp.Text).PadLeft(12, " ") & Mid(Tour.TgamingStamp, 13, 120)
			' Each field keeps a fixed layout. The trimmed entry is right-aligned to 12 (stamp) or
			' 30 (organisation) characters, and the rest of the old string from the next position
			' onward is kept.
			Tour.Torganisation = Trim(txtOrg.Text).PadLeft(30, " ") & Mid(Tour.Torganisation, 31)
			Tour.Tallotment = Pool.FixC((txtRetain.Text))
			Tour.TCharHall = IIf(OptRetain(0).Checked, 0, 1)
			Tour.TCharName = Trim(txtCharity(0).Text)
			Tour.TCharAddress = Trim(txtCharity(1).Text)
			Tour.TCharCityState = Trim(txtCharity(2).Text)
		End If
		'property update section with weldera.pool.saveTour
		Call Pool.SaveTour(False, False, False)
		CalcSave = True
		Exit Function
LocalError: 
		
		CalcSave = False
		' Only Cancel on one of the OK/Cancel prompts reaches this question; the OK-only prompts
		' return 1. Answering Yes (6) marks KillAll, hides Command1 and closes the form without
		' saving.
		If RC = 2 Then
			RC = MsgBox("Cannot save and/or print a " & MyAuction & " setup containing errors.  Exit " & MyAuction & " manager without saving changes?", 4, GameName)
			If RC = 6 Then
				If TableOnly = True Then EditKill = True
				KillAll = True : Command1.Visible = False
				Close()
			End If
		End If
		
	End Function
	
	
	''' <summary>
	''' If the editor is hidden, the call only shows it. Otherwise the value is truncated to a whole
	''' number, capped at 128, and stored in TempTable at the cell named by the editor's Tag, and
	''' then row-1 order is rechecked.
	''' </summary>
	Private Sub PlayWrite()
		On Error GoTo LocalError
		If txtGridPay.Visible = True Then
			gridXY = txtGridPay.Tag.ToString()
			'UPGRADE_WARNING: Val se actualizó a Val(Object) Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
			MyX = CType(Val(gridXY.Substring(0, 2)), Short)
			'UPGRADE_WARNING: Val se actualizó a Val(Object) Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
			MyY = CType(Val(gridXY.Substring(2, 2)), Short)
			If Fix(Pool.FixC((txtGridPay.Text))) > 128 Then txtGridPay.Text = "128"
			TempTable(MyX, MyY) = Fix(Pool.FixC((txtGridPay.Text)))
			If Pool.FixC((txtGridPay.Text)) > 0 Then
				' Only row-1 cells show their value on the grid, as "<= n".
				If Val(txtGridPay.Tag.ToString.Substring(0, 2)) = 1 Then _
					PY(MyX, MyY).Text = "<= " & Format(TempTable(MyX, MyY), "#0")
			End If
			CheckPlay()
		Else
			txtGridPay.Visible = True
		End If
		Exit Sub
LocalError: 
		ErrorNotice(Err.Number, "PlayWrite")
		Resume Next
	End Sub
	
	''' <summary>
	''' Values of zero or less open as an empty box, and positive ones show with one decimal. The
	''' editor then takes focus and SendKeys selects its whole text.
	''' </summary>
	Private Sub CellShow()
		On Error GoTo LocalError
		If TempTable(MyX, MyY) > 0 Then
			txtGridPay.Text = Format(TempTable(MyX, MyY), "#0.0")
		Else
			txtGridPay.Text = ""
		End If
		txtGridPay.Visible = True
		txtGridPay.Focus()
		SendKeys.Send("{home}+{end}")
		Exit Sub
LocalError: 
		ErrorNotice(Err.Number, "CellShow")
		Resume Next
	End Sub
	
	''' <summary>
	''' Row-1 values must not decrease from column 2 to mCol. For example, 4, 8, 6 fails at 8 &gt; 6
	''' and flags the corner cell red; otherwise the cell is cleared to white.
	''' </summary>
	Private Sub CheckPlay()
		Dim X As Short
		For X = 2 To mCol - 1
			If TempTable(1, X) > TempTable(1, X + 1) Then
				PY(1, 1).Text = "Error >"
				PY(1, 1).BackColor = System.Drawing.Color.Red
				Exit Sub
			End If
		Next X
		PY(1, 1).Text = ""
		PY(1, 1).BackColor = System.Drawing.Color.White
	End Sub
	
	Private Sub txtWager_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWager.TextChanged
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		
		' Every edit marks the form as changed, even while SkipCode or Clicking suppresses other
		' handling.
		SaveWarn = True
		If SkipCode = True Or Clicking = True Then Exit Sub
		
	End Sub
	
	Private Sub txtWager_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWager.Click
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		If Index <> 0 Then
			SendKeys.Send("{home}+{end}")
		End If
	End Sub
	
	Private Sub txtWager_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWager.Enter
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		SendKeys.Send("{home}+{end}")
		' Name (0) and bid (4) cannot be entered while payout editing is under way, when no
		' competitor is selected, or once the tournament has started. Focus is pushed to picGuard
		' in each case.
		If Index = 4 Or Index = 0 Then
			If lstPLR.Enabled = False Then
				picGuard.Focus()
				System.Windows.Forms.Application.DoEvents()
				Exit Sub
			End If
			If CurSelect = -1 Then
				picGuard.Focus()
				System.Windows.Forms.Application.DoEvents()
				Exit Sub
			End If
			If Tour.Tstatus > 0 And (Index = 0 Or Index = 4) Then
				picGuard.Focus()
				System.Windows.Forms.Application.DoEvents()
				Exit Sub
			End If
		End If
		If Index <> 0 Then SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtWager_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWager.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 
			KeyAscii = 46
		End If
		' Enter and Escape move focus away and remind the user to register the wager. The key
		' itself is not cancelled.
		If KeyAscii = 13 Or KeyAscii = 27 Then
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("Hit ""Register wager info"" once finish editing.", 0, GameName)
			GoTo Finish
		ElseIf Index = 4 Then 
			' The bid field takes only digits and backspace, after the same separator swap as the
			' other fields.
			If Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 8) Then
				KeyAscii = 0
				RC = MsgBox("Only Digits are accepted in this field.", 0, GameName)
			End If
		End If
Finish: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtWager_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWager.Leave
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		
		' Name fields 0-2 are re-cased by lowercasing first and passing the result to CCapIt. The
		' bid is rounded to two decimals, e.g. 12.345 becomes "12.35" (banker's rounding applies
		' at exact halves).
		If (Index = 0 Or Index = 1 Or Index = 2) And Trim(txtWager(Index).Text) <> "" Then txtWager(Index).Text = CCapIt(LCase(Trim(txtWager(Index).Text)))
		If Index = 4 Then txtWager(4).Text = Format(System.Math.Round(Pool.FixC(txtWager(4).Text), 2), "####0.00")
	End Sub
	
	Private Sub txtWager_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtWager.MouseDown
		Dim Index As Short = [txtWager].GetIndex(eventSender)
		' The guards run in a fixed order: payout editing, an empty list, no selection, then a
		' started tournament (name and bid only). The first one that matches explains the block
		' and keeps focus off the box.
		If lstPLR.Enabled = False Then
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("Please complete your payout editing before going any further.", 0, GameName)
			Exit Sub
		ElseIf lstPLR.Items.Count = 0 Then 
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("There is currently no competitor registered to this tournament.", 0, GameName)
			Exit Sub
		ElseIf CurSelect = -1 Then 
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("You must first select a competitor from the above listing.", 0, GameName)
			Exit Sub
		ElseIf Tour.Tstatus > 0 And (Index = 0 Or Index = 4) Then 
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("Tournament started, no " & MyAuction & " modification allowed to wager's name or bid." & vbCrLf & vbCrLf & "(You can still update a wager's information)", 0, GameName)
			Exit Sub
		Else
			txtWager(Index).Focus()
			If Index <> 0 Then SendKeys.Send("{home}+{end}")
		End If
	End Sub
	
	Private Sub PicGrid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicGrid.Paint
	End Sub
	
	Private Sub txtgridPay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGridPay.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 
			KeyAscii = 46
		End If
		' Unlike txtPlay, this box accepts a decimal separator, since CellShow displays values
		' with one decimal.
		If Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8 Or KeyAscii = 13 Or KeyAscii = 27) Then
			RC = MsgBox("Only Digits and the decimal separator are accepted in this field.", 0, GameName)
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' Each tick advances the cycle. Every 3rd tick toggles lblTour, and every 12th plays the
		' horn, so the horn sounds at ticks 12, 24 and 36. At tick 36 TellAll(False) stops the
		' timer and restores the label.
		HornCount = HornCount + 1
		If HornCount Mod 3 = 0 Then
			lblTour.Visible = Not lblTour.Visible
			System.Windows.Forms.Application.DoEvents()
		End If
		If HornCount Mod 12 = 0 Then PlaySound("ah1.wav", False)
		If HornCount = 36 Then TellAll(False)
	End Sub
	
	Private Sub TellAll(ByVal doit As Boolean)
		' The call acts only when the requested state differs from the timer's current state. Both
		' branches reset HornCount, so a restart always begins a fresh 36-tick cycle.
		If doit = False And Timer1.Enabled = True Then
			Timer1.Enabled = False
			butStart.Text = "Sound Start of Auction"
			HornCount = 0
			lblTour.Visible = True
			System.Windows.Forms.Application.DoEvents()
		ElseIf doit = True And Timer1.Enabled = False
			butStart.Text = "Stop Horn"
			HornCount = 0
			Timer1.Enabled = True
		End If
	End Sub
	
	Private Sub butStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butStart.Click
		TellAll(Not Timer1.Enabled)
	End Sub
	
	Private Sub butAuction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAuction.Click
		If lstPLR.Enabled = False Then
			picGuard.Focus()
			System.Windows.Forms.Application.DoEvents()
			RC = MsgBox("Please complete your payout editing before going any further.", 0, GameName)
			Exit Sub
		ElseIf Timer2.Enabled = True Then 
			PlaySound("bz1.wav", False)
			StartBid(False)
			butAuction.Text = "Start"
		Else
			PlaySound("bb1.wav", False)
			StartBid(True)
			System.Windows.Forms.Application.DoEvents()
			butAuction.Text = "Stop"
		End If
	End Sub
	
	Private Sub ClearAuction()
		' Clearing hides the picPR picture and empties both images before deselecting. It does
		' nothing when no competitor is selected.
		If lstPLR.SelectedIndex <> -1 Then
			picPR.Visible = False
			picPerson.Image = Nothing
			picRep.Image = Nothing
			lstPLR.SelectedIndex = -1
		End If
	End Sub
	
	Private Sub frmCalcutta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		If KeyAscii = 27 Then ClearAuction()
	End Sub
	
	Private Sub lblHtmlSQL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHtmlSQL.Click
		Dim Y As Short
		' Y starts at 0. Entry 0 carries -1 and the listing title, entries 1-6 each hold a column
		' heading with its two ColParse values, and a final entry with 0 follows the last column.
		' DataOut then receives lstPLR and the trimmed tour title.
		ColParse(Y, 1) = -1
		ColStatic(1) = MyAuction & " Listing"
		Y = Y + 1
		ColHead(Y) = "Alias"
		ColParse(Y, 1) = 1
		ColParse(Y, 2) = 12
		Y = Y + 1
		ColHead(Y) = "Sex"
		ColParse(Y, 1) = 15
		ColParse(Y, 2) = 1
		Y = Y + 1
		ColHead(Y) = Pool.RTskillVar(False)
		ColParse(Y, 1) = 18
		ColParse(Y, 2) = 8
		Y = Y + 1
		ColHead(Y) = "Full Name"
		ColParse(Y, 1) = 25
		ColParse(Y, 2) = 25
		Y = Y + 1
		ColHead(Y) = "Auction Winner"
		ColParse(Y, 1) = 51
		ColParse(Y, 2) = 25
		Y = Y + 1
		ColHead(Y) = "Wager"
		ColParse(Y, 1) = 79
		ColParse(Y, 2) = 8
		Y = Y + 1
		ColParse(Y, 1) = 0
		Call DataOut(lstPLR, Trim(lblTour.Text))
	End Sub
	
	Private Sub txtGridPay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Leave
		If txtGridPay.Visible = True Then
			' Row-1 cells go through PlayWrite and every other row through CellWrite; the editor
			' is hidden either way.
			If MyX = 1 Then
				PlayWrite()
				txtGridPay.Visible = False
			Else
				CellWrite()
				txtGridPay.Visible = False
				
			End If
		End If
	End Sub
	
	Private Sub labDual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labDual.Click
		
		MoveToNextMonitor(Me, False, False, False)
		
	End Sub
	
	Private Sub MoveNextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Call labDual_Click(sender, e)
	End Sub
	
	Private Sub NextMonitorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextMonitorToolStripMenuItem.Click
		Call labDual_Click(sender, e)
	End Sub
	
	Private Sub picPR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPR.Click
		
		On Error GoTo picPR_Click_Err
		
		' History is refused while a live or simulated tournament has started. Without a logged
		' membership the user may decline with No (7), or validate and be checked again before the
		' history loads.
		If (Pool.TourON Or Pool.TourSim) And Tour.Tstatus > 0 Then
			RC = MsgBox("You cannot access ""History"" while a tournament is in progress.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If
		
		If UserFileLogged = False Then
			RC = MsgBox("Player's History available with membership only.  Would you like to validate your membership?", 4, GameName)
			If RC = 7 Then
				Exit Sub
				
			End If
			ShowMemberForm()
			If UserFileLogged = False Then
				RC = MsgBox("Previous match results for " & Trim(Tour.TPlayFullName(CatYou)) & " requires a valid membership.", MsgBoxStyle.OkOnly, GameName)
				Exit Sub
			End If
		End If
		
		frmHistory.LoadHistory((Trim(Tour.TPlayName(CatYou))))
		Exit Sub
		
picPR_Click_Err: 
		ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
		Resume Next
	End Sub
	
	Private Sub LabREADME_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabREADME.Click
		RC = MsgBox(MyAuction & " positions 5 to 8 in a Modified-formats will either be at the same level, or split 5-6 and 7-8.  This variance is the result of the bracket size in use, which in turn is based on the number of participants and the selected bracket flow options.  Seldato distributes the " & MyAuction & " prizes for positions 5 to 8 equally for all Modified formats.", 0, GameName)
	End Sub
	
	Private Sub frmCalcutta_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
	End Sub
	
	Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		RC = MsgBox("Computed Prizes are rounded to the nearest " & DolSign & "5.  Minimum Prize " & DolSign & "5.  First Prize absorbs the +/- difference.", 0, GameName)
	End Sub
	
	Private Sub StartBid(ByVal DoIt As Boolean)
		' Starting bidding colours LabBidNow orange and enables the hammer. Stopping leaves both
		' labels visible but grey and disabled, so a stop made mid-flash never leaves them hidden.
		If DoIt = True Then
			LabBidNow.ForeColor = System.Drawing.Color.FromArgb((CType(255, Integer)), (CType(128, Integer)), (CType(0, Integer)))
			LabBidNow.Visible = True
			labHammer.Enabled = True
			Timer2.Enabled = True
		Else
			Timer2.Enabled = False
			LabBidNow.ForeColor = System.Drawing.Color.DimGray
			LabBidNow.Visible = True
			labHammer.Visible = True
			labHammer.Enabled = False
		End If
	End Sub
	
	Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		' The hammer is kept in step with the bid label, so the two flash together.
		LabBidNow.Visible = Not LabBidNow.Visible
		labHammer.Visible = LabBidNow.Visible
	End Sub
	
	Private Sub LabBidNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabBidNow.Click, labHammer.Click
		
		' Clicking either flashing label toggles bidding the same way the button does, but only
		' while the button is shown.
		If butAuction.Visible = True Then butAuction_Click(sender, e)
		
	End Sub
End Class
