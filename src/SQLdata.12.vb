' Handles field-level editing on the player or team record form. Leave handlers normalize the
' name, alias, city and postal text through CleanString and CapIt. TextChanged and CheckedChanged
' handlers enable btnUpdate unless the LoadRecord, SkipCode or SettingCarrier flags mark the
' change as programmatic. The sex radio buttons seed default skill indexes and a starter Elo for
' new records, and AllowSexChange rolls back a team-sex change that conflicts with member markers
' in txtStreet. btnNew switches between "New Entry" and "Cancel" modes; it and ClearRecord first
' ask NeedToSave whether unsaved edits should stop them, and UnlockRec releases a record's lock in
' random-access file 3.
Imports System.Security.Cryptography
Imports FluentFTP
Imports QRCoder
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Private Sub txtNickName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNickName.Leave
        Dim TempNewTxt As String
        ' CleanString turns every disallowed character into a space, so any difference from the
        ' typed text means something was stripped; the user is told, and the trimmed result is put
        ' back with focus returned so it can be reviewed.
        TempNewTxt = CleanString(txtNickName.Text)
        If TempNewTxt <> txtNickName.Text Then
            RC = MsgBox("Only letters, digits, ""-"" and ""_"" are allowed for Alias.  Some characters will be removed from " & txtNickName.Text, vbOKOnly, GameName)
            ToAliasField = True
            txtNickName.Text = Trim(TempNewTxt)
            txtNickName.Focus()
            Exit Sub
        End If
        ' The match is on trimmed, upper-cased text, so "bye" and " Bye " are both caught; a
        ' reserved alias is blanked rather than corrected.
        Select Case Trim(UCase(txtNickName.Text))
            Case "CANCELLED", "KNOCKOUT", "KNOCK OUT", "MY TEAMS", "ALIAS", "GUEST", "POOL SHARK", "POOLSHARK", "BUDTOUR", "WALK-OVER", "BYE", "OPEN SPOT"
                RC = MsgBox("Alias """ & Trim(txtNickName.Text) & """ is reserved.", vbOKOnly, GameName)
                ToAliasField = True
                txtNickName.Text = ""
                txtNickName.Focus()
                Exit Sub
        End Select
        ' Only an exact match on a whole alias is refused, so a listed word inside a longer alias
        ' passes this check.
        Select Case Trim(UCase(txtNickName.Text))
            Case "FUCK", "CUNT", "COCK", "ASSHOLE", "ASS HOLE", "BASTARD", "BITCH", "WHORE", "SHIT"
                RC = MsgBox("Alias not allowed.", vbOKOnly, GameName)
                ToAliasField = True
                txtNickName.Text = ""
                txtNickName.Focus()
                Exit Sub
        End Select
        ' Reached only when the alias passed the cleaning, reserved-name and disallowed-word
        ' checks.
        txtNickName.Text = CapIt(txtNickName.Text)
    End Sub

    Private Sub txtGivenName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGivenName.Leave
        ' Cleaning runs before capitalization so CapIt sees the final characters.
        txtGivenName.Text = CleanString(txtGivenName.Text)
        txtGivenName.Text = CapIt(txtGivenName.Text)
    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        txtName.Text = CleanString(txtName.Text)
        txtName.Text = CapIt(txtName.Text)
    End Sub

    Private Sub txtNickName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtNickName.MouseDown
        ' Once a record exists its alias cannot be edited, so a click moves focus away: to txtCity
        ' for a team, to txtStreet for a player; in Insert mode the click is left alone.
        If btnUpdate.Text = "Update" Then
            RC = MsgBox("Aliases are the primary key in use to positively identify players and cannot be modified.", vbOKOnly, GameName)
            If chkTeam.Checked Then
                txtCity.Focus()
            Else
                txtStreet.Focus()
            End If
        ElseIf btnUpdate.Text = "Insert" Then

        ElseIf btnUpdate.Text = "Update" Then
            If chkTeam.Checked Then
                txtCity.Focus()
            Else
                txtStreet.Focus()
            End If
        End If
    End Sub

    Private Sub txtPostal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPostal.Leave
        ' Only upper-cased here; the postal text is not passed through CleanString.
        txtPostal.Text = UCase(txtPostal.Text)
    End Sub

    Private Sub txtCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Leave
        txtCity.Text = CapIt(txtCity.Text)
    End Sub

    ''' <summary>
    ''' Keeps ASCII digits (48-57), A-Z (65-90), a-z (97-122), space (32), hyphen (45) and
    ''' underscore (95). Replace swaps every copy of a bad character at once, so "O'Neil!!" becomes
    ''' "O Neil  " and then "O Neil " after collapsing; the length never changes during the scan.
    ''' Short counters cap the input at 32767 characters.
    ''' </summary>
    Private Function CleanString(ByVal TempTxt As String) As String
        Dim Ct As Short
        Dim InK As Short
        Dim TxtLen As Short
        InK = 0
        TxtLen = Len(TempTxt)
        For Ct = 1 To TxtLen
            InK = Asc(Mid(TempTxt, Ct, 1))
            ' Letters outside plain A-Z and a-z, such as accented ones, fall outside these ranges
            ' and become spaces.
            If Not ((InK > 47 And InK < 58) Or (InK > 64 And InK < 91) Or (InK > 96 And InK < 123) Or InK = 32 Or InK = 45 Or InK = 95) Then
                TempTxt = TempTxt.Replace(Mid(TempTxt, Ct, 1), " ")
            End If
        Next Ct
        ' Each pass replaces every double space with one, and the loop repeats until none remain:
        ' "a    b" gives "a  b", then "a b".
        Do 'kill double blank
            Ct = InStr(TempTxt, "  ")
            If Ct <= 0 Then Exit Do
            TempTxt = TempTxt.Replace(Mid(TempTxt, Ct, 2), " ")
        Loop
        CleanString = TempTxt
    End Function

    Private Sub txtGRating_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtGRating.MouseDown
        ' Tip 21 is only prepared while LearnFlag(21) is still False.
        If Setting.LearnFlag(21) = False Then
            DidYou.PrepMe(21, False, False, False)
        End If
    End Sub

    Private Sub labELO_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles labELO.MouseDown
        Dim NB As String
        ' Pending edits on an existing record block the explanation; in Insert mode it is still
        ' shown.
        If btnUpdate.Enabled = True And btnUpdate.Text <> "Insert" Then
            RC = MsgBox("Changes were made to this record.  Please hit ""Update"" prior to making other action, or click the record in the grid to reload original record.", vbOKOnly, GameName)
            Exit Sub
        End If
        ' InjectAlt selects which wording of the correction note is appended to each message
        ' below.
        If InjectAlt Then
            NB = vbCrLf & vbCrLf & "If a new player was initially under or overrated, you can make a live Elo rating correction during a tournament;  Right-click the alias from the bracket, and select ""Edit Current Elo Rating"".  The record value shown here will update at event's completion according to the players performance."
        Else
            NB = vbCrLf & vbCrLf & "If a new player was initially under or overrated, you can make a live correction during a tournament when the Elo skill is in use;  Right-click the alias from the bracket, and select ""Edit Current Elo Rating"".  The value shown here will update at event's completion."
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' NewEloChar is the marker appended to a seeded starter Elo (see the sex handlers), so
            ' its presence means play has not yet updated the rating; InStr returning a nonzero
            ' position counts as True.
            If InStr(labELO.Text, NewEloChar) Then
                RC = MsgBox("Seldato creates all Elo starter-ratings based on Skill-A (click the colored wheel icon for conversion table).  Until a registration occurs, the Elo value will reflect any manual adjustements to Skill-A.  After which, Seldato takes over and updates the ratings after each match." & NB, vbOKOnly, GameName)
                Exit Sub
            End If
            If Pool.TourON Then
                RC = MsgBox("The Elo-Rating shown here is self-adjusting, and updated at event's completion." & NB, vbOKOnly, GameName)
                Exit Sub
            Else
                RC = MsgBox("The Elo-Rating is self-adjusting, and based on completed events." & NB, vbOKOnly, GameName)
                Exit Sub
            End If
        End If
    End Sub
    Private Sub labELO_TextChanged(sender As Object, e As System.EventArgs) Handles labELO.TextChanged
        ' Elo text set by record loading or guarded code does not mark the record as changed.
        If LoadRecord Or SkipCode Then Exit Sub
        btnUpdate.Enabled = True
    End Sub

    Private Sub txtBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtNickName.TextChanged, txtAddInfo.TextChanged, txtStreet.TextChanged, txtCity.TextChanged, txtState.TextChanged, txtPostal.TextChanged, txtWorkN.TextChanged, txtWorkExtN.TextChanged, txtHomeN.TextChanged, txtEmail.TextChanged, txtGroup.TextChanged, txtGRating.TextChanged, txtGivenName.TextChanged, txtNewRating.TextChanged, txtFargoID.TextChanged
        ' Programmatic fills (SettingCarrier or LoadRecord) must not flag the record as edited.
        If SettingCarrier = True Or LoadRecord = True Then
            Exit Sub
        End If
        Dim scTemp As TextBox
        scTemp = sender
        ' The counter shows the trimmed length against a 70-character limit.
        If scTemp.Name = "txtAddInfo" Then lblChar.Text = "(" & Len(Trim(txtAddInfo.Text)) & "/70)"
        If scTemp.Name = "txtNickName" Then
            ' In LongName mode an alias longer than 12 trimmed characters is wiped.
            If LongName And Len(Trim(txtNickName.Text)) > 12 Then txtNickName.Text = ""
            ' lblAliasH shows in Insert mode once the alias has three or more characters, or in
            ' Update mode when it differs, ignoring case, from PlayMan.NickName. The "Update "
            ' text with a trailing space, set when a new entry is cancelled, matches neither
            ' branch, so the label is hidden.
            If Len(Trim(txtNickName.Text)) > 2 And btnUpdate.Text = "Insert" Then
                lblAliasH.Visible = True
            ElseIf btnUpdate.Text = "Update" Then
                If Trim(UCase(txtNickName.Text)) <> Trim(UCase(PlayMan.NickName)) Then lblAliasH.Visible = True Else lblAliasH.Visible = False
            Else
                lblAliasH.Visible = False
            End If
        End If
        ' Update stays disabled only when LongName is on, the sender is txtName or txtGivenName,
        ' and lblScissor.Tag is 3; every other edit enables it.
        If Not (LongName And (scTemp.Name = "txtName" Or scTemp.Name = "txtGivenName") And lblScissor.Tag = 3) Then btnUpdate.Enabled = True
    End Sub

    Private Sub radMix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMix.CheckedChanged
        ' ShowSex runs before the load guard so the labels also follow a loaded record.
        ShowSex()
        If SkipCode = True Or LoadRecord = True Then Exit Sub
        If radMix.Checked = True Then
            If lblID.Text = "NEW" Then
                ' For a new record, choosing Mixed replaces a skill index of 0 with 4 in both
                ' skill lists, leaving other choices as they are.
                If cmbSkill.SelectedIndex = 0 Then cmbSkill.SelectedIndex = 4
                If cmbSkillB.SelectedIndex = 0 Then cmbSkillB.SelectedIndex = 4
            End If
        End If
        btnUpdate.Enabled = True
    End Sub

    Private Sub radMale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMale.CheckedChanged
        ShowSex()
        If SkipCode = True Or LoadRecord = True Then Exit Sub
        If radMale.Checked = True Then
            ' A refused change leaves btnUpdate untouched because AllowSexChange has already
            ' restored it.
            If AllowSexChange(0) = False Then Exit Sub
            If lblID.Text = "NEW" Then
                ' SkipCode is raised only around cmbSkill so its own handler is bypassed; the
                ' starter Elo is then seeded here with the NewEloChar marker. Male defaults to
                ' index 4, Female to index 3.
                SkipCode = True
                cmbSkill.SelectedIndex = 4
                SkipCode = False
                labELO.Text = SetInitialElo(cmbSkill.SelectedIndex) & NewEloChar
                cmbSkillB.SelectedIndex = 4
            End If
        End If
        btnUpdate.Enabled = True
    End Sub

    Private Sub radFemale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFemale.CheckedChanged
        ShowSex()
        If SkipCode = True Or LoadRecord = True Then Exit Sub
        If radFemale.Checked = True Then
            ' Index 1 means Female and index 0 means Male in AllowSexChange.
            If AllowSexChange(1) = False Then Exit Sub
            If lblID.Text = "NEW" Then
                SkipCode = True
                cmbSkill.SelectedIndex = 3
                SkipCode = False
                labELO.Text = SetInitialElo(cmbSkill.SelectedIndex) & NewEloChar
                cmbSkillB.SelectedIndex = 3
            End If
        End If
        btnUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Label14 is enabled for Male or Mixed and Label22 for Female or Mixed; neither is enabled
    ''' when no option is checked.
    ''' </summary>
    Private Sub ShowSex()
        If radMix.Checked = True Then
            Label14.Enabled = True
            Label22.Enabled = True
        ElseIf radMale.Checked = True Then
            Label14.Enabled = True
            Label22.Enabled = False
        ElseIf radFemale.Checked = True Then
            Label14.Enabled = False
            Label22.Enabled = True
        Else
            Label14.Enabled = False
            Label22.Enabled = False
        End If
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True

        chkTeam.TabStop = True
    End Sub
    ''' <summary>
    ''' Returns False at once while SkipCode is set. For an existing team record, "-" or "/" in
    ''' txtStreet blocks a women-only change and "." or "\" blocks a men-only one. For example,
    ''' Index 1 with "-" present shows the warning, puts the radio back to PlayMan's sex under
    ''' SkipCode and returns False.
    ''' </summary>
    Private Function AllowSexChange(ByVal Index As Short) As Boolean
        'cannot mix two team-sexes together, removes team member(s) if mismatch sex
        If SkipCode Then
            Exit Function
        End If
        Dim DoReturn As Boolean
        ' DoReturn remembers whether edits were already pending, so a rejected change does not
        ' leave the record marked as changed.
        If btnUpdate.Enabled Then DoReturn = True Else DoReturn = False
        btnUpdate.Enabled = True
        If (Index = 0 Or Index = 1) And btnNew.Text <> "Cancel" And chkTeam.Checked Then
            If Index = 1 And (InStr(txtStreet.Text, "-") Or InStr(txtStreet.Text, "/")) Then
                RC = MsgBox("Please remove all Male members prior to selecting Women-only team.", vbOKOnly, GameName)
            ElseIf Index = 0 And (InStr(txtStreet.Text, ".") Or InStr(txtStreet.Text, "\")) Then
                RC = MsgBox("Please remove all Female members prior to selecting men-only team.", vbOKOnly, GameName)
            Else
                AllowSexChange = True
                Exit Function
            End If
            SkipCode = True 'reset to
            If btnNew.Text = "Cancel" Then
                radMale.Checked = False
                radFemale.Checked = False
                radMix.Checked = False
            Else
                If PlayMan.Male Then
                    radMale.Checked = True
                ElseIf PlayMan.Female Then
                    radFemale.Checked = True
                ElseIf PlayMan.Mixed Then
                    radMix.Checked = True
                End If
            End If
            If DoReturn = False Then btnUpdate.Enabled = False
            SkipCode = False
            AllowSexChange = False
            Exit Function
        End If
        AllowSexChange = True
    End Function
    ''' <summary>
    ''' Reads record lblID from file 3. It writes "FREE" into DataBaseID only when the ID does not
    ''' start with "*" or equals MyComp, and the record is not the one held in TeamEdit.
    ''' </summary>
    Private Sub UnlockRec()
        Dim MyRec As Short
        If lblID.Text <> "NEW" Then
            If Val(lblID.Text) > 0 Then
                MyRec = Val(lblID.Text)
                FileGet(3, PlayM, MyRec)
                If (Mid(Trim(PlayM.DataBaseID), 1, 1) <> "*" Or Trim(PlayM.DataBaseID) = Trim(MyComp)) Then
                    If TeamEdit <> Val(lblID.Text) Then
                        PlayM.DataBaseID = "FREE"
                        FilePut(3, PlayM, MyRec)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the user answers No, meaning the caller should stop so the user can
    ''' save. Returns False when nothing is pending, when btnUpdate is red, or when lblID is "0".
    ''' </summary>
    Private Function NeedToSave() As Boolean
        If btnUpdate.Enabled = False Then Exit Function
        NeedToSave = False
        If btnUpdate.BackColor <> Color.Red Then
            If lblID.Text <> "NEW" And Val(lblID.Text) > 0 Then
                RC = MsgBox("Discard the changes made to record # " & lblID.Text & "?" & vbCrLf & vbCrLf & "(To save hit ""NO"" then click the """ & btnUpdate.Text & " button.)", vbYesNo, GameName)
                If RC = vbNo Then
                    NeedToSave = True
                End If
            ElseIf lblID.Text = "NEW" Then
                RC = MsgBox("This new record is not saved yet, continue without saving?" & vbCrLf & vbCrLf & "(To save this new record hit ""NO"" then click the """ & btnUpdate.Text & """ button.)", vbYesNo, GameName)
                If RC = vbNo Then NeedToSave = True
            ElseIf lblID.Text = "0" Then
            End If
        End If
    End Function
    Private Sub TellAboutRed()
        If DatabaseIDwith = "00000000" Then
            RC = MsgBox("You must ""Get the Master-Copy"" (see link at the top-left) in order to perform updates on the database.", vbOKOnly, GameName)
        Else
            RC = MsgBox("The database Master-Copy is currently on hold with ID#" & DatabaseIDwith & ", no ""New Record"" allowed.  Ask your colleague to release the database Master-Copy.", vbOKOnly, GameName)
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' A red New button means updates are not permitted, so the reason is explained instead of
        ' opening a new entry.
        If btnNew.BackColor = Color.Red Then
            Call TellAboutRed()
            Exit Sub
        End If
        If labGetDatabase.Enabled = False Then
            Beep()
            Exit Sub
        End If
        ' A Tag of 9999 on btnNew signals that the local database is full.
        If btnNew.Text = "New Entry" And btnNew.Tag = 9999 Then
            RC = MsgBox("You have reached the maximum players for local database.", vbOKOnly, GameName)
            Exit Sub
        End If
        ' Entering New mode clears and enables the form, labels the record "NEW" and switches
        ' Update to Insert. Mixed and the report, flag and rating links stay off until the record
        ' exists.
        If btnNew.Text = "New Entry" Then
            If NeedToSave() Then
                Exit Sub
            End If
            CancelClosingFromButNew = False
            ClearRec(True)
            EnableView(True)
            lblID.Text = "NEW"
            btnNew.Text = "Cancel"
            btnUpdate.Text = "Insert"
            chkEmail.Checked = False
            chkTemp.Checked = False
            If LongName Then
                txtGivenName.Focus()
            Else
                txtName.Focus()
            End If
            radMix.Enabled = False
            labReport1.Enabled = False
            labRedFlag.Enabled = False
            ' Timer2 runs only while labRedFlag is enabled, so it stops here.
            Timer2.Enabled = labRedFlag.Enabled
            labRating.Enabled = False
            chkTeam.Enabled = True
            labHC.Visible = False
            lblMembership.Visible = False
            SetCarrier()
        Else
            ' The Cancel path returns the form to the idle state with lblID "0" and editing
            ' controls disabled.
            If NeedToSave() Then
                Exit Sub
            End If
            CancelClosingFromButNew = False
            ClearRec(True)
            lblID.Text = "0"
            DisableView()
            butClear.Enabled = False
            btnCrop.Enabled = False
            btnGetPic.Enabled = False
            btnNew.Text = "New Entry"
            btnUpdate.Text = "Update "
        End If
        ' Both paths start with no pending changes.
        btnUpdate.Enabled = False
    End Sub

    Private Sub ClearRecord()
        ' Any runtime error is passed to ErrorNotice along with this method's name.
        On Error GoTo ErrorGoTo
        ' Only acts when a record is loaded; SkipCheckBase skips releasing that record's lock.
        If Val(lblID.Text) > 0 Then
            If NeedToSave() Then Exit Sub
            If SkipCheckBase = False Then UnlockRec()
            Call ClearRec(True)
            DisableView()
            butClear.Enabled = False
            btnCrop.Enabled = False
            btnGetPic.Enabled = False
        End If
        btnNew.Focus()
        Exit Sub
ErrorGoTo:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        Call ClearRecord()
    End Sub

    Private Sub chkUnder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnder.CheckedChanged
        If LoadRecord = True Then Exit Sub
        btnUpdate.Enabled = True
    End Sub

    Private Sub chkEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmail.CheckedChanged
        If LoadRecord = True Then Exit Sub
        ' OptINwarning makes the opt-in help page open only on the first check of the box.
        If OptINwarning = False Then
            If chkEmail.Checked = True Then
                OptINwarning = True
                Topics = "notify.html"
                Pool.HelpMe(True, "", False)
            End If
        End If
        btnUpdate.Enabled = True
    End Sub

    Private Sub chkTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTemp.CheckedChanged
        Dim I As Integer

        If LoadRecord = True Or SkipCode = True Then Exit Sub
        ' Runs only for an existing record, not while a new entry is being created.
        If chkTemp.Checked = True And btnNew.Text <> "Cancel" Then
            FileClose(4)
            ' Reopening file 4 starts the scan from the first record, using Len(PlayM) as the
            ' record length.
            FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
            Me.Cursor = Cursors.WaitCursor

            ' DoEvents lets the wait cursor appear before the scan blocks the UI.
            Application.DoEvents()
            Do Until EOF(4)
                FileGet(4, PlayM)
                ' Only team entries whose Used flag is False are checked; LoadTLM fills PlayMTL
                ' with up to 10 member IDs, and a 0 ends the list.
                If PlayM.Used = False Then
                    If PlayM.IsAteam = True Then
                        Call LoadTLM()
                        For I = 1 To 10
                            If PlayMTL(I) = 0 Then
                                Exit For
                            End If
                            If PlayMTL(I) = Val(lblID.Text) Then
                                RC = MsgBox(Trim(txtNickName.Text) & " is member of " & BTN(PlayM.FullName) & ", you must first remove this player from the team before assigning a ""Temporary"" status.", vbOKOnly, GameName)
                                ' SkipCode stops this handler from running again for the reset;
                                ' the cursor and file 4 are restored before the early exit.
                                SkipCode = True
                                chkTemp.Checked = False
                                SkipCode = False
                                Me.Cursor = Cursors.Default
                                FileClose(4)
                                Exit Sub
                            End If
                        Next I
                    End If
                End If
            Loop
            FileClose(4)
        End If
        Me.Cursor = Cursors.Default
        ' Unchecking, or passing the team check, both mark the record as changed.
        btnUpdate.Enabled = True
    End Sub
End Class
