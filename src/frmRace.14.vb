' Handles clicks and keys on the handicap window's two player panels, each with an alias label, a
' skill label and a skill text box. A fetch looks up the player's alias through FargoCall and
' feeds a positive result through the text box's leave handler. Clicking a skill label, or
' pressing Tab in the other player's box, swaps that label for its text box. The box is first
' filled from FargoCSV, but only after WrapMatch allows it and while the player's Elo-Rating box
' is unchecked. A double-click on the legacy label toggles the saved interface mode and closes the
' form.
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    Private Sub lblFetch1_Click(sender As Object, e As EventArgs) Handles lblFetch1.Click
        Dim r As Int16
        ' Skips the 15 characters of "Seldato Alias: "; the alias is read from character 16 on,
        ' trimmed.
        r = FargoCall(Trim(Mid$(Me.lblAlias1.Text, 16)), 0, False, False)
        ' Only a positive FargoCall result is used; zero or negative leaves txtSkill1 unchanged.
        ' DoEvents lets the text change be handled before txtSkill1_Leave is called directly, so
        ' the fetched value goes through the same processing as a typed one.
        If r > 0 Then
            Me.txtSkill1.Text = r
            System.Windows.Forms.Application.DoEvents()
            txtSkill1_Leave(sender, e)
        End If

    End Sub

    Private Sub lblFetch2_Click(sender As Object, e As EventArgs) Handles lblFetch2.Click
        Dim r As Int16
        ' Same fetch for player 2, reading the alias from lblAlias2 after its 15-character prefix.
        r = FargoCall(Trim(Mid$(Me.lblAlias2.Text, 16)), 0, False, False)
        If r > 0 Then
            Me.txtSkill2.Text = r
            System.Windows.Forms.Application.DoEvents()
            txtSkill2_Leave(sender, e)
        End If

    End Sub
    Private Sub lblSelDetail_Click(sender As Object, e As EventArgs) Handles lblSelDetail.Click

        ' A blank or all-space detail label shows a placeholder rather than an empty message.
        If Trim(lblSelDetail.Text) = "" Then
            RC = MsgBox("When a MILD/MED/HOT selection is made, details will show here.", MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox(lblSelDetail.Text, MsgBoxStyle.OkOnly, GameName)
        End If

    End Sub
    Private Sub labLegacy_DoubleClick(sender As Object, e As EventArgs) Handles labLegacy.DoubleClick
        ' Newset.ShortVar(23) holds the mode: 0 goes with ShaylaFR True and a blank label, 1 with
        ' ShaylaFR False and "MANUAL". Each branch changes all three together and saves before
        ' closing the form.
        If Newset.ShortVar(23) = 0 Then
            RC = MsgBox("Use Fairmatch Legacy Manual Interface?", MsgBoxStyle.OkCancel, GameName)
            ' Any answer other than Cancel counts as consent.
            If RC <> MsgBoxResult.Cancel Then
                Newset.ShortVar(23) = 1
                ShaylaFR = False
                labLegacy.Text = "MANUAL"
                SaveNewSet()
                RC = MsgBox("Handicap window will now close to reset.", MsgBoxStyle.OkOnly, GameName)
                Me.Close()

            End If
        Else
            RC = MsgBox("Return to Fairmatch Automated Interface?", MsgBoxStyle.OkCancel, GameName)
            If RC <> MsgBoxResult.Cancel Then
                Newset.ShortVar(23) = 0
                ShaylaFR = True
                labLegacy.Text = ""
                SaveNewSet()
                RC = MsgBox("Handicap window will now close to reset.", MsgBoxStyle.OkOnly, GameName)
                Me.Close()

            End If

        End If
    End Sub

    Private Sub labWarn1_Click(sender As Object, e As EventArgs) Handles labWarn1.Click
        ' Shows the full alias label text, prefix included, in the warning.
        RC = MsgBox("PLAYER RECORD MISSING " + vbCrLf + vbCrLf + "Not able to retrieve " + Me.lblAlias1.Text + " from the database.  You won't be able to submit this event to FargoRate.", MsgBoxStyle.OkOnly, GameName)

    End Sub

    Private Sub labWarn2_Click(sender As Object, e As EventArgs) Handles labWarn2.Click
        RC = MsgBox("PLAYER RECORD MISSING " + vbCrLf + vbCrLf + "Not able to retrieve " + Me.lblAlias2.Text + " from the database.  You won't be able to submit this event to FargoRate.", MsgBoxStyle.OkOnly, GameName)

    End Sub

    Private Sub txtSkill1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSkill1.PreviewKeyDown
        ' KeyData includes modifier keys, so only a bare Tab matches and Shift+Tab is ignored. Tab
        ' in player 1's box opens player 2's editor, and Tab in player 2's box opens player 1's.
        If e.KeyData = Keys.Tab Then SwitchTo2()
    End Sub
    Private Sub txtSkill2_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSkill2.PreviewKeyDown
        If e.KeyData = Keys.Tab Then SwitchTo1()
    End Sub

    Private Sub lblSkill1_Click(sender As Object, e As EventArgs) Handles lblSkill1.Click
        If WrapMatch() = False Then Exit Sub
        If chkNew1.Checked = True Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Val of an empty or non-numeric rating is 0, so the box shows "N/A". A rating of "512" is
        ' shown as is. SelectAll lets the first keystroke replace it.
        Me.txtSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill)
        Me.txtSkill1.SelectAll()
        Me.lblSkill1.Visible = False
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill1.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill1.Focus()

    End Sub

    ''' <summary>
    ''' Runs the same steps as lblSkill1_Click, for use from the Tab key in player 2's box.
    ''' </summary>
    Private Sub SwitchTo1()

        ' A False from WrapMatch stops here, before any control changes.
        If WrapMatch() = False Then Exit Sub

        If chkNew1.Checked = True Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Me.txtSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill)
        Me.txtSkill1.SelectAll()
        Me.lblSkill1.Visible = False
        ' The label is hidden before the box is shown, with DoEvents after each change. Focus
        ' comes last because a hidden control cannot take focus.
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill1.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill1.Focus()

    End Sub



    Private Sub SwitchTo2()

        If WrapMatch() = False Then Exit Sub

        If chkNew2.Checked = True Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' Player 2 variant; "N/A" when Val of Player2Skill is 0.
        Me.txtSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill)
        Me.txtSkill2.SelectAll()
        Me.lblSkill2.Visible = False
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill2.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill2.Focus()

    End Sub
    Private Sub lblSkill2_Click(sender As Object, e As EventArgs) Handles lblSkill2.Click
        If WrapMatch() = False Then Exit Sub

        ' An Elo-rated player 2 blocks entering a Fargo rating until the box is unchecked.
        If chkNew2.Checked = True Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Me.txtSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill)
        Me.txtSkill2.SelectAll()
        Me.lblSkill2.Visible = False
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill2.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Me.txtSkill2.Focus()
    End Sub

End Class
