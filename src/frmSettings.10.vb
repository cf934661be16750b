' Event handlers for the settings form's controls, mostly gatekeeping membership-only options and
' enabling the Apply button when a setting changes. Edits to the auction text, table check boxes
' and combo boxes all funnel into cmdApply.Enabled = True, so Apply stays disabled until the user
' actually changes something. The combo box handlers share the form-level SkipCode flag, which
' lets assignments made while it is True bypass these side effects. Other labels show membership
' or SMS status messages, set the desktop wallpaper, take a screenshot or open a video.
Imports System.Drawing.Imaging

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves five labels. A user without a logged user file is offered a membership
    ''' path; the SetStringVal flag picks which message is shown. Answering No (MsgBox result 7)
    ''' returns and leaves the form open. Answering Yes sets WantMembership and disposes the form.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click, Label9.Click, Label10.Click, Label16.Click, Label18.Click

        If UserFileLogged = False Then
            If SetStringVal = False Then
                RC = MsgBox("This option requires an active membership." _
                            & vbCrLf & vbCrLf & "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName)
                If RC = 7 Then Exit Sub
                WantMembership = True
                Me.Dispose()
            Else
                RC = MsgBox("This option is available with membership only.  Would you like to validate your membership?", MsgBoxStyle.YesNo, GameName)
                If RC = 7 Then Exit Sub
                WantMembership = True
                Me.Dispose()
            End If
        Else
            RC = MsgBox("Active membership detected.  This option is available.", , GameName)
        End If
    End Sub

    Private Sub txtAuction_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuction.Enter
        ' Home followed by Shift+End selects the whole current value, so typing on entry replaces
        ' it.
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtAuction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuction.TextChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub ckTable1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTable1.CheckedChanged
        ' The three table boxes act like radio buttons. Clearing the other two re-enters their
        ' handlers, but those handlers skip their bodies because Checked is now False, so there is
        ' no loop. Unchecking the only checked box leaves none checked and does not enable Apply.
        If ckTable1.Checked = True Then
            ckTable2.Checked = False
            ckTable3.Checked = False
            cmdApply.Enabled = True
        End If
    End Sub

    Private Sub ckTable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTable2.CheckedChanged
        If ckTable2.Checked = True Then
            ckTable1.Checked = False
            ckTable3.Checked = False
            cmdApply.Enabled = True
        End If
    End Sub

    Private Sub ckTable3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTable3.CheckedChanged
        If ckTable3.Checked = True Then
            ckTable1.Checked = False
            ckTable2.Checked = False
            cmdApply.Enabled = True
        End If
    End Sub

    Private Sub cmbInRow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInRow.SelectedIndexChanged
        ' While SkipCode is True, a selection change neither enables Apply nor moves focus.
        If SkipCode = True Then Exit Sub
        cmdApply.Enabled = True
        ' Focus is moved off the combo box onto picGuard after a pick.
        picGuard.Focus()
    End Sub

    Private Sub cmbVolatility_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVolatility.SelectedIndexChanged
        If SkipCode = True Then Exit Sub
        cmdApply.Enabled = True
        picGuard.Focus()
    End Sub

    Private Sub cmbODDS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbODDS.SelectedIndexChanged
        If SkipCode = True Then Exit Sub
        ' The warning is informational only. The new odds value is still accepted and Apply is
        ' enabled afterward.
        If Pool.TourON() = True And Tour.TPassTable = 16 Then
            RC = MsgBox("The Elo ""Odds"" setting should not be changed while a tournament using Elo Equal-Match is in-progress.  It will not affect completed matches, but may change the races on any match in-progress, be confusing for the players, and render any printed-scorecard innacurate, your call.", , GameName)
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub lblSetDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetDesktop.Click
        RC = MsgBox("Are you sure you wish to change the desktop wallpaper for the current PC to the SeldaTo LOGO?", MsgBoxStyle.YesNo, GameName)
        If RC = 7 Then Exit Sub
        ' The wallpaper image is taken from PictureBox3 for a logged user file and from
        ' PictureBox1 otherwise.
        If UserFileLogged = True Then
            SetWallpaper(PictureBox3.Image)
        Else
            SetWallpaper(PictureBox1.Image)
        End If
    End Sub

    Private Sub lblPrtScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrtScreen.Click
        On Error GoTo L0
        ' For this one session user name, a Stop statement breaks into the debugger and the
        ' screenshot is skipped.
        If UCase(SessionUser) = "INGENLAB" Then Stop : Exit Sub
        lblPrtScreen.Enabled = False
        ' DoEvents lets the label repaint in its disabled state before the capture runs.
        Application.DoEvents()
        TakeAShot("")
        lblPrtScreen.Enabled = True
        Exit Sub
' Any error in the capture jumps here, so the label is re-enabled on both the success and failure
' paths.
L0:     lblPrtScreen.Enabled = True
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        RC = MsgBox("Computed prizes are always rounded to the nearest " & DolSign & "5, which is also the minimum prize awarded.  The house always absorbs any resulting +/- differences." & vbCrLf & vbCrLf & "When setting up a live tournament, click the ""n5"" icon in the payout section to reveal the current +/- difference.", , GameName)
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        ' The message depends on two things: whether a user file is logged, and for a logged user
        ' whether MySMSadvanced is set. Without a logged user file, SetStringVal only changes the
        ' wording of the message.
        If UserFileLogged = False Then
            If SetStringVal = False Then
                RC = MsgBox("The Auto-Text option requires an active membership with advanced SMS capability.", , GameName)
            Else
                RC = MsgBox("The Auto-Text option is available with an active membership with advanced SMS capability.", , GameName)
            End If
        Else
            If MySMSadvanced = True Then
                RC = MsgBox("Active membership with advanced SMS capability detected.  This option is enabled.", , GameName)
            Else
                RC = MsgBox("The Auto-Text option requires advanced SMS capability not included in the yearly membership.  Click the video icon to the left for more detail and information on how to enable this exclusive feature for your account.", , GameName)
            End If
        End If
    End Sub

    Private Sub labVidSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labVidSMS.Click
        Call GoToVideo("42")
    End Sub

End Class
