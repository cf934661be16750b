' Event handlers for the tournament-setup form cover the payout HTML report, the buy-back fee
' field, the male up-charge and handicap selections, and several help and info links. PayoutToHTML
' builds a small HTML page from the hall details and the per-position payout amounts, then opens
' it through the shell. The buy-back field works through a chain of events. Enter decides whether
' editing is still allowed once the tourney has started, Leave clamps and formats the amount and
' stores it in Tour.Flow, and TextChanged colours the box. The SkipCode flag is set before focus
' is moved or a control is reset, so the Leave and CheckedChanged handlers skip their own logic,
' and it is cleared right after.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Net.Mail
Imports DrawingPrinter = System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class frmMemTour
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Declared WithEvents so the Handles clause on lblHandicap_Click below can bind to it.
	''' </summary>
	Public WithEvents lblHandicap As System.Windows.Forms.Label
	
	''' <summary>
	''' Writes payout.html under GamePath &amp; HTMLPath, replacing any earlier copy because
	''' File.CreateText overwrites, then opens it with the default handler. Payout rows are added
	''' only for positions whose amount is above zero.
	''' </summary>
	Sub PayoutToHTML()
		Dim X As StreamWriter
		Dim Ligne As String = ""
		Dim myFile As String
		Dim Vflag As Short
		
		myFile = "payout.html"
		
		X = File.CreateText(GamePath & HTMLPath & myFile)
		
		' The notice is shown before any content is written, so the file already exists but is
		' empty while the box is open.
		RC = MsgBox("This report will output as " & myFile & vbCrLf & vbCrLf & _
					"Select ""File""-""Save as"" to save permanently with a meaningful name)", MsgBoxStyle.OKOnly, GameName)
		
		Ligne = "<HTML><HEAD></HEAD><BODY>"
		X.WriteLine(Ligne)
		
		Ligne = "<DIV ALIGN='center'>"
		X.WriteLine(Ligne)
		
		Ligne = "<TABLE BORDER=0 FONTSIZE=-1 BGCOLOR=#ffffff CELLPADDING=2>"
		X.WriteLine(Ligne)
		
		
		Ligne = "<TR><TD align='center'><font size='3'>" & Trim(MyHall.Hall) & "</FONT></TD></TR>" & vbCrLf
		X.WriteLine(Ligne)
		Ligne = "<TR><TD align='center'><font size='2'>" & Trim(MyHall.HStreet) & "</FONT></TD></TR>" & vbCrLf
		X.WriteLine(Ligne)
		Ligne = "<TR><TD align='center'><font size='2'>" & Trim(MyHall.HState) & " " & Trim(MyHall.Hcountry) & "</FONT></TD></TR>" & vbCrLf
		X.WriteLine(Ligne)
		Ligne = "<TR><TD align='center'><font size='4'><BR>" & Trim(Tour.Tname) & " Payouts <BR><BR></FONT></TD></TR>" & vbCrLf
		X.WriteLine(Ligne)
		
		' Ligne is reset here and then collects every payout row, so all of them are written with
		' a single WriteLine after the loop.
		Ligne = ""
		Dim tmpPayo As String
		
		' The loop covers 8 positions when Tsingle is 1 and 13 otherwise. The label arrays are
		' indexed from 1, while PayData and PayManData are read at Vflag - 1.
		For Vflag = 1 To IIf(Tour.Tsingle = 1, 8, 13)
			
			' TpayManual chooses between the computed amounts in PayData and the manual ones in
			' PayManData. Either way, a position whose FixC value is zero or less gets no row. For
			' example, with Tsingle = 1 and PayData(0) = 150, the first row reads DS(1) followed
			' by "150.00".
			If Not Tour.TpayManual Then
				If Pool.FixC(Tour.PayData(Vflag - 1)) > 0 Then
					tmpPayo = IIf(Tour.Tsingle = 1, DS(Vflag), DR(Vflag)) & " " & Format(Tour.PayData(Vflag - 1), "0.00")
					Ligne = Ligne & "<TR><TD align='center'><font size='3'>" & tmpPayo & "</FONT></TD></TR>" & vbCrLf
				End If
			Else
				If Pool.FixC(Tour.PayManData(Vflag - 1)) > 0 Then
					tmpPayo = IIf(Tour.Tsingle = 1, DS(Vflag), DR(Vflag)) & " " & Format(Tour.PayManData(Vflag - 1), "0.00") & " "
					Ligne = Ligne & "<TR><TD align='center'><font size='3'>" & tmpPayo & "</FONT></TD></TR>" & vbCrLf
				End If
			End If
		Next 
		X.WriteLine(Ligne)
		
		Ligne = "</TABLE></DIV></BODY></HTML>"
		X.WriteLine(Ligne)
		
		X.Close()
		
		' The page is only opened after X.Close, so the shell sees the finished file.
		RunShellExecute("open", GamePath & HTMLPath & myFile, 0, 0, 1)
	End Sub
	
	Private Sub lblPayHtml_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPayHtml.Click
		' The report is produced only if ValidTour(False) accepts the current setup.
		If ValidTour(False) Then
			PayoutToHTML()
		End If
	End Sub
	
	Private Sub MenuStrip1_ItemClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
		
	End Sub
	
	Private Sub NextMonitorToolStripMenuItem_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NextMonitorToolStripMenuItem.Click
		labDual_Click(eventSender, eventArgs)
	End Sub
	
	Private Sub chkRoster_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRoster.CheckedChanged
		' While a tournament is loading, setting the checkbox must not overwrite the stored
		' preference.
		If LoadingTour Then Exit Sub
		' The choice is kept in Setting.LearnFlag(34), reflected on Pool.lblRegist, and saved at
		' once through SaveSettings(False).
		Setting.LearnFlag(34) = chkRoster.Checked
		Pool.lblRegist.Visible = Setting.LearnFlag(34)
		SaveSettings(False)
	End Sub
	
	Private Sub NextMonitorToolStripMenuItem1_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NextMonitorToolStripMenuItem1.Click
		labManager_Click(eventSender, eventArgs)
	End Sub
	
	Private Sub lblHandicap_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles lblHandicap.Click
		' The click is forwarded only while the label reads exactly "Handicap:". Any other caption
		' makes the click do nothing.
		If lblHandicap.Text = "Handicap:" Then labSelHandicap_Click(eventSender, eventArgs)
	End Sub
	
	Private Sub LabREADME_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabREADME.Click
		' The worked figure in the message is the average of the merged positions: two payouts of
		' 35 and two of 25 make 120, which split over 4 players gives 30 each.
		RC = MsgBox("The Prize/Positions will vary for the " & ModName & "-formats based on the bracket size in use, which in turn is based on the number of participants.  Seldato automatically makes all the required adjustments for you." & vbCrLf & vbCrLf & "For example; Position 5->8 on a 32 " & ModName & " are at the same level, while on a 16 " & ModName & ", 5->6 and 7->8 are at two different level.  In a scenario where your payout-settings are granting position 5->6 " & DolSign & "35 each, and 7->8 " & DolSign & "25 each, participants holding a final positions of 5->8 on a 32 " & ModName & " will each receive " & DolSign & "30 (" & DolSign & "120 total / 4)." & vbCrLf & vbCrLf & "These adjusments already took place when looking at the report ""Player's Ranking"" and at other various screen positions.  Any prize-amount displayed by Seldato, always represents the amount granted to individual player.", MsgBoxStyle.OKOnly, GameName)
	End Sub
	
	Private Sub PictureBox10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox10.Click
		' Topics is assigned before Pool.HelpMe is called, and the other help icons in this file
		' follow the same order.
		Topics = "extended.html"
		Pool.HelpMe(False, "", False)
	End Sub
	
	Private Sub PictureBox1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		GoToVideo("45")
	End Sub
	
	Private Sub PictureBox11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox11.Click
		GoToVideo("29")
	End Sub
	
	Private Sub txtBBACK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBBACK.KeyPress
		' Key codes 48 to 57 are the digits 0 to 9. Enter (13) and Escape move focus away, and
		' Backspace (8) is let through. Any other key, including the decimal point, is rejected
		' with a message.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Or KeyAscii = System.Windows.Forms.Keys.Escape Then
			' Moving focus to picGuard ends editing and triggers txtBBACK_Leave, which validates
			' and stores the value.
			picGuard.Focus()
			Application.DoEvents()
			KeyAscii = 0
		ElseIf KeyAscii <= 47 Or KeyAscii >= 58 Then 
			
			If KeyAscii <> 8 Then
				RC = MsgBox("Only Digits are accepted in this field.  Maximum buy-back cost: " & DolSign & "9999", MsgBoxStyle.OKOnly, GameName)
				KeyAscii = 0
			End If
		End If
		' Writing KeyAscii back and setting Handled when it is 0 stops a rejected or consumed key
		' from reaching the box.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtBBACK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBBACK.Click
		' Home followed by Shift+End selects the whole contents, so the next digit typed replaces
		' the old amount.
		System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtBBACK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBBACK.Enter
		' With Resume Next in the handler, a failing statement is reported through ErrorNotice and
		' execution carries on with the statement after it.
		On Error GoTo Err_
		Dim Vflag As Short = 0
		Dim Overflow As Boolean = False
		Dim Already, ThereIam As Boolean
		Dim SS As String
		Dim Sorted As Boolean
		' Nothing is checked before the tourney starts; the field is freely editable in that case.
		If Tour.Tstatus > 0 Then 'Game in Progress
			' A Flow below MinBuyBack means the buy-back would be newly introduced, which is
			' refused once play has gone too far.
			If Tour.Flow < MinBuyBack Then
				' When Tsingle is 5, only Pool.RTCHIPelimYet is consulted. The handler exits
				' either way and never reaches the bracket scan.
				If Tour.Tsingle = 5 Then
					If Pool.RTCHIPelimYet() Then
						RC = MsgBox("Some player(s) are already eliminated. The Buy-Back option can no longer be introduced.", MsgBoxStyle.OKOnly, GameName)
						' SkipCode stays True while focus moves, so txtBBACK_Leave jumps straight
						' to its end instead of re-saving the value. It is cleared right after.
						SkipCode = True
						picGuard.Focus()
						SkipCode = False
					End If	
					Exit Sub
				End If
				Sorted = False
				ThereIam = False
				' The scan starts at the index Losenext returns and steps by 2 up to 509. A root
				' coloured SchemeCol(4) refuses the change at once.
				Vflag = Pool.Losenext(FirstRootVisible, Sorted, ThereIam, False, False)
				While Vflag <= 509
					If Pool.PlayRoot(Vflag).BackColor = SchemeCol(4) Then
						RC = MsgBox("Some match were already completed on the loser-side, The Buy-Back option can no longer be introduced.", MsgBoxStyle.OKOnly, GameName)
						SkipCode = True
						picGuard.Focus()
						SkipCode = False
						Exit Sub
					End If
					
					If Pool.PlayRoot(Vflag).BackColor = SchemeCol(2) Then
						' A root coloured SchemeCol(2) also refuses the change when its rack image
						' is hidden. An odd index looks up its own ImaRack, an even one the
						' ImaRack just before it, so each pair shares one image.
						If Not Pool.ImaRack(IIf(Vflag Mod 2 <> 0, Vflag, Vflag - 1)).Visible Then
							RC = MsgBox("Some players on the loser-side are already on a " & GameApparatus & "  The Buy-Back option can no longer be introduced.", MsgBoxStyle.OKOnly, GameName)
							SkipCode = True
							picGuard.Focus()
							SkipCode = False
							Exit Sub
						End If
					End If
					Vflag = Vflag + 2
				End While
				
				Exit Sub
			End If	
			
			' From here on, a buy-back is already set. Already becomes True if any listed entry
			' has TbyEmail set. The list ends at the first blank owner name (TRanMan = 4) or zero
			' player ID, and at most entries 1 to 128 are checked because the loop exits on
			' reaching 129.
			Vflag = 1
			If Tour.TRanMan = 4 Then
				While Trim(Tour.TCalcOwner(Vflag)) <> ""
					If Tour.TbyEmail(Vflag) Then Already = True : Exit While
					Vflag = Vflag + 1
					If Vflag = 129 Then Exit While
				End While
			Else
				While Tour.TPlayNameMainID(Vflag) <> 0
					If Tour.TbyEmail(Vflag) Then Already = True : Exit While
					Vflag = Vflag + 1
					If Vflag = 129 Then Exit While
				End While
			End If
			
			' Overflow is True for Tsingle = 5 when RTtimeOptionEntry(1) is non-empty. Otherwise
			' it is True when any TWinScore from 1 to 255 equals -2. The messages below treat this
			' as buy-backs having been declined.
			If Tour.Tsingle = 5 Then
				Overflow = IIf(Pool.RTtimeOptionEntry(1) = "", False, True)
			Else
				Vflag = 1
				Overflow = False
				While Vflag <= 255
					If Tour.TWinScore(Vflag) = -2 Then Overflow = True : Exit While
					Vflag = Vflag + 1
				End While
			End If
			
			' Four cases follow. If buy-backs were both bought and declined, or only declined,
			' editing is refused. If some were bought, the buyers are listed and the user is asked
			' to confirm. If none were bought or declined, the loser-side bracket is checked
			' before the same confirmation.
			If Already And Overflow Then
				RC = MsgBox("The tourney is in progress, some Buy-Backs were already paid, and others were declined.  The option can no longer be modified.", MsgBoxStyle.OKOnly, GameName)
				SkipCode = True
				picGuard.Focus()
				SkipCode = False
				Exit Sub
			End If
			If Not Already And Overflow Then
				RC = MsgBox("The tourney is in progress, and some Buy-Backs were already declined.  The option can no longer be modified.", MsgBoxStyle.OKOnly, GameName)
				SkipCode = True
				picGuard.Focus()
				SkipCode = False
			ElseIf Already And Not Overflow Then 		
				' SS collects one "-name" line per buyer. The name comes from TCalcOwner when
				' TRanMan is 4 and from TPlayName otherwise, using the same end rules as the
				' Already loop.
				SS = ""
				Vflag = 1
				If Tour.TRanMan = 4 Then
					While Trim(Tour.TCalcOwner(Vflag)) <> ""
						If Tour.TbyEmail(Vflag) Then SS = SS & "-" & Tour.TCalcOwner(Vflag) & vbCrLf
						Vflag = Vflag + 1
						If Vflag = 129 Then Exit While
					End While
				Else
					While Tour.TPlayNameMainID(Vflag) <> 0
						If Tour.TbyEmail(Vflag) Then SS = SS & "-" & Tour.TPlayName(Vflag) & vbCrLf
						Vflag = Vflag + 1
						If Vflag = 129 Then Exit While
					End While
				End If
				RC = MsgBox("The tourney is in progress, and buy-backs were already purchased (none declined)." & "  Modifying the buy-back settings after the draw is not recommended, your call..." & "  Continue accessing buy-back field?" & vbCrLf & vbCrLf & "Players who already bought a Buy-Back:" & vbCrLf & SS, MsgBoxStyle.YesNo, GameName)
				' A reply of 7 is MsgBoxResult.No, so the field is left without committing
				' anything.
				If RC = 7 Then
					SkipCode = True
					picGuard.Focus()
					SkipCode = False
				End If
			ElseIf Not Already And Not Overflow Then 
				' The round-robin format (Tsingle = 5) skips the bracket scan. The scan repeats
				' the loser-side colour checks used when introducing a buy-back.
				If Tour.Tsingle <> 5 Then
					Sorted = False
					ThereIam = False
					Vflag = Pool.Losenext(FirstRootVisible, Sorted, ThereIam, False, False)
					While Vflag <= 509
						If Pool.PlayRoot(Vflag).BackColor = SchemeCol(4) Then
							RC = MsgBox("Some match were already completed on the loser-side, The Buy-Back option can no longer be edited.", MsgBoxStyle.OKOnly, GameName)
							SkipCode = True
							picGuard.Focus()
							SkipCode = False
							Exit Sub
						End If
						If Pool.PlayRoot(Vflag).BackColor = SchemeCol(2) Then
							If Not Pool.ImaRack(IIf(Vflag Mod 2 <> 0, Vflag, Vflag - 1)).Visible Then
								RC = MsgBox("Some players on the loser-side are already on a " & GameApparatus & "  The Buy-Back" & " option can no longer be edited.", MsgBoxStyle.OKOnly, GameName)
								SkipCode = True
								picGuard.Focus()
								SkipCode = False
								Exit Sub
							End If
						End If
						Vflag = Vflag + 2
					End While
				End If
				RC = MsgBox("The tourney is in progress, but no buy-backs were bought or declined yet." & "  Modifying the buy-back settings after the draw is not recommended, your call..." & "  Continue accessing buy-back field?", MsgBoxStyle.YesNo, GameName)
				If RC = 7 Then
					SkipCode = True
					picGuard.Focus()
					SkipCode = False
				End If
			End If
		End If
		Exit Sub
Err_:
		ErrorNotice(Err().Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
		Resume Next
	End Sub
	
	Private Sub txtBBACK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBBACK.Leave
		' SkipCode is set when Enter refused access or the form is moving focus for its own
		' reasons; the value is then left as it is.
		If SkipCode Then GoTo EscapeCode2
		' Amounts are clamped: anything over 9999 becomes 9999.00, and anything above 0 but below
		' 2 becomes 2.00. For example, "1.5" triggers the minimum message and becomes "2.00",
		' while 0 is kept and means no buy-back.
		If Val(txtBBACK.Text) > 9999 Then
			RC = MsgBox("Buy-Back cannot exceed " & DolSign & "9999.00", MsgBoxStyle.OKOnly, GameName)
			txtBBACK.Text = "9999.00"
		ElseIf Val(txtBBACK.Text) > 0 And Val(txtBBACK.Text) < 2 Then 
			RC = MsgBox("Minimum Buy-Back is " & DolSign & "2", MsgBoxStyle.OKOnly, GameName)
			txtBBACK.Text = "2.00"
		End If
		' FixC runs on the text before formatting, so the box always ends with two decimals.
		txtBBACK.Text = Format(Pool.FixC(txtBBACK.Text), "###0.00")
		
		' The comparison runs before Tour.Flow is updated, so the advisory, sound and Timer6 fire
		' only when the amount really changed and players are already listed.
		If Tour.Flow <> Val(txtBBACK.Text) And List2.Items.Count > 0 Then
			picAdvise.Visible = True
			Application.DoEvents()
			PlaySound("bb1.wav", False)
			Timer6.Enabled = True
		End If
		
		Tour.Flow = Val(txtBBACK.Text)
		
		' Buy-back labels are shown only when Flow reaches MinBuyBack and Tsingle is above 1. A
		' Flow of 0 hides them, and any amount in between leaves them as they were. During play,
		' RecordBuyBackPayment(0, True) runs before the label is shown, and LearnFlag(41) chooses
		' its colour.
		If Tour.Flow >= MinBuyBack And Tour.Tsingle > 1 Then
			If Tour.Tstatus > 0 Then
				Pool.RecordBuyBackPayment(0, True)
				Pool.lblBBP.Visible = True
				If Setting.LearnFlag(41) Then 
					Pool.lblBBP.ForeColor = System.Drawing.Color.Silver
				Else
					Pool.lblBBP.ForeColor = System.Drawing.Color.DarkGreen
				End If
			End If
			
			lblBBPMT.Text = "        Cumulative Buy-Back Collected: " & DolSign & Format(TTLbuyB, "0.00")
			lblBBPMT.Visible = True
		ElseIf Tour.Flow = 0 Then 
			lblBBPMT.Visible = False
			Pool.lblBBP.Visible = False
		End If
		
		Application.DoEvents()
		
		' LockMe(False) is called only while panFlyer is shown.
		If panFlyer.Visible Then LockMe(False)
		
EscapeCode2:
	End Sub
	
	Private Sub txtBBACK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBBACK.TextChanged
		' When TRaceArr(3, 1) is 1 and TRaceArr(3, 2) is non-zero, RB50 and RBOne are enabled only
		' while the amount is above zero. Otherwise only the box colour follows the amount.
		If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) Then
			If Val(txtBBACK.Text) > 0 Then
				txtBBACK.BackColor = System.Drawing.Color.DarkSeaGreen
				RB50.Enabled = True
				RBOne.Enabled = True
			Else
				txtBBACK.BackColor = System.Drawing.Color.PaleVioletRed
				RB50.Enabled = False
				RBOne.Enabled = False
			End If
		Else
			If Val(txtBBACK.Text) > 0 Then
				txtBBACK.BackColor = System.Drawing.Color.DarkSeaGreen
			Else
				txtBBACK.BackColor = System.Drawing.Color.PaleVioletRed
			End If
		End If
	End Sub
	
	Private Sub Label40_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label40.Click
		RC = MsgBox("The Buy-Back feature is available on all double formats (double, modified, Knock-out) and the CHIP format.  Click the video tutorial link below for detail.", MsgBoxStyle.OKOnly, GameName)
	End Sub
	
	Private Sub chkMaleUpCharge_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMaleUpCharge.CheckedChanged
		' Setting Checked from code raises this event again. SkipCode stops that inner call from
		' prompting or saving, and LoadingTour does the same while a tourney loads.
		If SkipCode OrElse LoadingTour Then Exit Sub
		
		If List2.Items.Count > 0 Then
			RC = MsgBox("Modifying the Up-charge-Fee setting for ""Male"" gender may affect registered player's due and payouts.  Continue?", MsgBoxStyle.YesNo, GameName)
			' On No, the box is reset from Tour.TlastUpload (1 means checked), so the check mark
			' matches the stored setting.
			If RC = 7 Then
				SkipCode = True
				If Tour.TlastUpload = 1 Then
					chkMaleUpCharge.Checked = True
				Else
					chkMaleUpCharge.Checked = False
				End If
				SkipCode = False
				Exit Sub
			End If
		End If
		
		' TlastUpload holds 1 for checked and -1 for unchecked. WrapFee then recomputes from the
		' new value.
		If chkMaleUpCharge.Checked Then
			Tour.TlastUpload = 1
		Else
			Tour.TlastUpload = -1
		End If
		
		WrapFee(True, True)
	End Sub
	
	Private Sub labSelHandicap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labSelHandicap.Click
		' Round-robin with TRaceArr(3, 1) = 1 goes straight to the skill setup. Other round-robin
		' setups are only told where the setting lives.
		If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then GoTo LabSkill
		If Tour.Tsingle = 5 Then
			RC = MsgBox("The Handicap/Scoring selection for the Round-Robin format is set" & " from the main Round-Robin Settings-Window.  It is accessible from the bracket AFTER the initial draw (below the Round # indicator).", MsgBoxStyle.OKOnly, GameName)
			Exit Sub
		End If
LabSkill:
		' An untitled tournament must be saved first. The handler stops if SaveTour returns False,
		' and the note about credits is added only when SetStringVal is False.
		If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
			RC = MsgBox("Please save this new tournament setup before continuing..." & IIf(SetStringVal, "", vbCrLf & vbCrLf & "(Note: Credits are only deducted when the draw takes place.  You may create, save and/or delete unlimited number of tournaments without affecting your credits.)"), MsgBoxStyle.OKOnly, GameName)
			If Not Pool.SaveTour(False, False, False) Then Exit Sub
			If Not Setting.LearnFlag(3) Then DidYouSpot(UCase(Trim(Tour.Tname)))
		End If
		' When TRanMan is 4, the race selector is disabled on frmTable, and panHCP is hidden
		' unless AllowSkillInScotch is set, before the table opens.
		If Tour.TRanMan = 4 Then
			RC = MsgBox("Managed handicaps are not currently available for " & DoubleID & " assignment (as set in section 9).  You can still select which Handicap to display (except Fargo).  Currently set to: " & Pool.RTskillVar(False) & vbCrLf & vbCrLf & "Note: Seldato will compile the median-value of the 2 players, and display the resulting rounded-value on both the scorecard & dispatch window.  If a player's rating is missing, the ""Mid:"" value displays N/A.", MsgBoxStyle.OKOnly, GameName)
			frmTable.cmbRace.Enabled = False
			If Not AllowSkillInScotch Then frmTable.panHCP.Visible = False
		End If
		' With players already listed, the advisory, sound and Timer6 run, and wait(2000) holds
		' here before frmTable is prepared.
		If List2.Items.Count > 0 Then
			picAdvise.Visible = True
			Application.DoEvents()
			PlaySound("bb1.wav", False)
			Timer6.Enabled = True
			wait(2000)
		End If
		
		' PassTable is copied from Tour before SetTable is called, then the score sheet, fees and
		' skill display are refreshed in order.
		PassTable = Tour.TPassTable
		frmTable.SetTable(False)
		
		ScoreSheetChoice()
		If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
		WrapFee(True, True)
		If Tour.Tlisting = 2 Then SkillBubble(True)
		SetSKABchip()
	End Sub
	
	Private Sub labManager_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labManager.Click
		' Moving focus to picGuard and pumping messages fires the Leave handler of the field being
		' edited. Its value then reaches Tour before ValidTour and SaveTour run.
		picGuard.Focus()
		Application.DoEvents()
		Application.DoEvents()
		If ValidTour(False) Then
			Pool.SaveTour(False, False, False)
			' CalcLoaded is cleared before the modal frmCalcutta opens. List2 is refreshed only
			' after that dialog closes.
			CalcLoaded = False
			frmCalcutta.ShowDialog()
			List2Select()
			UpList2(True)
		End If
	End Sub
	
	Private Sub PictureBox13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox13.Click
		Topics = "fee.html"
		Pool.HelpMe(False, "", False)
	End Sub
	
	Private Sub Label23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label23.Click
		RC = MsgBox("This ""Total-Fee"" from which the prizes are computed, includes the Entry & Up-charge fee.  The Green-fee is not included.", MsgBoxStyle.OKOnly, GameName)
	End Sub
	
	Private Sub PictureBox14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox14.Click
		Topics = "datetime"
		Pool.HelpMe(False, "", False)
	End Sub
	
	Private Sub labOpenTxt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labOpenTxt.Click
		' The handler resets the cursor first, then exits silently on error number 2. Any other
		' error goes to ErrorNotice, and execution resumes at the next statement.
		On Error GoTo Err_
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.CheckFileExists = True
		OpenFileDialog1.CheckPathExists = True
		OpenFileDialog1.Filter = "Text Document (*.txt)|*.txt"
		OpenFileDialog1.InitialDirectory = GamePath & templatePath
		OpenFileDialog1.Title = GameName & " / Inserting Text File content"
		
		If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
		' The whole file replaces the current contents of txtPublic rather than being inserted at
		' the caret.
		txtPublic.Text = File.ReadAllText(OpenFileDialog1.FileName)
		
		Exit Sub
Err_:
		Me.Cursor = System.Windows.Forms.Cursors.Default
		If Err().Number = 2 Then Exit Sub
		ErrorNotice(Err().Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
		Resume Next
	End Sub
	
	Private Sub Label41_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label41.Click
		' Only the info message is shown; no setting changes.
		RC = MsgBox("The PRO Up-charge is always based on database main Skill ""A"".  Click the skill shown at the left to adjust the Pro level cutoff.", MsgBoxStyle.OKOnly, GameName)
	End Sub
End Class
