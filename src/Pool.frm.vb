' Drives the auction form's wager and payout screens: choosing a competitor in lstPLR loads that
' competitor's wager into the text fields, and the PY label grid shows and edits the payout
' percentages held in TempTable. Grid editing uses one floating text box, txtGridPay. FillPay
' places it over a cell and stores the cell position in its Tag. The KeyDown handler commits the
' value through CellWrite, and CheckPer then recolours the column total. Shared flags link the
' handlers: SkipCode makes the next event handler exit at once after a programmatic control
' change, SaveWarn marks unsaved wager edits, and CurSelect keeps the last list index so a failed
' save can return to it.
Option Strict Off
Option Explicit On
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO.Compression
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Microsoft.Win32
Imports FluentFTP

Partial Friend Class frmCalcutta
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Hides the wager panel when nothing is selected. Otherwise it offers to save pending edits
	''' and then loads the chosen competitor. Tour arrays are one-based, so list row 0 maps to entry
	''' 1.
	''' </summary>
	Private Sub LstplrSelect()
		On Error GoTo LstPLRC

        Dim TPX As Short
		If lstPLR.SelectedIndex = -1 Then
			picPR.Visible = False
			picPerson.Image = Nothing
			picRep.Image = Nothing
			Exit Sub
		End If
		
		BlaOnce = True
		If Tour.Trandomized = 0 And Tour.TRanMan = 1 And Not BlaOnce Then
			RC = MsgBox("You should randomize the starting position of all registered competitors prior to the auction.  This step also randomizes the auction sequence.  (Access the randomize feature from the tournament setup)",  , GameName)
			BlaOnce = True
		End If
		' Code that changes the selection itself raises SkipCode first; this check uses up the
		' flag and skips the reload.
		If SkipCode Then
			SkipCode = False
			Exit Sub
		End If
		
		' Moving focus away and pumping events lets the Leave handlers of any edited box run
		' before its text is replaced.
		picGuard.Focus()
		System.Windows.Forms.Application.DoEvents()
		
		
		If SaveWarn Then
			Dim X As Boolean
			RC = MsgBox("Save change to " & Trim(lblWager.Item(1).Text) & "'s wager info?", MsgBoxStyle.YesNo, GameName)
			' 6 is the Yes result. If Register fails, the list goes back to CurSelect, with
			' SkipCode raised so the selection change it may cause is ignored.
			If RC = 6 Then
				X = True
				If Not Register(X) Then
					SkipCode = True
					lstPLR.SelectedIndex = CurSelect
					SkipCode = False
					Exit Sub
				End If
			End If
		End If
		
		TPX = lstPLR.SelectedIndex + 1
		' CurSelect keeps the zero-based index and CatYou the one-based index, e.g. list row 2
		' gives CatYou 3.
		CurSelect = lstPLR.SelectedIndex
		CatYou = TPX
		
		LoadShooterPic(Tour.TPlayName(CatYou))
		lblWager.Item(0).Text = "# " & lstPLR.SelectedIndex + 1
		lblWager.Item(1).Text = Make25Max(Tour.TPlayFullName(TPX), 30, True)
		lblWager.Item(2).Text = Format(Tour.TCalcPayout(TPX), "####0.00")
		If Tour.TCalcPayout(TPX) > 0 Then
			lblWager.Item(2).Text = Format(Tour.TCalcPayout(TPX), "####0.00")
		Else
			lblWager.Item(2).Text = ""
		End If
		' The payout label stays blank unless the payout is positive; 125.5 shows as "125.50".
		lblWager.Item(2).Text = IIf(Tour.TCalcPayout(CatYou) > 0, Format(Tour.TCalcPayout(CatYou), "####0.00"), "")
		txtWager.Item(0).Text = Trim(Tour.TCalcOwner(CatYou))
		txtWager.Item(4).Text = Format(Pool.FixC(Tour.TCalcAmount(CatYou)), "####0.00")
		txtWager.Item(1).Text = Trim(Tour.TWagerAddress(CatYou))
		' City is cut to 25 characters and the note to 34 before trimming.
		txtWager.Item(2).Text = Trim(Mid(Tour.TWagerCity(CatYou), 1, 25))
		txtWager.Item(3).Text = Trim(Tour.TWagerContact(CatYou))
		txtWager.Item(5).Text = Trim(Mid(Tour.TWagerNote(CatYou), 1, 34))
		txtWager.Item(6).Text = Trim(Tour.TWagerID(CatYou))
        ' Setting Checked fires optPaid_CheckedChanged, which would otherwise set SaveWarn. If the
        ' button was already checked no event fires, so the flag is cleared again below.
        SkipCode = True
        If Not Tour.TWagerPaid(CatYou) Then
            optPaid(0).Checked = True
        Else
            optPaid(1).Checked = True
        End If
        SkipCode = False
		picPR.Visible = True
		butAuction.Visible = False
		butAuction.Text = "Start"
		StartBid(False)
		System.Windows.Forms.Application.DoEvents()
		' Unsold before the tournament starts (Tstatus 0): the auction can be started. Unsold
		' after it starts: no wager. Sold: labelled SOLD, and StartBid(False) runs again if Timer2
		' is active.
		If Trim(Tour.TCalcOwner(CatYou)) = "" Then
			If Tour.Tstatus = 0 Then
				lblAlias.Text = "Auction: " & Trim(Tour.TPlayName(CatYou))
				butAuction.Visible = True
			Else
				lblAlias.Text = Trim(Tour.TPlayName(CatYou)) & ", no wager."
				butAuction.Visible = False
				butAuction.Text = "Start"
			End If
		Else
			lblAlias.Text = "SOLD: " & Trim(Tour.TPlayName(CatYou))
			If Timer2.Enabled Then
				StartBid(False)
				System.Windows.Forms.Application.DoEvents()
			End If
			butAuction.Visible = False
			butAuction.Text = "Start"
		End If
		' Loading the fields can trigger edit handlers, so the flag is cleared to keep fresh
		' values from counting as unsaved.
		SaveWarn = False
		Exit Sub
		
LstPLRC: 
		' Resume Next goes on with the next statement, so one failing field does not stop the rest
		' from loading.
		ErrorNotice(Err.Number, "LstPLRC")
		Resume Next
	End Sub
	
	''' <summary>
	''' Rebuilds the payout grid from TempTable. Column 1 holds place labels and row 1 holds column
	''' thresholds. Afterwards every column total is checked and CheckPlay runs.
	''' </summary>
	Private Sub LoadTable()
		On Error GoTo LoadTable

		Dim X, Y As Short
		
		' The single layout (Tsingle 1 or 4, or AlwaysSingle) shares places, so it uses four rows;
		' the other layout uses six.
		If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
			PY(2, 1).Text = "1st"
			PY(3, 1).Text = "2nd"
			PY(4, 1).Text = "3rd & 4th"
			PY(5, 1).Text = "5 to 8th"
		Else
			PY(2, 1).Text = "1st"
			PY(3, 1).Text = "2nd"
			PY(4, 1).Text = "3rd"
			PY(5, 1).Text = "4th"
			PY(6, 1).Text = "5th & 6th"
			PY(7, 1).Text = "7th & 8th"
		End If
		For Y = 2 To mCol
			' Row 1 of TempTable holds each column's threshold, shown as "<= n"; a zero leaves the
			' header unchanged.
			If TempTable(1, Y) > 0 Then
				PY(1, Y).Text = "<= " & Format(TempTable(1, Y), "#0")
			End If
		Next 
		
		
		For X = 2 To Mrow
			For Y = 2 To mCol
				' Positive cells show one decimal, e.g. 12.5 becomes "12.5%"; zero or negative
				' cells are cleared.
				If TempTable(X, Y) > 0 Then
					PY(X, Y).Text = Format(TempTable(X, Y), "#0.0") & "%"
				Else
					PY(X, Y).Text = ""
				End If
			Next 
		Next 
		' False makes CheckPer scan columns 2 through mCol; the 1 passed here is replaced inside
		' it.
		CheckPer(1, False)
		Call CheckPlay()
		Exit Sub
LoadTable: 
		ErrorNotice(Err.Number, "LoadTable")
		Resume Next
	End Sub
	
	''' <summary>
	''' Puts the editor just inside cell PY(XX,YY) and loads its value. The coordinates go into Tag
	''' as two two-digit fields, e.g. row 3 column 4 gives "0304", so values above 99 would not fit.
	''' </summary>
	Private Sub FillPay(ByVal XX As Short, ByVal YY As Short)
		txtGridPay.Left = PY(XX, YY).Left + 1
		txtGridPay.Top = PY(XX, YY).Top + 2
		txtGridPay.Text = CStr(IIf(TempTable(XX, YY) > 0, TempTable(XX, YY), ""))
		txtGridPay.Tag = Format(XX, "00") + Format(YY, "00")
		txtGridPay.Visible = True
		txtGridPay.Focus()
		' Selects the whole text so typing replaces it.
		SendKeys.Send("{home}+{end}")
	End Sub
	
	''' <summary>
	''' Writes the editor value back to the TempTable cell named in Tag, then rechecks only that
	''' column. If the editor is hidden, it is just shown again.
	''' </summary>
	Private Sub CellWrite()
		On Error GoTo CellWrite
		
		If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString
			' "0304" parses to MyX 3 and MyY 4. These shared fields are also read by the KeyDown
			' handler after this call.
			MyX = Val(gridXY.Substring(0, 2))
			MyY = Val(gridXY.Substring(2, 2))
			If Val(txtGridPay.Text) > 0 Then
				' Rounded to one decimal, e.g. "12.34" is stored as 12.3 and shown as "12.3%";
				' zero, negative or non-numeric input clears the cell.
				TempTable(MyX, MyY) = System.Math.Round(Pool.FixC(txtGridPay.Text), 1)
				PY(MyX, MyY).Text = Format(TempTable(MyX, MyY), "#0.0") & "%"
			Else
				TempTable(MyX, MyY) = 0
				PY(MyX, MyY).Text = ""
			End If
			CheckPer(MyY)
		Else
			txtGridPay.Visible = True
		End If
		Exit Sub
CellWrite: 
		ErrorNotice(Err.Number, "CellWrite")
		Resume Next
	End Sub
	
	''' <summary>
	''' Checks payout columns and writes the result into row 8. With Sing True only column WhoCol is
	''' checked. With False, columns 2 to mCol are checked, and because WhoCol is ByRef, mCol is
	''' written back into the caller's variable.
	''' </summary>
	Private Sub CheckPer(ByRef WhoCol As Short, Optional ByRef Sing As Boolean = True)
		On Error GoTo CheckPer

        Dim Y, X, X1 As Short
        Dim StartCol As Short
		If Sing = False Then
			StartCol = 2
			WhoCol = mCol
		Else
			StartCol = WhoCol
		End If
		For Y = StartCol To WhoCol
			DumDbl = 0
			For X = 2 To Mrow
				' An empty cell above a filled one is a gap, e.g. rows 2 and 4 set with row 3
				' empty. The column then shows a red "Space" and its total is skipped.
				If TempTable(X, Y) <= 0 Then
					For X1 = X + 1 To Mrow
						If TempTable(X1, Y) > 0 Then
							PY(8, Y).Text = "Space"
                            PY(8, Y).BackColor = Drawing.Color.Red
                            GoTo CheckPerSkell
						End If
					Next 
				End If
				' Each row is weighted by how many places share it. Single layout: rows 2 and 3
				' count once, row 4 twice, row 5 four times, row 6 eight times. Otherwise rows 2–5
				' count once, rows 6–7 twice and rows 8–9 four times. Example, single layout: 50,
				' 30, 10 gives 50+30+20 = 100.
				If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
					If X < 4 Then
						DumDbl = DumDbl + TempTable(X, Y)
					ElseIf X = 4 Then 
						DumDbl = DumDbl + (TempTable(X, Y) * 2)
					ElseIf X = 5 Then 
						DumDbl = DumDbl + (TempTable(X, Y) * 4)
					ElseIf X = 6 Then 
						DumDbl = DumDbl + (TempTable(X, Y) * 8)
					End If
				Else
					If X < 6 Then
						DumDbl = DumDbl + TempTable(X, Y)
					ElseIf X = 6 Or X = 7 Then 
						DumDbl = DumDbl + (TempTable(X, Y) * 2)
					ElseIf X = 8 Or X = 9 Then 
						DumDbl = DumDbl + (TempTable(X, Y) * 4)
					End If
				End If
			Next 
			' Only a total of 100, or 0 for an unused column, is green. 50, 25, 10 in the single
			' layout gives 95, shown as a red "95.0%"; a zero total shows "N/A".
			If DumDbl <> 100 And DumDbl <> 0 Then
				PY(8, Y).BackColor = Drawing.Color.Red
			Else
                PY(8, Y).BackColor = Drawing.Color.DarkGreen
            End If
            If DumDbl > 0 Then
				PY(8, Y).Text = Format(DumDbl, "#0.0") & "%"
			Else
				PY(8, Y).Text = "N/A"
			End If
CheckPerSkell: 
		Next 
		Exit Sub
CheckPer: 
		ErrorNotice(Err.Number, "CheckPer")
		Resume Next
	End Sub
	
	Private Sub optPaid_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPaid.CheckedChanged
        ' Only the button that becomes checked does any work. Command8 is enabled only for index
        ' 1, the paid option.
        If eventSender.Checked Then
            Dim Index As Short = optPaid.GetIndex(eventSender)
            On Error GoTo optPaidClick
            Command8.Enabled = IIf(Index = 1, True, False)
            If SkipCode Then
                SkipCode = False
                Exit Sub
            End If

            If CurSelect = -1 Then
                picGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
                RC = MsgBox("You must first select a competitor from the above listing.")
                ' Unchecking never reaches the SkipCode check above, so the flag is cleared here
                ' by hand after both buttons are reset.
                SkipCode = True
                optPaid(0).Checked = False
                SkipCode = True
                optPaid(1).Checked = False
                SkipCode = False
                Exit Sub
            End If

            If Not lstPLR.Enabled Then
                picGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
                RC = MsgBox("Please complete your payout editing before going any further.",  , GameName)
                ' SkipCode stays raised on purpose: checking the other button fires this handler
                ' again, which uses up the flag.
                SkipCode = True
                If Index = 0 Then
                    optPaid(1).Checked = True
                Else
                    optPaid(0).Checked = True
                End If
                Exit Sub
            End If

            ' Marking paid needs both a name and an amount. Each missing combination gets its own
            ' message, and the choice returns to unpaid.
            If Index = 1 Then
                If Pool.FixC(txtWager(4).Text) <= 0 And Trim(txtWager.Item(0).Text) = "" Then
                    RC = MsgBox("You must supply the Wager's NAME and AMOUNT waged.",  , GameName)
                    SkipCode = True
                    optPaid(0).Checked = True
                    SkipCode = False
                    txtWager.Item(0).Focus()
                    System.Windows.Forms.SendKeys.Send("{home}+{end}")
                    Exit Sub
                End If
                If Pool.FixC(txtWager(4).Text) > 0 And Trim(txtWager.Item(0).Text) = "" Then
                    RC = MsgBox("You must supply the wager's NAME.",  , GameName)
                    SkipCode = True
                    optPaid(0).Checked = True
                    SkipCode = False
                    txtWager.Item(0).Focus()
                    System.Windows.Forms.SendKeys.Send("{home}+{end}")
                    Exit Sub
                End If
                If Pool.FixC(txtWager(4).Text) = 0 And Trim(txtWager.Item(0).Text) <> "" Then
                    RC = MsgBox("You must supply the wager's AMOUNT.",  , GameName)
                    SkipCode = True
                    optPaid(0).Checked = True
                    SkipCode = False
                    txtWager.Item(4).Focus()
                    System.Windows.Forms.SendKeys.Send("{home}+{end}")
                    Exit Sub
                End If
            End If

            ' Flags the change so the next selection in lstPLR asks to save it.
            SaveWarn = True
            Exit Sub
optPaidClick:
            ErrorNotice(Err.Number, "optPaid_Click")
            Resume Next
        End If
	End Sub
	
	Private Sub OptRetain_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptRetain.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = OptRetain.GetIndex(eventSender)
            On Error GoTo OptRetainClick
            Dim X As Short
            ' Index 1 shows the three charity boxes and their labels, lblHist 17 to 19; any other
            ' index hides them.
            If Index = 1 Then
                For X = 0 To 2
                    txtCharity(X).Visible = True
                    lblHist(X + 17).Visible = True
                Next 
            Else
                For X = 0 To 2
                    txtCharity(X).Visible = False
                    lblHist(X + 17).Visible = False
                Next 
            End If
            ' The warning is skipped while CalcLoading is set and is shown at most once, at the
            ' first competitor with a positive wager.
            If Not CalcLoading Then
                For X = 1 To CountReg
                    If Tour.TCalcAmount(X) > 0 Then
                        RC = MsgBox("There are wagers already registered.  Ensure that all are advised of any modification to the " & MyAuction & ".",  , GameName)
                        Exit For
                    End If
                Next 
            End If
            Exit Sub
OptRetainClick:
            ErrorNotice(Err.Number, "OptRetain_Click")
            Resume Next
        End If
	End Sub
	
	Private Sub OptRetain_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles OptRetain.MouseUp
		Dim Index As Short = OptRetain.GetIndex(eventSender)
		If Me.Visible Then
            picGuard.Focus()
            System.Windows.Forms.Application.DoEvents()
		End If
	End Sub
	
	
	Private Sub PicGuard_GotFocus()
		System.Windows.Forms.Application.DoEvents()
	End Sub
	
	Private Sub txtCharity_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCharity.Enter
        Dim Index As Short = txtCharity.GetIndex(eventSender)
        System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	''' <summary>
	''' Uses the shared fields CapGo and TempIn. A leading space or hyphen is dropped, and only the
	''' first of several separators in a row is kept. For example, "  st-john" becomes "St-John" and
	''' "a  b" becomes "A b".
	''' </summary>
	Private Function CCapIt(ByRef CapMe As String) As String
		'Take string and Cap it After the first character and after any spaces
		
		On Error GoTo CapIt
        Dim X As Short
		CapGo = True
		TempIn = ""
		For X = 1 To Len(CapMe)
			If CapGo = True Then
				If Mid(CapMe, X, 1) = " " Or Mid(CapMe, X, 1) = "-" Then
					GoTo SkellCapIt
				End If
				TempIn = TempIn & UCase(Mid(CapMe, X, 1))
				CapGo = False
			Else
				TempIn = TempIn & Mid(CapMe, X, 1)
				If Mid(CapMe, X, 1) = " " Or Mid(CapMe, X, 1) = "-" Then
					CapGo = True
				End If
			End If
SkellCapIt: 
		Next 
		CCapIt = TempIn
		Exit Function
CapIt: 
		ErrorNotice(Err.Number, "CapIt")
		Resume Next
	End Function
	
	Private Sub txtCharity_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCharity.Leave
        Dim Index As Short = txtCharity.GetIndex(eventSender)
        If Trim(txtCharity.Item(Index).Text) = "" Then
            Exit Sub
        End If
		' Lowercasing first means only the word starts end up capitalised, e.g. "RED cross"
		' becomes "Red Cross".
		txtCharity.Item(Index).Text = CCapIt(LCase(Trim(txtCharity.Item(Index).Text)))
	End Sub
	
	''' <summary>
	''' Only the first charity box warns that registered wagers exist.
	''' </summary>
	Private Sub txtCharity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtCharity.MouseDown
		Dim Index As Short = txtCharity.GetIndex(eventSender)
		If Index = 0 Then
			Dim X As Short
			For X = 1 To CountReg
				If Tour.TCalcAmount(X) > 0 Then
					RC = MsgBox("There are wagers already registered.  Ensure that all are advised of any modification to the " & MyAuction & ".",  , GameName)
					Exit For
				End If
			Next 
		End If
	End Sub
	
	
	Private Sub txtOrg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrg.Enter
        System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtOrg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOrg.Leave
        If Trim(txtOrg.Text) = "" Then
            Exit Sub
        End If
		txtOrg.Text = CCapIt(LCase(Trim(txtOrg.Text)))
	End Sub
	
	Private Sub txtRetain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRetain.Click
        System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtRetain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRetain.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Comma selects the decimal separator, so a typed '.' or ',' is swapped to match, e.g. '.'
		' becomes ',' when Comma is True.
		If Comma And KeyAscii = 46 Then
			KeyAscii = 44
		ElseIf Not Comma And KeyAscii = 44 Then 
			KeyAscii = 46
		End If
		' Enter or Escape checks the 1–100 range. Any other key must be a digit, a separator or
		' backspace (8), or it is rejected.
		If KeyAscii = 13 Or KeyAscii = 27 Then
            If Pool.FixC(txtRetain.Text) < 1 Or Pool.FixC(txtRetain.Text) > 100 Then
                RC = MsgBox("The prize allotment percentage must be between 1 and 100%.",  , GameName)
                txtRetain.Focus()
                System.Windows.Forms.SendKeys.Send("{home}+{end}")
            Else
                If Me.Visible Then
                    picGuard.Focus()
                    System.Windows.Forms.Application.DoEvents()
                End If
            End If
        Else
            If Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8) Then
                RC = MsgBox("Only Digits and the decimal separator are accepted in this field.",  , GameName)
                KeyAscii = 0
            End If
        End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' Key code 0 marks a rejected key, so it is flagged Handled and never reaches the box.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRetain_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRetain.Leave
        If Pool.FixC(txtRetain.Text) < 1 Or Pool.FixC(txtRetain.Text) > 100 Then
            RC = MsgBox("The prize allotment percentage must be between 1 and 100%.",  , GameName)
            txtRetain.Focus()
            System.Windows.Forms.SendKeys.Send("{home}+{end}")
        Else
            ' An in-range value is rounded to one decimal and stored in Tour.Tallotment, and the
            ' rest goes to lblPer, e.g. 87.46 gives 87.5 and 12.5. ShowPrize then refreshes the
            ' display.
            txtRetain.Text = Format(System.Math.Round(Pool.FixC(txtRetain.Text), 1), "##0.0")
            Tour.Tallotment = System.Math.Round(Pool.FixC(txtRetain.Text), 1)
            lblPer.Text = Format(System.Math.Round(100 - Pool.FixC(txtRetain.Text), 1), "##0.0")
            ShowPrize()
        End If
	End Sub
	
	Private Sub txtRetain_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtRetain.MouseDown
        Dim X As Int16
        ' Editing is blocked once the tournament has started or while payout editing has lstPLR
        ' disabled. Otherwise a warning shows if any competitor already has a wager.
        If Tour.Tstatus > 0 Then
            picGuard.Focus()
            System.Windows.Forms.Application.DoEvents()
            RC = MsgBox("Tournament started, no " & MyAuction & " modification to this field allowed.")
            Exit Sub
        End If

        If Not lstPLR.Enabled Then
            picGuard.Focus()
            System.Windows.Forms.Application.DoEvents()
            RC = MsgBox("Please complete your payout editing before going any further.",  , GameName)
            Exit Sub
        End If

        For X = 1 To CountReg
            If Tour.TCalcAmount(X) > 0 Then
                RC = MsgBox("There are wagers already registered.  Ensure that all are advised of any modification to the prize payout.",  , GameName)
                Exit For
            End If
        Next
        System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtStamp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStamp.Enter
        System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	Private Sub txtGridPay_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Enter
		System.Windows.Forms.SendKeys.Send("{home}+{end}")
	End Sub
	
	''' <summary>
	''' Row 1 holds the thresholds, and Return or Escape saves it through PlayWrite. In other rows,
	''' arrows save the cell and move with wraparound: Right past column 8 goes to column 2, and
	''' Left from column 2 goes to column 8. Down past row 5 (single layout) or row 7 goes to row 2,
	''' and Up from row 2 goes to that last row.
	''' </summary>
	Private Sub txtGridPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGridPay.KeyDown
        gridXY = txtGridPay.Tag.ToString
		MyX = Val(gridXY.Substring(0, 2))
		MyY = Val(gridXY.Substring(2, 2))
		
		If MyX = 1 Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Escape
                    PlayWrite()
                    txtGridPay.Visible = False
            End Select
		Else
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Escape
                    CellWrite()
                    txtGridPay.Visible = False
                    Exit Sub
                Case System.Windows.Forms.Keys.Right
                    CellWrite()
                    ' Setting MyY to 1 makes FillPay open column 2.
                    If MyY = 8 Then
                        MyY = 1
                    End If
                    FillPay(MyX, MyY + 1)
                Case System.Windows.Forms.Keys.Left
                    CellWrite()
                    If MyY = 2 Then
                        MyY = 9
                    End If
                    FillPay(MyX, MyY - 1)
                Case System.Windows.Forms.Keys.Down
                    CellWrite()
                    If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
                        If MyX = 5 Then
                            MyX = 2
                            FillPay(MyX, MyY)
                        Else
                            FillPay(MyX + 1, MyY)
                        End If
                    Else
                        If MyX = 7 Then
                            MyX = 2
                            FillPay(MyX, MyY)
                        Else
                            FillPay(MyX + 1, MyY)
                        End If
                    End If
                Case System.Windows.Forms.Keys.Up
                    CellWrite()
                    If MyX = 2 Then
                        ' Row 6 or 8 minus one gives the last editable row, 5 or 7.
                        MyX = IIf(Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle, 6, 8)
                    End If
                    FillPay(MyX - 1, MyY)
            End Select
        End If
	End Sub
End Class
