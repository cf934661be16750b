' Runs the handicap-table window: an editable grid of HT label cells, a combo of tables, and radio
' buttons choosing which skill or rating drives the handicap. One floating text box, txtGrid,
' edits every cell. FillGrid moves it over a cell and stores the cell's coordinates in its Tag.
' HideText writes the text back, mirrors it for most tables, and runs follow-up checks. SkipCode
' is the shared flag that tells event handlers to ignore changes made by code. RaceX/RaceY carry
' the window position between closing and the next RaceLoad, and closing also commits any open
' edit and pushes table state back to Pool.
Partial Public Class frmRace
	Inherits System.Windows.Forms.Form

	Private Sub HTD_Click(ByVal sender As Object, ByVal E As System.Windows.Forms.MouseEventArgs) 'Mouse CLIK On the HT Array
		' Clicks edit cells only for table index 5 and above; lower tables are read-only here.
		If cmbRace.SelectedIndex < 5 Then
			Exit Sub
		End If
		' The label Tag packs the cell as four digits, two for the row and two for the column; for
		' example "0310" gives MyX = 3 and MyY = 10.
		Dim HTX As String = CStr(CType(sender, System.Windows.Forms.Label).Tag)
		MyX = Val(HTX.Substring(0, 2))
		MyY = Val(HTX.Substring(2, 2))
		If HT(MyX, MyY).BackColor = Color.Gray Then
			RC = MsgBox("Edit the white cell, the gray cell will be copied automatically.", , GameName)
			Exit Sub
		End If
		' Row 0 and column 0 are never opened for editing.
		If MyX = 0 Or MyY = 0 Then
			Exit Sub
		End If
		FillGrid(MyX, MyY)
	End Sub
	''' <summary>
	''' Only strings that start with "+" can return True. A string without "+" that survives the
	''' first test falls through to BadVal and returns False. On Error also sends exceptions, such
	''' as Substring on an empty string, to False.
	''' </summary>
	Public Function CheckVal2(ByRef PassString As String) As Boolean 'FCF and FCP only
		Dim TX As String = PassString
		'Checks for valid answer from array, 2nd method using 1/12 format or +1/2 (1 pt spot)
		'2 formats +1/12, 1/12
		'String must contain at least 4 chars for spot /, or 3 for even; spot value must be entered first
		'/ must be at 2, or 3 if spot number is >9
		'Replies on not finding something or finding something valid to set as valid

		On Error GoTo BadVal
		' And does not short-circuit, so every test here is evaluated. This rejects short strings,
		' a missing "/" or one in first position, a doubled "//", and a trailing "+".
		If (TX.Substring(0, 1) = "+" And Len(TX) < 4) Or (TX.Substring(0, 1) <> "+" And Len(TX) < 3) Or Not InStr(TX, "/") > 1 Or InStr(TX, "//") > 0 Or TX.Substring(Len(TX) - 1, 0) = "/" Or TX.Substring(Len(TX) - 1, 1) = "+" Then
			GoTo BadVal
		ElseIf Not (Len(TX) < 4 Or TX.Substring(0, 1) <> "+" Or InStr(TX, "/") < 3 Or InStr(TX, "//") > 0 Or TX.Substring(Len(TX) - 1, 1) = "/" Or TX.Substring(Len(TX) - 1, 1) = "+") Then
			' A is the text between "+" and "/", and B is the text after "/". For "+1/12", A = 1
			' and B = 12; since 12 ≤ 25, 1 < 12 and 12 ≥ 2, it returns True. For "+12/10", A ≥ B,
			' so it returns False.
			Dim A As Short = Val(Mid(TX, 2, InStr(TX, "/") - 2)) 'spot
			Dim B As Short = Val(Mid(TX, InStr(TX, "/") + 1))
			If B > 25 Or A >= B Or B < 2 Then
				GoTo BadVal
			End If
			Return True
		End If
BadVal:
		Return False
	End Function
	''' <summary>
	''' Commits the open cell edit. It returns at once if the editor is hidden, so callers can run
	''' it unconditionally.
	''' </summary>
	Private Sub HideText()
		If Not txtGrid.Visible Then
			Exit Sub
		End If
		gridXY = txtGrid.Tag.ToString()
		OutX = Val(gridXY.Substring(0, 2))
		OutY = Val(gridXY.Substring(2, 2))
		HT(OutX, OutY).Text = txtGrid.Text
		' Tables other than 8–10 are kept symmetric: the value typed at (X,Y) is also written to
		' (Y,X). On the diagonal cell (9,9) the text is uppercased first.
		If cmbRace.SelectedIndex < 8 Or cmbRace.SelectedIndex > 10 Then
			If OutX = 9 And OutY = 9 Then
				HT(OutX, OutY).Text = UCase(HT(OutX, OutX).Text)
			End If
			HT(OutY, OutX).Text = HT(OutX, OutY).Text   ' copy mirror image
		End If
		' Focus moves to picGuard before txtGrid is hidden, so the hidden box never keeps focus.
		picGuard.Focus()
		txtGrid.Visible = False
		HT(OutX, OutY).Refresh()
		' Tables 5–7 are rechecked by ValidHand after each edit. Tables 11–13 reset the skill
		' buttons through SetRoccoSkill.
		If cmbRace.SelectedIndex > 4 And cmbRace.SelectedIndex < 8 Then
			ValidHand()
		End If
		If cmbRace.SelectedIndex > 10 And cmbRace.SelectedIndex < 14 Then
			SetRoccoSkill()
		End If
	End Sub
	Private Sub FillGrid(ByVal XX As Short, ByVal YY As Short)
		' Any cell already open is committed first, so moving between cells saves the previous
		' value.
		HideText()
		txtGrid.Left = HT(XX, YY).Left + 1
		txtGrid.Top = HT(XX, YY).Top + 4
		' SkipCode stays True while the text is loaded, so handlers that check it ignore the load.
		SkipCode = True
		txtGrid.Text = HT(XX, YY).Text
		SkipCode = False
		' The Tag stores the cell as zero-padded "XXYY", which HideText and the KeyDown handler
		' parse back.
		txtGrid.Tag = Format(XX, "00") & Format(YY, "00")
		txtGrid.Visible = True
		txtGrid.Focus()
	End Sub
	Private Sub txtGrid_Enter(sender As Object, e As EventArgs) Handles txtGrid.Enter
		' Home then Shift+End selects the whole cell text, so typing replaces it.
		SendKeys.Send("{home}+{end}")
	End Sub
	Private Sub txtGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGrid.KeyDown
		gridXY = txtGrid.Tag.ToString()
		MyX = Val(gridXY.Substring(0, 2))
		MyY = Val(gridXY.Substring(2, 2))
		' Both Escape and Enter write the current text back through HideText.
		If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then
			HideText()
		ElseIf e.KeyCode = Keys.Down Then
			' Down wraps from row 10 to row 1. It also jumps to row 1 when the cell below is gray,
			' since FillGrid receives MyX + 1.
			If MyX = 10 Then
				MyX = 0
			ElseIf HT(MyX + 1, MyY).BackColor = Color.Gray Then
				MyX = 0
			End If
			FillGrid(MyX + 1, MyY)
		ElseIf e.KeyCode = Keys.Up Then
			' Up wraps from row 1 to row 10 by starting at 11. The loop then climbs past gray
			' cells to the first white one above.
			If MyX = 1 Then MyX = 11
			Do While HT(MyX - 1, MyY).BackColor = Color.Gray
				MyX = MyX - 1
			Loop
			FillGrid(MyX - 1, MyY)
		ElseIf e.KeyCode = Keys.Left Then
			' Left wraps from column 1, or from in front of a gray cell, to column 10.
			If MyY = 1 Then
				MyY = 11
			ElseIf HT(MyX, MyY - 1).BackColor = Color.Gray Then
				MyY = 11
			End If
			FillGrid(MyX, MyY - 1)
		ElseIf e.KeyCode = Keys.Right Then
			' Right wraps from column 10 to column 1 and skips gray cells to the right.
			If MyY = 10 Then MyY = 0
			Do While HT(MyX, MyY + 1).BackColor = Color.Gray
				MyY = MyY + 1
			Loop
			FillGrid(MyX, MyY + 1)
		End If
	End Sub
	Private Sub frmRace_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
		If Tour.TPassTable = 15 Then panGuard.Focus()
	End Sub
	Private Sub frmRace_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		' The position saved here is reused by RaceLoad on the next open.
		RaceX = Me.Left
		RaceY = Me.Top
		Dim JustCheck As Boolean = False
		' With table 15 in use and an unapplied change pending, the combo is put back to 15 and
		' the button disabled. SkipCode stops the change handlers from reacting.
		If btnSelect.Enabled And Tour.TPassTable = 15 Then
			SkipCode = True
			btnSelect.Enabled = False
			cmbRace.SelectedIndex = Tour.TPassTable
			SkipCode = False
		End If
		If Tour.Tsingle = 5 Then
			SetTourData(RoundInPlay)
		End If
		If Tour.TPassTable = 15 Then  'must save any FO, for Tour and Normal pool
			' JustCheck records whether lblEx was empty at close. It later decides whether
			' UpdateTableTime runs in the SollevelFR case.
			If lblEx.Text = "" Then JustCheck = True '2.7.3 flag if FO to allow refresh fetch state (clears red) if quiting so table is valid when returning 'OUT OF ORDER'
			panGuard.Focus()

			' If WrapMatch returns False the close is cancelled and the window stays open.
			If Not WrapMatch() Then
				e.Cancel = True
				Exit Sub
			End If
		End If
		If SollevelFR Then
			lblSelDetail.Text = ""
			lblRaceIsSet.Visible = False
		End If
		' Any cell still being edited is committed before the window is hidden.
		HideText()
		Me.Visible = False
		' DoEvents lets the hide repaint before the slower tournament updates below.
		Application.DoEvents()

		If Tour.TPassTable <> -1 And (Pool.TourON Or Pool.TourSim) Then
			' Outside Tsingle 5, Timer5_Tick is called directly when the timer is not already
			' running.
			If Tour.Tsingle <> 5 And Not Pool.Timer5.Enabled Then '2.1.0 needed when Form is closed
				Pool.Timer5_Tick(sender, e)   'tournament win auto advance (round robin has it's own version)
			End If
			' For table 15 the second UpdateTableTime argument is True only outside SollevelFR. In
			' SollevelFR it is called only when JustCheck was set; every other table passes False.
			If Tour.TPassTable = 15 Then ' need to update gameNoFO - will not be called in loadGame (format, robin) if closing form
				If SollevelFR Then
					If JustCheck Then
						Pool.UpdateTableTime(0, False)
					End If

				Else
					Pool.UpdateTableTime(0, True)
				End If

			Else
				Pool.UpdateTableTime(0, False)
			End If
			Pool.LoadRace(False, False)
		End If
		picHideArrows.Visible = True
		cmbRace.Enabled = True
		panHCP.Visible = True
		MouseD = False
		Me.Hide()
		Pool.Focus()
	End Sub
	Private Sub frmRace_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		RaceLoad()
	End Sub
	Public Sub RaceLoad()
		' A RaceX of 0 means no saved position, so the window is centred horizontally on Pool and
		' placed a third of the way down Lheight. For example, Pool.Left 100, Pool.Width 1000 and
		' a width of 600 give RaceX = 300. A saved Left of exactly 0 is also recentred.
		If RaceX = 0 Then
			RaceX = Pool.Left + ((Pool.Width - Me.Width) / 2)
			RaceY = (Lheight - Me.Height) / 3
		End If
		Dim PT As New Point
		PT.X = RaceX
		PT.Y = RaceY
		If Newset.ShortVar(23) = 1 Then labLegacy.Text = "MANUAL" Else labLegacy.Text = ""
		If SollevelFR Then
			Label9.Visible = False
			lblSelDetail.Visible = True
			txtFM1.Top = 24
			txtFM2.Top = 24
			txtFM1.TabStop = False
			txtFM2.TabStop = False
			' Values 1–3 highlight one of Hot, Med or Mild in green. 0 greys all three, and any
			' other value leaves the colours unchanged.
			Select Case Tour.TRaceArr(3, 21)
				Case 1 : lblHot.ForeColor = Color.LimeGreen : lblMed.ForeColor = Color.LightGray : lblMild.ForeColor = Color.LightGray
				Case 2 : lblMed.ForeColor = Color.LimeGreen : lblHot.ForeColor = Color.LightGray : lblMild.ForeColor = Color.LightGray
				Case 3 : lblMild.ForeColor = Color.LimeGreen : lblMed.ForeColor = Color.LightGray : lblHot.ForeColor = Color.LightGray
				Case 0 : lblMild.ForeColor = Color.LightGray : lblMed.ForeColor = Color.LightGray : lblHot.ForeColor = Color.LightGray
			End Select
		Else
			Label9.Visible = True
			lblSelDetail.Visible = False
			lblRaceIsSet.Visible = False
			txtFM1.Top = 42
			txtFM2.Top = 42
			txtFM1.TabStop = True
			txtFM2.TabStop = True
			lblMild.ForeColor = Color.LightGray : lblMed.ForeColor = Color.LightGray : lblHot.ForeColor = Color.LightGray
		End If
		If FargoLink = "N/A" Then
			labPic12.Visible = False
			LabLink.Visible = False
		End If
		panHideGraph.Left = 360
		panHideGraph.Top = 59
		RBFR.Visible = FarGOenabled
		RBElo.Visible = ELO_ON
		panElo.Left = 19
		panElo.Top = 17
		PanCoverElo.Left = 0
		PanCoverElo.Top = 0
		labForfeit.Left = 178
		panFargo.Left = 19
		panFargo.Top = 31
		' The state and alias labels shrink from 206 to 183 to make room for the fetch labels.
		If FargoFetch Then
			lblState1.Width = 183
			lblAlias1.Width = 183
			lblState2.Width = 183
			lblAlias2.Width = 183
			lblFetch1.Visible = True
			lblFetch2.Visible = True
		Else
			lblState1.Width = 206
			lblAlias1.Width = 206
			lblState2.Width = 206
			lblAlias2.Width = 206
			lblFetch1.Visible = False
			lblFetch2.Visible = False
		End If
		If Pool.TourON Or Pool.TourSim Then
			' In Tsingle 5 the caption names a session or a round. "(LIVE)" is added when the
			' round shown is RoundInPlay.
			If Tour.Tsingle = 5 Then
				If Tour.TRaceArr(3, 1) = 1 Then
					SelText = "Session"
					lblWhere.Text = Trim(Tour.Tname) & "'s Tables"
				ElseIf FromRRsheet > 0 Then
					If FromRRsheet = RoundInPlay Then
						lblWhere.Text = "ROUND " & FromRRsheet & " (LIVE)"
					Else
						lblWhere.Text = "ROUND " & FromRRsheet
					End If
					SelText = "Round " & FromRRsheet
				Else   'set SEL for round now 2.0.0
					lblWhere.Text = "ROUND " & RoundInPlay & " (LIVE)"
					SelText = "Round " & RoundInPlay
				End If
			Else
				SelText = " this Tournament"
				lblWhere.Text = Trim(Tour.Tname) & "'s Tables"
			End If
		Else
			SelText = "this Tournament"
			lblWhere.Text = "Default Handicap Tables"
		End If
		btnSelect.Text = "Select Current Table for " & SelText
		Me.Location = PT
		Me.Icon = Pool.Icon
		Me.Text = MeText() & " / HANDICAPS"
		Label6.Text = UCase(GameName) & " HANDICAP TABLES"
		Pan1.Left = 435
		Pan1.Top = 251
		pan4.Left = Pan1.Left
		pan4.Top = Pan1.Top
		panHMM.Left = Pan1.Left
		panHMM.Top = 255
		picGuard.Focus()
	End Sub
	Public Sub LoadRaceTable()
		' SkipCode is held for the whole rebuild, so the combo and NumericUpDown changes below do
		' not trigger their handlers.
		SkipCode = True
		SpotRace = 0
		NumericUpDown1.Value = 4
		LoadTableHand()
		cmbRace.Items.Clear()
		' Combo index i maps to RaceDesc(i), with index 0 as "No Handicap", giving 17 entries in
		' all.
		cmbRace.Items.Add("No Handicap")
		cmbRace.Items.Add(RaceDesc(1))
		cmbRace.Items.Add(RaceDesc(2))
		cmbRace.Items.Add(RaceDesc(3))
		cmbRace.Items.Add(RaceDesc(4))
		cmbRace.Items.Add(RaceDesc(5))
		cmbRace.Items.Add(RaceDesc(6))
		cmbRace.Items.Add(RaceDesc(7))
		cmbRace.Items.Add(RaceDesc(8))
		cmbRace.Items.Add(RaceDesc(9))
		cmbRace.Items.Add(RaceDesc(10))
		cmbRace.Items.Add(RaceDesc(11))
		cmbRace.Items.Add(RaceDesc(12))
		cmbRace.Items.Add(RaceDesc(13))
		cmbRace.Items.Add(RaceDesc(14))
		cmbRace.Items.Add(RaceDesc(15))
		cmbRace.Items.Add(RaceDesc(16))
		panFlavour.Left = 450
		panFlavour.Top = 230
		lblBlankFR.Left = 450
		lblBlankFR.Top = 230
		cmbRace.SelectedIndex = 0
		' LoadHand is called directly for table 0 while SkipCode is still set. RaceLoaded marks
		' the table as ready.
		LoadHand(cmbRace.SelectedIndex, False, False)
		SkipCode = False
		RaceLoaded = True
	End Sub
	'(formerly part of FindSkill)
	Private Sub RBSK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSK1.CheckedChanged, RBRTG.CheckedChanged, RBAVG.CheckedChanged, RBSK2.CheckedChanged, RBFR.CheckedChanged, RBElo.CheckedChanged
		' Only the button being checked is handled; unchecking events and changes made under
		' SkipCode are ignored.
		If CType(sender, RadioButton).Checked = False Or SkipCode Then Exit Sub
		' Modes follow SetRBSK: FCF 1, FCP 2, AVG 3, RTG 4, FR 5, Elo 6. This branch runs only
		' when the checked button differs from Tour.TcalcRando.
		If RBSK1.Checked And Tour.TcalcRando <> 1 Or RBSK2.Checked And Tour.TcalcRando <> 2 Or RBAVG.Checked And Tour.TcalcRando <> 3 Or RBRTG.Checked And Tour.TcalcRando <> 4 Or RBFR.Checked And Tour.TcalcRando <> 5 Or RBElo.Checked And Tour.TcalcRando <> 6 Then
			' Each rejected choice restores the stored mode through SetRBSK. SkipCode is set so
			' that restore does not re-enter this handler.
			If Tour.TDefinition(3) < 4006 And Not LoadingTour And RBElo.Checked Then ' 'setTdefinition assights only when new tournament is created, or loaded.  Set current version so Tdefinition can not be referenced when older versions (8.3.0 and prior)
				RC = MsgBox("This tournament was created with an older, non Elo-Rating enabled Seldato version " & Tour.TDefinition(3) & ".  This rating option cannot be selected.", , GameName) '2.5
				SkipCode = True
				SetRBSK()
				SkipCode = False
				Exit Sub   'do not let this slip by
			ElseIf (Tour.TRanMan = 4 Or Tour.Tteam) And Not LoadingTour And RBFR.Checked Then
				RC = MsgBox("The Fargo Rating can only be selected in individual competition event.  This is currently set as a " & IIf(Tour.TRanMan = 4, "Twosome", "Team-play") & " event.", , GameName)
				SkipCode = True
				SetRBSK()
				SkipCode = False
				Exit Sub   'do not let this slip by
			ElseIf Tour.Tteam And Not LoadingTour And RBElo.Checked Then
				RC = MsgBox("The Elo Rating can only be selected in individual competition event.  This is currently set as a " & IIf(Tour.TRanMan = 4, "Twosome", "Team-play") & " event.", , GameName)
				SkipCode = True
				SetRBSK()
				SkipCode = False
				Exit Sub   'do not let this slip by
			End If
			' The caution message is shown at most once while ChangeWarning stays True, and only
			' when the tournament has started and is not loading.
			If Not ChangeWarning And Tour.Tstatus > 0 And Not LoadingTour Then
				If Tour.Tsingle = 5 Then
					If RoundInPlay <= Pool.LastRobinRoundWithSomeCompleted Then
						RC = MsgBox("The Rating in use should not be modified once the Round is completed or in progress.  Proceed with caution.", , GameName)
					End If
				ElseIf cmbRace.SelectedIndex = 0 Then
					RC = MsgBox("Modifying the rating displayed while a tournament is in progress may lead to confusion.  Proceed with caution.", , GameName)
				Else
					RC = MsgBox("Modifying the skill/rating in use while a tournament is in progress may lead to confusion.  Proceed with caution.", , GameName)
				End If
				ChangeWarning = True
				MouseD = False
			End If
			' In a round-robin sheet, or with a tournament table, a change only highlights the
			' button in yellow. Nothing is stored until the user applies it.
			If Tour.Tsingle = 5 And FromRRsheet > 0 Then
				btnSelect.Text = "Apply changes to " & SelText
				btnSelect.BackColor = Color.Yellow
				btnSelect.Enabled = True
				btnSelect.Visible = True
				Exit Sub
			ElseIf TourRace Then
				btnSelect.Text = "Apply changes to " & SelText
				btnSelect.BackColor = Color.Yellow
				btnSelect.Enabled = True
				btnSelect.Visible = True
				Exit Sub
			End If
		ElseIf Tour.TPassTable <> -1 Then
			' Returning to the stored mode on the stored table greys and disables the button,
			' since nothing is left to apply.
			If cmbRace.SelectedIndex = Tour.TPassTable Then
				btnSelect.BackColor = Color.FromArgb(224, 224, 224)
				btnSelect.Enabled = False
			End If
		End If


	End Sub
	Public Sub SetTableRR()
		SetTourData(FromRRsheet)
		' The label shows a percentage and its complement to 100; for example, a TopODDS value of
		' 60 shows "60/40".
		labODDSgate.Text = TopODDS(Setting.MemExp + 2) & "/" & 100 - TopODDS(Setting.MemExp + 2)
		TourRace = True
		panHCP.Visible = True
		SetRBSK()
		SkipCode = True
		If TourRR.TPassTable(FromRRsheet) = 4 Then
			NumericUpDown1.Value = TourRR.RoundRace(FromRRsheet)
		End If
		TB1.Value = TourRR.TPassTune1(FromRRsheet)
		' TB1's value is shown plus one, so a value of 0 reads "Spot Tuning 1".
		Label2.Text = "Spot Tuning " & TB1.Value + 1
		' A round minimum of 0 is replaced by the hall default. The hall default itself becomes 4
		' and is saved when it is also 0.
		If TourRR.TPassMinRace1(FromRRsheet) = 0 Then ' do while upgrading March 1 2008
			If MyHall.PassMinRace1 = 0 Then
				MyHall.PassMinRace1 = 4
				SaveHall()
			End If
			TourRR.TPassMinRace1(FromRRsheet) = MyHall.PassMinRace1
		End If
		numDown1.Value = TourRR.TPassMinRace1(FromRRsheet)
		SkipCode = False
		' Setting SelectedIndex to its current value raises no change event, so LoadHand is called
		' directly in that case.
		If cmbRace.SelectedIndex = TourRR.TPassTable(FromRRsheet) Then LoadHand(cmbRace.SelectedIndex, False, False) Else cmbRace.SelectedIndex = TourRR.TPassTable(FromRRsheet)
		btnSelect.BackColor = Color.FromArgb(224, 224, 224)
		btnSelect.Enabled = False
		' ShowDialog blocks until the window closes.
		Me.ShowDialog()
	End Sub
	Private Sub SetSkillChoice(ByVal TheTableSelected As Short)
		' Every rating button is disabled first; each case then enables only the ones that table
		' allows. Tables 11–13, 15, 16 and unlisted indexes leave all of them disabled.
		SetSkillOptionEnabled(False)
		Select Case TheTableSelected
			Case 0, -1
				RBSK1.Enabled = True
				RBSK2.Enabled = True
				RBAVG.Enabled = True
				RBRTG.Enabled = True
				RBFR.Enabled = IIf(Tour.Tteam Or Tour.TRanMan = 4, False, True) '2.1.1 prevent check if tourN team-play - client unhappy FR not whack in Twosome only tourns
				RBElo.Enabled = IIf(Tour.Tteam, False, True) '8.3.0 elo not used in team-play
			Case 1 To 10
				RBSK1.Enabled = True
				RBSK2.Enabled = True
				'**9.1.1 rating available all tables - allow TCC change if Rocco not a problem anymore -
				RBElo.Enabled = True
				RBAVG.Checked = False
				RBRTG.Checked = False
				RBFR.Checked = False
			Case 11 To 13, 15, 16 'rocco
			Case 14
				RBRTG.Enabled = True
				RBElo.Enabled = True
				RBSK1.Checked = False
				RBSK2.Checked = False
				RBAVG.Checked = False
				RBFR.Checked = False
		End Select
	End Sub
	Public Sub SetRBSK() 'Sets Mode: All:0, FCF:1, FCP:2, AVG:3, RTG:4, FR:5, Elo:6
		'Extended use, in LoadTable when the tcalcrando = current rbsk value
		'2.1.0 missing setting based on TcalcRando, causing selected rado button to disapear
		Select Case If(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
			Case 0
				RBSK1.Checked = False
				RBSK2.Checked = False
				RBAVG.Checked = False
				RBRTG.Checked = False
				RBFR.Checked = False
				RBElo.Checked = False
			Case 1 : RBSK1.Checked = True
			Case 2 : RBSK2.Checked = True
			Case 3 : RBAVG.Checked = True
			Case 4 : RBRTG.Checked = True
			Case 5 : RBFR.Checked = True
			Case 6 : RBElo.Checked = True
		End Select
	End Sub
	''' <summary>
	''' Same set of buttons as tables 1–10 in SetSkillChoice: FCF, FCP and Elo enabled, and AVG, RTG
	''' and FR cleared.
	''' </summary>
	Private Sub SetRoccoSkill()
		SetSkillOptionEnabled(False)
		RBSK1.Enabled = True
		RBSK2.Enabled = True
		RBElo.Enabled = True
		RBAVG.Checked = False
		RBRTG.Checked = False
		RBFR.Checked = False
	End Sub
	''' <summary>
	''' All six rating buttons are disabled on every call; callers then enable the ones a table
	''' permits.
	''' </summary>
	Public Sub SetSkillOptionEnabled(ByVal DoIt As Boolean)
		RBSK1.Enabled = False
		RBSK2.Enabled = False
		RBAVG.Enabled = False
		RBRTG.Enabled = False
		RBFR.Enabled = False
		RBElo.Enabled = False
	End Sub

End Class
