' A membership form that shows the expiry and the benefits, tests the server connection, opens the
' online registration or membership page, and accepts a renewal code. A typed code is checked in
' EnterC against a value built from the digits stored under "SoftCode" in the registry. On a
' match, the new expiry is written to the registry and the display is refreshed from Pool. The
' form shares globals such as FromTest, AbortSQL, LASTADOBE and SessionUser with the rest of the
' program.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Public Class frmMember
	Inherits System.Windows.Forms.Form
	Private Sub frmMember_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposal goes through DisposeLater rather than happening directly in the close handler.
        DisposeLater(Me)
	End Sub
	Private Sub frmMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is centred horizontally in Lwidth and placed a third of the way down Lheight;
        ' with Lwidth 1024 and Width 600, Left becomes 212.
        Me.Left = (Lwidth - Me.Width) / 2
		Me.Top = (Lheight - Me.Height) / 3
		Me.Icon = Pool.Icon
		lblAdv.Text = "- Insert picture of players in their database record. Great for dispatch & Calcutta auction." & vbCrLf & vbCrLf & "- Access to results of the last 25 matches played by each player.  An appreciates feature for Calcutta." & vbCrLf & vbCrLf & "- Avoid delays by text messaging players on their mobile phone when their assigned match is coming up." & vbCrLf & vbCrLf & "- Advertise and publish your tournaments, bracket & match results at Welroto.com and on your own Website for online viewing."
        ' The expiry text is copied from Pool's label so that both places show the same wording.
        lblExp.Text = Pool.lblMessExp.Text
	End Sub
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' The button is disabled and DoEvents repaints the form before the connect call runs.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        labResult.Image = Nothing
        labSO.Text = ""
        Button1.Enabled = False
        Button1.Text = "Please wait..."
        System.Windows.Forms.Application.DoEvents()
        ' FromTest is raised only for the length of the connect call; that call reports its
        ' outcome through AbortSQL, which is read next.
        FromTest = True
        MySQLADOConnectionConnect()
        FromTest = False
        If AbortSQL = True Then
            labResult.Image = labNO.Image
            labSO.Text = "Failed"
            RC = MsgBox(GameName & " may be unable to communicate for the following reason;" & vbCrLf & vbCrLf & "-Some business network may not allow remote software access to the Web.  Check with the IT department." & vbCrLf & "-If you are currently running a remote-access session, your current Internet connection may be exclusive." & vbCrLf & "-Your firewall must be set to allow outbound for " & GameName & vbCrLf & "-Your Internet connection may be temporarily unavailable." & vbCrLf & vbCrLf & "Server= " & PubWebsite, vbInformation, GameName)
        Else
            labResult.Image = labYes.Image
            labSO.Text = "Succeed"
            ' The connection is closed only on the success branch, where it was opened.
            MySQLADOConnectionClose(ErrMess)
            System.Windows.Forms.Application.DoEvents()
        End If
        Button1.Enabled = True
        Button1.Text = "Check Connection"
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Label9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label9.Click
        ' On any error, the handler falls back to the trimmed hall name and resumes at L0, so the
        ' page still opens.
        On Error GoTo L1
        Dim MyTempData2 As String
        Dim MyOutput As String
        Dim BudPayweb As String
        MyOutput = ""
        MyTempData2 = ""
        ' Only the first apostrophe is removed, so "Joe's" becomes "Joes"; a second apostrophe
        ' would stay in the client parameter.
        If InStr(MyHall.Hall, "'") Then
            MyTempData2 = Mid(MyHall.Hall, 1, InStr(MyHall.Hall, "'") - 1) & Mid(MyHall.Hall, InStr(MyHall.Hall, "'") + 1)
        Else
            MyTempData2 = MyHall.Hall
        End If
        MyTempData2 = Trim(MyTempData2)
L0:
        ' SetStringVal chooses between the registration page (budpay.php, after a Yes/No prompt)
        ' and the member page (budpaym.php). Both URLs add the email parameter only when an email
        ' is present.
        If Not SetStringVal Then
            RC = MsgBox("Membership is only available to registered users.  A free 2 months trial membership is included with all registrations.  Would you like to access the Welroto.com online registration page?", MsgBoxStyle.YesNo, GameName)
            If RC = MsgBoxResult.No Then Exit Sub
            BudPayweb = PubWebsite & "budpay.php?softid=" & MAINVERSION & Trim(Str(SOFTIDV3)) & "_" & "&client=" & MyTempData2 & "/" & Trim(MyHall.HCity) & "_" & Trim(MyHall.HState) & IIf(Trim(MyHall.Hemail) <> "", "&email=" & Trim(MyHall.Hemail), "")
        Else
            BudPayweb = PubWebsite & "budpaym.php?softid=" & MAINVERSION & Trim(Str(SOFTIDV3)) & "_" & "&client=" & MyTempData2 & "/" & Trim(MyHall.HCity) & "_" & Trim(MyHall.HState) & IIf(Trim(MyHall.Hemail) <> "", "&email=" & Trim(MyHall.Hemail), "")
        End If
        RunShellExecute("open", BudPayweb, 0, 0, 1)
        Exit Sub
L1:
        MyTempData2 = Trim(MyHall.Hall)
        Resume L0
    End Sub
    Private Sub txtCodeEntry_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCodeEntry.KeyPress
        ' Any keypress clears the previous result message; only Enter (13) submits the code.
        lblCodeMess.Text = ""
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            EnterC()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub EnterC()
        ' Errors are reported through ErrorNotice, and Resume Next carries on after the failing
        ' statement.
        On Error GoTo L1
        Dim MyCode As Integer
        Dim tmpCode As Short
        Dim myDate As String
        Dim CodeFragment(8) As String
        Dim Code As Short
        ' CreateSubKey opens the key or creates it; a missing SoftCode value reads as 0, and Mid
        ' past the end yields "", which Val treats as 0.
        regKey = Registry.CurrentUser.CreateSubKey("Software\" & regCleanKey)
        hidenum = regKey.GetValue("SoftCode", 0)
        regKey.Close()
        ' Only slots 1 to 7 are filled and used.
        For Code = 1 To 7
            CodeFragment(Code) = Mid(hidenum, Code, 1)
        Next Code
        myDate = Trim(txtCodeEntry.Text)
        If Len(myDate) = 11 Then
            If Len(myDate) = 11 Then
                ' The first character is dropped, and two overlapping 8-character windows are
                ' unscrambled in turn. Characters 1–6 then give MyCode, and characters 7–10 give
                ' the expiry day number.
                myDate = Mid(myDate, 2)
                myDate = unscramble(Mid(myDate, 1, 8), True) & Mid(myDate, 9, 2)
                myDate = Mid(myDate, 1, 2) & unscramble(Mid(myDate, 3, 8), True)
                MyCode = Val(Pool.UnscrambleAccess(Mid(myDate, 1, 6)))
            Else
                GoTo L0
            End If
            ' The value is built as follows: the number from digits 4,1,5 times digit 2, plus
            ' digit 7, minus the number from digits 3,6, plus the number from digits 7,2,5,4,6,3
            ' capped at 991097. If that sum prints shorter than 6 characters, 500000 is added.
            ' Then 114 is added in every case.
            ToMatch = IIf(Len(Trim(Str(Val(Trim(CodeFragment(4) & CodeFragment(1) & CodeFragment(5))) * Val(CodeFragment(2)) + Val(CodeFragment(7)) - Val(CodeFragment(3) & CodeFragment(6)) + IIf(Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3)) > 991097, 991097, Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3)))))) < 6, Val(Trim(CodeFragment(4) & CodeFragment(1) & CodeFragment(5))) * Val(CodeFragment(2)) + Val(CodeFragment(7)) - Val(CodeFragment(3) & CodeFragment(6)) + IIf(Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3)) > 991097, 991097, Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3))) + 500000, Val(Trim(CodeFragment(4) & CodeFragment(1) & CodeFragment(5))) * Val(CodeFragment(2)) + Val(CodeFragment(7)) - Val(CodeFragment(3) & CodeFragment(6)) + IIf(Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3)) > 991097, 991097, Val(CodeFragment(7) & CodeFragment(2) & CodeFragment(5) & CodeFragment(4) & CodeFragment(6) & CodeFragment(3)))) + 114
            If MyCode = ToMatch Then
                tmpCode = Val(Mid(myDate, 7, 4))

                ' The expiry must be later than today and at most 500 days ahead; anything else is
                ' rejected.
                If tmpCode > TodayNum + 500 Or tmpCode <= TodayNum Then GoTo L0
                ' The registry is written only when the expiry differs from the current one.
                ' Blank, Anonymous or trial sessions are switched to Offline at the same time.
                If LASTADOBE <> tmpCode Then
                    regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
                    regKey.SetValue("mexpiry", Pool.ShootNumber(tmpCode, False))
                    If Trim(SessionUser) = "" Or SessionUser = "Anonymous" Or SessionUser = "trial" Then regKey.SetValue("userid", "Offline") : SessionUser = "Offline"
                    regKey.Close()
                End If
                LASTADOBE = tmpCode
                ' Settings are reloaded before the label is refreshed from Pool.
                LogFromFile()
                lblExp.Text = Pool.lblMessExp.Text
                lblCodeMess.ForeColor = Color.Lime
                ' The box shows the accepted expiry as a formatted date.
                txtCodeEntry.Text = MakeDate(LASTADOBE, True, False)
                lblCodeMess.Text = "New expiry registered"
                Exit Sub
            Else
                GoTo L0
            End If
        Else
' This is the shared rejection path: red message, focus back in the box, and the whole entry
' selected via Home and Shift+End so it can be retyped.
L0:
            lblCodeMess.ForeColor = Color.Red
            lblCodeMess.Text = "Wrong code"
            txtCodeEntry.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If
L1:
        ErrorNotice(Err.Number, "EnterC")
        Resume Next
    End Sub
    Private Sub PictureBox4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox4.Click
        ' Each help icon or label sets the Topics page before calling Pool.HelpMe.
        Topics = "memkey.html"
        Pool.HelpMe()
    End Sub
    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        Topics = "member.html"
        Pool.HelpMe()
    End Sub
End Class
