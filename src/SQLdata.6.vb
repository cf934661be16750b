' Keeps the local player file of fixed-length random-access records behind this form: it checks
' aliases against the in-memory alias table AlArray, refreshes grid rows after edits, and runs a
' cleanup tool that counts null, deleted and temporary records. That tool can flag temporary
' records as deleted and then compact the file. Compaction copies live players into a scratch file
' and rewrites each team's member pointers to the new record numbers. It then appends the teams,
' and swaps the scratch file in after backing up the original. Every routine shares the PlayMan
' buffer, the open PlayerFileNum and the record counters, so each read overwrites PlayMan and
' moves the file position. Closing the form saves its position, lets a pending new record or
' unsaved edit cancel the close, then releases the record and hands focus back.
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when the alias is free, leaving the message for the caller in UniString;
    ''' FullNameIssue is set only when the user declines over a duplicate full name. The error
    ''' handler reports the error and resumes at the next statement, so the function can still
    ''' return True.
    ''' </summary>
    Private Function AliasOK(Optional CheckFullName As Boolean = False) As Boolean
        On Error GoTo ErrorHandler
        FullNameIssue = False
        Dim I As Short
        AliasOK = True
        Dim TheSame As Boolean = False
        Dim DownString As String
        Dim DownFull As String
        Me.Cursor = Cursors.WaitCursor
        ' Each AlArray entry holds the upper-case alias padded to 12 characters, then the
        ' upper-case full name from position 13 on. Padding the typed alias the same way lets one
        ' string compare match the key, e.g. "bob" becomes "BOB" plus nine spaces.
        DownString = Trim(UCase(txtNickName.Text)).PadRight(12, " ")
        DownFull = UCase(RTFulltxtName())
        For I = 1 To AlCount
            If DownString = Mid(AlArray(I), 1, 12) Then
                UniString = "Alias " & QT & Trim(txtNickName.Text) & QT & " is already taken by one of your player (or team).  Please try a different Alias."
                AliasOK = False
                GoTo Out
            ElseIf CheckFullName Then
                If DownFull = Mid(AlArray(I), 13) Then
                    RC = MsgBox("Full Name " & QT & DownFull & QT & " is already in use.  Please ensure they are not the same person (different city and/or state) to avoid Fargorate submission confusion." & vbCrLf & vbCrLf & "Continue creating new record?", vbYesNo, gamename)
                    If RC = vbNo Then
                        AliasOK = False
                        FullNameIssue = True
                        GoTo Out
                    Else
                        ' After one Yes the full-name check is switched off, so the user is asked
                        ' at most once even if several entries share that name.
                        CheckFullName = False
                    End If
                End If
            End If
        Next
        TheSame = True
        If TheSame Then
            UniString = "Alias " & QT & Trim(txtNickName.Text) & QT & " is available"
        Else
            UniString = "Alias " & QT & Trim(txtNickName.Text) & QT & " SEEMS available but will be checked again when/if this player's record is moved online when a valid " & PubWebName & " connection exist."
        End If
Out:
        Me.Cursor = Cursors.Default
        Exit Function
ErrorHandler:  ' Error-handling routine.
        ErrorNotice(Err.Number, "AliasCheck")
        Resume Next
    End Function

    ''' <summary>
    ''' Counts up from record 1, seeking to each number until EOF reports the end of the file. Error
    ''' 5 from Seek jumps back to the loop test instead of ending the count. Any other error returns
    ''' the number reached so far.
    ''' </summary>
    Private Function NewFindLastRecordNo() As Integer
        On Error GoTo ErrorHandler

        NewFindLastRecordNo = 1
        Seek(PlayerFileNum, 1)
SeekNext:
        Do While Not EOF(PlayerFileNum)
            NewFindLastRecordNo = NewFindLastRecordNo + 1
            Seek(PlayerFileNum, NewFindLastRecordNo)
        Loop
        Exit Function
ErrorHandler:  ' Error-handling routine.  
        If Err.Number = 5 Then
            Resume SeekNext
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Updates only the first grid row whose alias (column 2) matches BudView, ignoring case, and
    ''' copies the form's fields into it. Team rows take the name from PlayMan and get a blank
    ''' address.
    ''' </summary>
    Private Sub UpGridData(ByVal BudView As String, Optional IsTeam As Boolean = False)
        Dim J As Short
        For J = 0 To SDGV.RowCount - 1
            If UCase(SDGV.Rows(J).Cells(2).Value) = UCase(BudView) Then
                SDGV.Rows(J).Cells(1).Value = IIf(IsTeam, PlayMan.FullName, RTFName(2, False)) 'Name
                SDGV.Rows(J).Cells(2).Value = Trim(txtNickName.Text) 'NK
                SDGV.Rows(J).Cells(3).Value = IIf(IsTeam, "", Trim(txtStreet.Text)) 'AD
                SDGV.Rows(J).Cells(4).Value = Trim(txtCity.Text) 'CT
                SDGV.Rows(J).Cells(5).Value = Trim(txtState.Text) 'ST
                SDGV.Rows(J).Cells(6).Value = Trim(txtGroup.Text) 'GR
                If IsTeam Then
                    ' A mixed team is shown with both the male and the female cell set to True.
                    If radMix.Checked Then
                        SDGV.Rows(J).Cells(7).Value = radMix.Checked 'MALE
                        SDGV.Rows(J).Cells(8).Value = radMix.Checked 'FEMALE
                    Else
                        SDGV.Rows(J).Cells(7).Value = radMale.Checked 'MALE
                        SDGV.Rows(J).Cells(8).Value = radFemale.Checked 'FEMALE
                    End If
                Else
                    SDGV.Rows(J).Cells(7).Value = radMale.Checked 'MALE
                    SDGV.Rows(J).Cells(8).Value = radFemale.Checked 'FEMALE
                End If
                Exit Sub
            End If
        Next
    End Sub

    Private Sub labSet3_Click(sender As Object, e As EventArgs) Handles labSet3.Click, labSet3Icon.Click
        If Pool.TourON Or Pool.TourSim Then
            RC = MsgBox("You cannot access this utility while a tournament is open.", vbOKOnly, gamename)
            Exit Sub
        End If
        CountNull = 0
        CountTemp = 0
        CountUnused = 0
        If PanCard.Visible Then CloseCard()
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Seek(PlayerFileNum, 1)
        Dim ExtendMe As Short = 0
        Do While Not EOF(PlayerFileNum)
            ExtendMe += 1
            FileGet(PlayerFileNum, PlayMan, ExtendMe)
            ' The branch order decides the category: an unflagged record with a blank or all-null
            ' alias counts as NULL. A record whose Used flag is set counts as a deleted, unused
            ' record. Otherwise SpareBool1 marks a temporary record.
            If Not PlayMan.Used And (Trim(PlayMan.NickName) = "" Or PlayMan.NickName = StrDup(12, vbNullChar)) Then
                CountNull += 1
            ElseIf PlayMan.Used Then
                CountUnused += 1
            ElseIf PlayMan.SpareBool1 Then
                CountTemp += 1
            End If
        Loop
        If CountTemp > 0 Then
            RC = MsgBox("You currently have " & CountTemp & " records marked as temporary." & "  Would you like to delete them?", vbYesNo, gamename)
            If RC = vbYes Then
                ' FlagTempOut adds every record it deletes to CountUnused, so those records count
                ' toward the 50-record compaction threshold checked below.
                FlagTempOut()
            End If
        Else
            RC = MsgBox("You currently have 0 temporary record in your database.", vbOKOnly, gamename)
        End If
        If CountNull > 0 Then
            RC = MsgBox("You currently have " & CountNull & " NULL record(s) in your database that needs to be removed.  Proceed with Database cleanup?" & vbCrLf & vbCrLf & "(This may take a minute or 2 depending on the size of your database)", vbYesNo, gamename)
            If RC = vbYes Then
                CompactLocal()
                HowManyRecordInDatabase = RecInDatabase(False, False)
            End If
        ElseIf CountUnused >= 50 Then
            RC = MsgBox("You currently have " & CountUnused & " unused deleted records, removing them from your database will increase efficiency.  Would you like to cleanup those unused records?" & vbCrLf & vbCrLf & "(This may take a minute or 2 depending on the size of your database)", vbYesNo, gamename)
            If RC = vbYes Then
                CompactLocal()
                HowManyRecordInDatabase = RecInDatabase(False, False)
            End If
        Else
            If CountNull = 0 And CountUnused = 0 Then
                RC = MsgBox("You currently have no NULL record and no unused deleted record in your database, no cleanup required.", vbOKOnly, gamename)
            Else
                RC = MsgBox("You currently have no NULL record, and " & CountUnused & " unused deleted records in your database, a minimum of 50 unused records is required to justify any compacting clean-up.", vbOKOnly, gamename)
            End If
        End If
        panSet.Visible = False
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns each temporary record into a deleted one by setting Used and clearing SpareBool1. It
    ''' writes the record back in place and frees its alias in AlArray, then clears the form and
    ''' reloads the grid.
    ''' </summary>
    Private Sub FlagTempOut()
        Me.Cursor = Cursors.WaitCursor
        Dim FindMe As Integer = 0
        Seek(PlayerFileNum, 1)
        Dim NickNo As String
        Dim ExtendMe As Short = 0
        Try
            Do While Not EOF(PlayerFileNum)
                ExtendMe += 1
                FileGet(PlayerFileNum, PlayMan, ExtendMe)
                If Not PlayMan.Used Then
                    If PlayMan.SpareBool1 Then
                        NickNo = Trim(UCase(PlayMan.NickName)).PadRight(12, " ")
                        For I As Integer = 1 To AlCount
                            If NickNo = Mid(AlArray(I), 1, 12) Then
                                ' Overwrites the alias key with "GUEST" padded to 12 characters,
                                ' followed by "GUEST" and the slot index. The deleted alias no
                                ' longer matches, so it can be taken again.
                                AlArray(I) = UCase("GUEST").PadRight(12, " ") & "GUEST" & I
                                Exit For
                            End If
                        Next
                        PlayMan.Used = True
                        PlayMan.SpareBool1 = False
                        CountUnused += 1
                        FindMe += 1
                        FilePut(PlayerFileNum, PlayMan, ExtendMe)
                    End If
                End If
            Loop
            ClearRec(False)
            DisableView()
            RefreshGrid("", False, False)
            RC = MsgBox(FindMe & " temporary record" & IIf(FindMe > 1, "s were", " was") & " deleted.", vbOKOnly, gamename)
        Catch
            RC = MsgBox("Error deleting temporary record.", vbOKOnly, gamename)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds player.ipp without NULL records or records flagged Used. It first copies the file
    ''' to playerBU.ipp, then writes the kept records into abcdef.ipp, which opens with the same
    ''' record length as PlayMan.
    ''' </summary>
    Private Sub CompactLocal()
        Dim J As Integer
        Dim TeamAddress(1000) As Short
        Const Fil3 As Integer = 12
        Dim TeamCount As Short = 0
        Dim t1 As Integer = 0
        Dim Used As Integer = 0
        Dim NotUsed As Integer = 0
        FileClose(PlayerFileNum)
        'BACK UP ORIGINAL BEFORE PROCEDE
        If IO.File.Exists(GamePath & DataPath & "playerBU.ipp") Then Kill(GamePath & DataPath & "playerBU.ipp")
        FileCopy(GamePath & DataPath & "player.ipp", GamePath & DataPath & "playerBU.ipp")
        OpenFile3()
        FileOpen(Fil3, GamePath & DataPath & "abcdef.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayMan))
        Seek(PlayerFileNum, 1)
        Try
            'find team address
            For J = 1 To HowManyRecordInDatabase
                FileGet(PlayerFileNum, PlayMan, J)
                ' Records with Used set are counted here as removed; none of the later passes copy
                ' them.
                If PlayMan.Used Then
                    Used += 1
                Else
                    If Not PlayMan.Used And PlayMan.IsAteam Then
                        TeamCount += 1
                        If TeamCount >= 1000 Then 'most team possible = 999 so 3 digit code is fit, if more than 999 teams in your file, no need for this version of Seldato.
                            RC = MsgBox("Too many teams, not able to compress.", vbOKOnly, gamename)
                            FileClose(Fil3)
                            Kill(GamePath & DataPath & "abcdef.ipp")
                            Exit Sub
                        End If
                        TeamAddress(TeamCount) = J
                    End If
                End If
            Next
            t1 = 0
            'next copy all players except empty alias not used into the new file, updating team torow numbers
            For J = 1 To HowManyRecordInDatabase
                FileGet(PlayerFileNum, PlayMan, J)
                If Not PlayMan.Used And Not PlayMan.IsAteam Then
                    If Trim(PlayMan.NickName) = "" Or PlayMan.NickName = StrDup(12, vbNullChar) Then
                        NotUsed += 1
                    Else
                        t1 = t1 + 1
                        FilePut(Fil3, PlayMan, t1)
                        Dim K As Integer
                        ' Loading a team into PlayMan is safe here because the player was already
                        ' written above. The team's TL1 to TL10 slots are unpacked into PlayManTL
                        ' by LoadTLMan.
                        For K = 1 To TeamCount
                            FileGet(PlayerFileNum, PlayMan, TeamAddress(K))
                            Dim TorowNo As Short
                            LoadTLMan()
                            For TorowNo = 1 To 10
                                ' Example: a player moved from record 7 to new record 3 changes a
                                ' team's TL4 from 7 to 3. The team is written back into the old
                                ' file, so the third pass copies the updated list.
                                If PlayManTL(TorowNo) = J Then
                                    PlayManTL(TorowNo) = t1
                                    PlayMan.TL1 = PlayManTL(1)
                                    PlayMan.TL2 = PlayManTL(2)
                                    PlayMan.TL3 = PlayManTL(3)
                                    PlayMan.TL4 = PlayManTL(4)
                                    PlayMan.TL5 = PlayManTL(5)
                                    PlayMan.TL6 = PlayManTL(6)
                                    PlayMan.TL7 = PlayManTL(7)
                                    PlayMan.TL8 = PlayManTL(8)
                                    PlayMan.TL9 = PlayManTL(9)
                                    PlayMan.TL10 = PlayManTL(10)
                                    FilePut(PlayerFileNum, PlayMan, TeamAddress(K))
                                End If
                            Next
                        Next
                    End If
                End If
            Next
            ' Third pass: teams go after all players, so their own new numbers never collide with
            ' the player numbers written above.
            For J = 1 To HowManyRecordInDatabase 'Save Team at the end
                FileGet(PlayerFileNum, PlayMan, J)
                If Not PlayMan.Used And PlayMan.IsAteam Then
                    t1 = t1 + 1
                    FilePut(Fil3, PlayMan, t1)
                End If
            Next
            FileClose(PlayerFileNum)
            FileClose(Fil3)
            ' The old file is deleted and the scratch file takes its name only after both files
            ' are closed. The reopen through OpenFile3 then uses the compacted data.
            Kill(GamePath & DataPath & "player.ipp")
            Rename(GamePath & DataPath & "abcdef.ipp", GamePath & DataPath & "player.ipp")
            OpenFile3()
            ClearRec(False)
            DisableView()
            RefreshGrid("", False, False)
            RC = MsgBox(IIf(NotUsed > 0, NotUsed & " NULL record(s) were removed and ", "") & Used & " unused record" & IIf(Used > 1, "s were", " was") & " removed from your database." & vbCrLf & vbCrLf & "(Your original database file has been saved as " & QT & "playerBU.ipp" & QT & ".)", vbOKOnly, gamename)
        Catch
            ' On failure the scratch file is deleted only while player.ipp still exists, so the
            ' data survives in one of the two files; the backup copy stays either way.
            FileClose(Fil3)
            If IO.File.Exists(GamePath & DataPath & "player.ipp") AndAlso IO.File.Exists(GamePath & DataPath & "abcdef.ipp") Then Kill(GamePath & DataPath & "abcdef.ipp")
            RC = MsgBox("Error compacting file", vbOKOnly, gamename)
        End Try
    End Sub

    Private Sub SQLdata_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If PickLate Then ' from pick late system
            Application.DoEvents()
            Me.TopMost = True
            If Not Me.Visible Then
                ColorGrid()
            End If
        End If
        labGoodRegister.Visible = False
        ' The header shows "Tournament Simulation" during a simulation. Otherwise it shows the
        ' upper-case tournament title, or "UNTITLED" when that title is blank, whenever a
        ' tournament is open. With no tournament it shows "No Open Tournament".
        lblSQLhead.Text = IIf(Pool.TourSim, "Tournament Simulation", IIf(Pool.TourON Or IsTourUp(), IIf(Trim(Tour.Tname) = "", "UNTITLED", UCase(Trim(Tour.Tname))), "No Open Tournament"))
        Application.DoEvents()
    End Sub

    Private Sub SQLdata_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        picGuard.Focus()
        Application.DoEvents()
        If Not labGetDatabase.Enabled Then Beep()
        SQLX = Me.Left
        SQLY = Me.Top
        ' While a new record is pending, the button handler runs with CancelClosingFromButNew set.
        ' The form closes only if that handler has reset the flag; otherwise the close is
        ' cancelled and the flag cleared.
        If btnNew.Text = "Cancel" Then
            CancelClosingFromButNew = True
            btnNew_Click(sender, e)
            If CancelClosingFromButNew Then
                CancelClosingFromButNew = False
                e.Cancel = True
                Exit Sub
            End If
        Else
            ' Unsaved changes that NeedToSave reports also cancel the close.
            If NeedToSave() Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        CancelClosingFromButNew = False
        ' SkipCheckBase skips the member and record-unlock steps.
        If Not SkipCheckBase Then
            If picMember.Visible Then Member()
            UnlockRec()
        End If
        If Not PickLate Then ClearRec(False)
        DisableView()
        panSet.Visible = False
        Application.DoEvents()
        AliasCheck = ""
        cmdLate.Visible = False
        cmdReplace.Visible = False
        If TipOn Then DidYou.Dispose()
        UnBlockDatabase()
        Me.Hide()
        Application.DoEvents()
        ' Error 91 (object variable not set) while focusing the tournament form falls back to
        ' focusing Pool. Any other error just ends the handler.
        On Error GoTo ignore
        If IsTourUp() Then
            frmtour.Focus()
        Else
IgnoreIt:
            Pool.Focus()
        End If
        Application.DoEvents()
        Exit Sub
ignore:
        If Err.Number = 91 Then Resume IgnoreIt
    End Sub

    ''' <summary>
    ''' Stops Timer2 and restores the cursors. Only while the form is visible are the settings
    ''' reloaded before ManualReseed is cleared and saved, so the other stored settings are written
    ''' back unchanged.
    ''' </summary>
    Public Sub UnBlockDatabase()
        Timer2.Enabled = False
        SDGV.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
        'SAVE MANUALRESEED
        If Me.Visible Then
            GetSettings(False)
            Setting.ManualReseed = False
            SaveSettings(False)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'Return re-written CreateParams property that sets WS_EX_COMPOSITED Bit
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORing the flag into the base ExStyle keeps every other extended style the form
            ' already has.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class
