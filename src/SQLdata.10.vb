' Moves player records between the edit controls and the random-access file player.ipp, which is
' read and written through PlayerFileNum, and handles the player's photo. GetIt reads a record,
' marks it as held by this station and fills the controls. UpdateRec reads the stored record
' again, lets LoadPlayman overwrite the edited fields from the controls, and writes the record
' back. RecInDatabase counts the records and checks their name layout, and OpenFile5 appends an
' older database after the last record. PlayMan is the record buffer that all of these methods
' share, so its contents depend on the order of the calls.
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Copies the controls into PlayMan and does not write the file, which is left to the caller. A
    ''' blank text box becomes a run of spaces as wide as its field (a blank street gives 40
    ''' spaces), so each fixed-length field is filled rather than left empty.
    ''' </summary>
    Private Sub LoadPlayman()
        Dim chkFlag As Boolean

        PlayMan.Used = False
        PlayMan.NickName = txtNickName.Text
        PlayMan.FullName = txtName.Text
        ' The given-name box is stored only when LongName is on, in WagerIDinfo; a blank box is
        ' stored as 20 spaces.
        If LongName Then
            PlayMan.WagerIDinfo = txtGivenName.Text
            If Trim(txtGivenName.Text) = "" Then
                PlayMan.WagerIDinfo = StrDup(20, " ")
            End If
        End If
        ' For a team, UpdateRec later puts back the Street value from the stored record, because
        ' in a team record that field holds the member marks.
        PlayMan.Street = IIf(Trim(txtStreet.Text) = "", StrDup(40, " "), Trim(txtStreet.Text))
        PlayMan.City = IIf(Trim(txtCity.Text) = "", StrDup(25, " "), Trim(txtCity.Text))
        PlayMan.State = IIf(Trim(txtState.Text) = "", StrDup(20, " "), Trim(txtState.Text))
        PlayMan.Country = IIf(Trim(txtCountry.Text) = "", StrDup(20, " "), Trim(txtCountry.Text))
        PlayMan.Postal = IIf(Trim(txtPostal.Text) = "", StrDup(12, " "), Trim(txtPostal.Text))
        PlayMan.Wnumber = IIf(Trim(txtWorkN.Text) = "", StrDup(15, " "), Trim(txtWorkN.Text))
        PlayMan.Wextension = IIf(Trim(txtWorkExtN.Text) = "", StrDup(6, " "), Trim(txtWorkExtN.Text))
        PlayMan.Hnumber = IIf(Trim(txtHomeN.Text) = "", StrDup(15, " "), Trim(txtHomeN.Text))
        PlayMan.Email = IIf(Trim(txtEmail.Text) = "", StrDup(75, " "), Trim(txtEmail.Text))
        PlayMan.WagerMemo = IIf(Trim(txtFargoID.Text) = "", StrDup(20, " "), Trim(txtFargoID.Text))
        ' If none of the three buttons is checked, the sex flags keep whatever values PlayMan
        ' already held.
        If radMale.Checked = True Then
            PlayMan.Male = True
            PlayMan.Female = False
            PlayMan.Mixed = False
        ElseIf radFemale.Checked = True Then
            PlayMan.Female = True
            PlayMan.Male = False
            PlayMan.Mixed = False
        ElseIf radMix.Checked = True Then
            PlayMan.Female = False
            PlayMan.Male = False
            PlayMan.Mixed = True
        End If
        PlayMan.IsAteam = chkTeam.Checked
        ' Val gives 0 for empty or non-numeric text, and GetIt shows a stored 0 as an empty box.
        PlayMan.LastHandiFactor = Val(txtGRating.Text)
        PlayMan.Handicap = cmbSkill.SelectedIndex
        If PlayMan.IsAteam Then
            ' Last25match is packed at fixed offsets: characters 1-5 hold the new rating, 6-10
            ' hold the Skill-B index as five digits, and 11-15 hold the Elo, or "0    " for a
            ' team. For example, rating "520", index 3 and Elo "1500" give "520  000031500 "
            ' followed by 1235 spaces. GetIt reads the fields back by these offsets, so they stay
            ' aligned only while each entry is at most five characters long.
            PlayMan.Last25match = Trim(txtNewRating.Text).PadRight(5, CChar(" ")) & Format(cmbSkillB.SelectedIndex, "00000") & "0    " & StrDup(1235, " ")
        Else
            PlayMan.Last25match = Trim(txtNewRating.Text).PadRight(5, CChar(" ")) & Format(cmbSkillB.SelectedIndex, "00000") & Trim(labELO.Text).PadRight(5, CChar(" ")) & StrDup(1235, " ")
        End If
        If chkTeam.Checked = False Then
            PlayMan.Street = IIf(Trim(txtStreet.Text) = "", StrDup(40, " "), Trim(txtStreet.Text))
        End If

        ' AddInfo is 100 characters wide: 70 for the user's text and 30 spaces after it. GetIt
        ' shows only the first 70.
        PlayMan.AddInfo = Trim(txtAddInfo.Text).PadRight(70, CChar(" ")) & StrDup(30, " ")
        PlayMan.SpareBool1 = chkTemp.Checked
        PlayMan.TourAdvise = chkEmail.Checked    'Send Email notice when matching tournaments
        PlayMan.SpareBool2 = chkUnder.Checked
        ' The group text is stored as a number through RTleagueNum, and GetIt turns it back into
        ' text with RTleagueC.
        PlayMan.spareLong = RTleagueNum(Trim(txtGroup.Text))
        PlayMan.SpareBool4 = False
    End Sub

    ''' <summary>
    ''' Starter Elo of a new player from his Skill-A index (SKAtoElo).
    ''' </summary>
    Private Function SetInitialElo(ByVal SkillIndex As Integer) As String
        ' Str puts a leading space before a non-negative number, and Trim removes it.
        Return Trim(Str(SKAtoElo(SkillIndex)))
    End Function

    ''' <summary>
    ''' Number of records in player.ipp, from its length. CheckNames also reads the records: one
    ''' written with the extended First & Last name fields (NumRec from LongNameFirstRelease up)
    ''' turns LongName on, or, when this version is older, raises StopBUretrieve and
    ''' LoadLongUpgradeForce. ShowCount also tells the count.
    ''' </summary>
    Public Function RecInDatabase(ByVal ShowCount As Boolean, ByVal CheckNames As Boolean) As Short
        Dim DBfile As String = GamePath & DataPath & "player.ipp"
        Dim Rec As PlInfo = Nothing
        Dim Count As Integer = 0
        ' Integer division ignores a trailing partial record. For example, 1050 bytes with
        ' 500-byte records gives 2. A missing file gives 0.
        If IO.File.Exists(DBfile) Then Count = FileLen(DBfile) \ Len(PlayMan)
        If CheckNames And Count > 0 Then
            StopBUretrieve = False
            Dim F As Integer = FreeFile()
            ' The file is opened read-only and shared on its own free file number, with the same
            ' record length as PlayMan.
            FileOpen(F, DBfile, OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(PlayMan))
            For J As Integer = 1 To Count
                FileGet(F, Rec, J)
                ' The scan stops at the first record whose NumRec is at or above
                ' LongNameFirstRelease. If no record qualifies, LongName is left unchanged and
                ' StopBUretrieve stays False.
                If Rec.NumRec >= LongNameFirstRelease Then
                    ' In this single-line If, both statements after Else are part of the Else
                    ' branch.
                    If strIPVersionShort >= LongNameFirstRelease Then LongName = True Else StopBUretrieve = True : LoadLongUpgradeForce = True
                    Exit For
                End If
            Next
            FileClose(F)
        End If
        If ShowCount Then RC = MsgBox(Count & " record(s) in the player database.", MsgBoxStyle.OkOnly, GameName)
        ' A count above 32767 makes CShort throw an OverflowException.
        Return CShort(Count)
    End Function

    ''' <summary>
    ''' Loads record ID of player.ipp into the form (0: the record picked in the grid, lblIDgrid)
    ''' and holds it for this station (DataBaseID = MyComp) until UnlockRec frees it. A record
    ''' held by another station is not loaded.
    ''' </summary>
    Public Sub GetIt(ByVal ID As Integer)
        On Error GoTo ErrorHandler
        ' An ID outside 1 to the current record count returns without a message and leaves the
        ' form unchanged.
        If ID = 0 Then ID = CInt(Val(lblIDgrid.Text))
        If ID < 1 Or ID > LOF(PlayerFileNum) \ Len(PlayMan) Then Exit Sub
        ' Moving to a different record first releases the hold on the one shown. When
        ' SkipCheckBase is set, the whole holding step is skipped.
        If Not SkipCheckBase And Val(lblID.Text) <> ID Then UnlockRec()
        FileGet(PlayerFileNum, PlayMan, ID)
        If Not SkipCheckBase Then
            ' A hold is a DataBaseID that starts with "*". It blocks loading only when it differs
            ' from MyComp, so this station can reload a record it holds itself.
            If Mid(Trim(PlayMan.DataBaseID), 1, 1) = "*" And Trim(PlayMan.DataBaseID) <> Trim(MyComp) Then
                RC = MsgBox("Record #" & ID & " is in use by another station (" & Trim(PlayMan.DataBaseID) & ").  If it is not, select it and click ""UnlockRecord"" in the database settings.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If
            ' The hold is written to the file at once, before the controls are filled, so that
            ' other stations see it.
            PlayMan.DataBaseID = MyComp
            FilePut(PlayerFileNum, PlayMan, ID)
        End If

        ' LoadRecord stays True from here until the controls are filled.
        LoadRecord = True
        ClearRec(True)
        EnableView(True)
        lblID.Text = ID : RDCurRecord = ID
        txtNickName.Text = Trim(PlayMan.NickName)
        txtName.Text = Trim(PlayMan.FullName)
        If LongName Then txtGivenName.Text = Trim(PlayMan.WagerIDinfo)
        txtStreet.Text = Trim(PlayMan.Street) : txtStreet.Enabled = Not PlayMan.IsAteam
        txtCity.Text = Trim(PlayMan.City) : txtState.Text = Trim(PlayMan.State) : txtCountry.Text = Trim(PlayMan.Country) : txtPostal.Text = Trim(PlayMan.Postal)
        txtWorkN.Text = Trim(PlayMan.Wnumber) : txtWorkExtN.Text = Trim(PlayMan.Wextension) : txtHomeN.Text = Trim(PlayMan.Hnumber) : txtEmail.Text = Trim(PlayMan.Email)
        txtFargoID.Text = Trim(PlayMan.WagerMemo) : txtAddInfo.Text = Trim(Mid(PlayMan.AddInfo, 1, 70)) : txtGroup.Text = RTleagueC(PlayMan.spareLong)
        txtGRating.Text = IIf(PlayMan.LastHandiFactor = 0, "", PlayMan.LastHandiFactor)
        txtNewRating.Text = Trim(Mid(PlayMan.Last25match, 1, 5))
        ' SkipCode is True only while the team box, the sex buttons and the two skill combos are
        ' being set.
        SkipCode = True
        chkTeam.Checked = PlayMan.IsAteam
        radMale.Checked = PlayMan.Male : radFemale.Checked = PlayMan.Female : radMix.Checked = PlayMan.Mixed
        ' A stored index outside a combo's item range leaves that combo as ClearRec set it.
        If PlayMan.Handicap >= 0 And PlayMan.Handicap < cmbSkill.Items.Count Then cmbSkill.SelectedIndex = CInt(PlayMan.Handicap)
        ' Characters 6-10 of Last25match hold the Skill-B index that LoadPlayman wrote.
        If Val(Mid(PlayMan.Last25match, 6, 5)) >= 0 And Val(Mid(PlayMan.Last25match, 6, 5)) < cmbSkillB.Items.Count Then cmbSkillB.SelectedIndex = CInt(Val(Mid(PlayMan.Last25match, 6, 5)))
        SkipCode = False
        chkTemp.Checked = PlayMan.SpareBool1 : chkEmail.Checked = PlayMan.TourAdvise : chkUnder.Checked = PlayMan.SpareBool2
        chkTemp.Visible = Not PlayMan.IsAteam : PictureBox6.Visible = chkTemp.Visible
        LoadCountState()

        If PlayMan.IsAteam Then
            labELO.Text = "" : labEloGames.Text = ""
            labReport1.Enabled = False : labRating.Enabled = False
        Else
            ' The count is zeroed first so that a count left over from an earlier player is not
            ' shown.
            EloGamesLogged = 0
            labELO.Text = EloCurrentFromCSV(Trim(PlayMan.NickName), PlayMan.Handicap)
            ' When SpareBool3 is set, the NewEloChar marker is removed from the Elo text.
            If PlayMan.SpareBool3 Then labELO.Text = labELO.Text.Replace(NewEloChar, "")
            labEloGames.Text = EloGamesLogged
            ' The red flag, and Timer2 with it, is on when the skill derived from the Elo differs
            ' from the stored skill index.
            labRedFlag.Enabled = Pool.EloToSKA(Val(labELO.Text)) <> cmbSkill.SelectedIndex
            Timer2.Enabled = labRedFlag.Enabled
        End If

        If IO.File.Exists(GamePath & PicPath & Trim(PlayMan.NickName) & ".jpg") Then
            Dim fStream As New System.IO.FileStream(GamePath & PicPath & Trim(PlayMan.NickName) & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
            ' The picture is copied into a second Bitmap so the file stream can be closed and the
            ' image stays usable.
            CropBitmap.Image = New Bitmap(New Bitmap(fStream))
            fStream.Close()
            picPLay.Image = CropBitmap.Image
            lblPicSize.Text = "2000" : chkDelete.Visible = True
        End If

        If LongName And Not PlayMan.IsAteam Then
            ' Both statements after Then run only when SplitName returns True. The record is then
            ' stamped with the current version and rewritten.
            If SplitName(Trim(PlayMan.FullName)) Then PlayMan.NumRec = strIPVersionShort : FilePut(PlayerFileNum, PlayMan, ID)
        End If
        lblDelete.Visible = True : lblDel.Visible = True
        labTeam.Visible = PlayMan.IsAteam : labSingle.Visible = Not PlayMan.IsAteam
        chkTeam.Enabled = True : radMix.Enabled = PlayMan.IsAteam
        lblMembership.Visible = Not PlayMan.IsAteam
        ' For a team, RTMFT gets the Street field, which holds the member marks; for a single
        ' player it gets an empty string.
        RTMFT(IIf(PlayMan.IsAteam, PlayMan.Street, ""))
        butClear.Enabled = True
        lblRecall.Visible = Val(lblTeamEdit.Text) <> ID
        ' The Add label shows only while the member list has fewer than 10 entries and the
        ' player's sex fits the team type in lblSexy.
        If picMember.Visible And Not PlayMan.IsAteam Then lblAdd.Visible = list4.Items.Count < 10 And (lblSexy.Text = "Mixed team" Or (lblSexy.Text = "Male only" And PlayMan.Male) Or (lblSexy.Text = "Female only" And PlayMan.Female))
        picCard.Visible = IsSigned(Trim(PlayMan.NickName), False)
        labStamp.Visible = picCard.Visible
        LoadRecord = False
        btnUpdate.Enabled = False
        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Resume Next reports the error and continues with the statement after the one that
        ' failed, so one bad field does not stop the rest of the load.
        Resume Next
    End Sub

    ''' <summary>
    ''' Writes the form to player.ipp: a new record ("Insert") after the last one, or the loaded
    ''' record in place. A team keeps the member marks and list that SaveTeam wrote. A photo or
    ''' flag change is then saved under the alias (NewInPic).
    ''' </summary>
    Private Sub UpdateRec()
        ' TeamMarks defaults to 40 spaces, so a new team starts with blank member marks.
        Dim Rec As Integer, OldAlias As String = "", TeamMarks As String = StrDup(40, " ")
        SaveCountry()
        ' LoadPlayman never sets the fields reset here, and PlayMan may still hold an earlier
        ' record, so they are cleared. With SkipCheckBase set, a new record is marked "FREE"
        ' instead of being held by this station.
        If btnUpdate.Text = "Insert" Then
            Rec = NewFindLastRecordNo()
            PlayMan.DataBaseID = IIf(SkipCheckBase, "FREE", MyComp)
            PlayMan.NumRec = 0 : PlayMan.TTLteamMember = 0
            PlayMan.TL1 = 0 : PlayMan.TL2 = 0 : PlayMan.TL3 = 0 : PlayMan.TL4 = 0 : PlayMan.TL5 = 0 : PlayMan.TL6 = 0 : PlayMan.TL7 = 0 : PlayMan.TL8 = 0 : PlayMan.TL9 = 0 : PlayMan.TL10 = 0
            PlayMan.SpareBool3 = False : PlayMan.AliasChange = False : PlayMan.HasPic = False
            PlayMan.WagerIDinfo = StrDup(20, " ")
        Else
            Rec = CInt(Val(lblID.Text))
            ' The stored record is read again so that fields LoadPlayman does not set keep the
            ' values on disk.
            FileGet(PlayerFileNum, PlayMan, Rec)
            OldAlias = Trim(PlayMan.NickName)
            If PlayMan.IsAteam Then TeamMarks = PlayMan.Street
        End If
        LoadPlayman()
        ' This restores the team's member marks, which LoadPlayman replaced with the street box.
        If PlayMan.IsAteam Then PlayMan.Street = TeamMarks
        ' The version stamp is what RecInDatabase later checks against LongNameFirstRelease.
        If LongName Then PlayMan.NumRec = strIPVersionShort
        FilePut(PlayerFileNum, PlayMan, Rec)
        lblID.Text = Rec : RDCurRecord = Rec

        ' OldAlias is empty after an insert, or when the stored alias was blank. In that case the
        ' alias list gets a 12-character upper-case alias followed by RTFName(2).
        If OldAlias = "" Then
            AlCount += 1
            AlArray(AlCount) = UCase(PlayMan.NickName).PadRight(12, " "c) & UCase(RTFName(2))
            ' HowManyRecordInDatabase only ever grows here.
            If Rec > HowManyRecordInDatabase Then HowManyRecordInDatabase = Rec
            lblDelete.Visible = True : lblDel.Visible = True
            labTeam.Visible = PlayMan.IsAteam : labSingle.Visible = Not PlayMan.IsAteam
            lblMembership.Visible = Not PlayMan.IsAteam
            RTMFT(IIf(PlayMan.IsAteam, PlayMan.Street, ""))
        Else
            ' An edited record is looked up in the grid by its alias before the change.
            UpGridData(OldAlias, PlayMan.IsAteam)
        End If
        ' The picture is saved under the alias now in the box, and both flags are cleared
        ' afterwards.
        If PicUp Or FlagUp Then NewInPic(Trim(txtNickName.Text))
        PicUp = False : FlagUp = False
        lblAliasH.Visible = False
    End Sub

    ''' <summary>
    ''' Imports an older player database (DBfile, PlInfo records) through file number 5. Its
    ''' records go after the last record of player.ipp, so team member numbers move by the same
    ''' amount; an alias already in use is not taken again (that record stays deleted). A skill
    ''' outside 1 to 7 is brought in range and noted in Add Info (e.g. "V2.3SL: 12"). RC holds
    ''' the number of records imported.
    ''' </summary>
    Public Sub OpenFile5(ByVal DBfile As String)
        ' Known is a list of upper-case aliases delimited by "|". Searching it for "|X|" matches
        ' whole aliases only, so "|BOB|ANN|" contains "|ANN|" but not "|AN|".
        Dim Base As Integer, J As Integer, Count As Short = 0, Nick As String, Known As String = "|"
        RC = 0
        OpenFile3()
        ' Base is the last used record number, and imported record J goes to record Base + J.
        Base = NewFindLastRecordNo() - 1
        For J = 1 To Base
            FileGet(PlayerFileNum, PlayM, J)
            ' Only live records (Used = False) add their alias to Known.
            If Not PlayM.Used Then Known &= UCase(Trim(PlayM.NickName)) & "|"
        Next
        FileClose(5)
        FileOpen(5, DBfile, OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(PlayMan))
        J = 0
        ' Every source record is written, deleted ones too, so record positions keep the same Base
        ' offset that the member numbers are shifted by.
        Do While Not EOF(5)
            J += 1
            FileGet(5, PlayM, J)
            Nick = UCase(Trim(PlayM.NickName))
            If Not PlayM.Used Then
                ' A blank or duplicate alias marks the record deleted, but it is still written.
                If Nick = "" Or InStr(Known, "|" & Nick & "|") > 0 Then
                    PlayM.Used = True
                Else
                    Known &= Nick & "|"
                    ' For example, skill 0 adds " V2.3SL: 0" to Add Info and becomes 1, and skill
                    ' 12 becomes 7.
                    If Not PlayM.IsAteam And (PlayM.Handicap < 1 Or PlayM.Handicap > 7) Then
                        PlayM.AddInfo = Trim(Trim(Mid(PlayM.AddInfo, 1, 70)) & " V2.3SL: " & PlayM.Handicap).PadRight(100)
                        PlayM.Handicap = IIf(PlayM.Handicap < 1, 1, 7)
                    End If
                    LoadTLM()
                    ' Each non-zero member number in PlayMTL is shifted by Base; 0 means no
                    ' member. With Base 40, member 3 becomes 43.
                    For K As Integer = 1 To 10
                        If PlayMTL(K) > 0 Then PlayMTL(K) += Base
                    Next
                    PlayM.TL1 = PlayMTL(1) : PlayM.TL2 = PlayMTL(2) : PlayM.TL3 = PlayMTL(3) : PlayM.TL4 = PlayMTL(4) : PlayM.TL5 = PlayMTL(5)
                    PlayM.TL6 = PlayMTL(6) : PlayM.TL7 = PlayMTL(7) : PlayM.TL8 = PlayMTL(8) : PlayM.TL9 = PlayMTL(9) : PlayM.TL10 = PlayMTL(10)
                    ' Count includes only records accepted as live.
                    Count += 1
                End If
            End If
            ' Every imported record is written as "FREE", so none of them appears held by a
            ' station.
            PlayM.DataBaseID = "FREE"
            FilePut(PlayerFileNum, PlayM, Base + J)
        Loop
        FileClose(5)
        AlCount = 0
        ' The recount uses CheckNames, so the long-name check also covers the imported records.
        HowManyRecordInDatabase = RecInDatabase(False, True)
        RefreshGrid("", False, False)
        ' RC returns the number of imported records to the caller.
        RC = Count
    End Sub

    ''' <summary>
    ''' Lists every match of HisAlias in the user's Elo log as HTML\<alias>_EloLog.html and opens
    ''' it; HisElo is his current rating, shown in the heading.
    ''' </summary>
    Private Sub EloCompile(ByVal HisAlias As String, ByVal HisElo As String)
        On Error GoTo ErrorHandler
        Dim LogFile As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim OutFile As String = GamePath & HTMLPath & Trim(HisAlias) & "_EloLog.html"
        Dim t() As String, Rows As String = "", Count As Integer = 0
        HisAlias = Trim(HisAlias)
        If IO.File.Exists(LogFile) Then
            Dim Lines() As String = IO.File.ReadAllLines(LogFile)
            For i As Integer = 1 To Lines.Length - 1 '   line 0 is the header
                t = Split(Lines(i), ",")
                ' Lines with 20 or fewer fields are skipped. Field 3 is the winner's alias and
                ' field 10 the loser's, and a match is listed when either one equals HisAlias.
                If t.Length > 20 AndAlso (Trim(t(3)) = HisAlias Or Trim(t(10)) = HisAlias) Then
                    Count += 1
                    ' A field 16 of 0 is shown as "BY FORFEIT". A value below 1 gives "-- to --";
                    ' otherwise the result reads like "7 to 4" from fields 16 and 17.
                    Rows &= "<TR><TD>" & MakeDate(CInt(Val(Mid(t(0), 1, 4))), True) & "</TD><TD>" & t(1) & "</TD><TD>" & t(2) & " (" & t(3) & ")</TD><TD align='center'>" & t(4) & "</TD><TD>" & IIf(Val(t(16)) = 0, "BY FORFEIT", "DEFEATED") & "</TD><TD>" & t(9) & " (" & t(10) & ")</TD><TD align='center'>" & t(11) & "</TD><TD align='center'>" & IIf(Val(t(16)) < 1, "-- to --", t(16) & " to " & t(17)) & "</TD><TD>" & t(18) & "</TD><TD>" & t(19) & "</TD><TD>" & t(20) & "</TD></TR>" & vbCrLf
                End If
            Next
        End If
        ' When the log is missing or has no matching rows, no HTML is written.
        If Count = 0 Then
            RC = MsgBox("No match of " & HisAlias & " in the Elo-Log yet.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' The output file is overwritten on each call.
        IO.File.WriteAllText(OutFile, "<HTML><HEAD><meta http-equiv='cache-control' content='no-cache'></HEAD><BODY><TABLE BORDER=1 CELLPADDING=2 align='center'>" & vbCrLf &
            "<TR bgcolor='#C6DEF4'><TD colspan=11 align='center'>" & HisAlias & " (Elo " & Trim(HisElo.Replace(NewEloChar, "")) & ") / " & Count & " match(es) / Log: " & SessionUser & "</TD></TR>" & vbCrLf &
            "<TR bgcolor='#C6DEF4'><TD>Match Date</TD><TD>Race</TD><TD>Winner</TD><TD>Elo</TD><TD></TD><TD>Loser</TD><TD>Elo</TD><TD>Results</TD><TD>Game</TD><TD>Hall</TD><TD>Tour</TD></TR>" & vbCrLf &
            Rows & "</TABLE></BODY></HTML>")
        ' The page is opened with the program associated with HTML files.
        RunShellExecute("open", OutFile, 0, 0, SW_SHOWNORMAL)
        Exit Sub
ErrorHandler:
        ' Without Resume, an error ends the method after the notice.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnGetPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetPic.Click
        Dim fname As String

        ' A user who is not logged in is offered the subscription page when SetStringVal is False.
        ' Otherwise the user is offered membership validation, and the method goes on only if
        ' UserFileLogged is True after ShowMemberForm.
        If Not UserFileLogged Then
            If SetStringVal = False Then
                RC = CShort(MsgBox("The player's picture is only available with an active membership." & vbNewLine & vbNewLine & "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName))
                If RC = vbNo Then Exit Sub
                Call ReachMem()
                Exit Sub
            End If
            RC = CShort(MsgBox("Player's picture available with active membership only.  Would you like to validate your membership?", MsgBoxStyle.YesNo, GameName))
            If RC = vbNo Then Exit Sub
            ShowMemberForm()
            picLine.Visible = UserFileLogged
            If UserFileLogged = False Then Exit Sub
            If Setting.LearnFlag(30) = True Then GetUserDataStatus(False)
        End If
        ' PicUp makes UpdateRec save the picture under the player's alias.
        PicUp = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Filter = "Image Files *.bmp *.gif *.jpg *.jpeg *.png|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            fname = OpenFileDialog1.FileName
            If fname Is Nothing Then Exit Sub

            Try
                Dim bm As Bitmap
                ' Copying inside the Using blocks releases the file, so the copy in bm is the only
                ' bitmap kept.
                Using fStream As New System.IO.FileStream(fname, IO.FileMode.Open, IO.FileAccess.Read) 'Load file to file stream
                    Using srcBm As New Bitmap(fStream)   'Read file stream to bitmap for actual size
                        bm = New Bitmap(srcBm)
                    End Using
                End Using
                CropBitmap.Image = bm

                lblPicSize.Text = "2000"
                btnCrop.Enabled = True
                btnUpdate.Enabled = True
                ' ResizeMe fits the loaded image into picPLay.
                Call ResizeMe()
            Catch exp As Exception
                RC = CShort(MsgBox("No able to load image.  Please ensure this image is a valid format." & vbNewLine & vbNewLine & "(*.bmp;*.gif;*.jpg;*.jpeg;*.png)", MsgBoxStyle.OkOnly, GameName))
                PicUp = False
            End Try
        End If

    End Sub
    Private Sub ResizeMe()
        Try

            Dim dhor As Double
            Dim dver As Double
            Dim dble As Double

            ' The crop box is given the loaded image's own size (under Mono a hidden AutoSize box keeps
            ' its own), so the ratios and the new bitmap both follow the image's pixel size.
            CropBitmap.Size = CropBitmap.Image.Size
            ' Each ratio is the display size divided by the image size. When both ratios are above
            ' 1, the image is smaller than picPLay on both sides and is enlarged by ZoomMe.
            dhor = picPLay.Width / CropBitmap.Width
            dver = picPLay.Height / CropBitmap.Height
            If dhor > 1 And dver > 1 Then
                'Zoom this picture, not to be resize
                Call ZoomMe()
                Exit Sub
            End If
            ' The smaller ratio is used so the whole image fits. For example, picPLay 200x250 and
            ' image 400x300 give 0.5 and 0.833, so the result is 200x150.
            If dhor = dver Then
                dble = dhor
            ElseIf dhor < dver Then
                dble = dhor
            Else
                dble = dver
            End If
            ' CropBitmap keeps the full-size image, and picPLay shows only the scaled copy.
            bm_source = CType(CropBitmap.Image, Bitmap)
            bm_dest = New Bitmap(CInt(bm_source.Width * dble), CInt(bm_source.Height * dble))
            Dim gr_dest As Graphics = Graphics.FromImage(bm_dest)
            gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            gr_dest.Dispose()
            Me.picPLay.Image = bm_dest
            tempCnt = True
        Catch ex As Exception
            RC = CShort(MsgBox(ex.ToString, MsgBoxStyle.OkOnly, GameName))
        End Try



    End Sub
    Private Sub ZoomMe()
        Try

            Dim dhor As Double
            Dim dver As Double
            Dim dble As Double
            Dim bm_d As Bitmap
            Dim aa As New PictureBox

            ' The scale uses the same smaller-ratio rule, here above 1. For example, picPLay
            ' 200x250 and image 100x80 give 2 and 3.125, so the result is 200x160.
            dhor = Me.picPLay.Width / CropBitmap.Width
            dver = Me.picPLay.Height / CropBitmap.Height
            If dhor = dver Then
                dble = dhor
            ElseIf dhor < dver Then
                dble = dhor
            Else
                dble = dver
            End If
            bm_source = New Bitmap(CropBitmap.Image)
            bm_dest = New Bitmap(CInt(bm_source.Width * dble), CInt(bm_source.Height * dble))
            Dim gr_dest As Graphics = Graphics.FromImage(bm_dest)
            gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            gr_dest.Dispose()
            Me.picPLay.Image = bm_dest
            ' Unlike ResizeMe, the enlarged copy also replaces CropBitmap's image.
            Me.CropBitmap.Image = Me.picPLay.Image
        Catch ex As Exception
            RC = CShort(MsgBox(ex.ToString, MsgBoxStyle.OkOnly, GameName))
        End Try


    End Sub

End Class
