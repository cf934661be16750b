Imports Microsoft.Win32
Imports System.IO.IsolatedStorage
Imports System.Threading.Thread
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.VisualBasic.Compatibility
Imports FluentFTP

''' <summary>
''' Shows the user's membership card and lets them validate a subscription online, log off, or type
''' a local code that resets demo credits, registers the copy or sets a new expiry. Load places the
''' form, fills the static labels, calls StartupCheckUser and LogFromFile, derives ExpDateStr from
''' the shared LASTADOBE value and ends with UpdateCard, which redraws the card from that shared
''' state. CheckUser sends the typed credentials through TokenShake and ShootUp, writes the returned
''' expiry and user into the registry key named by ExpKey, and then updates LASTADOBE and
''' SessionUser. Cancel, Close, Renew and LogOff all leave through StartTimer2, which disables the
''' form so that Timer2_Tick can save the login settings and close it. WantOut is how
''' ButCancel_Click breaks into the terms-acceptance wait inside CheckUser.
''' </summary>
Friend Class frmWelcome
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set by ButCancel_Click and polled by the ten-second wait loop in CheckUser, so a cancel ends
	''' that wait; Timer2_Tick sets it back to False.
	''' </summary>
	Private WantOut As Boolean = False
	''' <summary>
	''' Expiry text shown by UpdateCard; Load, CheckUser and EnterC set it, and it is "N/A" when
	''' LASTADOBE holds no usable value.
	''' </summary>
	Private ExpDateStr As String
	''' <summary>
	''' Message for lblLog after a validation attempt; CheckUser clears it first, and the failure
	''' label supplies a default if it is still empty.
	''' </summary>
	Dim ErrLog As String
	Dim ReturnResult As Integer
	Dim CIM As Short
	Dim pErrorMessageString As String = Nothing
	Dim UseName As String = ""
	Dim Expiring As Short
	Dim MyPass As String = ""
	Dim Myid As String = ""
	Dim TheCode As String = ""
	Dim MyMess As String = ""
	Dim NoteFlag As Boolean = False
	Dim RegFlag As Boolean = False

	''' <summary>
	''' Reads LASTADOBE, TodayNum, UserFileLogged and TrueReg but changes none of them, so callers
	''' must update that state before calling it.
	''' </summary>
	Private Sub UpdateCard()
		labID.Text = CStr(MAINPOSTFIX) & CStr(MAINVERSION) & CStr(SOFTIDV3)
		labTusername.Text = SessionUser
		labTemail.Text = EmailRegis
		lblExp.Text = ExpDateStr

		' 0, 3400 and 9999 are tested first, so the date comparison below never sees them.
		If (LASTADOBE = 0) Or (LASTADOBE = 3400) Or (LASTADOBE = 9999) Then
			labActive.Text = "MEMBERSHIP N/A"
		ElseIf LASTADOBE >= TodayNum Then
			labActive.ForeColor = System.Drawing.Color.MidnightBlue
			labActive.Text = "ACTIVE"
			labTop.Text = "You are currently logged-in and your Subscription is active until " & ExpDateStr & "."
			labTop.ForeColor = System.Drawing.Color.Blue
		Else
			labActive.ForeColor = System.Drawing.Color.Maroon
			labActive.Text = "EXPIRED"
			lblLink3.Text = "Support / Contact Us"
		End If
		' A logged user without TrueReg sees the terms box ticked and locked. In every other case
		' it is cleared, enabled and hidden, so CheckUser can show it again when acceptance is
		' needed.
		If (UserFileLogged = True) And (TrueReg = False) Then
			LinkLabel3.BackColor = System.Drawing.Color.LightGray
			LinkLabel3.ForeColor = System.Drawing.Color.Maroon
			LinkLabel3.Refresh()
			chkRead.Checked = True
			chkRead.Enabled = False
			chkRead.Visible = True
		Else
			LinkLabel3.BackColor = System.Drawing.Color.White
			LinkLabel3.ForeColor = System.Drawing.Color.Blue
			LinkLabel3.Refresh()
			chkRead.Checked = False
			chkRead.Enabled = True
			chkRead.Visible = False
		End If
		Application.DoEvents()
		If TrueReg = True Then
			labRegistered.Visible = True
			labRegisteredtxt.Visible = True
		Else
			labRegistered.Visible = False
			labRegisteredtxt.Visible = False
		End If

	End Sub

	''' <summary>
	''' Disposal is handed to DisposeLater rather than done here while the form is still closing.
	''' </summary>
	Private Sub frmWelcome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		DisposeLater(Me)
	End Sub

	Private Sub frmWelcome_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' The form is centred across PrimeWidth and placed a third of the way down PrimeHeight;
		' for example, PrimeHeight 900 and Height 300 give Top 200.
		Me.Left = CInt((PrimeWidth - Me.Width) / 2)
		Me.Top = CInt((PrimeHeight - Me.Height) / 3)
		Me.Icon = Pool.Icon
		Me.Text = MeText() & " / My Membership"

		lblOS.Text = "Running on " & GetOSVersion(False)
		labVersion.Text = "(V" & strIPVersion & PostStripVersion & ")"

		labSkull.Image = Pool.mnuTour.Image()
		labContact.Text = "Please add us to your contacts to ensure our emails reach you;" & vbCrLf & "support@" & PubWebName & vbCrLf & "welroto@" & PubWebName
		labMore.Text = "More info online at " & PubWebName & "..."
		labCon.Text = "Test connection with " & PubWebName & "..."
		labRenew.Text = "Renew your membership at " & PubWebName & ""

		If BringLog Then
			labTop.Text = "Your subscription is ready!  (Please check your inbox for your login credentials.)"
			labTop.Image = labArrow.Image()
			labTop.ForeColor = System.Drawing.Color.MidnightBlue
		Else
			labTop.Text = "Login to validate or refresh your subscription"
			labTop.ForeColor = System.Drawing.Color.SaddleBrown
			labTop.Image = Nothing
		End If

		' WelcomeReport and LASTADOBE are read only after this call has run.
		StartupCheckUser(True, False, False)

		lblCodeMess.Text = "(" & WelcomeReport & ")"

		Pool.Cursor = System.Windows.Forms.Cursors.Default
		Pool.lblWAIT.Visible = False
		Application.DoEvents()

		' An expiry less than 30 above TodayNum colours lblSexp maroon; for example, with TodayNum
		' 1000, 1020 is maroon and 1030 is white.
		If LASTADOBE < TodayNum + 30 Then
			lblSexp.ForeColor = System.Drawing.Color.Maroon
		Else
			lblSexp.ForeColor = System.Drawing.Color.White
		End If

		' Only values above 3400, other than 9999, are formatted as dates; 0, 3400, anything below
		' it and 9999 all show "N/A".
		If (LASTADOBE > 3400) And (LASTADOBE <> 9999) Then
			ExpDateStr = MakeDate((LASTADOBE), True, False, False)
		Else
			ExpDateStr = "N/A"
		End If


		If UserFileLogged Then
			labLogOff.Text = "Log off " & SessionUser
			labLogOff.Visible = True
			lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			lblLink3.Text = "Support / Contact Us"
			lblLink3.Visible = True
		End If
		frmSplash.Visible = False

		' The flag is looked up by the trimmed country name and fitted through FitMyPic; an
		' unknown country clears the picture.
		If CountFlag.ContainsKey(Trim(MyHall.Hcountry)) Then
			PicFlagHold.Image = CountFlag(Trim(MyHall.Hcountry))

			FitMyPic(PicFlagHold, picFlag)
		Else
			picFlag.Image = Nothing
		End If
		chkLog.Enabled = True
		' Setting Checked raises chkLog_CheckedChanged whenever the value changes, and that
		' handler writes Setting.Remember and saves the settings at once.
		If Setting.Remember Then
			chkLog.Checked = True
			txtUser.Text = Trim(Setting.UserLog)
			txtPassword.Text = Trim(Setting.PassLog)
		Else
			chkLog.Checked = False
			txtUser.Text = ""
			txtPassword.Text = ""
		End If
		lblStart.Text = ""
		lblStart.Visible = False
		Me.Visible = True
		Application.DoEvents()

		If UserFileLogged = False Then
			' Val reads the menu text from its eighth character on; for example, text whose
			' characters from the eighth on read "12" gives 12, and text that is not numeric there
			' gives 0.
			If Val(Mid(Pool.mnuTour.Text, 8)) > 0 Then
				butRetry.Visible = True
				' The "trial-logon" wording is what lLinkD_Click tests for to show its extra
				' confirmation first.
				If IDnotRecordedAtBudtour Then
					lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
					lblLink3.Text = "Contact us for a temporary Membership trial-logon"
					butRetry.Enabled = True
				Else
					If labLogOff.Visible = True Then
						butRetry.Enabled = False
					Else
						butRetry.Enabled = True
					End If
				End If
			Else
				butRetry.Visible = True
				lblLink3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
				lblLink3.Text = "Support / Contact Us"
			End If
			lblLink3.Visible = True
			ButCancel.Visible = True
			ButCancel.Enabled = True
			butClose.Visible = True

			' Clearing chkLog here also clears Setting.Remember and saves it, through the
			' CheckedChanged handler.
			chkLog.Checked = False
			chkLog.Enabled = False
		Else
			Application.DoEvents()
			If (txtUser.Text = "") And (txtPassword.Text = "") Then
				txtUser.Focus()
			Else
				' ErrLog is cleared only when a saved username or password exists; otherwise
				' lblLog below shows whatever ErrLog already held.
				ErrLog = ""
				lblLog.Text = ErrLog
				butRetry.Focus()
			End If

			' FromWelcome is True only while LogFromFile runs and is reset right after it.
			FromWelcome = True
			LogFromFile()
			FromWelcome = False

			lblLog.ForeColor = System.Drawing.Color.Red
			lblLog.Text = ErrLog

			lblStart.Visible = False
			ButCancel.Enabled = True
			butRetry.Enabled = True
			ButCancel.Visible = True
			butClose.Visible = True
			butRetry.Visible = True
			' IDvalid stays False after loading, even for a logged user; only a successful
			' CheckUser sets it True.
			IDvalid = False
			labSkull.Image = Pool.mnuTour.Image()
		End If
		UpdateCard()
		txtUser.Focus()
	End Sub

	''' <summary>
	''' The prompt text depends on TrueReg, and any answer other than No goes ahead with the logoff.
	''' </summary>
	Private Sub LogOff()
		If TrueReg = True Then
			RC = MsgBox("Seldato ID#: """ & CStr(MAINPOSTFIX) & CStr(MAINVERSION) & Trim(Str(SOFTIDV3)) & """ is currently validated at " & PubWebName & " for this PC.  If you logoff, you will lose access to the advance features not included in your basic lifetime registration.  You will need a valid Internet connection and your username & password to logon again.  Continue login off from this PC?", MsgBoxStyle.YesNo, Gamename)
		Else
			RC = MsgBox("Seldato ID#: """ & CStr(MAINPOSTFIX) & CStr(MAINVERSION) & Trim(Str(SOFTIDV3)) & """ is currently validated at " & PubWebName & " for this PC.  If you logoff, you will lose access and return to demo-mode, relying on your remaining demo-credits.  You will need a valid Internet connection and your username & password to logon again.  Continue login off from this PC?", MsgBoxStyle.YesNo, Gamename)
		End If
		If RC <> MsgBoxResult.No Then

			labLogOff.Visible = False

			' Writes a fixed mexpiry value and an encrypted "Anonymous" user, so the next load no
			' longer finds this user.
			regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
			regKey.SetValue("mexpiry", "29499429")
			regKey.SetValue("userid", "**" & encrypt("Anonymous", 3))
			regKey.Close()
			' 0 is one of the values UpdateCard shows as "MEMBERSHIP N/A".
			LASTADOBE = 0
			SessionUser = "Anonymous"
			LogFromFile()
			' Uses UserFileLogged as it stands after LogFromFile has reloaded the state.
			SQLbase.picLine.Visible = UserFileLogged
			ButCancel.Visible = False
			butClose.Visible = False
			butRetry.Visible = False
			lblStart.ForeColor = System.Drawing.Color.DarkGreen
			lblLog.ForeColor = System.Drawing.Color.DarkGreen
			lblLog.Text = "User logged off"
			labTop.Text = "Returning to " & Gamename & "..."
			labTop.ForeColor = System.Drawing.Color.Maroon
			lblStart.Text = ""
			lblStart.Visible = False
			ELO_OPEN_AND_ELOLOGALL()
			Pool.SetFargoAccess(FromWelcome)
			UpdateCard()
			' The form closes through Timer2_Tick rather than directly.
			StartTimer2()
		End If
	End Sub

	''' <summary>
	''' Disables the whole form so nothing can be clicked while Timer2 is pending; Timer2_Tick
	''' enables it again just before closing.
	''' </summary>
	Private Sub StartTimer2()
		Me.Enabled = False
		Application.DoEvents()
		Timer2.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Application.DoEvents()
	End Sub

	Private Sub Image3_Click()
		' Resume Next in the handler carries on at the line after the one that failed.
		On Error GoTo Err_Handler
		Dim d$ = "http://www.poolpartner.example/"
		RunShellExecute("open", d, 0&, 0&, 1)

		Exit Sub
Err_Handler:
		ErrorNotice(Err.Number, "gallery")
		Resume Next
	End Sub

	Private Sub lLinkD_Click(sender As Object, e As EventArgs) Handles lblLink3.Click
		Dim d As String

		' A link showing the trial-logon text first explains the trial offer, and answering No
		' stops here.
		If InStr(lblLink3.Text, "trial-logon") <> 0 Then
			RC = MsgBox("Some advanced features are only accessible with an active subscription and cannot be tested under this demo-version.  If you would like to test-drive these features before subscribing, send us a quick note through our support page and we'll supply a temporary logon." & vbCrLf & vbCrLf & "Continue to our Support page?", MsgBoxStyle.YesNo, Gamename)
			If RC = MsgBoxResult.No Then Exit Sub
		End If

		d = BuildLinks("SUP", "", "", False)
		' BuildLinks returns "X" when there is no link to open.
		If d = "X" Then Exit Sub
		If IsConnectionAvailable() Then RunShellExecute("open", d, 0, 0, 1) Else RC = MsgBox("No Internet connection detected.  Unable to reach """ & PubWebName & """.  Check your connection and retry.", , Gamename)

		' After the link opens, the form also closes through the Cancel path, but only when Cancel
		' is showing and enabled.
		If ButCancel.Visible And ButCancel.Enabled Then ButCancel_Click(sender, e)

	End Sub
	''' <summary>
	''' The labels FromWelcome (failure) and END_ (card refresh) end every path. The FromWelcome
	''' label shares its name with the variable set inside it; VB keeps labels and variables apart.
	''' Buttons are disabled on entry and enabled again on every path that reaches the failure label
	''' or the expired branch.
	''' </summary>
	Private Sub CheckUser(Try_user As String, Try_pass As String)
		Dim mStop As Stopwatch
		Dim myresponse As String
		Dim TokenResult As String

		On Error GoTo Err_Handler

		lblLog.ForeColor = System.Drawing.Color.DarkGreen
		lblLog.Text = "Please Wait..."
		Application.DoEvents()
		ButCancel.Enabled = False
		butRetry.Enabled = False
		lblLog.Text = ""
		ErrLog = ""

		' A startup connection failure noted in SplashWarning is used only once: it is cleared and
		' this attempt fails without contacting the server, so the next click tries the network.
		If InStr(SplashWarning, "Connection failed.  Unable to verify for update") <> 0 Then
			SplashWarning = ""
			ErrLog = "No Internet connection on startup"
		Else
			lblLog.Text = "Please Wait..."
			lblLog.Visible = True
			Application.DoEvents()
			If Not IsConnectionAvailable() Then
				ErrLog = "Not able to access Internet"
			Else
				' Empty-field checks run only after connectivity is confirmed, so an offline user
				' sees the connection message first.
				If (Try_user = "") And (Try_pass = "") Then
					ErrLog = "Please enter Username and Password"
				ElseIf Try_user = "" Then
					ErrLog = "Please enter Username"
				ElseIf Try_pass = "" Then
					ErrLog = "Please enter Password"
				Else

					Application.DoEvents()

					' A TokenShake result of "ERROR" fails at once; any other result is the token
					' that seeds both hashes below.
					TokenResult = TokenShake(False, False)
					If TokenResult = "ERROR" Then
						ErrLog = "Error validating user"
						lblLink3.Visible = True
						GoTo FromWelcome
					End If
					' Sends a key hashed from the token and a fixed salt, the copy ID, the
					' username and the password. The password is read again from txtPassword,
					' lowercased and trimmed, encrypted, joined to the token and hashed.
					myNameValueCollection.Clear()
					myNameValueCollection.Add("key", EncryptSha1(TokenResult & "<API_KEY_SALT>"))
					myNameValueCollection.Add("UserID", CStr(MAINVERSION) & Trim(Str(SOFTIDV3)))
					myNameValueCollection.Add("UserName", Trim(txtUser.Text))
					myNameValueCollection.Add("Password", EncryptSha1(TokenResult & encrypt(LCase(Trim(txtPassword.Text)), 4)))

					' A failed ShootUp raises error 5, which Err_Handler turns into "Unable to
					' verify ID#" and resumes at the failure label.
					If Not ShootUp("EXPIRY", False, False, False) Then
						Err.Raise(5)
					End If

					myresponse = ShootUpResponse
					Select Case myresponse
						Case "error: No handshake exists with this user."
							lblLink3.Visible = True
							ErrLog = "No Membership for ID# " & CStr(MAINPOSTFIX) & CStr(MAINVERSION) & Trim(Str(SOFTIDV3))
							GoTo FromWelcome
						Case "error: bad username"
							lblLink3.Visible = True
							ErrLog = "Username does not exist"
							GoTo FromWelcome
						Case "error: bad password"
							lblLink3.Visible = True
							ErrLog = "Wrong password"
							GoTo FromWelcome
						Case "error: server"
							lblLink3.Visible = True
							ErrLog = "Server error validating user"
							GoTo FromWelcome
						' Any reply not matched above is read as the expiry number. Text with no
						' leading digits gives 0, which later counts as no membership. A number
						' beyond Short range raises an overflow that Err_Handler reports through
						' ErrorNotice.
						Case Else
							ExpiryNum = CShort(Val(ShootUpResponse))
					End Select

					' Terms must be accepted only when the current session is TrueReg, "Anonymous"
					' or "Offline", and the returned expiry is current and not 9999.
					If (TrueReg = True Or SessionUser = "Anonymous" Or SessionUser = "Offline") And ExpiryNum <> 9999 And ExpiryNum >= TodayNum Then
						lblLog.ForeColor = System.Drawing.Color.Maroon
						lblLog.Text = "You must accept ""Terms & Conditions"""

						chkRead.Visible = True
						LinkLabel3.BackColor = System.Drawing.Color.LightGray
						LinkLabel3.ForeColor = System.Drawing.Color.Maroon

						LinkLabel3.Refresh()
						Application.DoEvents()
						mStop = New Stopwatch
						mStop.Start()

						' Polls for up to ten seconds while keeping the UI live. A Cancel click,
						' through WantOut, leaves the method at once; ticking chkRead continues
						' the validation.
						Do While mStop.ElapsedMilliseconds < 10000
							Application.DoEvents()
							If WantOut = True Then Exit Sub
							If chkRead.Checked = True Then
								lblLog.Text = "Please Wait..."
								Application.DoEvents()
								Exit Do
							End If
						Loop
						mStop.Stop()

						' If the box was not ticked in time, the form is restored for another try
						' and nothing is written to the registry.
						If chkRead.Checked = False Then
							chkRead.Visible = False

							lblLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
							lblLog.Text = "You must accept the Terms & Conditions" & vbCrLf & "(Hit ""Validate"" when ready)"

							txtUser.Focus()
							LinkLabel3.BackColor = System.Drawing.Color.White
							LinkLabel3.ForeColor = System.Drawing.Color.Blue

							ButCancel.Enabled = True
							butRetry.Enabled = True
							ButCancel.Visible = True
							butClose.Visible = True
							butRetry.Visible = True
							Application.DoEvents()
							IDvalid = False
							Exit Sub
						Else
							chkRead.Enabled = False
						End If
					End If

					regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
					' The expiry is stored before the user. An expiry of 3400 or 0 records the
					' user as "Anonymous"; only a real expiry records the typed username.
					regKey.SetValue("mexpiry", Pool.ShootNumber(ExpiryNum, False, False))
					If (ExpiryNum = 3400) Or (ExpiryNum = 0) Then
						regKey.SetValue("userid", "**" & encrypt("Anonymous", 3))
						SessionUser = "Anonymous"
					Else
						regKey.SetValue("userid", "**" & encrypt(Try_user, 3))
						SessionUser = Try_user
						ELO_OPEN_AND_ELOLOGALL()
					End If
					regKey.Close()

					' LASTADOBE changes only after the registry write, so the stored and in-memory
					' expiry agree on every path below.
					LASTADOBE = ExpiryNum
					If LASTADOBE < TodayNum + 30 Then
						lblSexp.ForeColor = System.Drawing.Color.Maroon
					Else
						lblSexp.ForeColor = System.Drawing.Color.White
					End If

					' With TodayNum 1000: an expiry of 1200 takes the success path; 0 shows "N/A"
					' through the failure label; 900 shows "Membership Expired" and jumps to END_,
					' so its own message is kept.
					If (LASTADOBE >= TodayNum) Then
						ExpDateStr = MakeDate((LASTADOBE), True, False, False)
					Else
						If (LASTADOBE = 3400) Or (LASTADOBE = 0) Then
							ExpDateStr = "N/A"
							GoTo FromWelcome
						Else
							If LASTADOBE < TodayNum Then ExpDateStr = MakeDate((LASTADOBE), True, False, False)
							lblLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
							lblLog.Text = "Membership Expired " & MakeDate((LASTADOBE), True, False, False)
							ButCancel.Enabled = True
							butRetry.Enabled = True
							ButCancel.Visible = True
							butClose.Visible = True
							butRetry.Visible = True
							IDvalid = False
							GoTo END_
						End If
					End If

					' Success path: the state is reloaded with FromWelcome raised, SetFargoAccess
					' is given that raised value, and only then is FromWelcome reset.
					Setting.MiscBool(9) = True
					FromWelcome = True
					LogFromFile()
					Pool.SetFargoAccess(FromWelcome)
					FromWelcome = False

					lblLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
					lblLog.Text = "Membership Validation Successful"
					lblLink3.Text = "Support / Contact Us"
					lblStart.Visible = True
					ButCancel.Visible = False
					butClose.Visible = False
					butRetry.Visible = False
					Application.DoEvents()
					IDvalid = True

					' A session user starting with "TRIAL" on a copy without TrueReg gets a notice
					' about what happens when the trial ends.
					If TrueReg = False And Mid(SessionUser, 1, 5) = "TRIAL" Then
						RC = MsgBox("Please note: When your Trial-Membership expires, Seldato will revert to its current status, relying on remaining demo-credits to operate.  If all 5 demo-credits have been used, ensure to subscribe before the expiry date to avoid being locked-out." & vbCrLf & vbCrLf & "When you subscribe, your 12 months subscription will be added to this trial period, regardless if you make your purchase before the trial expiry-date.", , Gamename)

					End If

					' Close is shown again so the user can leave; Cancel and Retry stay hidden
					' after success.
					butClose.Visible = True
					GoTo END_
				End If
			End If
		End If
' Reached by GoTo from the early failures, the token failure, the server error replies and a 0 or
' 3400 expiry, and by Resume from Err_Handler; the state is reloaded before ErrLog is shown in
' red.
FromWelcome:
		FromWelcome = True
		LogFromFile()
		FromWelcome = False
		' Default text for paths that reach here without setting ErrLog, such as a 0 or 3400
		' expiry.
		If ErrLog = "" Then ErrLog = "No Membership found for this PC"

		lblLog.ForeColor = System.Drawing.Color.Red
		lblLog.Text = ErrLog
		lblStart.Visible = False
		ButCancel.Enabled = True
		butRetry.Enabled = True
		ButCancel.Visible = True
		butClose.Visible = True
		butRetry.Visible = True
		IDvalid = False
' Both the success path and the expired path end here, so the card always reflects the new
' LASTADOBE.
END_:
		UpdateCard()
		Exit Sub
Err_Handler:
		' Error 5 is the code raised after a failed ShootUp, but any other call failing with 5
		' also lands here; every other error goes to ErrorNotice and the method ends.
		If Err.Number = 5 Then
			Timer2.Enabled = False
			ErrLog = "Unable to verify ID# " & CStr(MAINPOSTFIX) & CStr(MAINVERSION) & Trim(Str(SOFTIDV3))
			Resume FromWelcome
		Else
			ErrorNotice(Err.Number, "CheckUser")
		End If
	End Sub

	Private Sub chkLog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLog.CheckedChanged

		' Each change is saved at once, including the changes Load makes to chkLog.
		Setting.Remember = chkLog.Checked
		SaveSettings(False)

	End Sub
	Private Sub butRetry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butRetry.Click
		' The password is lowercased and trimmed, the same form CheckUser hashes and Timer2_Tick
		' saves.
		CheckUser(Trim(txtUser.Text), LCase(Trim(txtPassword.Text)))
	End Sub
	''' <summary>
	''' Runs once per StartTimer2 call, because it disables itself. Credentials are saved only when
	''' Remember is set; otherwise the stored ones are blanked.
	''' </summary>
	Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
		If Setting.Remember Then
			Setting.UserLog = Trim(txtUser.Text)
			Setting.PassLog = LCase(Trim(txtPassword.Text))
		Else
			Setting.UserLog = ""
			Setting.PassLog = ""
		End If
		SaveSettings(False)
		Timer2.Enabled = False
		Application.DoEvents()
		WantOut = False
		Me.Enabled = True ' Mono passes over a Close on a disabled form
		Me.Close()
	End Sub
	Private Sub ButCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButCancel.Click

		' WantOut is set before anything else, and DoEvents lets a CheckUser wait loop that is
		' running see it and leave.
		WantOut = True
		Application.DoEvents()
		ButCancel.Visible = False
		butClose.Visible = False
		butRetry.Visible = False
		lblStart.ForeColor = System.Drawing.Color.DarkGreen
		lblLog.ForeColor = System.Drawing.Color.DarkGreen
		' The parting message depends on whether a user file is logged.
		If UserFileLogged = False Then
			lblLog.Text = "Unable to confirm membership"
		Else
			lblLog.Text = ""
		End If
		labLogOff.Visible = False
		labTop.Text = "Returning to " & Gamename & "..."
		labTop.ForeColor = System.Drawing.Color.Maroon
		lblStart.Text = ""
		lblStart.Visible = False
		StartTimer2()

	End Sub
	Private Sub LinkLabel2_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

		RC = MsgBox("" & Gamename & " may be unable to validate your membership for the following reason;" & vbCrLf & vbCrLf & "-Ensure that your username and password are typed correctly." & vbCrLf & "-Your membership may not yet be activated. (May take a couple of hours from request)" & vbCrLf & "-Some business network may not allow remote software access to the Web.  Check with the IT department." & vbCrLf & "-If you are currently running a remote-access session, your current Internet connection may be exclusive." & vbCrLf & "-Your firewall may need to be set to allow outbound for " & Gamename & vbCrLf & "-Your Internet connection may be temporarily unavailable.", MsgBoxStyle.Information, Gamename)

	End Sub

	Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
		RC = MsgBox("The software ID# is logged during membership validation.  Please do not share your membership logon with other users.  Doing so may void or invalidate subsequent validation of your membership.", MsgBoxStyle.Exclamation, Gamename)
	End Sub


	Private Sub labLogOff_Click(sender As Object, e As EventArgs) Handles labLogOff.Click
		' When a tournament is on or simulated and Tour.TPassTable is 15, logoff is refused;
		' Tour.Tsingle 5 names the round in the message instead of the tournament.
		If (Pool.TourON() Or IsTourSim) And Tour.TPassTable = 15 Then
			RC = MsgBox(IIf(Tour.Tsingle = 5, "Round #" & RoundInPlay, "An open Tournament") & " is currently using the Fargo Fair-Match handicap.  The Fargo functions cannot be turned off at this time, logoff aborted.", , Gamename)
			Exit Sub
		End If
		LogOff()
		' Runs even when the user answered No in LogOff.
		WarnDataUserOnce = False
	End Sub
	Private Sub txt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtUser.KeyPress, txtPassword.KeyPress

		' Enter validates; 17 (Ctrl+Q) or 27 (Esc) cancels. The key is replaced by Chr(0) before
		' the handler is called.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case 13
				eventArgs.KeyChar = Chr(0)
				butRetry_Click(eventSender, eventArgs)

			Case 17, 27 'Ctrl+Q or Esc
				eventArgs.KeyChar = Chr(0)
				ButCancel_Click(eventSender, eventArgs)
		End Select


	End Sub

	Private Sub labRenew_Click(sender As Object, e As EventArgs) Handles labRenew.Click
		Dim link As String = ""
		On Error GoTo Err_Handler

		' The form starts closing before the renewal page opens, and it still closes if BuildLinks
		' returns "X".
		ButCancel_Click(sender, e)

		link = BuildLinks("MEM", "", "", False)
		If link = "X" Then Exit Sub
		RunShellExecute("open", link, 0&, 0&, 1)
		Exit Sub
Err_Handler:
		ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name())
	End Sub

	Private Sub labMore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labMore.Click
		Dim link As String = ""
		On Error GoTo Err_Handler

		link = BuildLinks("MOL", "", "", False)
		If link = "X" Then Exit Sub
		RunShellExecute("open", link, 0&, 0&, 1)
		Exit Sub
Err_Handler:
		ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name())
	End Sub

	Private Sub txtCodeEntry_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeEntry.KeyPress
		' Any key clears the last code message; only Enter runs EnterC, and the key is written
		' back unchanged.
		lblCodeMess.Text = ""
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then EnterC()
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	''' <summary>
	''' Checks a typed code against targets derived from the stored SoftCode digits. A 7-character
	''' code either resets demo credits or registers the copy; an 11-character code sets a new
	''' expiry; any other length is rejected.
	''' </summary>
	Private Sub EnterC()
		On Error GoTo Err_Handler
		Dim myval As String
		Dim myres As Integer
		Dim x, y As Short
		Dim thesub(8) As String

		' CreateSubKey opens or creates the key. A missing SoftCode reads as 0, which leaves
		' digits 2 to 7 empty, and Val of an empty string gives 0.
		regKey = Registry.CurrentUser.CreateSubKey("Software\" & OLEKey)
		hidenum = regKey.GetValue("SoftCode", 0)
		regKey.Close()
		For x = 1 To 7
			thesub(x) = Mid(hidenum, x, 1)
		Next

		Dim TheCode As String = Trim(txtCodeEntry.Text)
		' Only 7- and 11-character codes go on; the 7-character checks sit inside this block and
		' always jump to a label, so only 11-character codes reach the unscrambling after it.
		If Len(TheCode) <> 11 Then
			If Len(TheCode) <> 7 Then
				lblCodeMess.Text = "Invalid code"
				txtCodeEntry.Text = ""
				GoTo NoCode
			End If
			Dim NotLetter As New VB6.FixedLengthString(1)
			NotLetter.Value = UCase(Mid(TheCode, 1, 1))
			Dim NotNumber As Short = (Val(UCase(RRight(TheCode, 1))))

			Dim Letter As String = NotLetter.Value
			Select Case Letter
				' The first character must be a letter from P to Z, in either case, because it is
				' uppercased first.
				Case "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"
				Case Else
					lblCodeMess.Text = "Invalid Code"
					txtCodeEntry.Text = ""
					GoTo NoCode
			End Select

			' The last digit must give the first letter through Chr at offset 80 or 81; otherwise
			' the code is rejected.
			If (Chr(NotNumber + 80) <> NotLetter.Value) AndAlso (Chr(NotNumber + 81) <> NotLetter.Value) Then
				lblCodeMess.Text = "Invalid Code"
				txtCodeEntry.Text = ""
				GoTo NoCode
			End If

			' Characters 2 to 7 are read as a number and passed through Pool.UnscrambleAccess
			' before the comparison.
			myres = Val(Mid(TheCode, 2, 6))
			myval = Trim(Str(myres))
			myres = Val(Pool.UnscrambleAccess(myval))


			' The target mixes the seven stored digits, caps the six-digit group at 991097, and
			' adds 500000 when the raw sum has fewer than six digits. The three targets in EnterC
			' differ only in the final offset: -138 for credits, -165 for registration and +114
			' for expiry codes.
			ToMatch = IIf(Len(Trim(Str(Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))))) < 6, _
				Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3))) + 500000, _
				Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))) - 138

			If myres = ToMatch Then
				' A credit reset is allowed only while SetStringVal is False, and the user must
				' confirm it because a new ID# is created.
				If (SetStringVal = False) Then
					lblCodeMess.Text = "Valid code / Credits value (5)"
					RC = MsgBox("Your code is valid for 5 Demo-Credits.  IMPORTANT: This will create a new ID# for this copy of Seldato, voiding any active Membership.  Continue?", MsgBoxStyle.OkCancel, Gamename)
					If RC = MsgBoxResult.Cancel Then
						lblCodeMess.Text = ""
						txtCodeEntry.Text = ""
						GoTo myExit
					End If
					Pool.MakeNumExp(5, "")

					' TL is recomputed from the registry number read above and from BackHideNum
					' once MakeNumExp has run.
					TL = CShort(Val(hidenum) - Val(unscramble(BackHideNum, True)))
					lblCodeMess.Text = "Demo-Credits have been reset"
					Pool.Validation()
					Pool.mnuTour.Visible = True
					DataSheet = True
					lblCodeMess.Text = ""
					txtCodeEntry.Text = ""
				Else
					RC = MsgBox("You cannot reset the credits when a registration, or an active membership exist.  Doing do would create a new ID# for this copy of Seldato, voiding any registration or active Membership.", , Gamename)
					lblCodeMess.Text = ""
					txtCodeEntry.Text = ""
				End If
				GoTo myExit
			Else

				ToMatch = IIf(Len(Trim(Str(Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))))) < 6, _
					Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3))) + 500000, _
					Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))) - 165

				' A code matching neither 7-character target ends at NoDash.
				If myres <> ToMatch Then GoTo NoDash
				If TrueReg Then
					RC = MsgBox("This copy of Seldato Pro is already registered.", , Gamename)
					txtCodeEntry.Text = ""
					Exit Sub
				Else
					DataSheet = True

					' The accepted value is written under both OLEKey and WOLEKey before
					' LogFromFile reloads the state; the TrueReg and SetStringVal flags are then
					' set.
					regKey = Registry.CurrentUser.OpenSubKey("Software\" & OLEKey, True)
					regKey.SetValue("Resolution", Trim(Str(myres)))
					regKey = Registry.CurrentUser.OpenSubKey("Software\" & WOLEKey, True)
					regKey.SetValue("Adapter", Trim(Str(myres)))
					regKey.Close()
					LogFromFile()
					SetStringVal = True
					TrueReg = True
					Pool.mnuTour.Image = Pool.labTrueReg.Image
					txtCodeEntry.Text = ""
					lblCodeMess.Text = "Registration Code accepted"
					Application.DoEvents()
				End If
				GoTo myExit
			End If
		End If
		' The 11-character path drops the leading character, unscrambles characters 1 to 8 and
		' keeps 9 and 10, then keeps the first two and unscrambles characters 3 to 10 of that
		' result.
		TheCode = Mid(TheCode, 2)
		Dim assub As String = Mid(TheCode, 1, 8)
		TheCode = unscramble((assub), True) & Mid(TheCode, 9, 2)
		Dim assu1 As String = Mid(TheCode, 1, 2)
		Dim assub1 As String = Mid(TheCode, 3, 8)
		TheCode = assu1 & unscramble((assub1), True)

		' The first six characters of the decoded code are compared with the target; characters 7
		' to 10 hold the expiry.
		myres = Val(Pool.UnscrambleAccess((Mid(TheCode, 1, 6))))
		ToMatch = IIf(Len(Trim(Str(Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))))) < 6, _
			Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3))) + 500000, _
			Val(Trim(thesub(4) & thesub(1) & thesub(5))) * Val(thesub(2)) + Val(thesub(7)) - Val(thesub(3) & thesub(6)) + IIf(Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)) > 991097, 991097, Val(thesub(7) & thesub(2) & thesub(5) & thesub(4) & thesub(6) & thesub(3)))) + 114

		If myres = ToMatch Then
			Dim myexp As Short = Val(Mid(TheCode, 7, 4))
			' The new expiry must be after TodayNum and at most 500 above it; with TodayNum 1000,
			' values 1001 to 1500 are accepted.
			If (myexp <= TodayNum) Or (myexp > TodayNum + 500) Then GoTo NoDash
			' The registry changes only when the expiry differs. An "Offline" session becomes
			' "Anonymous"; any other user is kept.
			If LASTADOBE <> myexp Then
				regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
				regKey.SetValue("mexpiry", Pool.ShootNumber(myexp, False, False))
				If Trim(SessionUser) <> "Anonymous" Then
					If Trim(SessionUser) = "Offline" Then
						regKey.SetValue("userid", "**" & encrypt("Anonymous", 3))
						SessionUser = "Anonymous"
					End If
				End If
				regKey.Close()
			End If

			' LASTADOBE is updated and the state reloaded even when the registry was left
			' unchanged.
			LASTADOBE = myexp
			LogFromFile()
			ExpDateStr = MakeDate((LASTADOBE), True, False, False)
			txtCodeEntry.Text = ""
			lblCodeMess.ForeColor = System.Drawing.Color.MidnightBlue
			lblCodeMess.Text = "New Expiry Date Registered"
			SQLbase.picLine.Visible = UserFileLogged
			GoTo myExit
		End If
' NoDash marks the code invalid and selects it for retyping, then falls into NoCode, which shows
' the note about copy IDs.
NoDash:
		lblCodeMess.ForeColor = System.Drawing.Color.Maroon
		lblCodeMess.Text = "Invalid code"
		txtCodeEntry.Focus()
		SendKeys.Send("{home}+{end}")
NoCode:
		RC = MsgBox("Note that your license code is only valid for the copy ID# for which it was issued.  This ID# is found at the top-right of the main bracket window.", 0, Gamename)
		Exit Sub
' Only successful or cancelled code actions refresh the card.
myExit:
		UpdateCard()
		Exit Sub

' Any runtime error during the code checks ends as a plain invalid-code message.
Err_Handler:
		RC = MsgBox("Invalid code entry.", , Gamename)
	End Sub

	Private Sub labCon_Click(sender As Object, e As EventArgs) Handles labCon.Click
		Dim b As String
		Me.Cursor = Cursors.WaitCursor
		labResult.Image = Nothing
		labSO.Text = ""
		labCon.Enabled = False
		labCon.Text = "Please wait..."
		b = ""
		' Preset so the failure message has text even if TestPostCapability leaves
		' CheckFailMessage unchanged.
		CheckFailMessage = "Unknown"

		' The result of this check only adds wording to the failure message; the icon and status
		' depend solely on TestPostCapability.
		If IsConnectionAvailable() Then
			b = "-Internet Connection OK /"
		Else
			b = "-Internet Connection Timed-out /"
		End If

		Application.DoEvents()

		If Not TestPostCapability() Then
			labResult.Image = labNO.Image
			labSO.Text = "Failed"
			RC = MsgBox("Secure connection attempt returned the following error:" & b & " " & CheckFailMessage & ".  " & Gamename & " may be unable to communicate for the following reason;" & vbCrLf & vbCrLf & "-Our server may currently be under maintenance or unavailable" & vbCrLf & "-You do not currently have an active subscription at " & PubWebName & "." & vbCrLf & "-Some business network may not allow remote software access to the Web.  Check with the IT department." & vbCrLf & "-If you are currently running a remote-access session, your current Internet connection may be exclusive." & vbCrLf & "-Your firewall may need to be set to allow outbound for " & Gamename & vbCrLf & "-Your Internet connection may be temporarily unavailable." &
			vbCrLf & vbCrLf & "Server= " & PubWebsite, MsgBoxStyle.Information, Gamename)
		Else
			labResult.Image = labYes.Image
			labSO.Text = "Successful"
			Application.DoEvents()

		End If
		' The label and cursor are restored on both outcomes.
		labCon.Enabled = True
		labCon.Text = "Test Connection with " & PubWebName & "..."
		Me.Cursor = Cursors.Default

	End Sub
	Private Sub PictureBox2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox2.Click

		RC = MsgBox("If you don't have an Internet connection to validate your membership, contact support (see Menu ""Help"") and we will issue a code to validate your membership locally." & vbCrLf & vbCrLf & "Note: The use of any online features will still require a one-time username/password logon for positive ID.", , Gamename)

	End Sub


	Private Sub LinkLabel3_Click(sender As Object, e As EventArgs) Handles LinkLabel3.Click
		Dim d As String
		' BuildLinks returns "X" when there is no terms link, and nothing opens.
		d = BuildLinks("LEG", "", "", False)
		If d <> "X" Then RunShellExecute("open", d, 0, 0, 1)
	End Sub

	Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
		' Close behaves exactly like Cancel.
		ButCancel_Click(sender, e)
	End Sub

	Private Sub lblPrtScreen_Click(sender As Object, e As EventArgs) Handles lblPrtScreen.Click
		On Error GoTo Err_Handler
		' Disabled during the capture so it cannot run twice, and enabled again on both success
		' and error.
		lblPrtScreen.Enabled = False
		TakeAShot("")
		lblPrtScreen.Enabled = True
		Exit Sub
Err_Handler:
		lblPrtScreen.Enabled = True
	End Sub

	Private Sub labSkull_Click(sender As Object, e As EventArgs) Handles labSkull.Click
		RC = MsgBox("Seldato is unable to validate the current membership for ID#" & CStr(MAINPOSTFIX) & CStr(MAINVERSION) & Trim(Str(SOFTIDV3)) & "." & vbCrLf & vbCrLf & "Please use menu ""Help""-""Contact us"" if you suspect this is an error.  Otherwise you may lose access at any time.", , Gamename)
	End Sub

End Class
