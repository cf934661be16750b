' Lists and edits the player and team records kept in data file number 3, shown through Table1 in
' the SDGV grid. RefreshGrid reads the file record by record, keeps either teams or individuals,
' restores the saved sort and an optional highlighted alias, and ends in ColorGrid, which marks
' players for whom IsSigned is true. A left click on a row loads that record through GetIt, and a
' right click on the record already loaded registers it through cmdRegister_Click. ValidEntry
' checks the edit fields before a save, while ClearRec and DisableView empty or lock the editor.
' lblIDgrid holds the selected grid Id, or "-1" for none, and lblID holds the loaded record.
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Public Sub RefreshGrid(Optional ByVal HighBud As String = "", Optional ByVal File11 As Boolean = False, Optional ByVal TeamOnly As Boolean = False)
        Dim ErrNum As Short, i As Short
        Dim x As Short, CountLine As Short = 0, TempArray As Boolean = False

        On Error GoTo L7
        labGoodRegister.Visible = False
        Application.DoEvents()

        ' Any late-player pick on Pool is reset to its default text and PickLate cleared, so a
        ' rebuilt grid never leaves a pick pointing at a stale row.
        If Pool.lblGuyLate.Text <> "Select Player..." Then
            Pool.lblGuyLate.Text = "Select Player..."
            Pool.lblGuyLate.Tag = 0
            Pool.lblKillLate.Visible = False
            PickLate = False
        End If

        ErrNum = 3 : CountLine = 0
        ' The alias array is filled only when it starts empty, so only the first refresh builds it
        ' and later refreshes leave it alone.
        If AlCount = 0 Then TempArray = True
        GridViewFormat()

        ' x follows the record position from 1, and it also advances over skipped records, so each
        ' grid Id equals that record's number in the file.
        Seek(3, 1) : x = 1
        Table1.Clear()
        GoTo NEXTREC
SKIPBIG:
        FileGet(3, PlayMan)
        If PlayMan.Used Then GoTo skip
        ' With TeamOnly set, only team records are listed. Otherwise only individuals are listed.
        ' Used records are never listed.
        If TeamOnly Then If PlayMan.IsAteam = False Then GoTo skip
        If TeamOnly = False Then If PlayMan.IsAteam Then GoTo skip

        r = Table1.NewRow()
        r("Id") = x
        ' Teams show FullName and a blank street. Individuals take their name from RTFName(2).
        r("Name") = IIf(PlayMan.IsAteam, Trim(PlayMan.FullName), RTFName(2))
        r("NickName") = Trim(PlayMan.NickName)
        r("Street") = IIf(PlayMan.IsAteam, "", Trim(PlayMan.Street))
        r("City") = Trim(PlayMan.City)
        r("State") = Trim(PlayMan.State)
        r("League") = RTleagueC(PlayMan.spareLong)
        ' A mixed team shows its Mixed value in both the male and female columns instead of
        ' separate counts.
        If PlayMan.IsAteam And PlayMan.Mixed Then
            r("male") = Trim(PlayMan.Mixed)
            r("female") = Trim(PlayMan.Mixed)
        Else
            r("male") = Trim(PlayMan.Male)
            r("female") = Trim(PlayMan.Female)
        End If
        Table1.Rows.Add(r)
        CountLine = CountLine + 1 'Increment!

skip:
        ' The alias entry is reached for every record, listed or filtered out, so the array holds
        ' every record that is not Used. The key is the upper-cased alias padded to 12 characters
        ' followed by the upper-cased name, e.g. "ACE" becomes "ACE" plus 9 spaces, then the name.
        If TempArray = True Then
            If PlayMan.Used = False Then
                AlCount = AlCount + 1
                AlArray(AlCount) = UCase(PlayMan.NickName).PadRight(12, " "c) & UCase(RTFName(2))
            End If
        End If
        x = x + 1
NEXTREC:
        If EOF(3) = False Then GoTo SKIPBIG
        lblCount.Text = CountLine & " Record(s)"
        ' When 5000 or more rows were listed, btnNew is flagged through its Tag.
        If CountLine >= 5000 Then btnNew.Tag = 9999

        ' SOdirection is kept one above the ListSortDirection value handed to Sort. The default of
        ' 1 passes 0, which is ascending, and a stored 2 passes 1, which is descending.
        If SOdirection = 0 Then SOdirection = System.ComponentModel.ListSortDirection.Descending
        If SDGV.RowCount > 0 Then
            SDGV.Sort(SDGV.Columns(SOColumn), SOdirection - 1)
        End If

        ' The highlight matches HighBud against the third grid column without regard to case. The
        ' first match is selected and scrolled into view, and its Id is copied into lblIDgrid and
        ' lblID, skipping the ClearSelection below.
        If HighBud <> "" Then
            Dim y As DataGridViewCell
            For i = 0 To SDGV.RowCount - 1
                y = SDGV.Rows(i).Cells(2)
                If UCase(y.Value) = UCase(HighBud) Then
                    SDGV.Rows(i).Selected = True
                    SDGV.CurrentCell = SDGV.Item(0, i)
                    lblIDgrid.Text = SDGV.Rows(i).Cells(0).Value
                    lblID.Text = lblIDgrid.Text
                    SDGV.FirstDisplayedScrollingRowIndex = i
                    GoTo L6
                End If
            Next i
        End If
        SDGV.ClearSelection()
        lblIDgrid.Text = "-1"
L6:
        ColorGrid()
        Exit Sub
L7:
        ' Error 52 while reading file 3 reopens it through OpenFile3, and Resume retries the
        ' statement that failed.
        If Err.Number = 52 And ErrNum = 3 Then OpenFile3() : Resume
        ' A device failure shows a message and ends the whole application with End, since the grid
        ' cannot be built without the file.
        If Err.Number = 57 Or InStr(UCase(Err.Description), "THE DEVICE IS NOT READY") Or InStr(UCase(Err.Description), "DEVICE I/O ERROR") Then
            RC = MsgBox(Err.Description & vbCrLf & vbCrLf & "Seldato is unable to communicate with the player database " & GamePath & DataPath & """player.ipp""." & " Please ensure the path is valid and accessible and restart.", 0 + MsgBoxStyle.OkOnly, GameName)
            End
        ElseIf Err.Number = 5 Then
            ' Error 5 jumps to skip, so the bad record is left out of the grid but x still
            ' advances.
            Resume skip
        Else
            ErrorNotice(Err.Number, "Sql Loadme")
        End If
        Resume Next
    End Sub

    Private Sub ColorGrid()
        Dim i As Short
        ' No colouring is done while no tournament is open or during a simulation.
        If lblSQLhead.Text = "No Open Tournament" Or lblSQLhead.Text = "Tournament Simulation" Then Exit Sub
        If SQLloading Then Me.Visible = True
        For i = 0 To SDGV.RowCount - 1
            ' The Name cell turns light coral when IsSigned accepts the value in the third column.
            If IsSigned(SDGV.Rows(i).Cells(2).Value, True) Then SDGV.Rows(i).Cells("Name").Style.BackColor = Color.LightCoral
        Next i
    End Sub

    Private Sub SDGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles SDGV.CellMouseDown
        ' Registering guards against re-entry while a right click is running cmdRegister_Click.
        If Registering Then Exit Sub
        ' PB keeps the previous selection so it can be restored when a right click is refused.
        Dim PB As Short = Val(lblIDgrid.Text)

        If e.RowIndex < 0 Then Exit Sub

        lblIDgrid.Text = SDGV.Rows(e.RowIndex).Cells(0).Value
        ' A click on the record already loaded either registers it (right button), offers to
        ' reload it when an update is possible, or reports that it is already loaded. With
        ' btnUpdate disabled and red, a left click passes to SKIPLEFT, which does nothing for the
        ' left button.
        If lblIDgrid.Text = lblID.Text Then
            If e.Button = MouseButtons.Right Then GoTo SKIPLEFT
            If btnUpdate.Enabled Then
                If btnUpdate.BackColor <> Color.Red Then
                    ' Style 4 asks Yes/No, and a result of 7 (No) keeps the current edits.
                    RC = MsgBox("Reload record # " & lblID.Text & "?", 4, GameName)
                    If RC = 7 Then Exit Sub
                End If
            Else
                If btnUpdate.BackColor = Color.Red Then GoTo SKIPLEFT
                RC = MsgBox("Record already loaded,", 0, GameName)
                Exit Sub
            End If
        Else
            ' A right click on a record that is not loaded is refused and lblIDgrid is put back to
            ' PB, so a single right click can never register a player.
            If e.Button = MouseButtons.Right Then RC = MsgBox("To avoid accidental registrations, a record must first be loaded using left-click, followed by the right-click to register.", 0, GameName & " Right-click Registration") : lblIDgrid.Text = PB : Exit Sub
        End If

        If Val(lblIDgrid.Text) >= 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' cmdRegister stays disabled while GetIt fills the form, so registration cannot start
            ' on a half-loaded record.
            cmdRegister.Enabled = False
            GetIt(0)
            cmdRegister.Enabled = True
            Me.Cursor = Cursors.Default
        Else : btnUpdate.Enabled = False
        End If

        Exit Sub
SKIPLEFT:
        ' Registration by right click needs an open tournament with Tstatus 0, a visible and
        ' enabled register button, and neither the replace nor the late button showing.
        If e.Button = MouseButtons.Right Then
            If cmdReplace.Visible = True Or cmdLate.Visible = True Then Exit Sub
            With Pool
                If .TourON() Then
                    If Tour.Tstatus <> 0 Then Exit Sub
                    If cmdRegister.Visible = True And cmdRegister.Enabled = True And cmdLate.Visible = False And cmdReplace.Visible = False Then
                        Registering = True : cmdRegister_Click(sender, e) : Registering = False
                        ' A good registration plays a sound and shows labGoodRegister, and the
                        ' next RefreshGrid hides it again.
                        If GoodRegister Then PlaySound("sl1.wav") : labGoodRegister.Visible = True
                    End If
                End If
            End With ' Pool
        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure. Each failure shows a message,
    ''' focuses the field at fault and usually selects its text with Home then Shift+End.
    ''' </summary>
    Private Function ValidEntry() As Boolean
        Dim Citrix As String

        On Error GoTo L2
        If cmbSkill.SelectedIndex = 0 Then
            RC = MsgBox("You must enter a skill level in order to use " & GameName & "'s built-in handicap feature.  Statistics show that 69% of male pool players are Skill Level " & WRating(4) & " and higher, while 78% of female are Skill Level " & WRating(3) & " and below.", 0, GameName)
            Return False
        End If

        If Trim(txtName.Text) = "" Or Trim(txtNickName.Text) = "" Then
            RC = MsgBox("All fields in red must be completed to ensure positive identification.", 0, GameName)
            picGuard.Focus()
            Return False
        End If

        ' E-mail is optional, and its format is checked only when something was entered.
        If Trim(txtEmail.Text) <> "" And ValidateEmail(Trim(txtEmail.Text)) = False Then
            RC = MsgBox("Wrong e-mail format.(Usage; xxx@xxx.xx with no space)", 0, GameName)
            txtEmail.Focus()
            SendKeys.Send("{home}+{end}")
            Return False
        End If

        If LongName Then
            ' For a team, any first-name text is merged in front of the name, e.g. "Blue" and
            ' "Sharks" become "Blue Sharks". A result over 25 characters is cut to 25 and returned
            ' as invalid so the user checks it.
            If chkTeam.Checked Then
                If txtGivenName.Text <> "" Then
                    RC = MsgBox("Do not use ""First Name"" field for TEAM record.  Correcting...", 0, GameName)
                    If Trim(txtName.Text) <> "" Then
                        Citrix = txtGivenName.Text & " " & Trim(txtName.Text)
                        If Len(Citrix) > 25 Then
                            RC = MsgBox("Team name cannot exceed 25 characters, please verify your entry...", 0, GameName)
                            Citrix = Mid(Citrix, 1, 25)
                            txtName.Text = Citrix : txtName.Focus() : Return False
                        Else : txtName.Text = Citrix
                        End If
                    Else : txtName.Text = txtGivenName.Text
                    End If
                    txtGivenName.Text = ""
                End If
            End If
            Select Case UCase(Trim(txtGivenName.Text))
                ' These words are reserved, so a player or team cannot use them as a name.
                Case "BYE", "NOT WON", "OPEN SPOT", "CANCELLED"
                    RC = MsgBox("Sorry, but " & Trim(txtGivenName.Text) & " is reserved, please choose another alias.", 0, GameName)
                    txtGivenName.Focus()
                    SendKeys.Send("{home}+{end}")
                    Return False
            End Select
        End If

        Select Case UCase(Trim(txtName.Text))
            Case "BYE", "NOT WON", "OPEN SPOT", "CANCELLED"
                RC = MsgBox("Sorry, but " & Trim(txtName.Text) & " is reserved, please choose another alias.", 0, GameName)
                txtName.Focus()
                SendKeys.Send("{home}+{end}")
                Return False
        End Select

        ' Individuals must be male or female, and teams may also be mixed. An individual with a
        ' gender chosen skips the team check.
        If chkTeam.Checked = False Then
            If radMale.Checked = False And radFemale.Checked = False Then
                RC = MsgBox("You must select Male, Female or Team.", 0, GameName)
                Return False
            Else : GoTo NoTeam
            End If
        End If
        If radMale.Checked = False And radFemale.Checked = False And radMix.Checked = False Then
            RC = MsgBox("Please specify if members of the team are Male, Female, or Mix.", 0, GameName)
            Return False
        End If
NoTeam:
        If LongName Then
            ' A first name is optional, but when present it needs at least 2 characters.
            If Trim(txtGivenName.Text) <> "" And Len(Trim(txtGivenName.Text)) < 2 Then
                RC = MsgBox("First name must be at least 2 characters.", 0, GameName)
                If txtGivenName.Enabled Then txtGivenName.Focus() : SendKeys.Send("{home}+{end}")
                Return False
            End If
        End If

        If Len(Trim(txtName.Text)) < 2 Then
            RC = MsgBox("Name must be at least 2 characters.", 0, GameName)
            If txtName.Enabled Then txtName.Focus() : SendKeys.Send("{home}+{end}")
            Return False
        End If
        If Len(Trim(txtNickName.Text)) < 3 Then
            RC = MsgBox("Alias must be at least 3 characters.", 0, GameName)
            If txtNickName.Enabled Then txtNickName.Focus() : SendKeys.Send("{home}+{end}")
            Return False
        End If
        ' lblAliasH showing means the alias is being set or changed. Changing it on an existing
        ' record is refused while a tournament is open, because the change is applied by scanning
        ' the tournament files.
        If lblAliasH.Visible Then
            If btnUpdate.Text = "Update" Then
                If Pool.TourON Then
                    RC = MsgBox("Cannot process Alias change; All tournaments must be closed in order to process an Alias change.", 0, GameName)
                    Return False
                Else
                    RC = MsgBox("You are changing an existing Alias.  All tournament file ""*.tmn"" in " & GamePath & " and sub-directories will be scanned to apply this change.  If tournament files are kept outside of this directory, they will not be scanned and will not reflect this Alias change. Continue?", 4, GameName)
                    If RC = 7 Then Return False
                End If
            End If
            Dim Newrec As Boolean
            ' The record counts as new when lblID reads "NEW" or holds no positive number.
            If lblID.Text <> "NEW" And Val(lblID.Text) > 0 Then Newrec = False Else Newrec = True

            ' When AliasOK rejects the entry, its UniString message is shown. FullNameIssue
            ' decides whether focus goes to a name field or the alias field.
            If AliasOK(Newrec) = False Then
                ValidEntry = False
                If Trim(UniString) <> "" Then RC = MsgBox(UniString, 0, GameName)
                If FullNameIssue Then
                    If LongName Then
                        txtGivenName.Focus()
                    Else : txtName.Focus()
                    End If
                Else
                    txtNickName.Focus()
                End If
                SendKeys.Send("{home}+{end}") : Return False
            End If
            If lblAliasH.Visible Then
                ' Setting.MiscBool(12) turns on a final confirmation, because an alias cannot be
                ' changed once saved.
                If Setting.MiscBool(12) Then
                    RC = MsgBox("Aliases are used to positively identify players, and CANNOT BE MODIFIED afterward." & vbCrLf & vbCrLf & "Alias """ & Trim(txtNickName.Text) & """ is available.  Continue saving this new record?" & vbCrLf & vbCrLf & "(You may remove this warning in ""Settings and Defaults"")", 4, GameName)
                    If RC = 7 Then Return False
                End If
            End If
        End If
        Return True

L2:
        ErrorNotice(Err.Number, "ValidEntry")
        Resume Next
    End Function

    ''' <summary>
    ''' KeepSelect keeps the grid selection and lblIDgrid. Otherwise both are cleared so the grid
    ''' and editor agree that nothing is loaded.
    ''' </summary>
    Private Sub ClearRec(Optional ByVal KeepSelect As Boolean = False)
        On Error GoTo L0
        If KeepSelect = False Then SDGV.ClearSelection() : lblIDgrid.Text = "-1"
        If PanCard.Visible Then CloseCard()
        panSet.Visible = False
        Application.DoEvents()

        PanCardLine = 0 : picCard.Visible = False : labStamp.Visible = picCard.Visible

        panFargoEdit.Visible = False

        cmdRegister.BackColor = Color.FromArgb(224, 224, 224)

        chkDelete.Visible = False
        PicUp = False
        FlagUp = False
        lblDelete.Visible = False
        lblDel.Visible = False

        chkTemp.Visible = True : PictureBox6.Visible = True

        If LongName Then
            lblScissor.Image = lblSplitInfo.Image : lblScissor.Tag = 0
        End If
        labSingle.Visible = False : labTeam.Visible = False

        lblAliasH.Visible = False
        btnUpdate.Enabled = False : btnNew.Enabled = True : btnNew.Text = "New Entry" : btnUpdate.Text = "Update" : btnUpdate.Enabled = False
        btnCrop.Enabled = False
        butClear.Enabled = False : btnCrop.Enabled = False : btnGetPic.Enabled = False : btnCrop.Enabled = False : CropBitmap.Image = Nothing : picPLay.Image = picNot.Image : CropBitmap.Refresh()

        cmbCountry.Enabled = False : cmbProvince.Enabled = False : cmbState.Enabled = False : txtStateProv.Enabled = False

        chkEmail.Checked = False : chkUnder.Checked = False : chkTemp.Checked = False : lblPicSize.Text = ""
        ' SkipCode is set True only around the resets of the skill combos and chkTeam. lblID ends
        ' at "0".
        lblID.Text = "0" : labELO.Text = "" : labEloGames.Text = "" : txtGivenName.Text = "" : txtName.Text = "" : txtNickName.Text = "" : txtStreet.Text = "" : txtCity.Text = "" : txtState.Text = "" : txtPostal.Text = "" : txtWorkN.Text = "" : txtGRating.Text = "" : txtNewRating.Text = "" : txtWorkExtN.Text = "" : txtHomeN.Text = "" : txtGroup.Text = "" : txtFargoID.Text = "" : SkipCode = True : cmbSkill.SelectedIndex = 0 : cmbSkillB.SelectedIndex = 0 : SkipCode = False : txtEmail.Text = "" : lblFargoBase.Text = "" : txtAddInfo.Text = "" : radMale.Checked = False : radFemale.Checked = False : labHC.Visible = False : SkipCode = True : chkTeam.Checked = False : SkipCode = False : radMix.Checked = False : lblChar.Text = ""
        If list4.SelectedIndex > -1 Then
            ' lblLoadMrec is hidden only when the selected list4 item carries, in characters 14 to
            ' 17, the same number as lblID, which is now 0.
            If Val(Mid(list4.Items(list4.SelectedIndex), 14, 4)) = Val(lblID.Text) Then
                lblLoadMrec.Visible = False
            Else : lblLoadMrec.Visible = True
            End If
        End If

        ' lblRecall is shown unless lblTeamEdit holds the same number as the cleared lblID.
        If Val(lblTeamEdit.Text) = Val(lblID.Text) Then
            lblRecall.Visible = False
        Else : lblRecall.Visible = True
        End If

        SkipCode = True : chkTeam.Checked = False : SkipCode = False : btnUpdate.Enabled = False : radMale.TabStop = True : radFemale.TabStop = True : radMix.TabStop = True : chkTeam.TabStop = True

        Exit Sub
L0:
        ErrorNotice(Err.Number, "SQL ClearRec")
        Resume Next
    End Sub

    Private Sub DisableView()
        labGrey.Visible = False : lblID.Enabled = False : picFlag.Visible = False : cmbCountry.Enabled = False : cmbProvince.Enabled = False : cmbState.Enabled = False : txtStateProv.Enabled = False : txtGivenName.Enabled = False : txtName.Enabled = False : txtNickName.Enabled = False : txtStreet.Enabled = False : txtCity.Enabled = False : txtState.Enabled = False : txtPostal.Enabled = False
        ' Timer2 is tied to labRedFlag.Enabled, so locking the view also stops that timer.
        txtWorkN.Enabled = False : txtGRating.Enabled = False : txtNewRating.Enabled = False : txtWorkExtN.Enabled = False : txtHomeN.Enabled = False : cmbSkill.Enabled = False : cmbSkillB.Enabled = False : txtEmail.Enabled = False : labCarrier.Enabled = False : labRating.Enabled = False : labRedFlag.Enabled = False : Timer2.Enabled = labRedFlag.Enabled : labReport1.Enabled = False : lblVH.Enabled = False : lblAliasH.Enabled = False : picEmail.Enabled = False
        txtGroup.Enabled = False : txtFargoID.Enabled = False : txtAddInfo.Enabled = False : radMale.Enabled = False : radFemale.Enabled = False : chkTeam.Enabled = False : radMix.Enabled = False : chkTemp.Enabled = False : chkEmail.Enabled = False : chkUnder.Enabled = False : btnCrop.Enabled = False : btnGetPic.Enabled = False : Label2.Enabled = False : Label3.Enabled = False : Label4.Enabled = False : Label5.Enabled = False : Label6.Enabled = False : Label7.Enabled = False : Label8.Enabled = False : txtGRating.BackColor = Color.White : labELO.BackColor = Color.White : Label20.Enabled = False : Label9.Enabled = False : Label10.Enabled = False : Label11.Enabled = False : Label28.Enabled = False : Label31.Enabled = False : labEloGames.Enabled = False : labELO.Enabled = False : Label27.Enabled = False : Label25.Enabled = False : Label21.Enabled = False : Label12.Enabled = False : Label13.Enabled = False : Label26.Enabled = False : Label20.Enabled = False : Label18.Enabled = False : btnUpdate.Enabled = False
    End Sub
End Class
