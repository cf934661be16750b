' Handles the edit events of a tournament setup form: the fee, paid, prize-percentage and time
' text boxes, the event date picker, form loading, and the payout-editor and database buttons,
' plus building a grid of payout labels. The numeric boxes share one pattern: KeyPress swaps '.'
' and ',' to match the Comma flag, refuses other non-digits, and treats Enter as a commit; Leave
' clamps the value and hands it to WrapFee, PaidWrap or PerprizeWrap, which write into Tour and
' refresh the totals. The date is kept in Tour.EventDate as a DDMMYY number; ReadDate and SetDTP
' convert between it and the picker. LoadingTour is set during load so handlers fired while the
' form is filled can skip their side effects.
Partial Class frmMemTour
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Private Sub txtFee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFee.Leave
		' FeeChecker is a shared field reused by the fee handlers; any value above 9999 is
		' replaced by 9999 before WrapFee stores the fees, and focus then moves on to the green
		' fee box if it is enabled.
		FeeChecker = Pool.FixC(txtFee.Text)
		If FeeChecker > 9999 Then 
			RC = MsgBox("Entry fee cannot exceed " & DolSign & "10000.00", MsgBoxStyle.OkOnly, GameName)
			txtFee.Text = "9999"
		End If
		WrapFee(False, False)
		If txtGreen.Enabled Then txtGreen.Focus()
	End Sub
	
	
	''' <summary>
	''' Caps the extra fee at 999, then normalises it to two decimals, e.g. "12.5" gives Val 12.5
	''' and the text "12.50".
	''' </summary>
	Private Sub txtXtra_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtXtra.Leave
		FeeChecker = Pool.FixC(txtXtra.Text)
		If FeeChecker > 999 Then 
			
			RC = MsgBox("Extra fee cannot exceed " & DolSign & "999.00", MsgBoxStyle.OkOnly, GameName)
			txtXtra.Text = "999"
		End If
		txtXtra.Text = Format(Val(txtXtra.Text), "###0.00")
		
		' The extra fee for a record sits 128 slots above that record's paid amount in the same
		' array; PaidWrap rewrites this slot again from the same text.
		Tour.TPlayFeePaid(SelectedRecord + 128) = Pool.FixC(txtXtra.Text)
		
		PaidWrap()
	End Sub
	
	
	
	Private Sub txtGreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGreen.Click
		' Home followed by Shift+End selects the whole entry, so the next keystroke replaces the
		' old value rather than appending to it.
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	
	Private Sub txtGreen_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGreen.Enter
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	Private Sub txtGreen_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGreen.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' Either separator key is mapped to the one in use: with Comma set, '.' (46) becomes ','
		' (44), otherwise ',' becomes '.'.
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 Then 
			KeyAscii = 46
		End If
		' Enter (13) or Escape (27) commits the fees and moves on to the pro box; any other key
		' outside digits 48-57, the separators and backspace (8) is refused, e.g. 'a' (97) is at
		' least 58 and is blocked.
		If KeyAscii = 13 Or KeyAscii = 27 Then
			WrapFee(False, False)
			txtPro.Focus()
		ElseIf (KeyAscii <= 47 Or KeyAscii >= 58) And KeyAscii <> 46 And KeyAscii <> 44 And KeyAscii <> 8 Then 
			RC = MsgBox("Only Digits And the Decimal separator are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
			KeyAscii = 0
		End If
		' The possibly swapped character is written back so the box receives the active separator;
		' setting Handled for code 0 stops a refused key reaching the box.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	Private Sub txtGreen_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGreen.Leave
		If Pool.FixC(txtGreen.Text) > 9999 Then 
			RC = MsgBox("Green fee cannot exceed " & DolSign & "10000.00", MsgBoxStyle.OkOnly, GameName)
			txtGreen.Text = "9999"
		End If
		WrapFee(False, False)
	End Sub
	
	
	Private Sub txtOther_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOther.Leave
		' The typed game type is only taken when the third type option is checked; a blank entry
		' is stored as "Not Set".
		If OptType3.Checked Then 
			If Trim(txtOther.Text) = "" Then 
				Tour.TGameSType = "Not Set"
			Else
				Tour.TGameSType = Trim(txtOther.Text)
			End If
		End If
	End Sub
	
	
	Private Sub txtPaid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPaid.Click
		If Tour.Tsingle = 5 And TourRR.TScoringSystem = 1 Then
			'Open Tournament and only payment record stats are kept.
			If Val(lblTotalDue.Text) > 0 And Val(txtPaid.Text) = Val(lblTotalDue.Text) Then
				RC = MsgBox("Mark As Unpaid?", MsgBoxStyle.YesNo, GameName)
				If RC = MsgBoxResult.No Then
					picGuard.Focus() : Exit Sub
				Else
					txtPaid.Text = 0
				End If
			ElseIf Val(lblTotalDue.Text) > 0 And Val(txtPaid.Text) = 0 Then 
				RC = MsgBox("Mark As Paid?", MsgBoxStyle.YesNo, GameName)
				If RC = MsgBoxResult.No Then
					picGuard.Focus() : Exit Sub
				Else
					txtPaid.Text = lblTotalDue.Text
				End If
			End If
			picGuard.Focus()
		Else
			'Regular Tournament
			txtPaid.Text = lblTotalDue.Text
			' For a regular tournament a click fills in the full amount due and selects it, ready
			' to be overwritten.
			System.Windows.Forms.SendKeys.Send("{home}+{End}")
			
		End If
	End Sub
	
	
	''' <summary>
	''' Shared by the extra and paid boxes. Unlike the fee boxes it also accepts the minus sign
	''' (45), and code 17 commits alongside Enter and Escape.
	''' </summary>
	Private Sub txtPaid_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtXtra.KeyPress, txtPaid.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' Any runtime error inside the filter jumps to the write-back below, so the key is passed
		' on with whatever code it had reached.
		On Error GoTo PaidKpressErr
		
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 Then 
			KeyAscii = 46
		End If
		
		If KeyAscii = 13 Or KeyAscii = 27 Or KeyAscii = 17 Then
			PaidWrap()
			picGuard.Focus()
		ElseIf (KeyAscii <= 47 Or KeyAscii >= 58) And KeyAscii <> 46 And KeyAscii <> 45 And KeyAscii <> 44 And KeyAscii <> 8 Then 
			RC = MsgBox("Only numerical values are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
			KeyAscii = 0
		End If
		
PaidKpressErr: 
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	Private Sub txtPaid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPaid.Leave
		PaidWrap()
	End Sub
	
	
	''' <summary>
	''' Called from the paid and extra handlers. Both boxes are reformatted to two decimals and
	''' stored for the selected record (paid at SelectedRecord, extra at SelectedRecord + 128)
	''' before TotalDue recomputes the amount due, so the totals always see the freshly stored
	''' values.
	''' </summary>
	Private Sub PaidWrap()
		txtXtra.Text = Format(Val(txtXtra.Text), "###0.00")
		Tour.TPlayFeePaid(SelectedRecord + 128) = Pool.FixC(txtXtra.Text)
		
		txtPaid.Text = Format(Val(txtPaid.Text), "###0.00")
		Tour.TPlayFeePaid(SelectedRecord) = Pool.FixC(txtPaid.Text)
		
		Call TotalDue()
		frmtour.TourStat() 'needed to refresh listbox info
		UpList2(False)
	End Sub
	
	Private Sub txtPPrize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPprize.Click
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	
	Private Sub txtPPrize_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPprize.Enter
		' A closed tournament's payout percentage cannot be edited; focus is pushed away before
		' any selection is made.
		If Tour.Tclose Then 
			RC = MsgBox("This tournament is now closed And compiled.  No modification allowed To Payout.", MsgBoxStyle.OkOnly, GameName)
			picGuard.Focus()
			Exit Sub
		End If
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	
	Private Sub txtPPrize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPprize.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 Then 
			KeyAscii = 46
		End If
		' Enter first moves focus to picGuard and pumps events, which fires this box's Leave
		' handler and its PerprizeWrap; the direct call afterwards then finds the value already
		' stored and only reformats it.
		If KeyAscii = 13 Then
			If Me.Visible Then
				picGuard.Focus()
				Application.DoEvents()
			End If
			
			PerprizeWrap()
		ElseIf (KeyAscii <= 47 Or KeyAscii >= 58) And KeyAscii <> 46 And KeyAscii <> 44 And KeyAscii <> 8 Then 
			RC = MsgBox("Only Digits And the Decimal separator are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	Private Sub txtPPrize_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPprize.Leave
		PerprizeWrap()
	End Sub
	
	Private Sub PerprizeWrap()
		
		
		' An unchanged value is only reformatted, e.g. 5 shows as "05.0", and nothing is
		' recomputed.
		If Tour.TPercPrize = Pool.FixC(txtPPrize.Text) Then
			txtPPrize.Text = Format(Tour.TPercPrize, "00.0")
			
		Else
			' Values outside 0 to 100 are rejected; TourStat is called and the box is refocused
			' with its text selected so the user can retype.
			If Pool.FixC(txtPPrize.Text) < 0 Or Pool.FixC(txtPPrize.Text) > 100 Then 
				RC = MsgBox("The percentage Of registrations allocated To prize must be between 0 And 100.  Now resetting previous value...", MsgBoxStyle.OkOnly, GameName)
				TourStat()
				txtPPrize.Focus()
				System.Windows.Forms.SendKeys.Send("{home}+{End}")
			Else
				' Rounded to one decimal before storing, e.g. 33.333 becomes 33.3 and shows as
				' "33.3"; players are advised of the new payout only outside loading and when the
				' payout is not manual.
				Tour.TPercPrize = Math.Round(Pool.FixC(txtPPrize.Text), 1)
				
				txtPPrize.Text = Format(Tour.TPercPrize, "00.0")
				TourStat()
				If Not LoadingTour And Not Tour.TpayManual Then Call AdvisePlayer(False)
				
			End If
		End If
	End Sub
	
	Private Sub txtPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPro.Click
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	
	Private Sub txtPro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPro.Enter
		System.Windows.Forms.SendKeys.Send("{home}+{End}")
	End Sub
	
	
	Private Sub txtPro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPro.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 Then 
			KeyAscii = 46
		End If
		' Same filter as the green fee box, but Enter or Escape moves focus to picGuard before
		' committing the fees.
		If KeyAscii = 13 Or KeyAscii = 27 Then
			picGuard.Focus()
			WrapFee(False, False)
		ElseIf (KeyAscii <= 47 Or KeyAscii >= 58) And KeyAscii <> 46 And KeyAscii <> 44 And KeyAscii <> 8 Then 
			RC = MsgBox("Only Digits And the Decimal separator are accepted In this field.", MsgBoxStyle.OkOnly, GameName)
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	Private Sub txtPro_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPro.Leave
		' Same 9999 clamp as the other fee boxes before the fees are committed.
		If Pool.FixC(txtPro.Text) > 9999 Then
			RC = MsgBox("Pro extra fee cannot exceed " & DolSign & "10000.00", MsgBoxStyle.OkOnly, GameName)
			txtPro.Text = "9999"
		End If
		WrapFee(False, False)
	End Sub
	
	
	Private Sub txtTime_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTime.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Or KeyAscii = 34 Or KeyAscii = 39 Then KeyAscii = 0 'no return or quotes
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	Private Sub txtTime_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTime.Leave
		' The option is stored padded to 50 characters, and a blank entry becomes 50 spaces;
		' PadRight never shortens, so longer text is kept whole. Uppercase text is checked for
		' other-game words unless learn flag 3 is already set.
		If Trim(txtTime.Text) = "" Then
			Tour.TtimeOption = New String(" "c, 50)
		Else
			Tour.TtimeOption = Trim(txtTime.Text).PadRight(50)
			If Not Setting.LearnFlag(3) Then Call DidYouSpot(UCase(Trim(txtTime.Text)))
		End If
	End Sub
	
	''' <summary>
	''' Relies on MakeDate returning day in characters 0-1, month in 2-3 and a two-digit year in
	''' 4-5, e.g. "150324" gives 15 March 2024.
	''' </summary>
	Public Sub SetDTP()
		Dim EvD As String = MakeDate(Tour.EventDate, False, False, False)
		DTP.Value = New DateTime(2000 + Val(EvD.Substring(4, 2)), Val(EvD.Substring(2, 2)), Val(EvD.Substring(0, 2)))
	End Sub
	''' <summary>
	''' Inverse of SetDTP: the picker date is written as DDMMYY, e.g. 15 March 2024 gives "150324",
	''' and converted by Pool.makeNum.
	''' </summary>
	Private Function ReadDate() As Integer
		ReadDate = Pool.makeNum(Format(DTP.Value.Day, "00") & Format(DTP.Value.Month, "00") & Format(DTP.Value.Year - 2000, "00"), False)
	End Function
	
	Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
		Call SetDTP()
	End Sub
	
	
	Private Sub DTP_ValueChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP.ValueChanged
		Dim N As Integer
		
		' A stored date of 0 is treated as invalid and replaced by 1; SetDTP then moves the
		' picker, which raises this handler again when the value differs.
		Tour.EventDate = ReadDate()
		If Tour.EventDate = 0 Then
			RC = MsgBox("Invalid Date selected, resetting To 01/01/2000...", MsgBoxStyle.OkOnly, GameName)
			Tour.EventDate = 1
			Call SetDTP()
		End If
		' The session start stamp is the five-digit date followed by MakeTime of the draw time.
		' Outside loading, the first end stamp and all stamps for slots 2 to 7 are reset to nine
		' zeros.
		Tour.TimeS(1) = Format(Tour.EventDate, "00000") & MakeTime(Trim(Tour.TDrawTime))
		
		If Not LoadingTour Then
			Tour.TimeS(1) = Format(Tour.EventDate, "00000") & MakeTime(Trim(Tour.TDrawTime))
			Tour.TimeE(1) = "000000000"
			For N = 2 To 7
				Tour.TimeS(N) = "000000000"
				Tour.TimeE(N) = "000000000"
			Next N
		End If
	End Sub
	
	Private Sub frmTour_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		' Control or Escape hides the two pop-up combo boxes if they are showing.
		If KeyAscii = System.Windows.Forms.Keys.ControlKey Or KeyAscii = System.Windows.Forms.Keys.Escape Then
			If cmbTlevel.Visible Then cmbTlevel.Visible = False
			If cmbHouseCut.Visible Then cmbHouseCut.Visible = False
		End If
	End Sub
	Private Sub frmTour_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Me.Icon = Pool.Icon
		Me.Text = MeText() & " / Tourney Setup"
		' A blank tour with no names gets defaults from Pool.NewTour, and LoadingTour is set
		' before tourUP and LoadTour so the handlers they trigger skip recalculation; this method
		' sets the flag but does not clear it.
		If Trim(Tour.TourName) = "" And Trim(Tour.Tname) = "" Then Pool.NewTour()
		LoadingTour = True
		tourUP()
		LoadTour()
		
		'system restrictions/limits:
		NUDchip.Maximum = MaxChip
		OptRandom3.Text = DoubleID
		panNew.Visible = NewBP
		
		If BATTLEready Then
			OptSD5.Left = 175
			OptSD5.Top = 16
			OptSD6.Visible = True
		Else
			OptSD5.Left = 6
			OptSD5.Top = 34
			OptSD6.Visible = False
			Label42.Text = "Computed payouts are Not available For Round-Robin & Open Session.  Enter prizes detail In the above fields, And/Or Using the scrolling messages (menu ""Tool"" - ""Advertising"")."
		End If
		'groups
		panSpareOption.Left = 6
		panSpareOption.Top = 26
		panSSchoice.Left = 6
		panSSchoice.Top = 26
		panFlyerInfo.Left = 6
		panFlyerInfo.Top = 26
		
		
		labRR.Visible = True
		Label1.Text = "7) " & CapIt(LCase(MyAuction))
		lblCalcmgr.Text = CapIt(LCase(MyAuction))
		ToolTip1.SetToolTip(lblCalcmgr, "Open " & MyAuction & " Manager")
		ToolTip1.SetToolTip(Label15, "Current " & Tour.Tweb & " Pot")
		labManager.Text = CapIt(LCase(MyAuction)) & " Mgr"
		NextMonitorToolStripMenuItem1.Text = "Start " & MyAuction
		
		If ScotchEnabled Then OptRandom3.ForeColor = Color.FromArgb(0, 0, 64)
		If NewBP Then lblED5.Cursor = Cursors.Hand
		RefreshMyBPlabel()
		'AutoOptions
		If Newset.ShortVar(27) = 0 Then
			mnuAddToPayout.Text = """Add-on to Payout"" (default)"
			mnuKeepAsSep.Text = "Keep as ""Separate Pot"""
		ElseIf Newset.ShortVar(27) = 1 Then 
			mnuAddToPayout.Text = """Add-on to Payout"""
			mnuKeepAsSep.Text = "Keep as ""Separate Pot"" (default)"
		End If
		
		' TourX of 0 marks an unset position: the form is then centred horizontally and placed a
		' third of the way down, e.g. PrimeWidth 1200 and Width 800 give X 200. A negative Y is
		' clamped to the top edge.
		If TourX = 0 Then
			TourX = (PrimeWidth - Me.Width) / 2
			TourY = (PrimeHeight - Me.Height) / 3
		End If
		If TourY < 0 Then TourY = 0
		Dim Temp As Point
		Temp.X = TourX : Temp.Y = TourY
		Me.Location = Temp
		
		OptSD3.Text = ModName
		panMix.Left = 696
		panMix.Top = 342
		panMOD.Left = 696
		panMOD.Top = 342
		
		
		panWait.Left = 310
		panWait.Top = (Me.Height - panWait.Height) / 2
		'some defaults
		Me.Cursor = Cursors.Default
		ActiveControl = picGuard
		
		If Tour.Tstatus = 0 And Tour.Tlisting = 2 And Tour.Trandomized = 0 Then
			'tallied and open style selected form 4016a
			SkillBubble(True)
		End If
		
		' The inherited CHIP warning shows at most once per flag: the form is made visible and
		' events pumped so the box appears over it, and the flag is cleared whether or not the
		' message was shown.
		If PhilCHIP Then
			If CHIPmemWarn Then
				Me.Visible = True
				System.Windows.Forms.Application.DoEvents()
				Dim CHIPtype As String
				' A value of 2 at TRaceArr(4, 21) selects the "Skill 1-10" wording; any other
				' value reads "Fargo".
				CHIPtype = IIf(Tour.TRaceArr(4, 21) = 2, "Skill 1-10", "Fargo")
				RC = MsgBox("The CHIP event used as template was created by version 4057N or later, and carries its original CHIP distribution data (confirmed by the ""Flying CHIP"" icon in section 11).  Those data have been inherited by this new event." & vbNewLine & vbNewLine & "Hit ""Open CHIP Distribution Table"" (section 11) to review and/or clear the inherited " & CHIPtype & " distribution data.", MsgBoxStyle.OkOnly, GameName & " / CHIP Distribution Inherited")
			End If
			CHIPmemWarn = False
		End If
		
	End Sub
	''' <summary>
	''' InStr returns a position, so any non-zero result counts as a match; callers pass uppercase
	''' text, and a word such as "BOWLING" also matches "BOWL".
	''' </summary>
	Public Sub DidYouSpot(ByVal ToCheck As String)
		If InStr(ToCheck, "PING") Or InStr(ToCheck, "DART") Or InStr(ToCheck, "CARD") Or InStr(ToCheck, "BACKGAMMON") Or InStr(ToCheck, "CHESS") Or InStr(ToCheck, "TENNIS") Or InStr(ToCheck, "HORSESHOE") Or InStr(ToCheck, "CURLING") Or InStr(ToCheck, "BOWL") Or InStr(ToCheck, "CORNHOLE") Then
			DidYou.PrepMe(3, True, False, False)
		End If
	End Sub
	
	
	''' <summary>
	''' MouseDown shifts the button down one pixel and MouseUp shifts it back, so the pair must stay
	''' balanced to keep its position.
	''' </summary>
	Private Sub btnEditPayout_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnEditPayout.MouseDown
		'sunken press
		btnEditPayout.Top += 1
	End Sub
	
	
	Private Sub btnEditPayout_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnEditPayout.MouseUp
		'automatic option selection
		btnEditPayout.Top -= 1
		
		System.Windows.Forms.Application.DoEvents()
		If Tour.Tstatus > 0 Then RC = MsgBox("Since the draw took place, the Default payout table can be edited but cannot be re-loaded into the current tournament.  Select ""Custom"" If you MUST make changes To the current tour payout.", MsgBoxStyle.OkOnly, GameName)
		' PayoutOptionPref tells mnuPrefer_Click which payout table to open (1, 2 or 3 from the
		' checked option) and is reset to 0 right after, so it only applies to this call; the
		' Fargo panel is then re-synced.
		If OptSD0.Checked Then
			PayoutOptionPref = 1
		ElseIf OptSD6.Checked Or OptSD7.Checked Then 
			PayoutOptionPref = 3
		Else
			PayoutOptionPref = 2
		End If
		Pool.mnuPrefer_Click(sender, e)
		PayoutOptionPref = 0
		panMemFargo.Visible = FarGOenabled
	End Sub
	Private Sub btnDatabase_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnDatabase.MouseDown
		'sunken press
		btnDatabase.Top += 1
	End Sub
	Private Sub btnDatabase_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnDatabase.MouseUp
		'automatic option selection
		btnDatabase.Top -= 1
		
		System.Windows.Forms.Application.DoEvents()
		
		' Nothing happens while CheckDatOpen reports true; an active rename is cancelled first so
		' its state does not carry into the database dialog.
		If Pool.CheckDatOpen Then
			'no saving until dat closed
		Else
			If txtRename.Visible Then Call CancelRenaming(True)
			' Open sessions with this race setting take registrations from the clipboard instead,
			' so only a message is shown, worded by whether the draw status is still 0.
			If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 AndAlso Tour.TRaceArr(3, 2) = 0 Then 
				If Tour.Tstatus = 0 Then
					RC = MsgBox("Registration For ""Open"" format competition are taken after the session is started, Using the ""Sign-Up Player"" link On the clipboard (visible once the session is started).", MsgBoxStyle.OkOnly, GameName)
				Else
					RC = MsgBox("Please use the ""Sign-Up Player"" link On the clipboard For all Open competition registrations.", MsgBoxStyle.OkOnly, GameName)
				End If
			Else
				If Tour.Tsingle <> 5 Then Pool.panPic.Visible = False
				System.Windows.Forms.Application.DoEvents()
				'This option will requesting player info
				picGuard.Focus()
				System.Windows.Forms.Application.DoEvents()
				System.Windows.Forms.Application.DoEvents()
				' After validation, an already visible database window is restored and moved over
				' this form; otherwise it is cleared and shown modally, so the button is
				' re-enabled only when that dialog closes.
				If ValidTour(False) Then
					btnDatabase.Enabled = False 'to avoid double click
					If SQLbase.Visible Then
						If SQLbase.WindowState = FormWindowState.Minimized Then SQLbase.WindowState = FormWindowState.Normal
						SQLbase.Left = Me.Left
						SQLbase.Top = Me.Top
						SQLbase.Focus()
					Else
						SQLbase.Left = Me.Left
						SQLbase.Top = Me.Top
						SQLbase.TextBoxName.Text = "" 'clear name box
						SQLbase.ShowDialog()
					End If
					btnDatabase.Enabled = True
				End If
			End If
		End If
	End Sub
	
	Private Sub LoadPayLbl()
		' Builds 8 rows (0 to 7) of three labels in Panel11. Y starts at 90 and gains 15 before
		' each row, so rows sit at 105, 120 and so on; columns at 8, 59 and 110 abut because 8 +
		' 51 = 59 and 59 + 51 = 110. Each Tag holds its row index.
		ReDim Preserve OptDPA(7), txtDcentA(7), lblDcentA(7)
		Dim X, Y As Short
		
		Y = 90
		For X = 0 To 7
			Y = Y + 15
			OptDPA(X) = New Label()
			txtDcentA(X) = New Label()
			lblDcentA(X) = New Label()
			With OptDPA(X)
				.Name = "OptDPA"
				.BackColor = Color.Silver
				.TextAlign = ContentAlignment.MiddleLeft
				.AutoSize = False
				.ForeColor = Color.FromArgb(0, 64, 0)
				.Parent = Panel11
				.Visible = True
				.Font = FontA7
				.Top = Y
				.Left = 8
				.Width = 51
				.Height = 14
				.Tag = X
			End With
			With txtDcentA(X)
				.Name = "txtDcentA"
				.BackColor = Color.Silver
				.TextAlign = ContentAlignment.MiddleRight
				.AutoSize = False
				.ForeColor = Color.FromArgb(0, 64, 0)
				.Parent = Panel11
				.Visible = True
				.Font = FontA8B
				.Top = Y
				.Left = 59
				.Width = 51
				.Height = 14
				.Tag = X
			End With
			With lblDcentA(X)
				.Name = "lblDcentA"
				.BackColor = Color.Silver
				.TextAlign = ContentAlignment.MiddleRight
				.AutoSize = False
				.ForeColor = Color.FromArgb(0, 64, 0)
				.Parent = Panel11
				.Visible = True
				.Font = FontA7
				.Top = Y
				.Left = 110
				.Width = 36
				.Height = 14
				.Tag = X
			End With
			Panel11.Controls.Add(OptDPA(X))
			Panel11.Controls.Add(lblDcentA(X))
			Panel11.Controls.Add(txtDcentA(X))
		Next X
		
	End Sub
#End Region 
End Class
