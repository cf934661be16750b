' Event handlers for a form that edits player records held in a grid (SDGV) and in a random-access
' record file. Most handlers either show a help page, show a message box or video, or pass work to
' routines that sit outside this form, such as backup, retrieve, SMS, membership and Elo listing.
' The form shares state with the rest of the program through globals such as RC, Topics, PlayM,
' SQLX/SQLY and the Pool form. Texting and record unlocking first run guard checks in order and
' exit early on the first one that fails. Focus handlers colour whichever gender or team control
' is active and keep all four of them reachable by Tab.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.Remoting.Messaging
Imports System.Security
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Security.Cryptography
Imports System.Net.Mail

Partial Public Class SQLdata
    Inherits Form

    ''' <summary>
    ''' Scrolls the grid one row per wheel notch, whatever the wheel delta's size. A negative delta
    ''' (wheel turned down) moves the first visible row forward and stops once the last row is
    ''' already first. A positive delta moves it back and stops at row 0. A delta of zero changes
    ''' nothing.
    ''' </summary>
    Private Sub SQLdata_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        If e.Delta < 0 Then
            If SDGV.FirstDisplayedScrollingRowIndex = SDGV.Rows.Count - 1 Then Return
            SDGV.FirstDisplayedScrollingRowIndex += 1
        End If
        If e.Delta > 0 Then
            If SDGV.FirstDisplayedScrollingRowIndex > 0 Then SDGV.FirstDisplayedScrollingRowIndex -= 1
        End If
    End Sub

    ''' <summary>
    ''' Toggles the settings panel. The panel opens only when NeedToSave() returns False, so pending
    ''' edits block it. Closing it needs no check, and DoEvents lets the area behind the panel
    ''' repaint right away.
    ''' </summary>
    Private Sub picSettings_Click(sender As Object, e As EventArgs) Handles picSettings.Click
        If Not panSet.Visible Then
            If Not NeedToSave() Then
                panSet.Visible = True
            End If
        Else
            panSet.Visible = False
            Application.DoEvents()
        End If
    End Sub

    Private Sub labSet1_Click(sender As Object, e As EventArgs) Handles labSet1Icon.Click, labSet1.Click
        ' A Cancel caption on btnNew means a new record is still being entered, so the email list
        ' stays blocked until that entry is finished or cancelled.
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry or hit 'Cancel'.", vbOKOnly, GameName)
            Exit Sub
        End If
        panSet.Visible = False
        Application.DoEvents()
        EmailList()
    End Sub

    ''' <summary>
    ''' Each help icon stores a page name in the shared Topics value and then calls Pool.HelpMe. The
    ''' call itself carries no page name, so Topics must be set first.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Topics = "temp.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub lblUnder_Click(sender As Object, e As EventArgs) Handles lblUnder.Click
        Topics = "under.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub txtGRating_Leave(sender As Object, e As EventArgs) Handles txtGRating.Leave
        ' Focus moves on before the text is normalised. Val turns text that is not a number into
        ' 0, and Math.Round keeps one decimal, so "5.46" becomes 5.5.
        txtNewRating.Focus()
        txtGRating.Text = Math.Round(Val(txtGRating.Text), 1)
    End Sub

    Private Sub txtnewRating_Leave(sender As Object, e As EventArgs) Handles txtNewRating.Leave
        ' While btnUpdate is disabled, focus goes back to the name entry: txtGivenName in
        ' long-name mode, txtName otherwise. Once there is something to save, focus jumps to the
        ' Update button.
        If Not btnUpdate.Enabled Then
            If LongName Then
                txtGivenName.Focus()
            Else
                txtName.Focus()
            End If
        Else
            btnUpdate.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        RC = MsgBox("Click on any of the 4 rating's label for more info. (Skill-A,  Skill-B, 8BAVG, RTG)", vbOKOnly, GameName)
    End Sub

    ''' <summary>
    ''' Clicking focuses the control so that its GotFocus handler runs as well, and the red colour
    ''' marks it as the active choice. Leave puts the colour back to navy.
    ''' </summary>
    Private Sub chkTeam_Click(sender As Object, e As EventArgs) Handles chkTeam.Click
        chkTeam.Focus()
        chkTeam.ForeColor = Color.Red
    End Sub

    Private Sub chkTeam_GotFocus(sender As Object, e As EventArgs) Handles chkTeam.GotFocus
        ' All four controls become tab stops again whenever any one of them gets focus. Without
        ' this, Tab could skip the radio buttons that are not checked.
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True
        chkTeam.TabStop = True
        chkTeam.ForeColor = Color.Red
    End Sub

    Private Sub chkTeam_Leave(sender As Object, e As EventArgs) Handles chkTeam.Leave
        chkTeam.ForeColor = Color.Navy
    End Sub

    Private Sub radMix_Click(sender As Object, e As EventArgs) Handles radMix.Click
        radMix.Focus()
        radMix.ForeColor = Color.Red
    End Sub

    Private Sub radMix_GotFocus(sender As Object, e As EventArgs) Handles radMix.GotFocus
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True
        chkTeam.TabStop = True
        radMix.ForeColor = Color.Red
    End Sub

    Private Sub radMix_Leave(sender As Object, e As EventArgs) Handles radMix.Leave
        radMix.ForeColor = Color.Navy
    End Sub

    Private Sub radMale_Click(sender As Object, e As EventArgs) Handles radMale.Click
        radMale.Focus()
        radMale.ForeColor = Color.Red
    End Sub

    Private Sub radMale_GotFocus(sender As Object, e As EventArgs) Handles radMale.GotFocus
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True
        chkTeam.TabStop = True
        radMale.ForeColor = Color.Red
    End Sub

    Private Sub radMale_Leave(sender As Object, e As EventArgs) Handles radMale.Leave
        radMale.ForeColor = Color.Navy
    End Sub

    Private Sub radFemale_Click(sender As Object, e As EventArgs) Handles radFemale.Click
        radFemale.Focus()
        radFemale.ForeColor = Color.Red
    End Sub

    Private Sub radFemale_GotFocus(sender As Object, e As EventArgs) Handles radFemale.GotFocus
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True
        chkTeam.TabStop = True
        radFemale.ForeColor = Color.Red
    End Sub

    Private Sub radFemale_Leave(sender As Object, e As EventArgs) Handles radFemale.Leave
        radFemale.ForeColor = Color.Navy
    End Sub

    Private Sub labDual_Click(sender As Object, e As EventArgs) Handles labDual.Click
        MoveToNextMonitor(Me, False, False, False)

    End Sub

    ''' <summary>
    ''' Keeps the form's last screen position in the shared SQLX/SQLY values each time it moves.
    ''' </summary>
    Private Sub SQLdata_Move(sender As Object, e As EventArgs) Handles Me.Move
        SQLX = Me.Location.X
        SQLY = Me.Location.Y
    End Sub
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Topics = "unlock.html"
        Pool.HelpMe(False, "", False)
    End Sub

    ''' <summary>
    ''' Clears the lock on the record picked in the grid. The record number comes from lblIDgrid and
    ''' is read from file number 3 into PlayM. A record counts as locked when its DataBaseID starts
    ''' with "*" or equals MyComp. Unlocking writes "FREE" back to the same record number. Any
    ''' runtime error in this path goes to the bye label, which reports the failure.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click

        On Error GoTo bye

        Dim gridnum As Short

        ' Val gives 0 when nothing is selected, so a grid selection is required. Only in this
        ' branch does the method return early without hiding the settings panel.
        If Val(lblIDgrid.Text) > 0 Then

            gridnum = Val(lblIDgrid.Text)

            FileGet(3, PlayM, gridnum)

            ' Example: an ID of "*XYZ" or an ID equal to this computer's MyComp value is unlocked.
            ' Any other ID, such as "FREE", gets the "not locked" message, and nothing is written.
            If Mid(Trim(PlayM.DataBaseID), 1, 1) = "*" Or Trim(PlayM.DataBaseID) = Trim(MyComp) Then

                PlayM.DataBaseID = "FREE"
                FilePut(3, PlayM, gridnum)

                RC = MsgBox("Record #" & Val(lblIDgrid.Text) & " unlocked.", vbOKOnly + vbInformation + vbSystemModal, GameName)

            Else
                RC = MsgBox("Record #" & Val(lblIDgrid.Text) & " is not locked.", vbOKOnly + vbInformation + vbSystemModal, GameName)
            End If

        Else

            RC = MsgBox("Please first select the locked record from the grid above and retry.", vbOKOnly + vbInformation + vbSystemModal, GameName)

            Exit Sub
        End If

        panSet.Visible = False
        Application.DoEvents()

        Exit Sub
bye:
        RC = MsgBox("Error unlocking record #" & Val(lblIDgrid.Text) & ".  Close database and retry.", vbOKOnly + vbInformation + vbSystemModal, GameName)

    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        ' Second clickable label that runs the same unlock logic.
        Label23_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks run in this order before the SMS dialog opens: the record must be saved (not "NEW"),
    ''' a record must be loaded (Val of the ID is not 0), and there must be no pending edits.
    ''' Pending edits are allowed only when the button reads "Insert". After that comes membership.
    ''' Texting is cleared first, before any check can exit.
    ''' </summary>
    Private Sub labCarrier_Click(sender As Object, e As EventArgs) Handles labCarrier.Click
        Texting = ""
        If lblID.Text = "NEW" Then
            RC = MsgBox("Please hit ""Update"" to save this new record prior to texting.", vbOKOnly, GameName)
            Exit Sub
        End If
        If Val(lblID.Text) = 0 Then
            RC = MsgBox("You must first load a record to send SMS.", vbOKOnly, GameName)
            Exit Sub
        End If
        If btnUpdate.Enabled And Not btnUpdate.Text = "Insert" Then
            RC = MsgBox("Please hit ""Update"" to save the record prior to texting.", vbOKOnly, GameName)
            Exit Sub
        End If
        If Not UserFileLogged Then
            ' With no logged user file and SetStringVal False, the user is offered the
            ' subscription page and the method exits whatever the answer. Otherwise the user may
            ' validate through the member form, and the method goes on only if that leaves
            ' UserFileLogged True.
            If Not SetStringVal Then
                RC = MsgBox("Text Messaging is only available with an active membership.  Text Messaging allows you to flag players when their table is ready." & vbNewLine & vbNewLine &
                        "Would you like to proceed to the online subscription page now?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub

                ReachMem()

                Exit Sub
            End If

            RC = MsgBox("Text Messaging available with membership only.  Would you like to validate your membership?", vbYesNo, GameName)
            If RC = vbNo Then Exit Sub

            ShowMemberForm()
            ' picLine is shown only when membership is now validated. LearnFlag(30) decides
            ' whether the user data status is refreshed straight away.
            picLine.Visible = UserFileLogged
            If Not UserFileLogged Then Exit Sub

            If Setting.LearnFlag(30) Then GetUserDataStatus(False)

        End If

        ' Stores the loaded record number for the texting dialog. CheckSMS runs with the nickname,
        ' and the dialog opens only when SMScellOnly is not empty after that call.
        PassTextingRecord = Val(lblID.Text)

        CheckSMS(txtNickName.Text, False)

        If SMScellOnly <> "" Then
            SMS.lblSMS.Text = "Texting " & txtNickName.Text & vbNewLine & SMScellOnly
            SMS.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Resets province and state to their first entries, then selects the organisation's home
    ''' country from MyHall.Hcountry. The trimmed names must match exactly. A match jumps past the
    ''' fallback. With no match, index 0 is selected and the user is told to set the country.
    ''' </summary>
    Private Sub picFlag_Click(sender As Object, e As EventArgs) Handles picFlag.Click
        Dim x As Short

        cmbProvince.SelectedIndex = 0
        cmbState.SelectedIndex = 0

        For x = 0 To cmbCountry.Items.Count - 1
            If cmbCountry.Items(x).ToString() = Trim(MyHall.Hcountry) Then
                cmbCountry.SelectedIndex = x
                GoTo 1001
            End If
        Next
        cmbCountry.SelectedIndex = 0

        RC = MsgBox("Your local country is not set.  Specify your location using Main-menu ""Setup""-""Organization Info"".", vbOKOnly, GameName)

1001:
        ' Canada shows the province list, and United States shows the state list. Any other
        ' country shows the free-text field instead. TabStop follows Visible, so Tab never lands
        ' on a hidden control.
        If cmbCountry.Text = "Canada" Then
            cmbState.Visible = False
            cmbState.TabStop = False
            cmbProvince.Visible = True
            cmbProvince.TabStop = True
            txtStateProv.Visible = False
            txtStateProv.TabStop = False
            Exit Sub
        End If

        If cmbCountry.Text = "United States" Then
            cmbState.Visible = True
            cmbState.TabStop = True
            cmbProvince.Visible = False
            cmbProvince.TabStop = False
            txtStateProv.Visible = False
            txtStateProv.TabStop = False
            Exit Sub
        End If

        ' Makes sure some country is selected before the free-text layout is used.
        If cmbCountry.SelectedIndex = -1 Then cmbCountry.SelectedIndex = 0

        cmbState.Visible = False
        cmbState.TabStop = False
        cmbProvince.Visible = False
        cmbProvince.TabStop = False
        txtStateProv.Visible = True
        txtStateProv.TabStop = True

    End Sub
    Private Sub LabVid_Click(sender As Object, e As EventArgs) Handles LabVid.Click
        GoToVideo("10")

    End Sub
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click, Label19.Click
        GoToVideo("2")
    End Sub

    Private Sub picLine_Click(sender As Object, e As EventArgs) Handles picLine.Click
        RC = MsgBox("All Advanced membership features enabled." & vbNewLine & vbNewLine & Pool.lblMessExp.Text, vbOKOnly, GameName)
    End Sub

    ''' <summary>
    ''' Replacement is cleared before RegisterMe so that only a True set during that call counts as
    ''' success. On success the flag is cleared again, the replace button on SQLbase is hidden, the
    ''' database is unblocked and this form is hidden.
    ''' </summary>
    Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
        Replacement = False
        RegisterMe()
        If Replacement Then
            Replacement = False
            SQLbase.cmdReplace.Visible = False
            UnBlockDatabase()

            Me.Hide()
        End If
    End Sub
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Topics = "notify.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub labSkillRank_Click(sender As Object, e As EventArgs) Handles labSkillRank.Click, labSkillRankIcon.Click
        ' Backup is refused while more than one instance of the program runs on this PC. Retrieve
        ' below uses the same guard.
        If CountInstance() > 1 Then
            RC = MsgBox("Database ""Backup"" and ""Retrieve"" are not available when multiple instances are running on the same PC.", vbOKOnly, GameName)
            Exit Sub
        End If
        BackupDatabase()
    End Sub

    ''' <summary>
    ''' Removes the online master copy by renaming its zip file on the server with a "DEL" prefix,
    ''' not by deleting it. The settings panel is hidden and repainted first, and the wait cursor
    ''' shows during the server calls. Any runtime error goes to oops, which puts the cursor back
    ''' and reports the error number along with this method's name.
    ''' </summary>
    Private Sub labMCdel_Click(sender As Object, e As EventArgs) Handles labMCdel.Click
        On Error GoTo oops
        Dim result As Boolean

        Cursor = Cursors.WaitCursor
        panSet.Visible = False
        Application.DoEvents()
        panSet.Refresh()
        Application.DoEvents()
        ' The status is refreshed before labMCdel.Enabled is checked, so the check sees whatever
        ' state this call leaves.
        GetUserDataStatus(False)

        If labMCdel.Enabled Then
            RC = MsgBox("This action will delete your online database Master-Copy.  All users should disable the ""Shared WEB database"" option in ""Settings"" if you no longer want to use this feature.  Continue?", vbOKCancel + vbExclamation + vbSystemModal, GameName)
            ' Cancel jumps to finish, which skips the second status refresh but still puts the
            ' cursor back.
            If RC = vbCancel Then GoTo finish
            If FluentUp Then
                ' The file name is the trimmed SessionUser padded to 12 characters, followed by
                ' SOFTIDV3 as text (Trim strips the leading space that Str adds). For user "abc"
                ' that gives "abc" plus 9 spaces, the ID and ".zip", and the new name puts "DEL"
                ' in front. When FluentUp is False, result stays False and the failure message is
                ' shown.
                result = FTPSrenameFile(ServerRoot & "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".zip", "DEL" & Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".zip")
            End If
            If result Then
                RC = MsgBox("Your database Master-Copy has been deleted.", vbOKOnly + vbInformation + vbSystemModal, GameName)
            Else
                RC = MsgBox("Not able to delete your Master-Copy at this time. Try again in a few minutes.", vbOKOnly + vbInformation + vbSystemModal, GameName)
            End If
        Else
            RC = MsgBox("Not able to delete your Master-Copy at this time, most likely because it is currently on hold with a user.", vbOKOnly + vbInformation + vbSystemModal, GameName)


        End If

        ' Refreshes the status again so the form reflects that the master copy is gone.
        Call GetUserDataStatus(False)

finish:
        Cursor = Cursors.Default
        Application.DoEvents()

        Exit Sub
oops:
        Cursor = Cursors.Default
        Application.DoEvents()

        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Topics = "delmast.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label26.Click, Label12.Click
        ' The message includes the skill labels at WRating(4) and WRating(3), so its text follows
        ' that table.
        RC = MsgBox("A player skill-level must exist on all records in order to use " & GameName & "'s built-in handicap feature.  " &
               "Seldato initializes Skill-A for all new individual record based on statistics which shows that 69% of male pool players" &
               " are Skill Level " & WRating(4) & " and higher, while 78% of female are Skill Level " & WRating(3) & " and below." &
              "  Once the gender has been selected, you can modify the default value as needed.", vbOKOnly, GameName)

    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        RC = MsgBox("The ""8-Ball Average"" rating is maintained/updated by Seldato during the course of an 8-Ball Round-Robin competition USING THE 10 or 17 POINT-SYSTEM.  " &
               "You may still access the field to set the initial value of a new player, allowing you to handicap the Round-Robin right from the start (1 decimal is allowed).  " &
               "If you are not hosting any 8-Ball Round-Robin event with point-system, you may use this field to log other rating, and output this value when ""No-Handicap"" is selected.", vbOKOnly, GameName)

    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles lblNAPA.Click, Label18.Click
        RC = MsgBox("The ""RTG"" (Rating) keeps track of other rating systems, and is used with the NAPA table and other custom-coded handicap solutions.  " &
               "You may also use it to log other sport's rating, and output this value when ""No-Handicap"" is selected." & vbNewLine & vbNewLine & "(This field is NOT intended for the Fargo-rating.  " &
               "Look for the Fargorate logo to enter a player's Fargo-rating.)", vbOKOnly, GameName)
    End Sub

    Private Sub lblED5_Click(sender As Object, e As EventArgs) Handles lblED5.Click
        ' Opens the ticket-cost view only when NewBP is set. The click does nothing otherwise.
        If NewBP Then Pool.RTticketCost(0, True, True, True, False)
    End Sub
    Private Sub lblBNR_Click(sender As Object, e As EventArgs) Handles lblBNR.Click
        ' The explanation appears only when Shayla is set and the label already shows something.
        If Shayla And lblBNR.Text <> "" Then
            RC = MsgBox("Any " & Tour.Tweb & " participation tickets issued from the Point-Compiler are displayed here.  Click the ticket-icon in section 8) of setup to manage participation tickets.", vbOKOnly, GameName)
        End If
    End Sub

    Private Sub mnuToggle_Click(sender As Object, e As EventArgs) Handles mnuToggle.Click
        labDual_Click(sender, e)
    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        Topics = "FargoID"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        RC = MsgBox("The Seldato ""Elo Rating"" is a local rating maintained by Seldato (for all events as of Version 4.0.0.6).  This rating is based on the algorithm invented by Arpad Elo for calculating relative skill of players. The skill-range varies around 100->800 but " &
                    "has no fixed limits, it is stored locally and progressively updated after each match when games-won is recorded." & vbNewLine & vbNewLine & "When using the ""Equal-Match"" handicap, Seldato will select the appropriate match-race based on your regular race-settings (shown at the top of the brackets as ""Range"") and your win-probability settings (in ""Settings and Defaults"").  " &
                    "For example, at 50/50 win-probability setting, a race range of 5 between a skill 180 and 225 will result in a  4|5 race, while a 180 and 400 will result in a 3|7 race, keeping the total amount of possible games within the same range." & vbNewLine & vbNewLine &
                    "Seldato initializes new Elo-Rating based on a player's current Skill-A.  Until the first registration, a """ & NewEloChar & """ is visible besides the rating, and any Skill-A adjustments made will be reflected in Elo.  Once registered to any event, Seldato takes over the entire management of the rating." &
                    "  The flag to the left of the rating will activate if the player's Elo evolution justifies a Skill-A update. Click the blue-binder icon for a detailed rundown of all the matches completed by this player since the introduction of Elo-Rate (excluding any event in-progress).", vbOKOnly, GameName)

    End Sub

    Private Sub labRating_Click(sender As Object, e As EventArgs) Handles labRating.Click
        ' FromDataB stays True for the whole modal dialog, because ShowDialog blocks until it
        ' closes, and is cleared afterwards.
        FromDataB = True
        frmFennerenRating.ShowDialog()
        FromDataB = False
    End Sub

    ''' <summary>
    ''' The note about events in progress appears for any mouse button while Pool.TourON is set. The
    ''' Elo listing is compiled only for the left button.
    ''' </summary>
    Private Sub LabReport1_MouseDown(sender As Object, e As MouseEventArgs) Handles labReport1.MouseDown
        If Pool.TourON Then
            RC = MsgBox("Please note; The current Elo-Rating, and the following listing only includes completed events.  Consult the event in-progress to get an up-to-the-minute Player's Elo-Rating.", vbOKOnly, GameName)
        End If
        If e.Button = MouseButtons.Left Then
            EloCompile(txtNickName.Text, labELO.Text)
        End If
    End Sub

    Private Sub labRedFlag_Click(sender As Object, e As EventArgs) Handles labRedFlag.Click
        ' Index 0 is treated as "no valid skill". Otherwise Pool.EloToSKA maps the Elo value in
        ' labELO to an index in cmbSkill's items, and that item's text is given as the suggested
        ' Skill-A.
        If cmbSkill.SelectedIndex = 0 Then
            RC = MsgBox("Please select a valid Skill-A level for " & Trim(txtNickName.Text) & ".", vbOKOnly, GameName)

        Else
            RC = MsgBox("According to the evolution of " & Trim(txtNickName.Text) & "'s Elo-Rating, Skill-A should be adjusted from " & Trim(cmbSkill.Text) & " to " & Trim(cmbSkill.Items(Pool.EloToSKA(Val(labELO.Text))).ToString()) & ".", vbOKOnly, GameName)
        End If
    End Sub

    ''' <summary>
    ''' Makes the flag blink by swapping between the yellow and red images on each tick. Tag holds
    ''' which image is showing. A Tag that is not 1, including an unset one, leads to red with Tag
    ''' set to 1.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If labRedFlag.Tag = 1 Then
            labRedFlag.Image = labYel.Image
            labRedFlag.Tag = 0
        Else
            labRedFlag.Image = labRed.Image
            labRedFlag.Tag = 1
        End If
    End Sub

    Private Sub Label29_Click(sender As Object, e As EventArgs) Handles Label29.Click
        GoToVideo("33")
    End Sub

    Private Sub labEloGames_Click(sender As Object, e As EventArgs) Handles labEloGames.Click
        RC = MsgBox("Number of game results in the Elo-Log for this player.  Click the binder for detail.", vbOKOnly, GameName)

    End Sub

    Private Sub lblFargoBase_Click(sender As Object, e As EventArgs) Handles lblFargoBase.Click, panFargoEdit.Click
        EditFargo()
    End Sub
    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        Topics = "Cleanup"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub txtStateProv_TextChanged(sender As Object, e As EventArgs) Handles txtStateProv.TextChanged
        ' Only edits to a visible free-text state/province field (a country other than Canada or
        ' the United States) mark the record as changed.
        If txtStateProv.Visible Then btnUpdate.Enabled = True

    End Sub

    Private Sub lblGateway_Click(sender As Object, e As EventArgs) Handles lblGateway.Click
        ' A hidden labCarrier means SMS is turned off, so this click offers to restart it. When
        ' ReConfirmSMS succeeds, the SMS controls are shown again. With MySMSadvanced, Pool's SMS
        ' icons change, and ShortVar(16) = 1 picks the green image over the gray one. When it
        ' fails, Pool's SMS menu and icons are hidden.
        If labCarrier.Visible = False Then
            RC = MsgBox("SMS service is currently disabled.  Click ok to attempt restart.", vbOKCancel, GameName)
            If RC = vbCancel Then Exit Sub
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            If ReConfirmSMS() Then
                lblGateway.Text = ""
                Label25.Visible = True
                labCarrier.Visible = True
                Pool.mnuSMS.Visible = True
                If MySMSadvanced Then
                    Pool.labTwit.Visible = True
                    Pool.imaBCA.Image = Pool.labSMSplus.Image
                    Pool.labTwit.Image = IIf(Newset.ShortVar(16) = 1, Pool.labSMSgreen.Image, Pool.labSMSGray.Image)
                Else
                    Pool.labTwit.Visible = False
                    Pool.imaBCA.Image = Pool.labSMSon.Image
                End If
                Call SetCarrier()
                RC = MsgBox("SMS Gateway enabled.", vbOKOnly, GameName)
            Else
                Pool.mnuSMS.Visible = False
                Pool.labTwit.Visible = False
                Pool.imaBCA.Image = Nothing
            End If
            Cursor = Cursors.Default
            Application.DoEvents()
        Else

            ' A "NEW" record gets past this check but is stopped by labCarrier_Click, which asks
            ' for it to be saved first.
            If lblID.Text <> "NEW" And Val(lblID.Text) = 0 Then
                RC = MsgBox("You must first load a record to send SMS.", vbOKOnly, GameName)
                Exit Sub
            End If
            ' InStr returns the position of the country within SMSserving, and any non-zero
            ' position counts as True. A listed country only gets an information message. Any
            ' other country goes on to the texting flow.
            If LoadedParametersOK And Trim(cmbCountry.Text) <> "" And (InStr(SMSserving, cmbCountry.Text)) Then
                RC = MsgBox(Trim(cmbCountry.Text) & " is deserved by a first-rate SMS-Gateway route.  All text messages to a valid # are received within seconds.  Click the Text icon to send a text.", vbOKOnly, GameName)
                Exit Sub
            End If
            labCarrier_Click(sender, e)
        End If
    End Sub

    Private Sub labRetrieve_Click(sender As Object, e As EventArgs) Handles labRetrieve.Click, labRetrievePic.Click
        If CountInstance() > 1 Then
            RC = MsgBox("Database ""Backup"" and ""Retrieve"" are not available when multiple instances are running on the same PC.", vbOKOnly, GameName)
            Exit Sub
        End If
        GetBUdatabase()
    End Sub

    ''' <summary>
    ''' Builds the display name. In long-name mode a given name is put in front of txtName with one
    ''' space between ("Ann" and "Lee" give "Ann Lee"). An empty given name, or short-name mode,
    ''' returns the trimmed txtName alone, which is an empty string when that is blank.
    ''' </summary>
    Private Function RTFulltxtName() As String
        RTFulltxtName = ""
        If LongName Then
            If Trim(txtGivenName.Text) <> "" Then
                RTFulltxtName = Trim(txtGivenName.Text) & " " & Trim(txtName.Text)
            Else
                RTFulltxtName = Trim(txtName.Text)
            End If
        Else
            RTFulltxtName = Trim(txtName.Text)
        End If
    End Function


End Class
