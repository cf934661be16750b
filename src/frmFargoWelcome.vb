''' <summary>
''' Shows a modal dialog about FargoRate result submission, with texts that depend on whether
''' FarGO_ON is set. Callers use LoadTheForm, which fills the labels and caption first and then
''' calls ShowDialog, so the Load handler positions an already-filled form. The lblLink3 caption set
''' there also acts as state: lblLink3_Click reads it back to choose between a plain support link
''' and an activation request. The other click handlers open the rating site, a video or the Fargo
''' app.
''' </summary>
Public Class frmFargoWelcome

    Private Sub frmFargoWelcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers horizontally and sets the top at one third of the free height. For example,
        ' PrimeWidth 1200 and Width 400 give Left = 400. The Double result of "/" is rounded when
        ' it is assigned to the Integer property.
        Me.Left = (PrimeWidth - Me.Width) / 2
        Me.Top = (PrimeHeight - Me.Height) / 3
        Me.Icon = Pool.Icon

        ' When FargoLink is "N/A", lblApp is hidden, so lblApp_Click cannot be reached.
        If FargoLink = "N/A" Then
            lblApp.Visible = False
        End If
    End Sub

    Public Sub LoadTheForm()

        ' The lblLink3 captions set in both branches must match the literal that lblLink3_Click
        ' compares against, or the click would take the wrong path.
        If FarGO_ON Then
            lblLink3.Text = "Support / Contact Us"
            Me.Text = MeText & " / Fargo Functions Enabled"
            ' PubWebName and MinPlayerForSubmission are read each time this runs, so the guide
            ' reflects their current values.
            labGuide.Text = "Congratulations, all FargoRate functions have been enabled for your account!" & vbCrLf & vbCrLf _
           & "General Guidelines;" & vbCrLf & vbCrLf _
           & "● Ensure your player's full name on record are accurate and matches the FargoRate database to avoid duplicate entry." & vbCrLf _
           & "● Record accurate results!!  Contact us if you encounter any difficulty.  Do not submit faulty results under any circumstance!" & vbCrLf _
           & "● All current Fargo Ratings are filed at Fargo.  They can be fetched through the Fargo APP for local handicapping & display use." & vbCrLf _
           & "● Event results must be submitted in a timely manner.  Normally within 7 days of completion, and no later than 15 days." & vbCrLf _
           & "● Results from ""Round-Robin"" and ""Open"" formats are not accepted at Fargorate and cannot be submitted." & vbCrLf _
           & "● Once submitted, your results are online at " & PubWebName & ", and can no longer be modified. Get it right the first time!" & vbCrLf _
           & "● An event must have at least " & MinPlayerForSubmission & " participants in order to qualify for submission." & vbCrLf & vbCrLf _
           & "The one-click submission is offered as a convenience to our subscribers to facilitate the transmission of results to FargoRate.  This add-on service is subject to modification or cancellation at any time." _
           & " Guidelines must be respected, and anyone abusing the system, or submitting innacurate results will see their access to this service removed.  Let's roll!!" & vbCrLf & vbCrLf _
           & "Any questions related to the processing of your results should be directed to FargoRate." _
           & "  Any questions regarding the submission process should be directed to support@" & PubWebName & ".  (Please visit Fargorate.com for detailed information on this rating system)"
        Else
            ' Without the functions enabled, this caption routes the link click into the
            ' activation-request path.
            lblLink3.Text = "Reach Support for activation"
            Me.Text = MeText & " / Fargo Functions"
            labGuide.Text = "The FargoRate submission functions are activated on a per-account basis.  If you would like to submit your event results to FargoRate, first ensure your organization info is accurate & published online (menu ""Setup""-""Organization Info""), then send us a quick note at support@" & PubWebName & " (see link below) and we will activate the functions for your account at no extra charge. (Valid Seldato subscription required)." & vbCrLf & vbCrLf _
             & "General submission Guidelines;" & vbCrLf & vbCrLf _
             & "● Ensure your player's full name on record are accurate and matches the FargoRate database to avoid duplicate entry." & vbCrLf _
             & "● Record accurate results!!  Contact us if you encounter any difficulty.  Do not submit faulty results under any circumstance!" & vbCrLf _
             & "● All current Fargo Ratings are filed at Fargo.  They can be fetched through the Fargo APP for local handicapping & display use." & vbCrLf _
             & "● Event results must be submitted in a timely manner.  Normally within 7 days of completion, and no later than 15 days." & vbCrLf _
             & "● Results from ""Round-Robin"" and ""Open"" formats are not accepted at Fargorate and cannot be submitted." & vbCrLf _
             & "● Once submitted, your results are online at " & PubWebName & ", and can no longer be modified. Get it right the first time!" & vbCrLf _
             & "● An event must have at least " & MinPlayerForSubmission & " participants in order to qualify for submission." & vbCrLf & vbCrLf _
             & "The one-click submission is offered as a convenience to our subscribers to facilitate the transmission of results to FargoRate.  This add-on service is subject to modification or cancellation at any time.  (Please visit Fargorate.com for detailed information on this rating system)"
        End If

        ' Blocks the caller until the dialog is closed, either through lblGotIt or the window's
        ' own close button.
        Me.ShowDialog()
    End Sub

    Private Sub lblGotIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGotIt.Click
        ' Closing ends the dialog; LoadTheForm sets the texts again before the next showing.
        Me.Close()
    End Sub

    Private Sub lblLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHTTP.Click, lblLogo.Click
        Dim bLink As String

        ' Both lblHTTP and lblLogo share this handler and open the same site.
        bLink = "http://fargorate.com/"

        ' The "open" verb passes the URL to the shell, which hands it to the system's default
        ' handler.
        RunShellExecute("open", bLink, 0, 0, 1)
    End Sub
    Private Sub LabVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabVid.Click

        GoToVideo("32")

    End Sub

    Private Sub lblApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblApp.Click
        ' Any runtime error raised by BringFargo jumps to the empty label L0, so the click ends
        ' quietly with no message.
        On Error GoTo L0

        BringFargo()

L0:
    End Sub

    Private Sub lblLink3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLink3.Click

        Dim aLink As String

        ' An enabled account gets a plain support link. Otherwise, the link carries a prefilled
        ' activation request.
        If lblLink3.Text = "Support / Contact Us" Then
            aLink = BuildLinks("SUP", "", "", False)
        Else
            ' The activation request is only built when MyHall.UserLink equals SessionUser.
            ' Otherwise, the user is told to publish their organization info first, and nothing
            ' opens.
            If MyHall.UserLink <> SessionUser Then
                RC = MsgBox("You must first publish your Organization info in order for us to activate the Fargo functions.  You do this in menu ""Setup""-""Organisation Info"", fill in the detail and hit ""Publish"" at the top.", vbOKOnly, GameName)
                Exit Sub
            End If

            aLink = BuildLinks("SUP", "", "Please activate all Fargorate functions for my account.", False)
        End If

        ' BuildLinks returning "X" means there is no usable link, so nothing happens. The
        ' connection check runs only after a link exists.
        If aLink <> "X" Then
            If IsConnectionAvailable() Then
                RunShellExecute("open", aLink, 0, 0, 1)
            Else
                RC = MsgBox("No Internet connection detected.  Unable to reach """ & PubWebName & """.  Check your connection and retry.", vbOKOnly, GameName)
            End If
        End If

    End Sub

End Class
