' Edits team membership in a player-record form and handles several smaller controls on the same
' form. Team and player records share player.ipp, a random-access file of fixed-length PlayM
' records that is opened on file number 4 and closed again by each method that uses it. The list
' box list4 is the working copy of the loaded team: the add and remove handlers check their rules,
' change list4, and then call SaveTeam, which rebuilds the team record from the list. Membership
' lookups read every record in the file and check each team's member IDs (PlayMTL, via LoadTLM)
' and the marker character stored for each slot in Street. The remaining handlers drag the member
' panel, open or close the player card, show history and help, and keep the grid's sort state.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes list4 back into team record TeamEdit. Each list entry has a fixed layout: the
    ''' nickname padded to 12 characters, a marker at column 13, a four-digit ID at columns 14-17,
    ''' then the sex code and the name from column 21. For example, "Ace" with ID 42 is stored as
    ''' "Ace         /0042 M " followed by the name.
    ''' </summary>
    Private Sub SaveTeam()
        Dim I, n As Integer
        ' File number 4 is shared by every method here, so it is closed first in case an earlier
        ' call left it open.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.Read Or OpenAccess.Write, OpenShare.Shared, Len(PlayM))
        ' The existing record is read first so that fields this method does not rebuild are
        ' written back unchanged by the FilePut below.
        FileGet(4, PlayM, TeamEdit) 'PlayM
        LoadTLM()

        PlayM.Street = StrDup(40, " ")
        For I = 1 To list4.Items.Count
            ' n counts only entries whose name part, from column 21, is not "Removed by manager".
            ' Those entries still keep their slot and ID.
            If Mid$(list4.Items(I - 1), 21) <> "Removed by manager" Then n = n + 1
            If I = 1 Then
                ' Slots 1 and 10 are handled separately because the general splice below would
                ' take Mid$ at a position outside the first ten characters.
                PlayM.Street = Mid$(list4.Items(I - 1), 13, 1) & Mid$(PlayM.Street, 2, 9)
            ElseIf I = 10 Then
                PlayM.Street = Mid$(PlayM.Street, 1, 9) & Mid$(list4.Items(I - 1), 13, 1)
            Else
                PlayM.Street = Mid$(PlayM.Street, 1, I - 1) & Mid$(list4.Items(I - 1), 13, 1) & Mid$(PlayM.Street, I + 1)
            End If
            ' The slot's member ID is read back from the fixed columns 14-17 that lblAdd_Click
            ' writes with the "0000" format.
            PlayMTL(I) = Val(Mid$(list4.Items(I - 1), 14, 4))
        Next I
        ' Slots past the last entry are zeroed so a removed member's ID does not stay in the
        ' record. The scans elsewhere stop at the first zero slot.
        For I = list4.Items.Count + 1 To 10
            PlayMTL(I) = 0
        Next
        PlayM.TTLteamMember = n
        PlayM.TL1 = PlayMTL(1)
        PlayM.TL2 = PlayMTL(2)
        PlayM.TL3 = PlayMTL(3)
        PlayM.TL4 = PlayMTL(4)
        PlayM.TL5 = PlayMTL(5)
        PlayM.TL6 = PlayMTL(6)
        PlayM.TL7 = PlayMTL(7)
        PlayM.TL8 = PlayMTL(8)
        PlayM.TL9 = PlayMTL(9)
        PlayM.TL10 = PlayMTL(10)

        ' The record is written back to the same record number, TeamEdit, that was read above.
        FilePut(4, PlayM, TeamEdit) 'PlayM
        FileClose(4)
        ' The plural depends on n > 1, so a team of zero counted members shows "0 member".
        lblMemberCount.Text = CStr(n) & IIf(n > 1, " members", " member")
        RTMFT(PlayM.Street)
    End Sub

    ''' <summary>
    ''' Lists every team that contains the loaded player. A team counts only when one of its slots
    ''' holds the player's ID and that slot's Street character is "/" or "\".
    ''' </summary>
    Private Sub lblMembership_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMembership.Click
        Dim Result, Result1 As String
        ' lblID holds "NEW" or a record number. Val gives 0 for "NEW", so nothing is searched
        ' until a saved record is loaded.
        If Val(lblID.Text) < 1 Then
            RC = MsgBox("No record loaded.", 0 + 0, GameName)
            Exit Sub
        End If
        Result = ""
        Cursor = Cursors.WaitCursor
        FileClose(4)
        'Open the player's file.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.Read Or OpenAccess.Write, OpenShare.Shared, Len(PlayM))
        ' Any exception while reading ends the scan without an error message, and the teams found
        ' up to that point are still shown.
        Try
            Do Until EOF(4)
                'Get one player's record from File; increment RecordNumber
                FileGet(4, PlayM)
                If Not PlayM.Used Then
                    If PlayM.IsAteam Then
                        LoadTLM()
                        ' Slots are filled in order by SaveTeam, so the first zero slot ends the
                        ' check for this team.
                        For I = 1 To 10
                            If PlayMTL(I) <> 0 Then
                                If PlayMTL(I) = Val(lblID.Text) Then
                                    If Mid$(PlayM.Street, I, 1) = "/" Or Mid$(PlayM.Street, I, 1) = "\" Then
                                        Result = Result & "-" & BTN(PlayM.FullName) & vbCrLf
                                        Exit For
                                    End If
                                End If
                            Else
                                Exit For
                            End If
                        Next I
                    End If
                End If
            Loop
        Catch ex As Exception
        End Try

        FileClose(4)
        Cursor = Cursors.Default
        ' MsgBox style 0 shows an OK button only.
        If Result = "" Then
            Result1 = Trim(txtNickName.Text) & " is not part of any team."
        Else
            Result1 = Trim(txtNickName.Text) & " is part of the following team(s)..." & vbCrLf & vbCrLf & Result
        End If
        RC = MsgBox(Result1, 0 + 0, GameName)
        picGuard.Focus()
    End Sub

    Private Sub lblrefreshMem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblrefreshMem.Click
        PlaySound("Nb1.wav", False)
        LoadMember()
    End Sub

    ''' <summary>
    ''' Adds the record shown in the form to the loaded team. It checks the form's state, the team
    ''' size, the kind of record and the team's sex setting, then rejects a duplicate. It warns when
    ''' the player already belongs to other teams, and finally appends the entry and saves it.
    ''' </summary>
    Private Sub lblAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdd.Click
        Dim Result16 As String

        PlaySound("Nb1.wav", False)
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry or hit 'Cancel'.", 0, GameName)
            Exit Sub
        End If
        If NeedToSave() = True Then Exit Sub

        Result16 = ""
        ' This notice only informs the user. With seven members already, the addition still goes
        ' ahead.
        If list4.Items.Count = 7 Then RC = MsgBox("Please note: The ""Round-Robin"" format is limited to teams of 5 + 2 substitutes, any member holding team-position 7 or above is ignore.", 0 + 0, GameName)
        If list4.Items.Count = 10 Then
            RC = MsgBox("Maximum player per team is 10.", 0 + 0, GameName)
            Exit Sub
        End If
        If chkTeam.Checked = True Then
            RC = MsgBox("You may not add a team as member of a team.", 0 + 0, GameName)
            Exit Sub
        End If
        ' TeamGender 0 accepts only records with radMale checked, and TeamGender 1 accepts only
        ' records with radFemale checked.
        If radFemale.Checked And TeamGender = 0 Then
            RC = MsgBox("This team is currently classified as Men only.", 0, GameName)
            Exit Sub
        End If
        If radMale.Checked And TeamGender = 1 Then
            RC = MsgBox("This team is currently classified as Women only.", 0, GameName)
            Exit Sub
        End If
        If chkTemp.Checked Then
            RC = MsgBox("You may not add a temporary record as member of a team.", 0 + 0, GameName)
            Exit Sub
        End If
        ' The loop stops at the last existing entry. A player counts as already listed only when
        ' the IDs match and the entry's marker is "/" or "\".
        For x = 1 To 10
            If list4.Items.Count < x Then Exit For
            If Val(lblID.Text) = Val(Mid$(list4.Items(x - 1), 14, 4)) Then
                If Mid$(list4.Items(x - 1), 13, 1) = "/" Or Mid$(list4.Items(x - 1), 13, 1) = "\" Then
                    RC = MsgBox(Trim(txtNickName.Text) & " is already in " & lblTeam.Text & ".", 0 + 0, GameName)
                    Exit Sub
                End If
            End If

        Next x
        FileClose(4)
        'Open the player's file.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.Read Or OpenAccess.Write, OpenShare.Shared, Len(PlayM))
        ' This is the same whole-file team scan as lblMembership_Click, but here the results are
        ' only used to ask for confirmation.
        Do Until EOF(4)
            'Get one player's record from File; increment RecordNumber
            FileGet(4, PlayM)
            If Not PlayM.Used Then
                If PlayM.IsAteam Then
                    LoadTLM()
                    For I = 1 To 10
                        If PlayMTL(I) <> 0 Then
                            If PlayMTL(I) = Val(lblID.Text) Then
                                If Mid$(PlayM.Street, I, 1) = "/" Or Mid$(PlayM.Street, I, 1) = "\" Then
                                    Result16 = Result16 & "-" & BTN(PlayM.FullName) & vbCrLf
                                    Exit For
                                End If
                            End If
                        Else
                            Exit For
                        End If
                    Next I
                End If
            End If
        Loop
        FileClose(4)

        If Result16 <> "" Then
            ' Style 4 shows Yes and No buttons, and a return value of 7 means No. Choosing No
            ' leaves list4 and the file unchanged.
            RC = MsgBox(Trim(txtNickName.Text) & " is already member of the team(s) listed below, are you sure you wish to also register " & Trim(txtNickName.Text) & " in " & lblTeam.Text & "?" & vbCrLf & vbCrLf & Result16, 4 + 0, GameName)
            If RC = 7 Then Exit Sub
        End If
        ' The entry is built in the fixed-column layout that SaveTeam and List4Select parse. The
        ' marker is "/" for male and "\" otherwise, and the ID is padded to four digits.
        list4.Items.Add(Trim(txtNickName.Text).PadRight(12, " ") & IIf(radMale.Checked, "/", "\") & Format(Val(lblID.Text), "0000") & " " & IIf(radMale.Checked, "M ", "F ") & Make25Max(RTFulltxtName(), 25, False))

        ' The new entry is written to the file at once, so the panel never holds unsaved
        ' membership changes.
        SaveTeam()
        lblAdd.Visible = False
        If list4.SelectedIndex > -1 Then lblRem.Visible = True Else lblRem.Visible = False
    End Sub

    ''' <summary>
    ''' Removes the selected entry and rewrites the team record immediately. SaveTeam then packs the
    ''' remaining members into slots from 1 upward and zeroes the rest.
    ''' </summary>
    Private Sub lblRem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRem.Click
        PlaySound("Nb1.wav", False)
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry or hit 'Cancel'.", 0, GameName)
            Exit Sub
        End If
        If NeedToSave() = True Then Exit Sub

        If list4.Items.Count = 0 Then
            RC = MsgBox("No member in the team.", 0 + 0, GameName)
            Exit Sub
        End If
        If list4.SelectedIndex = -1 Then
            RC = MsgBox("Please select member to remove.", 0 + 0, GameName)
            Exit Sub
        End If

        list4.Items.RemoveAt(list4.SelectedIndex)
        SaveTeam()
        If list4.Items.Count >= 10 Then lblAdd.Visible = False
        If list4.SelectedIndex > -1 Then lblRem.Visible = True Else lblRem.Visible = False
    End Sub

    Private Sub lblExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        PlaySound("Nb1.wav", False)
        Member()
    End Sub
    Private Sub lblRecall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRecall.Click
        PlaySound("Nb1.wav", False)
        ' A pending edit blocks the reload because GetIt would replace the form's contents.
        If NeedToSave() Then RC = MsgBox("Please correct this entry before recalling the team record.", 0, GameName) : Exit Sub
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry or hit 'Cancel'.", 0, GameName)
            Exit Sub
        End If
        GetIt(Val(lblTeamEdit.Text))
    End Sub

    ''' <summary>
    ''' Moving is shared with the lblTeam handlers. The grab point is stored in the control's own
    ''' coordinates.
    ''' </summary>
    Private Sub PicMember_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMember.MouseDown
        Moving = True
        If Moving = True Then
            cx = e.Location.X
            cy = e.Location.Y
        End If
    End Sub

    Private Sub PicMember_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMember.MouseMove
        If Moving = True Then
            ' Moving the panel by the cursor's offset from the grab point keeps the grabbed spot
            ' under the pointer.
            picMember.Left = picMember.Left - (cx - e.Location.X)
            picMember.Top = picMember.Top - (cy - e.Location.Y)
        End If
    End Sub

    Private Sub PicMember_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMember.MouseUp
        Moving = False
    End Sub

    Private Sub lblGetTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGetTeam.Click
        If PanCard.Visible Then CloseCard()
        panSet.Visible = False
        Application.DoEvents()
        ' "My Teams" is placed in the search box as the search term for SearchData and cleared
        ' again afterwards.
        TextBoxName.Text = "My Teams"
        SearchData()
        TextBoxName.Text = ""
    End Sub

    Private Sub list4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles list4.SelectedIndexChanged
        List4Select()
    End Sub
    ''' <summary>
    ''' The load button appears for any selected entry except the record already shown in the form.
    ''' Entries marked "." or "-" always show it, without comparing IDs. The remove button follows
    ''' the selection.
    ''' </summary>
    Private Sub List4Select()
        If list4.SelectedIndex > -1 Then
            If Mid$(list4.Items(list4.SelectedIndex), 13, 1) = "." Or Mid$(list4.Items(list4.SelectedIndex), 13, 1) = "-" Then
                lblLoadMrec.Visible = True
            Else
                If Val(Mid$(list4.Items(list4.SelectedIndex), 14, 4)) = Val(lblID.Text) Then
                    lblLoadMrec.Visible = False
                Else
                    lblLoadMrec.Visible = True
                End If
            End If
            lblRem.Visible = True
        Else
            lblLoadMrec.Visible = False
            lblRem.Visible = False
        End If
    End Sub

    Private Sub lblLoadMrec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLoadMrec.Click
        Dim nID As Integer
        PlaySound("Nb1.wav", False)
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry or hit 'Cancel'.", 0 + 0, GameName)
            Exit Sub
        End If

        ' SkipCode set elsewhere suppresses loading.
        If list4.SelectedIndex = -1 Then Exit Sub
        If SkipCode Then Exit Sub
        ' The ID is read from the fixed columns 14-17 of the entry.
        nID = Val(Mid$(list4.Items(list4.SelectedIndex), 14, 4))
        Cursor = Cursors.WaitCursor
        GetIt(nID)
        lblAdd.Visible = False
        lblLoadMrec.Visible = False
        Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Dim Advice As String
        ' The text names the player and the photo file only when a saved record is loaded, that
        ' is, when lblID is not "NEW" and is above zero.
        If lblID.Text <> "NEW" And Val(lblID.Text) > 0 Then
            Advice = "Select the image to use for " & RTFName(2, False) & "’s photo, then click ""Crop Selection"" to fine tune the photo." & vbCrLf & vbCrLf & _
            "Seldato creates its own 90 × 120 pixel jpeg copy named after the alias (" & Trim(txtNickName.Text) & ".jpg) and saved in folder " & GamePath & PicPath & ". Your original is NOT modified and remains untouched." & vbCrLf & vbCrLf & _
            "When moving to a new PC, copy the contents of the ""Pictures"" folder to port your player photo collection to the new device."
        Else
            Advice = "Select the image to use for a record's photo, then click ""Crop Selection"" to fine tune the photo." & vbCrLf & vbCrLf & _
            "Seldato creates its own 90 × 120 pixel jpeg copy named after the alias and saved in folder " & GamePath & PicPath & ". Your original is NOT modified and remains untouched." & vbCrLf & vbCrLf & _
            "When moving to a new PC, copy the contents of the ""Pictures"" folder to port your player photo collection to the new device."
        End If
        ' Topics is set before HelpMe is called, the same order Label21_Click uses.
        Topics = "photobooth"
        Pool.HelpMe(False, Advice, False)
    End Sub

    Private Sub labRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labRefresh.Click
        If PanCard.Visible Then CloseCard()
        panSet.Visible = False
        ' DoEvents lets the closed panels repaint before the grid refresh runs.
        Application.DoEvents()
        RefreshGrid("", False, False)
    End Sub

    Private Sub labSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSearch.Click
        SearchData()
        TextBoxName.Text = ""
    End Sub

    Private Sub Label21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label21.Click
        Topics = "league.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub btnUpdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.GotFocus
    End Sub

    Private Sub btnUpdate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Leave
        ' Focus returns to the first name field for the current layout, chosen by LongName.
        If LongName Then txtGivenName.Focus() Else txtName.Focus()
    End Sub
    Private Sub txtStateProv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStateProv.Leave
        txtStateProv.Text = CapIt(txtStateProv.Text)
    End Sub

    Private Sub lblTeam_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTeam.MouseDown
        Moving = True
        If Moving = True Then
            ' The grab point is stored relative to lblTeam's offset. MouseMove subtracts the same
            ' offset again, so the offsets cancel. For example, a grab at X=5 with lblTeam.Left=20
            ' gives cx=-15. Moving to X=8 then gives Left - (-15 - 8) - 20, which is Left + 3.
            cx = e.Location.X - lblTeam.Left
            cy = e.Location.Y - lblTeam.Top
        End If
    End Sub

    Private Sub lblTeam_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTeam.MouseMove
        If Moving = True Then
            picMember.Left = picMember.Left - (cx - e.Location.X) - lblTeam.Left
            picMember.Top = picMember.Top - (cy - e.Location.Y) - lblTeam.Top
        End If

    End Sub

    Private Sub lblTeam_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTeam.MouseUp
        Moving = False
    End Sub
    ''' <summary>
    ''' Returns True only when frmtour is visible. Any error while reaching the form is caught and
    ''' gives False.
    ''' </summary>
    Function IsTourUp() As Boolean
        On Error GoTo L1
        If frmtour.Visible Then Return True
L0:
        Exit Function
L1:
        IsTourUp = False
        Resume L0
    End Function
    ''' <summary>
    ''' With UpMemPic set, only the tournament list selection is synced to this player. Otherwise
    ''' the card is toggled: closed if it is open, or set up for the current tournament format and
    ''' opened. Errors are reported and execution resumes at the next statement.
    ''' </summary>
    Sub ClickCard(Optional ByVal UpMemPic As Boolean = False)
        On Error GoTo L0
        If UpMemPic Then
            frmtour.List2.SelectedIndex = frmtour.GetList2Num(Trim(txtNickName.Text))
            frmtour.List2.TopIndex = frmtour.List2.SelectedIndex
            frmtour.List2Select()
            Exit Sub
        End If
        If PanCard.Visible Then
            panSet.Visible = False
            Application.DoEvents()
            CloseCard()
            Exit Sub
        End If
        ' With these TRaceArr settings, editing the card here is refused.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            RC = MsgBox("During an ""OPEN"" format event, the player's card can only be edited from the tournament-setup window.", 0 + 0, GameName)
            Exit Sub
        End If

        ' When Tour.Tsingle is 5, the seed, rating, owner and fee controls are shown according to
        ' further tournament settings. Every other format shows them all.
        If Tour.Tsingle = 5 Then
            lblED11.Visible = False
            lblMD.Visible = False
            lblED4.Visible = False
            chkSeed.Visible = False
            lblED4.Enabled = False
            chkSeed.Enabled = False
            lblRating.Visible = (Tour.TRaceArr(3, 1) = 0)
            If Tour.TRaceArr(3, 2) <> 0 Then
                If Tour.TRanMan = 4 Then
                    lblED4.Visible = True
                    chkSeed.Visible = True
                    lblED4.Enabled = True
                    chkSeed.Enabled = True
                End If
                lblOwner0.Visible = True
                lblOwner1.Visible = True
                lblOwner2.Visible = True
                lblED3.Visible = True
                lblED5.Visible = True
                txtED.Visible = True
            Else
                lblOwner0.Visible = False
                lblOwner1.Visible = False
                lblOwner2.Visible = False
                lblED3.Visible = False
                lblED5.Visible = False
                txtED.Visible = False
            End If
            If Tour.Tteam Then
                lblED7.Text = "Weekly Fee"
            Else
                lblED7.Text = "Ttl Fee:"
            End If
        Else
            lblED11.Visible = True
            lblMD.Visible = True
            lblED4.Enabled = True
            lblED4.Visible = True
            chkSeed.Enabled = True
            chkSeed.Visible = True
            lblRating.Visible = True
            lblOwner0.Visible = True
            lblOwner1.Visible = True
            lblOwner2.Visible = True
            lblED5.Visible = True
            txtED.Visible = True
            lblED3.Visible = Not (Tour.TRanMan = 4)
        End If

        ' When the tournament window is open, its list selection is moved to this player before
        ' the card loads.
        If IsTourUp() Then
            frmtour.List2.SelectedIndex = frmtour.GetList2Num(Trim(txtNickName.Text))
            frmtour.List2.TopIndex = frmtour.List2.SelectedIndex
            frmtour.List2Select()
            LoadCard()
            PanCard.Visible = True
            PanCard.BringToFront()
        Else
            LoadCard()
            PanCard.Visible = True
            PanCard.BringToFront()
        End If
        Exit Sub
L0:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub picCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard.Click
        ClickCard()
    End Sub
    ''' <summary>
    ''' Focus is moved to picGuard before the panel is hidden, so it does not stay on a control
    ''' inside the hidden card. DoEvents lets that focus change happen first.
    ''' </summary>
    Private Sub CloseCard()
        picGuard.Focus()
        Application.DoEvents()
        PanCard.Visible = False
    End Sub
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        CloseCard()
    End Sub

    Private Sub lblVH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVH.Click
        ' History is refused while a tournament is running or simulated with a status above zero.
        If (Pool.TourON() Or Pool.TourSim()) And Tour.Tstatus > 0 Then
            RC = MsgBox("You cannot access ""History"" while a tournament is in progress.", 0 + 0, GameName)
            Exit Sub
        End If
        If Val(lblID.Text) < 1 Then
            RC = MsgBox("No record loaded.", 0 + 0, GameName)
            Exit Sub
        End If
        ' Without a logged user file, the user is offered the subscription page, or validation
        ' when SetStringVal is set. After validation, UserFileLogged is checked again before
        ' history loads.
        If Not UserFileLogged Then
            If Not SetStringVal Then
                RC = MsgBox("Player's history is an advance feature requiring a valid membership." & vbCrLf & "Would you like to proceed to the online subscription page now?", 4 + 0, GameName)
                If RC = 7 Then Exit Sub
                ReachMem()
                Exit Sub
            Else
                RC = MsgBox("Player History details available with membership only.  Would you like to validate your membership?", 4 + 0, GameName)
                If RC = 7 Then Exit Sub
                ShowMemberForm()
                picLine.Visible = UserFileLogged
                If Not UserFileLogged Then Exit Sub
                ' The user data status is refreshed only when Setting.LearnFlag(30) is set.
                If Setting.LearnFlag(30) Then GetUserDataStatus(False)
            End If
        End If
        frmHistory.LoadHistory(txtNickName.Text)
    End Sub

    Private Sub SDGV_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SDGV.Sorted
        ' The sorted column and direction are stored in SOColumn and SOdirection, and the
        ' selection is cleared after each user sort.
        SOColumn = SDGV.SortedColumn.Index
        SOdirection = CType(SDGV.SortOrder, System.ComponentModel.ListSortDirection)
        SDGV.ClearSelection()
    End Sub
End Class
