Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net
''' <summary>
''' Splash form shown at start-up. When an update is flagged, it holds the start-up inside
''' message-pumping loops until the user picks Install Now or Later.
''' </summary>
Friend Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path.GetTempPath ends with a directory separator, so the downloaded archive name is appended
    ''' directly.
    ''' </summary>
    Dim MyTempFolder As String = Path.GetTempPath
    Dim wcD As WebClient
    Dim DownloadURL As String
    ''' <summary>
    ''' Set True by Install Now. GetFresh then keeps pumping messages until DownloadNewVer sets it
    ''' back to False.
    ''' </summary>
    Dim GoforIt As Boolean
    ''' <summary>
    ''' Cleared in Load before GetFresh runs, because GetFresh's first wait loop ends only when one
    ''' of the two buttons sets it.
    ''' </summary>
    Dim TellNewGo As Boolean
    Dim drag As Boolean
    Public mousex, mousey As Integer

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the form does not jump on the
    ''' first move. Example: cursor X 500 with form Left 300 gives mousex 200, so moving the cursor
    ''' to 600 puts Left at 400.
    ''' </summary>
    Private Sub LabDrag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Moves the form only while the button is held, between MouseDown and MouseUp.
    ''' </summary>
    Private Sub LabDrag_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseMove
        If drag = True Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub LabDrag_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseUp
        drag = False
    End Sub

    Private Sub frmSplash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes on Escape, or when the typed character code is 17.
    ''' </summary>
    Private Sub frmSplash_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 17 Or KeyAscii = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Places the form horizontally centred and one third of the way down the area given by Lwidth
    ''' and Lheight. Example: Lwidth 1200 and Width 400 give Left 400. Because GetFresh is called
    ''' last, Load may not return until the user answers the update prompt.
    ''' </summary>
    Private Sub frmSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Me.Left = (Lwidth - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        lblLoading.Text = "Loading, Please wait..."
        labOpenChip.Visible = BATTLEready
        panVer.Left = 15
        panVer.Top = 164
        labVer.Text = "V" & strIPVersion & PostStripVersion
        picBeta.Left = 195
        picBeta.Top = 75
        picFargo.Left = 286
        picFargo.Top = 75
        panAPA.Left = 15
        panAPA.Top = 164
        panCCS.Left = 15
        panCCS.Top = 164
        panEASB.Left = 6
        panEASB.Top = 154
        panSign.Left = 106
        panSign.Top = 68

        panDownload.Top = 288
        panDownload.Left = 23

        ' The flag shows only when the hall has a country and CountFlag holds an image for it.
        If MyHall.Hcountry = vbNullString Then
            panFlag.Visible = False
        Else
            If CountFlag.ContainsKey(MyHall.Hcountry) Then
                PicFlagHold.Image = CountFlag(MyHall.Hcountry)
                FitMyPic(PicFlagHold, picFlag)
                panFlag.Visible = True
            Else
                panFlag.Visible = False
            End If

        End If
        If IsBeta Then
            picBeta.Visible = True
        End If
        ' The member panel appears when LASTADOBE is today or later, except for the value 9999.
        If LASTADOBE >= TodayNum And LASTADOBE <> 9999 Then
            labMember.Font = TimeFont
            labMember.Text = SessionUser
            panMember.Visible = True
        End If
        picFargo.Visible = Setting.LearnFlag(40)
        panAPA.Visible = False
        panVer.Visible = False
        panEASB.Visible = False
        panCCS.Visible = False
        ' Exactly one of these three panels ends up visible, and MiscBool(15) takes precedence
        ' over MiscBool(18).
        If Setting.MiscBool(15) Then
            panEASB.Visible = True
        ElseIf Setting.MiscBool(18) Then
            panCCS.Visible = True
        Else
            panVer.Visible = True
        End If

        lblOS.Text = "Running on " + GetOSVersion(False)
        lblCant.Text = SplashWarning

        lblUpdateWar.Text = "UPDATE AVAILABLE / CLICK HERE FOR DETAIL"
        TellNewGo = False
        GetFresh()

    End Sub

    ''' <summary>
    ''' With an update pending, it shows the two buttons and pumps messages until a click sets
    ''' TellNewGo. If Install was chosen, it checks that the zipper file exists, starts the
    ''' download, and pumps again until GoforIt is cleared. With no update, it moves the panels down
    ''' 24 pixels, sets panLog to its taller height and hides the buttons.
    ''' </summary>
    Private Sub GetFresh()
        On Error GoTo WhereAmI
        Dim InsisUpdate As Short = 0

        If NewUpdate Then
            lblUpdateWar.Text = "UPDATE AVAILABLE / CLICK HERE FOR DETAIL"
            FadeIn(Me)
            panLog.Height = 260
            Application.DoEvents()
            labInstallNow.Visible = True
            labLater.Visible = True
            Looping = True
            Do While TellNewGo = False
                Application.DoEvents()
            Loop
            Looping = False
            If GoforIt = False Then Exit Sub '--dont continue
            ' From here on, a failure shows the manual-update message, since the user has already
            ' chosen to install.
            InsisUpdate = 1
            If File.Exists(PoolPath & ZipperName) = False Then
                RC = MsgBox("Seldato is not running from its original installation directory, and cannot access some required files for auto-update.  Visit " & PubWebName & " and select the ""Updates"" tab for instructions on manual update.", MsgBoxStyle.OkOnly, GameName)
                panLog.Height = 284
                GoforIt = False
                Application.DoEvents()
                Exit Sub
            End If
            DownloadNewVer()
            Do While GoforIt = True
                Application.DoEvents()
            Loop
        Else
            ' The 24-pixel shift takes up the space left when the log panel is 284 high instead of
            ' 260.
            panVer.Top += 24
            panAPA.Top += 24
            panCCS.Top += 24
            panLog.Height = 284
            labInstallNow.Visible = False
            labLater.Visible = False
            FadeIn(Me)
        End If

Exit Sub
WhereAmI:
        ' Errors numbered 5, and any error raised before the install choice, end the method with
        ' no message.
        If Err.Number <> 5 Then
            If InsisUpdate = 1 Then
                RC = MsgBox("Unable to proceed. To update manually, surf to our ""Updates"" page at " & BuildLinks("UPD", "", "", False) & " and follow instructions at the top.", MsgBoxStyle.OkOnly, GameName)
                NewUpdate = False
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Frame1_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the form to the screen's left edge, then opens the updates link unless BuildLinks
    ''' returns "X". Any error is swallowed.
    ''' </summary>
    Private Sub lblUpdateWar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUpdateWar.Click
        On Error GoTo BrainFart
        Me.Left = 0
        Application.DoEvents()
        Dim UpLink As String
        UpLink = BuildLinks("UPD", "", "", False)
        If UpLink <> "X" Then
            RunShellExecute("open", UpLink, 0, 0, 1)
        End If
        Exit Sub
BrainFart:
    End Sub

    ''' <summary>
    ''' Works only when FluentUp is set, showing a progress panel bound to PGB. On success
    ''' OnDownloadComplete ends the process, so the code after it runs only when the transfer fails.
    ''' </summary>
    Private Function DownloadNewVer() As Object

        If FluentUp Then
            PGB.Value = 0
            labCD.Visible = False
            panDownload.Visible = True
            Application.DoEvents()
            If FTPSdownload(ServerRoot & "/download/ipool400.zip", MyTempFolder & "ipool400.zip", PGB) Then
                OnDownloadComplete()
            Else
                RC = MsgBox("Unable to download Seldato Setup file ipool400.zip at this time.  Please contact support@" & PubWebsite & ".", MsgBoxStyle.OkOnly, GameName)
            End If
            PGB.Value = 0
            panDownload.Visible = False
        End If
        ' A download that did not end the program (failed, or no secure transfer) lets the start go on.
        GoforIt = False
    End Function

    ''' <summary>
    ''' Extracts the setup program into the temp folder, hides the splash, tells the user, then
    ''' launches the installer. End stops the whole application at once, without further form
    ''' events.
    ''' </summary>
    Public Sub OnDownloadComplete()
        unzip(MyTempFolder & "ipool400.zip", MyTempFolder & "\IpoolSetup.exe", True)
        Me.Visible = False
        Application.DoEvents()
        RC = MsgBox("Seldato will now shut down and start the new package installation.  This will not affect your membership or existing data.  Please follow instructions to complete installation of the new version.", MsgBoxStyle.OkOnly, GameName)
        System.Diagnostics.Process.Start(MyTempFolder & "\IpoolSetup.exe")
        End
    End Sub

    ''' <summary>
    ''' Cancels the WebClient transfer. If LoadLongUpgradeForce is set, the program cannot go on
    ''' without the upgrade, so it ends.
    ''' </summary>
    Private Sub labCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labCD.Click
        wcD.CancelAsync()
        Application.DoEvents()
        If LoadLongUpgradeForce Then
            RC = MsgBox("The current database features the extended First & Last name field.  You must upgrade this version in order to continue.  Ending...", MsgBoxStyle.OkOnly, GameName)
            End
        End If

    End Sub

    ''' <summary>
    ''' TellNewGo releases GetFresh's first wait loop, and GoforIt sends it down the install path.
    ''' </summary>
    Private Sub labInstallNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labInstallNow.Click
        TellNewGo = True
        GoforIt = True
    End Sub

    ''' <summary>
    ''' Under a forced upgrade, Yes is handled as Install Now. No calls DoWeContinue and then falls
    ''' through to the normal Later handling, which hides the update controls and releases the wait
    ''' with GoforIt False so GetFresh returns.
    ''' </summary>
    Private Sub labLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labLater.Click
        If LoadLongUpgradeForce Then
            RC = MsgBox("The player database you are connecting to, features the extended First & Last name fields.  You must upgrade to the latest version in order to continue." & vbNewLine & vbNewLine & "Proceed with upgrade?", MsgBoxStyle.YesNo, GameName)
            If RC = vbYes Then
                labInstallNow_Click(sender, e)
                Exit Sub
            Else
                DoWeContinue()
            End If
        End If

        lblUpdateWar.Visible = False
        labInstallNow.Visible = False
        labLater.Visible = False
        panLog.Height = 284
        TellNewGo = True
        GoforIt = False
        Application.DoEvents()
    End Sub

End Class
