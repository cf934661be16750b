' Edits the organization ("hall") record held in MyHall and publishes it. On load, GetHall fills
' the record, which is copied into the txtInfo array and the country, state and province lists,
' and then the stored logo is loaded. Closing the form, or clicking publish, runs HallSave.
' HallSave copies the fields back, normalizes some values, decides whether the required fields are
' complete (InfoOkUploaded), calls SaveHall and refreshes the labels on the Pool form. Publishing
' also needs a logged-on session, uploads through frmUpload, and on success stores the session
' user as the record's UserLink. The logo chosen here is copied to a fixed JPEG file and shared
' with Pool's logo controls, with MyLogo telling whether the default logo is in use.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Imaging

Friend Class frmHall
    Inherits System.Windows.Forms.Form
    Const PW As Short = 615
    Const PH As Short = 225
    ''' <summary>
    ''' Counts double-clicks on labURL for the life of this form instance. Only the third
    ''' double-click and every later one shows the upload-URL prompt.
    ''' </summary>
    Dim DClickCount As Short = 0
    ''' <summary>
    ''' Set only by HallSave, and only when every required field is non-blank. lblPublish_Click
    ''' refuses to upload while it is False.
    ''' </summary>
    Dim InfoOkUploaded As Boolean = False

    Private MyX As Short, MyY As Short, gridXY As String
    ''' <summary>
    ''' Five fields, each declared as 20 fixed characters and marshalled as an inline array of that
    ''' length, so the structure has a fixed layout.
    ''' </summary>
    Private Structure WebK
        <Runtime.InteropServices.MarshalAs(UnmanagedType.ByValArray, SizeConst:=20), VBFixedString(20)> Dim Wk1() As Char
        <Runtime.InteropServices.MarshalAs(UnmanagedType.ByValArray, SizeConst:=20), VBFixedString(20)> Dim Wk2() As Char
        <Runtime.InteropServices.MarshalAs(UnmanagedType.ByValArray, SizeConst:=20), VBFixedString(20)> Dim Wk3() As Char
        <Runtime.InteropServices.MarshalAs(UnmanagedType.ByValArray, SizeConst:=20), VBFixedString(20)> Dim Wk4() As Char
        <Runtime.InteropServices.MarshalAs(UnmanagedType.ByValArray, SizeConst:=20), VBFixedString(20)> Dim Wk5() As Char
    End Structure
    ''' <summary>
    ''' TempIn and CapGo are scratch state for CapIt, shared across calls instead of being locals.
    ''' </summary>
    Private HT(,) As Label = New Label(-1, -1) {}, PY(,) As Label = New Label(-1, -1) {}, TempIn As String, CapGo, BOK As Boolean
    Private WebKey As WebK

    ''' <summary>
    ''' Keeps the flag image and the state input in step with the chosen country.
    ''' </summary>
    Private Sub cmbCountry_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCountry.SelectedIndexChanged
        'Show or Cancel State/Provinces appropriately

        Dim X As Short
        'change the flags
        If CountFlag.ContainsKey(cmbCountry.Text) Then
            ' The flag goes into the holding box first, and FitMyPic then sizes it into the
            ' visible picFlag. A country with no entry in CountFlag just clears the flag.
            PicFlagHold.Image = CountFlag(cmbCountry.Text)
            FitMyPic(PicFlagHold, picFlag)
        Else
            picFlag.Image = Nothing
        End If

        ' Exactly one state input is shown: the province list for Canada, the state list for the
        ' United States, and free-text txtInfo(3) for anything else. TabStop follows Visible so
        ' tabbing skips hidden controls.
        If cmbCountry.Text = "Canada" Then 'Canada
            cmbState.Visible = False : cmbState.TabStop = False
            cmbProvince.Visible = True : cmbProvince.TabStop = True
            txtInfo(3).Visible = False : txtInfo(3).TabStop = False
        ElseIf cmbCountry.Text = "United States" Then 'USA
            cmbState.Visible = True : cmbState.TabStop = True
            cmbProvince.Visible = False : cmbProvince.TabStop = False
            txtInfo(3).Visible = False : txtInfo(3).TabStop = False
        Else
            cmbState.Visible = False : cmbState.TabStop = False
            cmbProvince.Visible = False : cmbProvince.TabStop = False
            txtInfo(3).Visible = True : txtInfo(3).TabStop = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True once the record has been saved and Pool's labels refreshed. An error raised
    ''' while the ampersand is being replaced (TourBlank still True) resumes at L0, so the save goes
    ''' ahead with the name as it stands. Any other error is reported and execution continues with
    ''' the next statement.
    ''' </summary>
    Private Function HallSave() As Boolean
        On Error GoTo L1

        Dim M As Boolean, X As Short, Dis As Boolean = False, TourBlank As Boolean

        HallSave = False
        InfoOkUploaded = False

        ' Moving focus off the text boxes and pumping messages lets any pending Leave handler,
        ' such as the capitalization in txtInfo_Leave, finish before the boxes are read.
        PicGuard.Focus()
        Application.DoEvents()
        PicGuard.Refresh()

        TourBlank = True
        txtInfo(0).Text = Trim(txtInfo(0).Text)
        ' Replaces only the first ampersand. "Cue & Cushion" has "&" at position 5, giving "Cue "
        ' & "and" & " Cushion" = "Cue and Cushion". "A & B & C" becomes "A and B & C".
        If InStr(txtInfo(0).Text, "&") <> 0 Then
            txtInfo(0).Text = Mid(txtInfo(0).Text, 1, InStr(txtInfo(0).Text, "&") - 1) & "and" & Mid(txtInfo(0).Text, InStr(txtInfo(0).Text, "&") + 1)
        End If
        TourBlank = False

L0:
        MyHall.Hall = txtInfo(0).Text
        MyHall.HStreet = txtInfo(1).Text
        MyHall.HCity = txtInfo(2).Text
        MyHall.HPostal = txtInfo(4).Text
        MyHall.HAreaCode = txtInfo(5).Text
        MyHall.Hnumber = txtInfo(6).Text
        MyHall.Hextension = txtInfo(7).Text
        MyHall.Hfax = txtInfo(9).Text
        MyHall.Inquiry = txtInfo(10).Text
        If Trim(txtInfo(11).Text) <> "" And UCase(Mid(txtInfo(11).Text, 1, 8)) <> "HTTPS://" And UCase(Mid(txtInfo(11).Text, 1, 7)) <> "HTTP://" Then
            txtInfo(11).Text = "https://" & txtInfo(11).Text
        End If
        MyHall.HWeb = Trim(txtInfo(11).Text)
        MyHall.FlowDefault = 0
        MyHall.Hline1 = Trim(txtInfo(13).Text)
        MyHall.Hline2 = Trim(txtInfo(14).Text)
        MyHall.Hline3 = Trim(txtInfo(15).Text)
        MyHall.Hline4 = Trim(txtInfo(16).Text)

        ' Index 0 of both lists is the placeholder item, so leaving it selected stores an empty
        ' state, which then fails the required-field check below.
        If cmbCountry.Text = "United States" Then
            MyHall.HState = cmbState.Text
            MyHall.HState = IIf(cmbState.SelectedIndex <> 0, cmbState.Text, "")
        ElseIf cmbCountry.Text = "Canada" Then
            MyHall.HState = cmbProvince.Text
            MyHall.HState = IIf(cmbProvince.SelectedIndex <> 0, cmbProvince.Text, "")
        Else
            MyHall.HState = Trim(txtInfo(3).Text)
        End If

        If cmbCountry.Text = " Select Country" And Trim(MyHall.Hcountry) = "" Then
        Else
            If Trim(MyHall.Hcountry) <> cmbCountry.Text Then
                If Setting.MiscBool(13) And IsTourSim Then
                    Dis = True
                End If
            End If
        End If

        ' The placeholder is stored as 20 spaces, which Trim reduces to blank, so the country
        ' counts as missing.
        MyHall.Hcountry = IIf(cmbCountry.Text <> " Select Country",
        cmbCountry.Text, New String(Chr(32), 20))

        GetCurr()

        ' A non-blank address is kept only if ValidateEmail accepts it. A blank box clears the
        ' email. A rejected address shows the message and leaves the previously stored email
        ' unchanged.
        If Trim(Trim(txtInfo(8).Text)) <> "" And ValidateEmail(Trim(txtInfo(8).Text)) Then
            MyHall.Hemail = Trim(txtInfo(8).Text)
        Else
            If Trim(txtInfo(8).Text) = "" Then
                MyHall.Hemail = ""
            ElseIf Trim(Trim(txtInfo(8).Text)) <> "" Then
                RC = MsgBox("The email address as entered is not properly formatted and will not be saved. " & "(Usage; xxx@xxx.xx with no space)", vbOKOnly, GameName)
                MyHall.HEregist = 0
            End If
        End If

        ' The email-registration flag is reset to 0 on every save, whatever the email outcome.
        MyHall.HEregist = 0

        ' Required fields are name, street, city, state, country, area code and number. Each is
        ' missing if it is blank after trimming or consists entirely of NUL characters at its
        ' fixed width (30, 30, 20, 20, 20, 3 and 12). Trim removes spaces only, so the NUL checks
        ' are needed. The record is saved either way; only InfoOkUploaded differs.
        If (Trim(MyHall.Hall) = "") Or (MyHall.Hall = New String(Chr(0), 30)) Or (Trim(MyHall.HStreet) = "") Or (MyHall.HStreet = New String(Chr(0), 30)) Or (Trim(MyHall.HCity) = "") Or (MyHall.HCity = New String(Chr(0), 20)) Or (Trim(MyHall.HState) = "") Or (MyHall.HState = New String(Chr(0), 20)) Or (Trim(MyHall.Hcountry) = "") Or (MyHall.Hcountry = New String(Chr(0), 20)) Or (Trim(MyHall.HAreaCode) = "") Or (MyHall.HAreaCode = New String(Chr(0), 3)) Or (MyHall.Hnumber = New String(Chr(0), 12)) Or (Trim(MyHall.Hnumber) = "") Then
        Else
            InfoOkUploaded = True
        End If
        SaveHall()

        ' Copies the saved values onto Pool's labels so the main window shows them without
        ' reloading.
        Pool.lblHID0.Text = Trim(MyHall.Hall)
        Pool.lblHID1.Text = Trim(MyHall.Inquiry)
        Pool.lblHID2.Text = Trim(MyHall.Hemail)
        Pool.lblHID3.Text = Trim(MyHall.HWeb)

        'below is from pool form load
        Pool.lblPoolHall.Text = Trim(MyHall.Hall)
        Pool.lblAddress.Text = Trim(MyHall.HStreet)
        Pool.lblStaCount.Text = Trim(MyHall.HState) & " " & Trim(MyHall.Hcountry)
        If Pool.TourON And Tour.Tstatus = 0 Then UpMain()

        Pool.lblInquiry.Text = "Inquiry: " & Trim(MyHall.Inquiry)
        ' With inquiry "Front desk", area code "514", number "555-1234" and extension "12", the
        ' label reads "Inquiry: Front desk 514 555-1234 Ext: 12". The number is not trimmed, and a
        ' blank extension adds nothing.
        Pool.lblInquiry.Text &= " " & Trim(MyHall.HAreaCode) & " " & MyHall.Hnumber & IIf(Trim(MyHall.Hextension) <> "", " Ext: " & Trim(MyHall.Hextension), "")
        ' A blank email shows as "Email: /", and a blank web address as " Web:" with nothing after
        ' it.
        Pool.lblInquiry2.Text = IIf(Trim(MyHall.Hemail) = "", "Email: /", "Email: " & Trim(MyHall.Hemail))
        Pool.lblInquiry2.Text &= IIf(Trim(MyHall.HWeb) = "", " Web:", " Web: " & Trim(MyHall.HWeb))

        HallSave = True

        If Dis Then Pool.LoadJoePic(0, True, False)
        Exit Function

L1:
        If TourBlank Then Resume L0
        ErrorNotice(Err.Number, "HallSave")
        Resume Next

    End Function

    ''' <summary>
    ''' Restores the default logo. Pool.imaLogo returns to 234×60 at the origin and takes
    ''' Pool.picLogo's image, the stored logo path is cleared, MyLogo is set True, and the record is
    ''' saved at once.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        'return to default logo
        Pool.imaLogo.Left = 0

        Pool.imaLogo.Top = 0

        Pool.imaLogo.Width = 234

        Pool.imaLogo.Height = 60
        imaHallLogo.Image = Pool.picLogo.Image
        'the following prevent a bombing if logo doesn't load.

        Pool.imaLogo.BackgroundImage = Pool.picLogo.Image

        MyHall.HHallLogo = ""
        Pool.picWEB.Image = Nothing
        MyLogo = True
        SaveHall()

    End Sub


    ''' <summary>
    ''' Loads the logo file named in the record. A blank path means the default logo, marked by
    ''' MyLogo = True.
    ''' </summary>
    Private Sub GetLogo()

        On Error GoTo L0

        Pool.picNew.BackColor = Color.Black
        MyLogo = False
        If Trim(MyHall.HHallLogo) = "" Then 'clear the logo
            imaHallLogo.Image = Pool.picLogo.Image
            Pool.picWEB.Image = Nothing
            MyLogo = True
            Exit Sub
        End If

        Dim Fs1 As New FileStream(Trim(MyHall.HHallLogo), FileMode.Open, FileAccess.Read)
        ' Copying into a new Bitmap detaches the image from the stream, so the file can be closed
        ' right away while the picture stays usable.
        picHold.Image = New Bitmap(Image.FromStream(Fs1))
        Fs1.Close()
        FitMyPic(picHold, imaHallLogo)

        Pool.picWEB.Image = imaHallLogo.Image

        Exit Sub
' Any failure to open or decode the file falls back to the default logo and clears the path in
' memory. Nothing is saved here, so the stored record still holds the old path until the next
' SaveHall.
L0:
        If Fs1 IsNot Nothing Then Fs1.Close()
        'there was an error loading the logo.
        RC = MsgBox("Error loading your Logo " & Trim(MyHall.HHallLogo) & ".  Please ensure that the format is of .BMP .GIF or .JPG, and that the image is still available.", vbOKOnly, GameName)
        imaHallLogo.Image = Pool.picLogo.Image
        'the following prevent a bombing if logo doesn't load.

        Pool.imaLogo.BackgroundImage = imaHallLogo.Image

        MyHall.HHallLogo = ""
        MyLogo = True
        Pool.picWEB.Image = Nothing

    End Sub


    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim K As Short, X As Short
        For K = 1 To 16
            For X = 1 To 8
            Next
        Next
    End Sub

    ''' <summary>
    ''' First-run notice, shown once per session. SeenIt is set before the message box because
    ''' closing the box reactivates the form and would otherwise show it again.
    ''' </summary>
    Private Sub frmHall_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Firstshot And Not SeenIt Then
            SeenIt = True
            RC = MsgBox("All tournaments created with " & GameName & " are linked to this Hall (or organization).  Please complete the minimum required fields (shown in red).  You may return and change this information at any time by selecting '" & "Organization Info" & "' from the main window's setup menu." & vbCrLf & vbCrLf & "Exit when done and saving will occur automatically.  The information entered will show on the bracket window and most hard copy reports.", vbOKOnly, GameName)
        End If
    End Sub

    Private Sub frmHall_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    ''' <summary>
    ''' When KillAll is set, the form closes without saving. Otherwise the same focus and
    ''' message-pump step commits pending edits, then HallSave runs, and during a first run a
    ''' successful save sets DoFirstTime.
    ''' </summary>
    Private Sub frmHall_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        If KillAll Then
            Me.Close()
        Else
            If Me.Visible Then
                PicGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
            End If
            System.Windows.Forms.Application.DoEvents()
            If Not HallSave() Then
                Cancel = True
                Exit Sub
            End If

            If Firstshot Then DoFirstTime = True
        End If

        eventArgs.Cancel = Cancel
    End Sub


    ''' <summary>
    ''' Lets the user pick a new logo, starting in GamePath &amp; BannerPath. Cancelling the dialog
    ''' changes nothing.
    ''' </summary>
    Private Sub ImaHallLogo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imaHallLogo.Click
        On Error GoTo L0

        'openfile dialog
        Pool.picNew.BackColor = Color.Black
        OpenFileDialog1.FileName = "" 'ie erase earlier name
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Filter = "Logo format (*.jpg;*.gif;*.bmp)|*.jpg;*.gif;*.bmp"
        OpenFileDialog1.InitialDirectory = GamePath & BannerPath
        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
        Dim Fs1 As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
        picHold.Image = New Bitmap(Image.FromStream(Fs1))
        Fs1.Close()
        FitMyPic(picHold, imaHallLogo)

        ' The image FitMyPic left in imaHallLogo, not the original file, is written as JPEG to
        ' halllogo.jpg under GamePath & PicPath. That file is overwritten each time, and its path
        ' becomes the record's logo.
        Dim Q As String = GamePath & PicPath & "halllogo.jpg"
        Dim Fs2 As New FileStream(Q, FileMode.Create)
        imaHallLogo.Image.Save(Fs2, Imaging.ImageFormat.Jpeg)
        Fs2.Close()
        MyHall.HHallLogo = Q
        Pool.picWEB.Image = imaHallLogo.Image
        SaveHall()
        Pool.imaLogo.Left = 0
        Pool.imaLogo.Top = 0
        Pool.imaLogo.Width = 234
        Pool.imaLogo.Height = 60
        MyLogo = False
        Pool.imaLogo.BackgroundImage = imaHallLogo.Image

        Exit Sub
L0:
        If Fs1 IsNot Nothing Then Fs1.Close()
        ' These two error numbers leave silently without resetting the logo. Any other error shows
        ' the message, restores the default logo, clears the path and saves.
        If Err.Number = 32755 Or Err.Number = 0 Then Exit Sub
        RC = MsgBox("Error loading your image.  Please ensure that format is of .BMP .GIF or .JPG, and that the image is available.", vbOKOnly, GameName)
        imaHallLogo.Image = Pool.picLogo.Image
        'the following prevent a bombing if logo doesn't load.

        Pool.imaLogo.BackgroundImage = imaHallLogo.Image

        Pool.picWEB.Image = Nothing
        MyHall.HHallLogo = ""

        MyLogo = True
        SaveHall()

    End Sub

    ''' <summary>
    ''' Each case holds the help text for one area of the form, chosen by hh.
    ''' </summary>
    Private Sub imaHelpnew()
        Dim hh As Short
        Select Case hh
            Case 0
                RC = MsgBox("These 5 lines are your default tournament features and highlights.  They will be loaded by default when a tournament is created.  You may then re-edit the content for each tournament from the tournament setup window.  Use them to specify local rules and other tournament standards.  For example : 'BCA rules applies'  'Equipment specs' etc...", vbOKOnly, GameName)
            Case 1
                RC = MsgBox("These 4 lines will appear with your listing on the Web at " & PubWebsite & ".  Use them to specify location features, hours of operation, special nights, etc.", vbOKOnly, GameName)
            Case 2
                RC = MsgBox("This local payout table defines how prizes are allocated for all tournaments created with " & GameName & ".  The table is first loaded with " & GameName & "'s defaults, and is fully customizable to your own specification.  The percentage of registration fee allocated to prizes, and the 'Money added' can be individually adjusted per tournament, within the tournament setup window.  " & "All columns must add up to 100%." & "  Although " & GameName & " monitors the logic and will advise if there are any obvious errors, ensuring a coherent player range and prize distribution is passed on to you.  For example, do not distribute prizes to the first 8 players if the column's player range is set lower than 8.", vbOKOnly, GameName)
            Case 3
            Case 4
            Case 5
                RC = MsgBox("Any updates to your Hall setup are automatically saved when exiting Hall setup.", vbOKOnly, GameName)
            Case 6
            Case 7
                RC = MsgBox("All tournaments, either new or existing, are linked to this Hall/Tour identity name.  The normal usage is to enter the name of the Hall where the tournaments are taking place.  If you are managing a Tour where the location varies, enter the Tour name, with the organizer's address and detail, and use the ""Manager's Comment"" available from Tournament setup to specify the location of each tournament.", vbOKOnly, GameName)
            Case 8
                RC = MsgBox("Check mark this option if you accept tournament registration by email.  This enables the email-registration Web interface for any tournaments you are publishing on the Web.  Note that this is a ""Hall/Tour"" standard affecting all tournaments, and you must first have a properly formatted email address prior to setting this option.  If you don't accept email registration, leave the option unchecked." & vbCrLf & vbCrLf & "This option allows email-registration for any customer registered in your database by supplying their ""Alias"", Name, Address, Phone # and Email on a Web registration form linked to a specific tournament.  As per Web instructions (and to avoid doubtful registrations), new customers must first call the organization and register in the database.  Customers using this method will expect a tournament-registration confirmation reply.", vbOKOnly, GameName)
            Case 9
                RC = MsgBox("This percentage allocated value is a default, and can be adjusted for each tournament from the ""Tournament setup window"".", vbOKOnly, GameName)
            Case 10
                RC = MsgBox("Note that your Logo will be resized for display purpose, but will appear full size on hard copies.  (Actually not a bad way to get a custom background on your flyer!!)", vbOKOnly, GameName)
        End Select

    End Sub

    Private Sub txtInfo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfo.Enter
        Dim Index As Short = txtInfo.GetIndex(eventSender)

    End Sub

    ''' <summary>
    ''' Filters keys per box. Box 4 upper-cases a–z by subtracting 32, so "k" (107) becomes "K"
    ''' (75). Boxes 5 and 7 accept only digits and backspace (8); any other key is turned into 0 and
    ''' marked handled, so it is dropped.
    ''' </summary>
    Private Sub txtInfo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInfo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtInfo.GetIndex(eventSender)

        Select Case Index
            Case 6, 9 'no dash after area
                If KeyAscii = 45 Then
                End If
            Case 4
                If KeyAscii > 96 And KeyAscii < 123 Then KeyAscii = KeyAscii - 32
            Case 5, 7
                If (KeyAscii <> 8 And (KeyAscii < 48 Or KeyAscii > 57)) Then KeyAscii = 0
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub frmHall_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated

    End Sub

    Private Sub frmHall_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave

    End Sub

    ''' <summary>
    ''' LoadHall stays True while the fields are filled and goes False at the end. Errors are
    ''' reported and loading continues with the next statement.
    ''' </summary>
    Private Sub frmHall_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L2

        Dim ST As String, Pz As String, X As Short, Y As Short, Z As Short, XX As Short, YY As Short, B() As Boolean

        LoadHall = True
        ' Centres horizontally and places the form a third of the way down the primary screen.
        ' With PrimeWidth 1920 and Width 800, Left is 560; with PrimeHeight 1080 and Height 600,
        ' Top is 160.
        Left = (PrimeWidth - Width) / 2
        Top = (PrimeHeight - Height) / 3

        If Top < 0 Then Top = 0 'to ensure the label for moving pool screen not off screen for small form factors
        Me.Text = MeText() & " / Local Hall Setup & Tournament defaults"
        Icon = Pool.Icon
        LoadCountry()
        SkipCode = False

        GetHall()

        ' The built web link appears only when the record was last uploaded by the current session
        ' user. Otherwise the placeholder text shows, and the link handlers check for that text.
        If MyHall.UserLink = SessionUser Then
            lblLink.Text = BuildLinks("HAL", SessionUser, "", False)
        Else
            lblLink.Text = "Weblink to your organization"
        End If
        ToolTip1.SetToolTip(lblPublish, "Upload info to " & PubWebName & " ")

        Label4.Text = Trim(MyHall.Hall)
        txtInfo(0).Text = Trim(MyHall.Hall)
        txtInfo(1).Text = Trim(MyHall.HStreet)
        txtInfo(2).Text = Trim(MyHall.HCity)
        txtInfo(3).Text = Trim(MyHall.HState)

        txtInfo(4).Text = Trim(MyHall.HPostal)
        txtInfo(5).Text = Trim(MyHall.HAreaCode)
        txtInfo(6).Text = Trim(MyHall.Hnumber)
        txtInfo(7).Text = Trim(MyHall.Hextension)
        ' The shipped placeholder email and web values are shown as blank, so they are not saved
        ' back as real data.
        txtInfo(8).Text = IIf(Trim(MyHall.Hemail) = "tourmanager@yoursite.com", "", Trim(MyHall.Hemail))
        txtInfo(9).Text = Trim(MyHall.Hfax)
        txtInfo(10).Text = Trim(MyHall.Inquiry)
        If Trim(MyHall.HWeb) = "www.yourwebsite.com" Then MyHall.HWeb = ""
        txtInfo(11).Text = Trim(MyHall.HWeb)

        ' Box 12 shows the public site, built from PubWebsite rather than from the record.
        txtInfo(12).Text = "https://" & PubWebsite
        txtInfo(13).Text = Trim(MyHall.Hline1)
        txtInfo(14).Text = Trim(MyHall.Hline2)
        txtInfo(15).Text = Trim(MyHall.Hline3)
        txtInfo(16).Text = Trim(MyHall.Hline4)

        ' Selecting the stored country raises cmbCountry_SelectedIndexChanged, which sets the flag
        ' and the state input. If nothing matches, the placeholder is selected and the free-text
        ' state box is shown.
        For X = 0 To cmbCountry.Items.Count - 1
            If cmbCountry.Items(X).ToString = Trim(MyHall.Hcountry) Then
                cmbCountry.SelectedIndex = X
                GoTo L0
            End If
        Next
        cmbCountry.SelectedIndex = 0
        cmbState.Visible = False : cmbState.TabStop = False
        cmbProvince.Visible = False : cmbProvince.TabStop = False
        txtInfo(3).Visible = True : txtInfo(3).TabStop = True

' Each item that does not match resets the selection to the placeholder, so no match ends on index
' 0. States compare without regard to case; provinces must match exactly.
L0:
        If cmbCountry.Text = "United States" Then 'USA
            cmbState.Visible = True
            cmbProvince.Visible = False
            'find out if in list box, if so select it
            'State name is in info(3)
            For X = 0 To cmbState.Items.Count - 1
                If UCase(cmbState.Items(X).ToString) = UCase(Trim(MyHall.HState)) Then
                    cmbState.SelectedIndex = X
                    Exit For
                Else
                    cmbState.SelectedIndex = 0
                End If
            Next
        ElseIf cmbCountry.Text = "Canada" Then 'Canada
            cmbProvince.Visible = True
            cmbState.Visible = False
            For Y = 0 To cmbProvince.Items.Count - 1
                If cmbProvince.Items(Y).ToString = Trim(MyHall.HState) Then
                    cmbProvince.SelectedIndex = Y
                    Exit For
                Else
                    cmbProvince.SelectedIndex = 0
                End If
            Next
        Else
            txtInfo(3).Text = Trim(MyHall.HState)
        End If

        ' Runs after the fields are filled, so a failed logo load only resets the logo.
        GetLogo()

        LoadHall = False
        Me.ActiveControl = PicGuard
        Exit Sub

L2:
        ErrorNotice(Err.Number, "frmHallL")
        Resume Next
    End Sub

    ''' <summary>
    ''' The placeholder is added first, so index 0 means no country chosen. Countries then follow in
    ''' the key order of CountFlag. Both state lists also start with a placeholder at index 0, which
    ''' HallSave stores as an empty state.
    ''' </summary>
    Private Sub LoadCountry()
        cmbCountry.Items.Add(" Select Country")

        Dim X As Short = 0
        For Each Q As String In CountFlag.Keys
            X += 1
            cmbCountry.Items.Add(Q)
        Next

        USAindex = 210
        CNDindex = 36

        cmbState.Items.Add(" Select State")
        cmbState.Items.Add("Alabama")
        cmbState.Items.Add("Alaska")
        cmbState.Items.Add("Arkansas")
        cmbState.Items.Add("Arizona")
        cmbState.Items.Add("California")
        cmbState.Items.Add("Colorado")
        cmbState.Items.Add("Connecticut")
        cmbState.Items.Add("District of Columbia")
        cmbState.Items.Add("Delaware")
        cmbState.Items.Add("Florida")
        cmbState.Items.Add("Georgia")
        cmbState.Items.Add("Hawaii")
        cmbState.Items.Add("Idaho")
        cmbState.Items.Add("Iowa")
        cmbState.Items.Add("Illinois")
        cmbState.Items.Add("Indiana")
        cmbState.Items.Add("Kansas")
        cmbState.Items.Add("Kentucky")
        cmbState.Items.Add("Louisiana")
        cmbState.Items.Add("Massachusetts")
        cmbState.Items.Add("Maryland")
        cmbState.Items.Add("Maine")
        cmbState.Items.Add("Michigan")
        cmbState.Items.Add("Missouri")
        cmbState.Items.Add("Minnesota")
        cmbState.Items.Add("Mississippi")
        cmbState.Items.Add("Montana")
        cmbState.Items.Add("North Carolina")
        cmbState.Items.Add("North Dakota")
        cmbState.Items.Add("Nebraska")
        cmbState.Items.Add("New Hampshire")
        cmbState.Items.Add("New Jersey")
        cmbState.Items.Add("New Mexico")
        cmbState.Items.Add("New York")
        cmbState.Items.Add("Nevada")
        cmbState.Items.Add("Ohio")
        cmbState.Items.Add("Oklahoma")
        cmbState.Items.Add("Oregon")
        cmbState.Items.Add("Pennsylvania")
        cmbState.Items.Add("Puerto Rico")
        cmbState.Items.Add("Rhode Island")
        cmbState.Items.Add("South Carolina")
        cmbState.Items.Add("South Dakota")
        cmbState.Items.Add("Tennessee")
        cmbState.Items.Add("Texas")
        cmbState.Items.Add("Utah")
        cmbState.Items.Add("Virginia")
        cmbState.Items.Add("Vermont")
        cmbState.Items.Add("Washington")
        cmbState.Items.Add("Wisconsin")
        cmbState.Items.Add("West Virginia")
        cmbState.Items.Add("Wyoming")
        cmbState.SelectedIndex = 0

        cmbProvince.Items.Add(" Select Province")
        cmbProvince.Items.Add("British Colombia")
        cmbProvince.Items.Add("Alberta")
        cmbProvince.Items.Add("Saskatchewan")
        cmbProvince.Items.Add("Manitoba")
        cmbProvince.Items.Add("Ontario")
        cmbProvince.Items.Add("Quebec")
        cmbProvince.Items.Add("New Brunswick")
        cmbProvince.Items.Add("Nova Scotia")
        cmbProvince.Items.Add("Prince Edward Island")
        cmbProvince.Items.Add("Newfoundland and Labrador")
        cmbProvince.Items.Add("Yukon")
        cmbProvince.Items.Add("North West Territories")
        cmbProvince.Items.Add("Nunavut")
        cmbProvince.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Upper-cases the first character of the string and each character after a space or dash.
    ''' While a capital is pending, spaces and dashes are dropped, so leading and repeated
    ''' separators disappear. "  main  st" becomes "Main St", and "saint-jean" becomes "Saint-Jean".
    ''' The argument itself is not changed.
    ''' </summary>
    Function CapIt(ByRef CapMe As String) As String

        On Error GoTo L0

        Dim X As Short
        CapGo = True
        TempIn = ""
        For X = 1 To Len(CapMe)

            If CapGo Then
                'first char after space or dash capitalized
                If Mid(CapMe, X, 1) = " " Or Mid(CapMe, X, 1) = "-" Then
                Else
                    TempIn = TempIn & UCase(Mid(CapMe, X, 1))
                    CapGo = False
                End If
            Else
                TempIn = TempIn & Mid(CapMe, X, 1)
                If Mid(CapMe, X, 1) = " " Or Mid(CapMe, X, 1) = "-" Then CapGo = True
            End If
        Next

        CapIt = TempIn
        Exit Function
L0:
        ErrorNotice(Err.Number, "CapIt")
        Resume Next
    End Function

    ''' <summary>
    ''' Street, city and inquiry boxes are lower-cased and then passed through CapIt when focus
    ''' leaves them, so "MAIN STREET" becomes "Main Street". Blank boxes are left alone.
    ''' </summary>
    Private Sub txtInfo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInfo.Leave
        Dim Index As Short = txtInfo.GetIndex(eventSender)
        If (Index = 10 Or Index = 1 Or Index = 2) And Trim(txtInfo(Index).Text) <> "" Then

            txtInfo(Index).Text = CapIt(LCase(Trim(txtInfo(Index).Text)))

        End If

    End Sub

    ''' <summary>
    ''' The placeholder text means the record has not been uploaded yet, so instructions are shown
    ''' instead of opening the online page.
    ''' </summary>
    Private Sub lblLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        'link to user's web page
        On Error GoTo L0

        If lblLink.Text = "Weblink to your organization" Then
            RC = MsgBox("Once you have successfully uploaded your organization info, your ""My Online Space"" link will show here.  Fill-in all fields in red at a minimum, and hit ""Publish Info"" at the top right.", vbOKOnly, GameName)
            Exit Sub
        End If
        Pool.GoMySpace("HALL")

        Exit Sub

L0:
        ErrorNotice(Err.Number, "gallery")
        Resume Next

    End Sub
    ''' <summary>
    ''' Opens the organization's web address with the default handler. A blank box, or one holding
    ''' only a bare scheme prefix, is rejected first.
    ''' </summary>
    Private Sub PicMyHall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicMyHall.Click
        'launch default link
        On Error GoTo L0

        If Trim(txtInfo(11).Text) = "http://" Or Trim(txtInfo(11).Text) = "https://" Or Trim(txtInfo(11).Text) = "" Then
            RC = MsgBox("Please enter a valid URL", vbOKOnly, GameName)
            Exit Sub
        End If
        Dim T As String = Trim(txtInfo(11).Text)
        RunShellExecute("open", T, 0, 0, SW_SHOWNORMAL)
        Exit Sub

L0:     ErrorNotice(Err.Number, "PicMyHall_Click")
        Resume Next

    End Sub

    ''' <summary>
    ''' Same as PicMyHall_Click, but for the public site URL in box 12.
    ''' </summary>
    Private Sub PicPubWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPubWeb.Click
        On Error GoTo L0

        If Trim(txtInfo(12).Text) = "https://" Or Trim(txtInfo(12).Text) = "" Then
            RC = MsgBox("Please enter a valid URL", vbOKOnly, GameName)
            Exit Sub
        End If
        Dim T As String = Trim(txtInfo(12).Text)
        RunShellExecute("open", T, 0, 0, SW_SHOWNORMAL)
        Exit Sub

L0:     ErrorNotice(Err.Number, "PicPubWeb_Click")
        Resume Next

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If lblLink.Text = "Weblink to your organization" Then
            'the intruction is here if link label is empty
            RC = MsgBox("Once you have successfully uploaded your organization info, the URL Link displayed here can be use to surf to your online tournament listing.  See menu ""Tool""-""Web Publishing Tool"" for more info on linking to your tournaments listing.", vbOKOnly, GameName)
        Else : RC = MsgBox("This URL Link allows you to surf to your online tournament listing.  See menu ""Tool""-""Web Publishing Tool"" for more info on linking to your tournaments listing.", vbOKOnly, GameName)
        End If

    End Sub

    ''' <summary>
    ''' Saves first so InfoOkUploaded reflects the current fields. The steps then run in order:
    ''' logon if the session is offline, anonymous or blank; membership check; completeness check;
    ''' upload. A failure at any step stops there.
    ''' </summary>
    Private Sub lblPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPublish.Click
        'Save the info
        HallSave()

        'Must get logon info first
        If UserFileLogged And (SessionUser = "Offline" Or SessionUser = "Anonymous" Or Trim(SessionUser) = "") Then
            RC = MsgBox("""Upload"" feature requires a one time username/password logon for positive ID.  Logon form will now open...", vbOKOnly, GameName)
            ' idValid is set before the member form opens, and the outcome is read back from it
            ' after the form returns.
            idValid = True 'show it
            ShowMemberForm()
            If Not idValid Then
                RC = MsgBox("Username/Password ID failed.", vbOKOnly, GameName)
                Exit Sub
            End If
        End If

        If Not UserFileLogged Then
            ShowMemberForm()
        End If
        If Not UserFileLogged Then
            RC = MsgBox("Membership not validated, cannot publish organization info.", vbOKOnly, GameName)
            Exit Sub
        End If

        If Not InfoOkUploaded Then
            RC = MsgBox("All fields in red must be properly filled in order to upload the organization info.", vbOKOnly, GameName)

            Exit Sub
        End If

        UploadID = "HALL"
        UploadHeader = "Uploading Organization Info"
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmUpload.SendUp(False)
        Me.Cursor = Cursors.Default
        Application.DoEvents()

        ' Only a good upload records the session user as owner and saves, which makes the built
        ' link appear in the lines below.
        If GoodUpload Then
            MyHall.UserLink = SessionUser
            SaveHall()

        End If
        If MyHall.UserLink = SessionUser Then
            lblLink.Text = BuildLinks("HAL", SessionUser, "", False)
        Else
            lblLink.Text = "Weblink to your organization"

        End If
    End Sub


    ''' <summary>
    ''' A comma typed in the name box is turned into character 0.
    ''' </summary>
    Private Sub _txtInfo_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtInfo_0.KeyPress

        If e.KeyChar = "," Then
            e.KeyChar = Chr(0)
        End If
    End Sub


    ''' <summary>
    ''' Label4 mirrors the name as it is typed.
    ''' </summary>
    Private Sub _txtInfo_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _txtInfo_0.TextChanged
        Label4.Text = txtInfo(0).Text
    End Sub

    ''' <summary>
    ''' The button is disabled while the capture runs so repeated clicks cannot start another one.
    ''' It is re-enabled on both the normal and the error path.
    ''' </summary>
    Private Sub lblPrtScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrtScreen.Click
        On Error GoTo L0
        lblPrtScreen.Enabled = False
        TakeAShot("")
        lblPrtScreen.Enabled = True
        Exit Sub

L0:
        lblPrtScreen.Enabled = True
        Exit Sub
    End Sub


    ''' <summary>
    ''' Runs only for one fixed session user name, and only when Pool.picWEB holds an image.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        'only if developer
        If SessionUser = "evledor" And Pool.picWEB.Image IsNot Nothing Then
            frmUpload.MakeBase64Image()
        End If
    End Sub

    Private Sub labURL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles labURL.DoubleClick
        DClickCount += 1
        If DClickCount < 3 Then Exit Sub
        RC = MsgBox("Answer ""Yes"" to set the upload URL to ""welroto.example"", and ""No"" to set the upload URL to ""evledor.example"".  Hi ""Cancel"" to leave unchanged." & vbCrLf & vbCrLf & "Do not modify the Upload URL unless instructed by Seldato Support.", MsgBoxStyle.YesNoCancel, GameName)
        ' The reply is compared with the standard message-box values: 2 is Cancel and leaves
        ' things unchanged, 6 is Yes and picks the first host, and No picks the second. In both
        ' cases box 12 is rebuilt from PubWebsite after the call.
        If RC = 2 Then Exit Sub
        If RC = 6 Then
            GetPublishingURL("welroto.example")


            txtInfo(12).Text = ("https://" & PubWebsite)
        Else
            GetPublishingURL("evledor.example")

            txtInfo(12).Text = ("https://" & PubWebsite)
        End If

    End Sub
End Class
