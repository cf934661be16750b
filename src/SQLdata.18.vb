' Handles deleting player records and managing team membership on a player form, reading and
' writing fixed-length records in the random-access file player.ipp through numbered file handles.
' Deletion first scans every team record for the current ID, then marks the record unused and
' frees its alias slot. Team editing opens a member window tied to TeamEdit, whose member list
' comes from the ten TL slot fields plus flag characters in the Street field. TeamStr builds the
' same member list as indented text or HTML rows for reports, and shares file number 4 and the
' PlayM buffer with the other team routines.
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports FluentFTP

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Private Sub lblDelete_Click(sender As Object, e As EventArgs) Handles lblDelete.Click
        ' When lblDel is disabled, deletion is refused outright with an explanation and nothing is
        ' read or written.
        If Not lblDel.Enabled Then
            RC = MsgBox("From the moment you are sharing a database Master-Copy online, records can no longer be deleted unless they are flagged as ""Temporary"" when entered.  This is required since a record may be in use by another user from the same account.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        If PanCard.Visible Then Call CloseCard()
        panSet.Visible = False
        Application.DoEvents()
        Dim TheseTeams As String = ""
        Cursor = Cursors.WaitCursor
        FileClose(4)
        ' File 4 is reopened fresh with a record length of Len(PlayM), so each FileGet reads one
        ' whole player record in sequence.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        Try
            ' Any read error ends the scan quietly, and whatever teams were found so far are still
            ' reported.
            Do Until EOF(4)
                FileGet(4, PlayM) 'Index is record number
                ' Only live team records are checked, and a team's TL slots end at the first zero.
                ' If the current ID appears in slot 3 of a team, that team's name is added to
                ' TheseTeams and the scan moves on to the next record.
                If Not PlayM.Used Then
                    If PlayM.IsAteam Then
                        Call LoadTLM()
                        For j As Integer = 1 To 10
                            If PlayMTL(j) = 0 Then Exit For
                            If PlayMTL(j) = Val(lblID.Text) Then
                                TheseTeams &= "-" & BTN(PlayM.FullName) & vbCrLf
                                Exit For
                            End If
                        Next
                    End If
                End If
            Loop
        Catch ex As Exception
        End Try
        FileClose(4)
        Cursor = Cursors.Default

        If TheseTeams <> "" Then
            RC = MsgBox(Trim(PlayMan.NickName) & " cannot be deleted until it is removed from the following team..." & vbCrLf & vbCrLf & TheseTeams, MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        If picCard.Visible Then
            RC = MsgBox("-Never delete a record with a participation record in any of your events.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        RC = MsgBox("Are you sure you want to completely delete this record?" & vbCrLf & vbCrLf & "-Aliases are the key-identifier for player's record and history." & vbCrLf & "-Never delete a regular record with a participation in ANY of your events, completed or not." & vbCrLf & "-Never delete a temporary record in used in any ONGOING event." & vbCrLf & "-You should only delete records with ZERO activity, either for cleanup purposes, or to make an alias change prior to recording any activity.", MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.No Then Exit Sub
        ' Setting Used to True is the deletion mark that the scan above skips. It is written to
        ' file 3, which must already be open on the player records, and it is reset in memory
        ' afterwards so the buffer does not keep it.
        PlayMan.Used = True
        Dim Rec As Short = Val(lblID.Text)
        FilePut(3, PlayMan, Rec)
        Dim M As Short, Nick As String
        ' AlArray entries begin with the uppercased nickname padded to 12 characters. The first
        ' match is replaced by a GUEST placeholder; for example, M = 7 gives "GUEST       GUEST7".
        Nick = Trim(UCase(PlayMan.NickName)).PadRight(12)
        For M = 1 To AlCount
            If Nick = Mid(AlArray(M), 1, 12) Then
                AlArray(M) = UCase("GUEST").PadRight(12) & "GUEST" & M
                Exit For
            End If
        Next
        PlayMan.Used = False
        Call ClearRec(False)
        Call DisableView()
        Call RefreshGrid("", False, False)

    End Sub

    Private Sub LblDel_Click(sender As Object, e As EventArgs) Handles lblDel.Click
        Call lblDelete_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Walks the folder tree depth-first using an explicit stack instead of recursion, collecting
    ''' every *.tmn file path. A folder that throws, such as one that cannot be accessed, is skipped
    ''' along with its subfolders.
    ''' </summary>
    Private Function GetFilesRecursive(initial As String) As List(Of String)
        Dim result As New List(Of String)
        Dim stack As New Stack(Of String)
        stack.Push(initial)
        Do While (stack.Count > 0)
            Dim dir As String = stack.Pop
            Try
                result.AddRange(Directory.GetFiles(dir, "*.tmn"))
                For Each dn As String In Directory.GetDirectories(dir)
                    stack.Push(dn)
                Next
            Catch ex As Exception
            End Try
        Loop
        Return result
    End Function

    Private Sub chkDelete_CheckedChanged(sender As Object, e As EventArgs) Handles chkDelete.CheckedChanged
        ' These flags are set while the form is being filled by code, so only user changes enable
        ' the update button.
        If LoadRecord Or LoadForm Or SkipCode Then Exit Sub
        btnUpdate.Enabled = True : PicUp = True
    End Sub

    Private Sub chkTeam_CheckedChanged(sender As Object, e As EventArgs) Handles chkTeam.CheckedChanged
        If chkTeam.Checked Then
            ' Relabelling runs even when SkipCode is set, so the programmatic re-checks below
            ' still keep the captions in step with the box.
            If LongName Then
                Label31.Text = "NOT USED"
                Label2.Text = "Team Name"
                ' Teams use only the name field. For example, first name "Blue" and name "Sharks"
                ' merge into "Blue Sharks", and a result longer than 25 characters is cut to 25,
                ' the nickname is cleared, and the user is asked to check it.
                If txtGivenName.Text <> "" Then
                    RC = MsgBox("Do not use ""First Name"" field for TEAM record.  Correcting...", MsgBoxStyle.OkOnly, GameName)
                    If Trim(txtName.Text) <> "" Then
                        Dim NewTeamName = txtGivenName.Text & " " & Trim(txtName.Text)
                        If Len(NewTeamName) > 25 Then
                            NewTeamName = Mid(NewTeamName, 1, 25)
                            txtNickName.Text = ""
                            txtName.Text = NewTeamName
                            txtName.Focus()
                            RC = MsgBox("Team name cannot exceed 25 characters, please verify your entry...", MsgBoxStyle.OkOnly, GameName)
                        Else
                            txtName.Text = NewTeamName
                        End If
                    Else
                        txtName.Text = txtGivenName.Text
                    End If
                    txtGivenName.Text = ""
                End If
            Else
                Label2.Text = "Name"
                lblOldTopName.Text = "(Team Name)"
            End If
            labSingle.Visible = False
        Else
            labTeam.Visible = False
            If LongName Then
                Label31.Text = "First Name"
                Label2.Text = "Last Name"
            Else
                lblOldTopName.Text = "(First Name  Last Name)"
                Label2.Text = "Name"
            End If

        End If
        If SkipCode Or LoadRecord Then Exit Sub

        ' The pattern of raising SkipCode, reverting Checked and lowering it again lets the
        ' re-entrant CheckedChanged call update only the labels and return before any of the logic
        ' below.
        If chkTeam.Checked And picMember.Visible Then
            SkipCode = True
            chkTeam.Checked = False
            SkipCode = False
            RC = MsgBox("You must close the current team window prior to creating a new team record.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        btnUpdate.Enabled = True

        If chkTeam.Checked Then
            chkTemp.Checked = False
            PictureBox6.Visible = False
            chkTemp.Visible = False
        Else
            PictureBox6.Visible = True
            chkTemp.Visible = True
        End If
        ' While a new entry is being added (the button reads "Cancel"), only radMix is toggled and
        ' no confirmation is asked for.
        If btnNew.Text = "Cancel" Then
            If chkTeam.Checked Then
                radMix.Enabled = True : radMix.TabStop = True
            Else
                radMix.Enabled = False
                radMix.Checked = False

            End If
            Exit Sub
        End If
        If chkTeam.Checked Then
            If btnNew.Text <> "Cancel" AndAlso Not PlayMan.IsAteam Then
                RC = MsgBox("This is an individual record, are you sure you want to change it to a TEAM record.", MsgBoxStyle.YesNo, GameName)
                If RC = MsgBoxResult.No Then
                    SkipCode = True
                    chkTeam.Checked = False
                    SkipCode = False
                    Exit Sub
                End If
            End If
            radMix.Enabled = True : radMix.TabStop = True
            radMale.Checked = False
            radFemale.Checked = False
            radMix.Checked = False
        Else

            ' A team can become an individual again only when all ten member slots are zero;
            ' otherwise the box is forced back on.
            Call LoadTLMan()
            For i As Integer = 1 To 10
                If PlayManTL(i) > 0 Then
                    RC = MsgBox("Please remove all team members prior to unchecking this option.", MsgBoxStyle.OkOnly, GameName)
                    SkipCode = True
                    chkTeam.Checked = True
                    SkipCode = False
                    Exit Sub
                End If
            Next
            If btnNew.Text = "Cancel" Then
                radMale.Checked = False
                radFemale.Checked = False
                radMix.Checked = False
            Else
                ' The gender buttons are restored from the saved record; a mixed record leaves all
                ' three cleared, because radMix is disabled for individuals.
                If PlayMan.Male Then
                    radMale.Checked = True
                ElseIf PlayMan.Female Then
                    radFemale.Checked = True
                ElseIf PlayMan.Mixed Then
                    radMale.Checked = False : radFemale.Checked = False : radMix.Checked = False
                End If
            End If
            radMix.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the team member window. The first call records the current ID in TeamEdit and opens
    ''' the window; the next call closes it and releases the team record.
    ''' </summary>
    Private Sub Member()
        'NOTE - PlayMan is current in both Add and Edit modes
        picGuard.Focus()
        If Not picMember.Visible Then
            TeamEdit = Val(lblID.Text)
            Call UpdateTeamWindow()
            Exit Sub
        End If
        picMember.Visible = False
        If btnNew.Text = "New Entry" Then cmdRegister.Enabled = True

        ' If the record on screen is the team being edited, it is reloaded so the form reflects
        ' the member changes.
        If Val(lblID.Text) = TeamEdit Then Call GetIt(Val(lblID.Text))
        If Not SkipCheckBase Then
            FileGet(3, PlayM, TeamEdit)
            ' The team record is released by setting DataBaseID to "FREE", unless its ID starts
            ' with "*" and differs from MyComp. It is released only when the screen has since
            ' moved to another record.
            If Not (Mid(Trim(PlayM.DataBaseID), 1, 1) = "*" And Trim(PlayM.DataBaseID) <> Trim(MyComp)) Then
                If Val(lblID.Text) <> TeamEdit Then
                    PlayM.DataBaseID = "FREE"
                    FilePut(3, PlayM, TeamEdit)
                    Call RTMFT("")
                End If
            End If
        End If

        ' -1 marks that no team window is open.
        TeamEdit = -1
        If PlayMan.IsAteam And Val(lblID.Text) > 0 Then
            lblMembership.Visible = False
        Else
            lblMembership.Visible = True
        End If
    End Sub

    Private Sub UpdateTeamWindow()
        ' LC stays at its default colour if no gender button is checked.
        Dim LC As Color
        lblTeamEdit.Text = TeamEdit
        If radMale.Checked Then
            LC = Color.DeepSkyBlue
            lblSexy.Text = "Male only"
        ElseIf radFemale.Checked Then
            LC = Color.DeepPink
            lblSexy.Text = "Female only"
        ElseIf radMix.Checked Then
            LC = Color.Gold
            lblSexy.Text = "Mixed team"
        End If
        lblTeam.ForeColor = LC
        lblAlias.ForeColor = LC

        picMember.Visible = True
        cmdRegister.Enabled = True
        Call LoadMember()
        lblAdd.Visible = False
        ' lblAdd is shown only when the current record is an individual whose gender fits the
        ' team. A mixed team accepts anyone whose record is not itself flagged Mixed.
        If Not chkTeam.Checked Then
            Select Case lblSexy.Text
                Case "Mixed team"
                    If PlayMan.Mixed Then lblAdd.Visible = False Else lblAdd.Visible = True
                Case "Male only"
                    If PlayMan.Male Then lblAdd.Visible = True
                Case "Female only"
                    If PlayMan.Female Then lblAdd.Visible = True
            End Select
        End If
        If list4.SelectedIndex > -1 Then lblRem.Visible = True Else lblRem.Visible = False
    End Sub


    ''' <summary>
    ''' Copies the ten TL fields of PlayMan into the 1-based PlayManTL array so they can be looped
    ''' over; a zero marks the end of the list.
    ''' </summary>
    Private Sub LoadTLMan()
        PlayManTL(1) = PlayMan.TL1
        PlayManTL(2) = PlayMan.TL2
        PlayManTL(3) = PlayMan.TL3
        PlayManTL(4) = PlayMan.TL4
        PlayManTL(5) = PlayMan.TL5
        PlayManTL(6) = PlayMan.TL6
        PlayManTL(7) = PlayMan.TL7
        PlayManTL(8) = PlayMan.TL8
        PlayManTL(9) = PlayMan.TL9
        PlayManTL(10) = PlayMan.TL10
    End Sub

    ''' <summary>
    ''' Same as LoadTLMan, but for the PlayM buffer, filling PlayMTL.
    ''' </summary>
    Private Sub LoadTLM()
        PlayMTL(1) = PlayM.TL1
        PlayMTL(2) = PlayM.TL2
        PlayMTL(3) = PlayM.TL3
        PlayMTL(4) = PlayM.TL4
        PlayMTL(5) = PlayM.TL5
        PlayMTL(6) = PlayM.TL6
        PlayMTL(7) = PlayM.TL7
        PlayMTL(8) = PlayM.TL8
        PlayMTL(9) = PlayM.TL9
        PlayMTL(10) = PlayM.TL10
    End Sub


    ''' <summary>
    ''' Builds the member list for the team entry at position Mseq of the tournament. Output is
    ''' either fixed-width text lines indented 40 spaces or, when ToHT is set, HTML table rows
    ''' spanning SpanCol columns. PlayM is reused for each member, so afterwards it holds the last
    ''' member that was read. LeaveOpen keeps file 4 open for the caller on every return path.
    ''' </summary>
    Public Function TeamStr(ByVal Mseq As Short, Optional ByVal ToHT As Boolean = False, Optional ByVal SpanCol As Short = 5, Optional LeaveOpen As Boolean = False) As String
        'Returns a string containing team members, delimited by vbcrlf
        '(To be used with fixed font only)
        'Stat Gen only: "." shows at the end of the last member of team

        On Error GoTo Ohnooo
        Dim TS As String = "", EndLine As Char = ".", Actual As String = vbCrLf, i As Short, mype As String
        Dim AddTxt As String = "", CalcRando As String, srec As Integer

        If ToHT Then
            For i = 1 To 10
                TeamArray(i) = ""
            Next
        End If
        FileClose(4)
        'NOTE WELL: Team rec file is File #4 in RT (Retrieve Team Mate)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        ' Both guards return the same error line: one when the stored record number is past the
        ' end of the database, the other when the record found there no longer carries the
        ' tournament's nickname.
        If Tour.TPlayNameMainID(Mseq) > HowManyRecordInDatabase Then
            If Not LeaveOpen Then FileClose(4)
            Return StrDup(40, " ") & "* Not able to retrieve team member from database in " & GamePath & DataPath & "player.ipp" & vbCrLf
        End If
        FileGet(4, PlayM, Tour.TPlayNameMainID(Mseq))
        If Trim(PlayM.NickName) <> Tour.TPlayName(Mseq) Then
            If Not LeaveOpen Then FileClose(4)
            Return StrDup(40, " ") & "* Not able to retrieve team member from database in " & GamePath & DataPath & "player.ipp" & vbCrLf
        End If

        If ToHT Then
            AddTxt = Trim(Mid(PlayM.AddInfo, 1, 70))
            If AddTxt <> "" Then
                Actual &= "<TR><TD align='left' nowrap colspan = " & SpanCol & "><font size='1'>" & "OTHER INFO: " & AddTxt & "</FONT></TD></TR>" & vbCrLf
            End If
        End If
        ' The first ten characters of Street act as flags for slots 1 to 10. Only slots flagged
        ' "/" or "\" are listed, so a filled slot without a flag is skipped.
        mype = PlayM.Street
        Call LoadTLM()
        For i = 1 To 10
            If PlayMTL(i) = 0 Then Exit For
            If Mid(mype, i, 1) = "/" Or Mid(mype, i, 1) = "\" Then
                FileGet(4, PlayM, PlayMTL(i))
                If RTFName(1, False) <> "Removed by manager" Then srec += 1
                CalcRando = "N/A"
                ' The rating column follows TcalcRando, except that Tsingle 5 with scoring system
                ' 1 always uses the last handicap factor. A zero value shows as "N/A".
                Select Case IIf((Tour.Tsingle = 5) And (TourRR.TScoringSystem = 1), 3, Tour.TcalcRando)
                    Case 1 : CalcRando = IIf(PlayM.Handicap = 0, "N/A", WRating(PlayM.Handicap))
                    Case 2 : CalcRando = IIf(Val(Trim(Mid(PlayM.Last25match, 6, 5))) = 0, "N/A", WRating(Val(Trim(Mid(PlayM.Last25match, 6, 5)))))
                    Case 3 : CalcRando = IIf(PlayM.LastHandiFactor = 0, "N/A", PlayM.LastHandiFactor)
                    Case 4 : CalcRando = IIf(Val(Trim(Mid(PlayM.Last25match, 1, 5))) = 0, "N/A", Val(Trim(Mid(PlayM.Last25match, 1, 5))))
                End Select
                If ToHT Then
                    Actual &= "<TR><TD align='center' nowrap colspan = " & SpanCol & "><font size='1'>" & Trim(PlayM.NickName).PadRight(12) & " (" & RTFName(1, False) & ") " & Pool.RTskillVar(True) & ":" & CalcRando & "</FONT></TD></TR>" & vbCrLf
                Else
                    ' In text mode, "." ends the last member line, either when the next slot is
                    ' zero or at slot 10. Earlier lines get Chr(0) instead.
                    If i < 10 Then
                        If PlayMTL(i + 1) = 0 Then
                            EndLine = "."
                        Else
                            EndLine = Chr(0)
                        End If
                    ElseIf i = 10 Then
                        EndLine = "."
                    End If
                    Actual &= StrDup(40, " ") & "* " & RTleagueC(PlayM.spareLong).PadLeft(3) & "   " & Trim(PlayM.NickName).PadRight(12) & " (" & RTFName(1, False) & ") " & Pool.RTskillVar(True) & ":" & CalcRando & EndLine & vbCrLf
                End If
            End If
        Next i
        If Not LeaveOpen Then FileClose(4)
        ' Normal exit, so execution never falls into the error handler below.
        Return Actual & vbCrLf
Ohnooo:
        If Not LeaveOpen Then FileClose(4)
        Return "        * Error retrieving team member" & vbCrLf

    End Function

    ''' <summary>
    ''' Fills list4 for the team window from the team record numbered in lblTeamEdit. It also sets
    ''' TeamGender to 0 for male, 1 for female and 2 for mixed.
    ''' </summary>
    Private Sub LoadMember() 'TeamEdit has current team record pointer
        Dim TempstrX As String, i As Short, MemberCount As Integer = 0
        list4.Items.Clear()
        lblMemberCount.Text = "Please Wait..."
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        FileGet(4, PlayM, Val(lblTeamEdit.Text))
        lblTeam.Text = BTN(PlayM.FullName)
        lblAlias.Text = PlayM.NickName
        TempstrX = PlayM.Street
        If PlayM.Male Then
            TeamGender = 0
        ElseIf PlayM.Female Then
            TeamGender = 1
        ElseIf PlayM.Mixed Then
            TeamGender = 2
        End If
        Call LoadTLM()
        For i = 1 To 10
            If PlayMTL(i) = 0 Then Exit For
            If Mid(TempstrX, i, 1) = "/" Or Mid(TempstrX, i, 1) = "\" Then
                FileGet(4, PlayM, PlayMTL(i))
                If RTFName(1, False) <> "Removed by manager" Then MemberCount += 1
                ' Each list row is the 12-character nickname, "/" for male or "\" otherwise, the
                ' 4-digit record number, M or F, and the name limited to 25 characters. For
                ' example, male ACE at record 37 gives "ACE         /0037 M " followed by the
                ' name.
                list4.Items.Add(Trim(PlayM.NickName).PadRight(12) & IIf(PlayM.Male, "/", "\") & Format(PlayMTL(i), "0000") & " " & IIf(PlayM.Male = True, "M ", "F ") & Make25Max(RTFName(1, False), 25, False))
            End If
        Next i

        FileClose(4)
        ' Ten rows fill every TL slot, so adding is hidden.
        If list4.Items.Count >= 10 Then lblAdd.Visible = False
        If list4.SelectedIndex > -1 Then
            lblLoadMrec.Visible = True
            lblRem.Visible = True
        Else
            lblLoadMrec.Visible = False
            lblRem.Visible = False
        End If
        ' The count leaves out members whose name reads "Removed by manager", although those
        ' members are still listed.
        lblMemberCount.Text = MemberCount & IIf(MemberCount > 1, " members", " member")

    End Sub

End Class
