' SMS composer form: it builds a text from a fixed sender prefix, a body of up to MaxChars
' characters and a fixed no-reply suffix, then posts it to the web endpoint for the configured
' gateway, once per recipient. The body is typed into TB2 or copied from one of eleven
' radio-button presets. Ten of the presets can be edited in place through the shared TM box, and
' each edit is saved into Newset. Bulk mode fills a checked list of recipients from the player
' file, and each checked entry is posted separately. Label fore colours double as enabled flags
' for Send and Reset, so those two labels act as a pair of toggles.
Option Strict Off
Option Explicit On
Public Class SMS
	Inherits System.Windows.Forms.Form
	
	Dim SMSending As String = "" 'whatever part of message that comes last
	Dim SMSstarting As String = "" 'whatever part of message that comes first
	''' <summary>
	''' Limits both TB2 and TM through MaxLength and is the denominator of the "(n/125)" counters
	''' shown under them.
	''' </summary>
	Dim MaxChars As Short = 125
	Dim LoadingSMS As Boolean
	
	Dim Phonenum As String
	''' <summary>
	''' Starts empty; LoadRT grows RT to slots 0..11 and RTI to slots 0..10 and fills only from 1,
	''' so slot 0 stays Nothing and a preset's Tag equals its index.
	''' </summary>
	Dim RT() As RadioButton = New RadioButton() {}
    Dim RTI() As Label = New Label() {}
    ''' <summary>
    ''' Index of the preset currently open in the TM editor, or 0 when none is open; the code sets
    ''' it nonzero whenever TM is made visible and back to 0 when TM is hidden.
    ''' </summary>
    Dim TMisOn As Short = 0
	''' <summary>
	''' Send and Reset are treated as enabled only while their ForeColor is ButOnColor; the click
	''' handlers compare against ButOFFColor to ignore clicks.
	''' </summary>
	Dim ButOnColor As System.Drawing.Color = System.Drawing.Color.Maroon
	Dim ButOFFColor As System.Drawing.Color = System.Drawing.Color.FromArgb(64, 64, 64)
	
	
	
	Private Function isGSMAlphabet(ByVal text As Object)
	End Function
	
	Private Sub SMS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If TipOn Then DidYou.Dispose()
		DisposeLater(Me)
	End Sub
	Private Function CleanString(ByVal TempTxt As String) As String
		TempTxt = TempTxt.Replace("&", "and") ' an amp kills the textbox
		CleanString = TempTxt
	End Function
	
	''' <summary>
	''' Escape or code 17 on the form while a preset is being edited commits and closes that edit
	''' through EditClick on the same index.
	''' </summary>
	Private Sub SMS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        System.Windows.Forms.Application.DoEvents()
        If KeyAscii = 27 Or KeyAscii = 17 Then 'close
            If TM.Visible Then ' if material visible
                EditClick(TMisOn)
            End If
        End If
	End Sub
	 
	''' <summary>
	''' Builds eleven preset radio buttons stacked 42 pixels apart, so X=1 sits at Top 35 and X=11
	''' at 35+10*42=455. It adds a 16x16 pencil label beside only the first ten, each 11 pixels
	''' below its button's top. The eleventh row gets labInfo2 in the pencil's place at 455+11=466.
	''' </summary>
	Private Sub LoadRT()
		ReDim Preserve RT(11)
		ReDim Preserve RTI(10)
		For X As Integer = 1 To 11
			RT(X) = New RadioButton
			With RT(X)
				.Name = "RT"
				.Parent = PanOption
				.Font = FontA8
				.UseMnemonic = False
				.BackColor = System.Drawing.Color.Transparent
				.Checked = False
				.FlatStyle = System.Windows.Forms.FlatStyle.Flat
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Left = 20
				.Top = 35 + ((X - 1) * 42)
				.Width = 353
				.Height = 36
				' Tag carries the index so RTX_CheckedChanged and RTI_Click can map a shared
				' handler back to RT and RTI slots.
				.Tag = X
			End With
			AddHandler RT(X).CheckedChanged, AddressOf RTX_CheckedChanged
			PanOption.Controls.Add(RT(X))
		Next X
		For X As Integer = 1 To 10
			RTI(X) = New Label
			With RTI(X)
				.Name = "RTI"
				.Parent = PanOption
				.Cursor = System.Windows.Forms.Cursors.Hand
				.Font = FontA8
				.BackColor = System.Drawing.Color.Transparent
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Image = labEdit.Image
				.Text = ""
				.Left = 380
				.Top = RT(X).Top + 11
				.Width = 16
				.Height = 16
				.Tag = X
			End With
			AddHandler RTI(X).Click, AddressOf RTI_Click
			PanOption.Controls.Add(RTI(X))
		Next X
		PanOption.Refresh()
		labInfo2.Left = 380
		labInfo2.Top = RT(11).Top + 11
	End Sub
	
	Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
		Get
			'tries to reduce screen flashing
			Dim Participate As System.Windows.Forms.CreateParams = MyBase.CreateParams
			' Adds the WS_EX_COMPOSITED extended style, which has Windows paint the form and its
			' children double-buffered.
			Participate.ExStyle = Participate.ExStyle Or &H2000000
			Return Participate
		End Get
	End Property
	
	Private Sub SMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres horizontally over Pool and places the form a third of the way down Lheight.
        Me.Left = Pool.Left + ((Pool.Width - Me.Width) / 2)
		Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon
		Me.Text = MeText & " / Texting"
		' The sender prefix falls back to a generic organization text when MyHall.Hall is blank;
		' labPlace shows the same prefix split over two lines.
		If Trim(MyHall.Hall) = "" Then
			SMSstarting = "(From " & PubWebName & " / Your Organization)"
			labPlace.Text = "(From " & PubWebName & ")" & vbCrLf & "Your Organization"
		Else
			SMSstarting = "(From " & PubWebName & " / " & Trim(MyHall.Hall) & ")"
			labPlace.Text = "(From " & PubWebName & ")" & vbCrLf & Trim(MyHall.Hall)
		End If
		SMSending = " (No-Reply) Text STOP To unsubscribe"
		Label1.Text = "(No-Reply)" & vbCrLf & "Text STOP To unsubscribe"

		panFlyer.Left = 302
		panFlyer.Top = 7

        lab100.Text = "You dispose of " & MaxChars & " characters for each pre-formatted entry." & vbCrLf & "Prefix; ""Hall ID"" and postfix ""Do not reply"" will be added to your Texting." & vbCrLf & "Hit the Pencil icon to edit the pre-formats."

        LoadingSMS = True
		labXplain.Text = "All database records with a valid Cell #, based in a country deserved by our SMS Gateway, along with the ""Texting"" box check-marked, are listed below." & vbCrLf & vbCrLf & "You may de-select any Alias to remove it from the recipients list for this text-message."
		TB2.Font = fontA8
		labWhite.Font = fontA8
		lblTXTsent.Font = fontA8
		TM.Font = fontA8
		TM.Left = 33
        TM.Text = ""
        TM.MaxLength = MaxChars
        TB2.MaxLength = MaxChars
		labWhite.Text = "Type-in your text here, or select from one of the pre-formatted messages on the right."
		labWhite.BackColor = TB2.BackColor
		labWhite.Width = TB2.Width
		labWhite.Height = TB2.Height
		labWhite.Left = TB2.Left
		labWhite.Top = TB2.Top
		labWhite.Visible = True
		labSend.Cursor = System.Windows.Forms.Cursors.Hand
		labSend.ForeColor = ButOnColor
		labReset.Cursor = System.Windows.Forms.Cursors.Default
		labReset.ForeColor = ButOFFColor
		LoadRT()
        ' Presets 1..10 come from the saved Newset strings; preset 11 is filled from the global
        ' Texting below.
        For X As Short = 1 To 10
            RT(X).Text = Newset.StringVar(X)
        Next X
        TB2.Text = ""
		
		If Tour.Tsingle = 5 Then labInfo2.Visible = False
		
		' Texting acts as a one-shot input from the caller: "HIDE11" hides preset 11, empty
		' disables it with an explanation, and any other value becomes its text with every "#"
		' removed. It is cleared afterwards so the next opening starts without it.
		If Texting = "HIDE11" Then
			Texting = ""
			RT(11).Visible = False
		End If
		If Texting = "" Then
			RT(11).Text = "Upcoming Match info N/A.  Text-messaging must be called from the bracket or dispatch to enable this option."
			RT(11).Enabled = False
		Else
			RT(11).Text = Texting.Replace("#", "")
		End If
		Texting = ""
		
		LoadingSMS = False
		' Opened with no player named (Texting menu), it texts the opted-in players of the database.
		If lblSMS.Text = "Bulk Texting" Then panFlyer.Visible = True : TextList()
		' Restores the preset chosen earlier in this session. Checking it raises
		' RTX_CheckedChanged, which copies its text into TB2; a preset that is now disabled resets
		' the memory to 0.
		If TextOptionThisSession > 0 Then
			If RT(TextOptionThisSession).Enabled Then
				RT(TextOptionThisSession).Checked = True
			Else
				TextOptionThisSession = 0
			End If
		End If
		System.Windows.Forms.Application.DoEvents()
	End Sub
	Private Sub lblExit_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles lblExit.Click
		Close()
	End Sub
	
	
	
	
	''' <summary>
	''' Shared handler for all eleven presets. It runs on both uncheck and check, and only the check
	''' proceeds. An edit left open on a different preset is saved to that button, to Newset and to
	''' disk before the newly chosen text replaces TB2 and hides the labWhite placeholder.
	''' </summary>
	Private Sub RTX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		On Error GoTo ErrorHandler
        Dim TG As Object

		TG = CType(sender, RadioButton).Tag
		If RT(TG).Checked = False Then Exit Sub 'bypass unchecking 
		TextOptionThisSession = TG 'remember
		' With TMisOn = 0, TG never equals it, but TM is then hidden, so RT(0) is never touched.
		If TG <> TMisOn Then
			If TM.Visible Then
                RT(TMisOn).Text = TM.Text
                Newset.StringVar(TMisOn) = TM.Text
                SaveNewSet()
                TM.Visible = False
				TM.Text = ""
				TMisOn = 0
			End If
		End If
		'ok from here
		TB2.Text = RT(TG).Text
		TB2.Focus()
		TB2.SelectionStart = 0
		TB2.SelectionLength = 0
		labWhite.Visible = False
		lblTXTsent.Text = ""
		Exit Sub
ErrorHandler: 
		ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
		Resume Next
	End Sub
	
	''' <summary>
	''' Three cases for TM. If it is closed, it opens over the chosen preset. If it is already on
	''' that preset, the edit is committed and TM closes, with the trimmed text also copied into
	''' TB2. If it is on a different preset, the open edit is saved first and TM moves to the new
	''' one. Each commit writes both RT and Newset, then calls SaveNewSet.
	''' </summary>
	Private Sub EditClick(ByVal index As Short)
		On Error GoTo ErrorHandler
		If TM.Visible = False Then 'not visible, make it so, put the text in TM then hit
			TM.Text = RT(index).Text
			TM.Top = RT(index).Top
			TM.Visible = True
			TM.Focus()
			TM.SelectionStart = 0
			TM.SelectionLength = 0
			TM.BringToFront()
			TMisOn = index
			Exit Sub
		End If
		If index = TMisOn Then 'clicked on same as already open
			TB2.Text = Trim(TM.Text)
            RT(index).Text = TM.Text
            Newset.StringVar(index) = TM.Text
            TM.Text = ""
			TM.Visible = False
			TMisOn = 0
            SaveNewSet()
            Exit Sub
		End If 'click on a button below to save what is on screen, then load
        RT(TMisOn).Text = TM.Text
        Newset.StringVar(TMisOn) = TM.Text
        SaveNewSet()
        TM.Text = RT(index).Text
		TM.Top = RT(index).Top
		TM.Visible = True
		TM.Focus()
		TM.SelectionStart = 0
		TM.SelectionLength = 0
		TM.BringToFront()
		TMisOn = index
		Exit Sub
ErrorHandler: 
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
	End Sub
	
	''' <summary>
	''' Checking the radio first makes RTX_CheckedChanged save and close any edit open on another
	''' preset, so EditClick then finds TM hidden and opens the clicked one. Clicking the pencil of
	''' the preset already being edited raises no CheckedChanged event, so EditClick takes its
	''' same-index branch and commits instead.
	''' </summary>
	Private Sub RTI_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		On Error GoTo ErrorHandler
        Dim TG As Object
		TG = CType(sender, Label).Tag

		RT(CInt(TG)).Checked = True 'when hit, enable button to edit
        EditClick(TG)
		Exit Sub
ErrorHandler: 
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
	End Sub
	
	Private Sub labWhite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labWhite.Click
		labWhite.Visible = False
	End Sub
	
	
	''' <summary>
	''' Enter while TM is shown commits the edit. Otherwise the filter accepts only space,
	''' backspace, digits 48-57, letters 65-90 and 97-122, and the listed punctuation. Any other key
	''' shows a warning and is swallowed by setting the char to Chr(0) and Handled to True.
	''' </summary>
	Private Sub TM_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 And TM.Visible Then
			KeyAscii = 0
			eventArgs.Handled = True
			EditClick(TMisOn)
			Exit Sub
		ElseIf KeyAscii = 13 Or KeyAscii = 27 Or KeyAscii = 17 Then 
			KeyAscii = 0
		Else
			If InStr("\/()!$%?_-',.", eventArgs.KeyChar) Or (KeyAscii > 47 And KeyAscii < 58) Or (KeyAscii > 64 And KeyAscii < 91) Or (KeyAscii > 96 And KeyAscii < 123) Or KeyAscii = 32 Or KeyAscii = 8 Then ' - allowed
			Else
				RC = MsgBox("Only letters, digits, and the following characters: \/()!$%?_-',. are allowed for texting.",  , GameName)
				KeyAscii = 0
			End If
		End If
        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Same character filter as TM_KeyPress, but Enter, Escape and 17 are simply discarded because
	''' TB2 has no edit to commit.
	''' </summary>
	Private Sub TB2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Or KeyAscii = 27 Or KeyAscii = 17 Then
			KeyAscii = 0
		Else
			If InStr("\/()!$%?_-',.", eventArgs.KeyChar) Or (KeyAscii > 47 And KeyAscii < 58) Or (KeyAscii > 64 And KeyAscii < 91) Or (KeyAscii > 96 And KeyAscii < 123) Or KeyAscii = 32 Or KeyAscii = 8 Then ' - allowed
			Else
				RC = MsgBox("Only letters, digits, and the following characters: \/()!$%?_-',. are allowed for texting.",  , GameName)
				KeyAscii = 0
			End If
		End If
        eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The counter uses the trimmed length, so "  Hi  " shows "(2/125)", and a blank editor clears
	''' the counter instead of showing 0.
	''' </summary>
	Private Sub TM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TM.TextChanged
		If Trim(TM.Text) = "" Then
			lblChar.Text = ""
            Exit Sub
        End If
        lblChar.Text = "(" & Len(Trim(TM.Text)) & "/" & MaxChars & ")"
	End Sub
	
	Private Sub TB2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB2.TextChanged
		labTB.Text = "(" & Len(Trim(TB2.Text)) & "/" & MaxChars & ")"
	End Sub
	
	''' <summary>
	''' Sends the message. It ignores clicks while Send is off, rejects an empty body, and stops if
	''' the organization name is missing or was not published by the current session user. It then
	''' posts once per recipient and maps each response to a status line in TB2. On any completed
	''' run Send stays off and Reset is turned on, so Reset must be clicked before sending again.
	''' </summary>
	Private Sub labSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSend.Click
        On Error GoTo ErrorTag
        Dim TempText As String
        Dim TempName As String

        If labSend.ForeColor = ButOFFColor Then Exit Sub
		If Trim(TB2.Text) = "" Then
			RC = MsgBox("You must enter a message.",  , GameName)
			TB2.Focus()
			GoTo SendEndTag
		End If
        labSend.Cursor = System.Windows.Forms.Cursors.Default
        labSend.ForeColor = ButOFFColor
        labSending.Visible = True
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		System.Windows.Forms.Application.DoEvents()
		If Trim(MyHall.Hall) = "" Then
			' This early exit turns Send back on and leaves Reset off, since nothing was sent.
			RC = MsgBox("Your must first identify your organization using menu ""Setup""-""Organization Info"" and hit ""Publish"" at the top-right, so the recipient knows who the sender is.",  , GameName)
			panGuard.Focus()
			labSend.Cursor = System.Windows.Forms.Cursors.Hand
			labSend.ForeColor = ButOnColor
			labReset.Cursor = System.Windows.Forms.Cursors.Default
			labReset.ForeColor = ButOFFColor
            GoTo SendEndTag
        End If
		If Trim(MyHall.UserLink) <> SessionUser Then
			RC = MsgBox("You must ""Publish"" your ""Organization Info"" in order to send text-message.  To do so go to menu ""Setup""-""Organization Info..."", fill all required field and hit ""Publish Info"".",  , GameName)
			labSend.Cursor = System.Windows.Forms.Cursors.Hand
			labSend.ForeColor = ButOnColor
			GoTo SendEndTag
        End If
        ' Replacing "&" with "and" turns one character into three, so "A & B" becomes "A and B".
        TB2.Text = CleanString(TB2.Text)
        System.Windows.Forms.Application.DoEvents()


        ' The full text is built once, before the loop: prefix, a line break, the body, then the
        ' suffix, which begins with its own space.
        TempText = SMSstarting & vbCrLf & TB2.Text & SMSending
        TempName = SMScellOnly
        Dim wisc As String = "0"
        ' The SMS_USA flag is "1" only for the exact country string "United States".
        If SMScountry = "United States" Then
            wisc = "1"
        Else
            wisc = "0"
        End If

        ' A bulk text (its recipient list shown) goes to each checked "Alias *Cell" of the list, one post each.
        Dim Body As String = TB2.Text
        ' The recipient source depends on mode. In bulk mode it is every checked "Alias *Cell"
        ' entry of lstText; otherwise it is a single " *" plus the current SMScellOnly, wrapped so
        ' both modes parse the same way. The cell is the text after the last " *": for "Ann
        ' *5551234", InStrRev returns 4 and Mid from 6 gives "5551234". TB2 is reset to the body
        ' on each pass because the status handling below overwrites it.
        For Each Recipient As String In If(panFlyer.Visible, lstText.CheckedItems.Cast(Of String)().ToArray(), {" *" & SMScellOnly})
        SMScellOnly = Mid(Recipient, InStrRev(Recipient, " *") + 2) : TB2.Text = Body
        myNameValueCollection.Clear()
        myNameValueCollection.Add("SMS_UserID", Trim(Str(SOFTIDV3)))
        myNameValueCollection.Add("SMScontent", TempText)
        myNameValueCollection.Add("SMS_USA", wisc)
        myNameValueCollection.Add("SMScellOnly", SMScellOnly)

        Using sGet As New System.Net.WebClient
            ' Only the URL path differs between the three gateway names; the posted form fields
            ' are the same for each.
            Select Case MySMSgateway
                Case "Clicksend"
                    TempURL = "https://" & PubWebsite & "smscs/send"
                Case "Clickatell"
                    TempURL = "https://" & PubWebsite & "sms/send"
                Case "Twilio"
                    TempURL = "https://" & PubWebsite & "smstw/send"

            End Select
            Dim Result As Byte() = sGet.UploadValues(TempURL, "POST", myNameValueCollection)
            ShootUpResponse = (New System.Text.UTF8Encoding).GetString(Result)
            Select Case MySMSgateway
                ' Responses are tested in order and the first substring match wins. Success is
                ' "<result>0000", while "<result>2015" means a bad recipient. With no "<result>"
                ' at all the error is unknown, and any other code is shown as the four characters
                ' after "<result>", e.g. "<result>1234" gives "1234".
                Case "Clicksend"

                    If InStr(ShootUpResponse, "invalid user") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "You are not authorize to send text-message.  Please contact support."
                    ElseIf InStr(ShootUpResponse, "blacklisted") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Recipient blocked from receiving Seldato text."
                    ElseIf InStr(ShootUpResponse, "SMScontent not provided") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Failed / No content provided"

                    ElseIf InStr(ShootUpResponse, "SMScellOnly not provided") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Failed / No Cell number"

                    ElseIf InStr(ShootUpResponse, "<result>0000") Then
                        lblTXTsent.Text = labPlace.Text & vbCrLf & TB2.Text & SMSending
                        TB2.Text = "Text message successfully sent"

                    ElseIf InStr(ShootUpResponse, "<result>2015") Then
                        lblTXTsent.Text = "FAILED"
                        TB2.Text = "Failed / Invalid Recipient.  Verify that Cell # and Country are accurate."
                    ElseIf InStr(ShootUpResponse, "<result>") = 0 Then
                        lblTXTsent.Text = "FAILED"
                        TB2.Text = "Unknow Error"
                    Else
                        lblTXTsent.Text = "FAILED"
                        TB2.Text = "Sending Failed, Error:" & Mid(ShootUpResponse, InStr(ShootUpResponse, "<result>") + 8, 4)
                    End If
                Case "Clickatell"
                    ' This branch matches the broader "invalid" before anything else, so any
                    ' response containing that word is reported as an authorization failure.
                    If InStr(ShootUpResponse, "invalid") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "You are not authorize to send text-message.  Please contact support."
                    ElseIf InStr(ShootUpResponse, "blacklisted") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Recipient blocked from receiving Seldato text."
                    ElseIf InStr(ShootUpResponse, """accepted"":true") Then
                        lblTXTsent.Text = labPlace.Text & vbCrLf & TB2.Text & SMSending
                        TB2.Text = "Text message successfully sent"
                    ElseIf InStr(ShootUpResponse, "failed") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Sending Failed"
                    Else
                        lblTXTsent.Text = ""
                        TB2.Text = "Unknow Error"
                    End If
                Case "Twilio"

                    If InStr(ShootUpResponse, "invalid user") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "You are not authorize to send text-message.  Please contact support."
                    ElseIf InStr(ShootUpResponse, "blacklisted") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Recipient blocked from receiving Seldato text."
                    ElseIf InStr(ShootUpResponse, "SMScontent not provided") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Failed / No content provided"
                    ElseIf InStr(ShootUpResponse, "SMScellOnly not provided") Then
                        lblTXTsent.Text = ""
                        TB2.Text = "Failed / No Cell number"

                    ElseIf InStr(ShootUpResponse, "201") Or InStr(ShootUpResponse, "200") Then
                        lblTXTsent.Text = labPlace.Text & vbCrLf & TB2.Text & SMSending
                        TB2.Text = "Message out for delivery"
                        Tour.TRaceArr(5, 3) += 1
                        If Setting.LearnFlag(17) = False Then
                            DidYou.PrepMe(17, False, False, False)
                        End If
                    Else
                        lblTXTsent.Text = "FAILED"
                        TB2.Text = "Sending Failed, Error:" & Mid(ShootUpResponse, InStr(ShootUpResponse, "<result>") + 8, 4)
                    End If
            End Select
            sGet.Dispose()
        End Using
        Next

        ' Reached only after the loop finishes; Send is still off from before the loop, so only
        ' Reset is switched on here.
        panGuard.Focus()
        labReset.Cursor = System.Windows.Forms.Cursors.Hand
        labReset.ForeColor = ButOnColor
SendEndTag:
		labSending.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
' Any runtime error, including a failed upload, ends the whole loop here: the error text goes into
' TB2, Send stays off and Reset is enabled.
ErrorTag:
		labSending.Visible = False
        TB2.Text = "FAILED " & Err.Description
		Me.Cursor = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        panGuard.Focus()
        labSend.Cursor = System.Windows.Forms.Cursors.Hand
        labSend.ForeColor = ButOFFColor
        labReset.Cursor = System.Windows.Forms.Cursors.Default
        labReset.ForeColor = ButOnColor
    End Sub

    ''' <summary>
    ''' Puts TB2 back to the checked preset's text, or empties it when none of the eleven is
    ''' checked, then clears the sent echo. It swaps the toggles so Send is on and Reset is off.
    ''' </summary>
    Private Sub labReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labReset.Click
        If labReset.ForeColor = ButOFFColor Then Exit Sub
        Dim Y As Integer
        For Y = 1 To 11 ' reset user-friendly radio boxes
            If RT(Y).Checked Then
                TB2.Text = RT(Y).Text
                TB2.Focus()
                TB2.SelectionStart = 0
                TB2.SelectionLength = 0
                Exit For
            Else
                TB2.Text = ""
                TB2.Focus()
            End If
        Next Y
        lblTXTsent.Text = ""

		labSend.Cursor = System.Windows.Forms.Cursors.Hand
		labSend.ForeColor = ButOnColor
		labReset.Cursor = System.Windows.Forms.Cursors.Default
		labReset.ForeColor = ButOFFColor
	End Sub
	
	Private Sub picCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCon.Click
        RC = MsgBox("This is a member-only feature." & vbCrLf & vbCrLf & Pool.lblMessExp.Text,  , GameName)
	End Sub
	
	''' <summary>
	''' Fills the bulk list from the random-access player file, reading one PlayM record per FileGet
	''' until EOF. Records flagged Used or IsAteam, or with TourAdvise off, are skipped. For each
	''' remaining player, CheckSMS runs and the player is listed as "NickName *Cell" only when
	''' SMScellOnly comes back non-empty. Every listed entry starts checked.
	''' </summary>
	Private Sub TextList()
		On Error GoTo ErrorHandler
		lstText.Items.Clear()

        ' File number 4 is closed first so the FileOpen below cannot fail because that number is
        ' still in use.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

        While Not EOF(4)
            FileGet(4, PlayM)
            If PlayM.Used Or PlayM.IsAteam Or PlayM.TourAdvise = False Then GoTo SkipPlayer
            ' After FileGet, Seek points at the next record, so Seek - 1 is the number of the
            ' record just read.
            PassTextingRecord = Seek(4) - 1 ' seek starts at 1 whereas redim array starts at 0
            CheckSMS(Trim(PlayM.NickName), True)
            If SMScellOnly <> "" Then
                lstText.Items.Add(PlayM.NickName & " *" & SMScellOnly)
            End If
SkipPlayer:
        End While
        FileClose(4)

		System.Windows.Forms.Application.DoEvents()
		For X As Integer = 0 To lstText.Items.Count - 1
			lstText.SetItemChecked(X, True)
		Next X
		Exit Sub
ErrorHandler: 
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    Private Sub labInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInfo.Click
        ' Help text only; it explains the prefix, the suffix and the pencil editing of the
        ' presets.
        RC = MsgBox("In order to use texting, you must have a valid membership, provide the customer Cell # and ""Texting"" authorisation in the corresponding database fields. You can then either type your text, or select one of the pre-formatted messages on the right.  Click the pencil-icons to edit the pre-formats.  Your Organization name is automatically added at the beginning of your message to identify the sender, and ""Do not reply"" is appended at the end. This leaves 100 characters for your message.  Hit the Send button when ready." & vbCrLf & vbCrLf & "When accessed from the bracket or dispatch, a pre-formatted ""Opponent"" option choice  is available." & vbCrLf & vbCrLf & "(If a reply is required, append your cell # to your text as in; ""Please call XXX-XXX-XXXX"".)", , GameName & " texting/Help")
    End Sub

    Private Sub labInfo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInfo2.Click
        ' The help wording for preset 11 depends on NewSpotHandling, which decides whether the
        ' dispatch mention includes auto-texting.
        If NewSpotHandling Then
            RC = MsgBox("When Text-messaging is open from the bracket managing menu, this pre-format contains the player’s upcoming match info and opponent." & vbCrLf & vbCrLf & "When Text-messaging is done from the dispatch window (Auto-Texting included), the race and spot information are added.", , GameName & " texting/Help")
        Else
            RC = MsgBox("When Text-messaging is open from the bracket managing menu or dispatch, this pre-format contains the player’s upcoming match info." & vbCrLf & vbCrLf & "When Text-messaging is open from the dispatch window, race and spot information are also included.", , GameName & " texting/Help")
        End If
    End Sub

    Private Sub lblTourRelated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTourRelated.Click
        ' Shows the usage-policy notice for texting; it has no effect on sending.
        RC = MsgBox("Text messaging is for tournament‑related, non‑promotional use only.  Use it for event reminders, match scheduling, expediting matches, dispatching purposes, and other tournament‑related alerts." & vbCrLf & vbCrLf & "Texting is complimentary with your membership and we reserve the right to terminate the service at any time. Furthermore, any misconduct or inappropriate use of the service may result in your membership being revoked." & vbCrLf & vbCrLf & "We thank you in advance for your kind cooperation.", , GameName)
    End Sub
End Class
