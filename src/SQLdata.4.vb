' Covers retrieving the player database backup, taking and releasing the shared online
' Master-Copy, and a few per-player card actions (rating edit, attendance toggle, drag-reordering
' a list). Transfers go over FTPS into GamePath + DataPath, and the shared field DownloadDone
' records the outcome: 1 is success, 0 is nothing found, and above 1 is an error described by
' FTPSdownloadErrmessage. Local file number 3 is closed before player.ipp is copied, zipped or
' overwritten, then reopened through OpenFile3 or Restart3. Ownership of the Master-Copy is
' carried by the server file name: the user name padded to 12 characters, then "00000000" when
' free or the holder's SOFTIDV3 when held.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports FluentFTP
Imports System.Text.RegularExpressions

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each guard shows a message and stops before any transfer, so nothing on the server is
    ''' touched while a tournament is open, while offline, while the shared-database option is on,
    ''' or while the form has unsaved or half-entered data.
    ''' </summary>
    Public Function GetBUdatabase() As Short
        Dim Des As String

        If Pool.TourON Then
            RC = CShort(MsgBox("You cannot access this utility while a tournament is open.", MsgBoxStyle.OkOnly, GameName))
            Exit Function
        End If

        ' The handler is installed after the tournament check, so only errors from here on reach
        ' FailsafeOpen, which disposes the wait form and reopens file 3.
        On Error GoTo FailsafeOpen
        If UserFileLogged = False Then
            RC = CShort(MsgBox("No active membership detected, online backup support N/A.", MsgBoxStyle.OkOnly, GameName))
            Exit Function
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        If Not IsConnectionAvailable() Then
            RC = CShort(MsgBox("No Internet connection detected, operation aborted.", MsgBoxStyle.OkOnly, GameName))
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            GoTo Exiting
        End If

        If Setting.LearnFlag(30) = True Then
            RC = CShort(MsgBox("Your settings indicate that the ""Shared WEB database"" feature is currently in use, in which case your database backup/retrieval is already handled by this feature.  If you are no longer using the feature, go in menu ""Setup""-""Settings and defaults"" and uncheck the option ""Enable Shared WEB Database feature"".", MsgBoxStyle.OkOnly, GameName))
            GoTo Exiting
        End If

        If btnUpdate.Enabled Then
            RC = CShort(MsgBox("Please save any changes, or hit ""Clear Detail"".", MsgBoxStyle.OkOnly, GameName))
            GoTo Exiting
        End If
        If btnNew.Text = "Cancel" Then
            RC = CShort(MsgBox("You must first complete the new entry, or hit ""Cancel"".", MsgBoxStyle.OkOnly, GameName))
            GoTo Exiting
        End If
        If picMember.Visible Then
            RC = CShort(MsgBox("You must first close the ""Team/Member window .", MsgBoxStyle.OkOnly, GameName))
            GoTo Exiting
        End If

        ' The current record is cleared before the download so that no detail from the old
        ' database stays on screen.
        ClearRecord()

        ' This exit comes before frmWait is shown and BusyShuffling is set, so only the cursor
        ' needs restoring here.
        If FluentUp = False Then
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            Exit Function
        End If

        BusyShuffling = True
        frmWait.lblTell.Text = "Verifying Latest Online Backup..."
        frmWait.Show()
        Application.DoEvents()
        ' "XXX" is the sentinel the code compares against to mean no backup was found; it is
        ' preset so that the comparison below has a defined value.
        Des = "XXX"
        Des = FTPSlatestDBbackup(ServerRoot + "/budatabase/", SessionUser)
        If Des <> "XXX" Then
            ' The ID# shown is the first eight characters of RRight(Des, 12), and the date comes
            ' from PassingDate as read after the lookup.
            RC = CShort(MsgBox("The most recent online Player Database backup for your account is dated " & PassingDate.ToString("yyyy-MM-dd") & " from ID# PD" & Mid(RRight(Des, 12), 1, 8) & "." & vbCrLf & vbCrLf &
                               "Continue retrieving?" & vbCrLf & vbCrLf &
                               "To update the latest backup currently available online for your account, cancel this operation and hit ""Backup Database"".  If you are running multiple ID#, run ""Backup Database"" from the ID# that has the most up-to-date player database.",
                               MsgBoxStyle.OkCancel, GameName))
            If RC = MsgBoxResult.Cancel Then GoTo Exiting

            frmWait.lblTell.Text = "Downloading database backup..."
            frmWait.PGB.Value = 0
            frmWait.PGB.Visible = True
            Application.DoEvents()

            ' The backup keeps its server file name locally; only a successful download sets
            ' DownloadDone to 1 and runs OnDownloadComplete.
            If FTPSdownload(ServerRoot + "/budatabase/" + Des, GamePath + DataPath + Des, frmWait.PGB) Then
                DownloadDone = 1
                OnDownloadComplete()
                ' The ELO backup name is "ELO_", the user name padded to 12 characters, SOFTIDV3
                ' and ".zip", so user "bob" gives "ELO_bob" followed by nine spaces and then the
                ' ID. FTPSLastModified is "XXX" when no such file is found, and otherwise its
                ' first ten characters go into the prompt.
                FTPSfileexist(ServerRoot + "/budataelo/" + "ELO_" + Trim(SessionUser).PadRight(12, " "c) + Trim(Str(SOFTIDV3)) + ".zip", True)
                If FTPSLastModified = "XXX" Then GoTo Exiting

                RC = CShort(MsgBox("If this is a new device, it might be a good idea to also retrieve your latest ELO log backup from " & Mid(FTPSLastModified, 1, 10) & ".  Proceed?",
                                   MsgBoxStyle.YesNo, GameName))
                If RC = MsgBoxResult.No Then
                    RC = CShort(MsgBox("You may use menu ""Elo"" to retrieve your latest ELO backup at any time.",
                                   MsgBoxStyle.OkOnly, GameName))
                    GoTo Exiting
                Else
                    Pool.RetrieveEloBU(True)
                    GoTo Exiting
                End If
            End If
        End If

        ' This point is reached only when no backup name was returned or the download failed; when
        ' no name came back, DownloadDone was not set in this call and keeps its earlier value.
        If DownloadDone = 0 Then
            RC = CShort(MsgBox("Cannot locate any online database backup for this account.  Check your Internet connection or contact support@" & PubWebsite & ".", MsgBoxStyle.OkOnly, GameName))
        ElseIf DownloadDone > 1 Then
            RC = CShort(MsgBox(FTPSdownloadErrmessage, MsgBoxStyle.OkOnly, GameName))
        End If

' Every normal path, including Cancel, leaves through here so that BusyShuffling is reset and the
' wait form is disposed.
Exiting:
        BusyShuffling = False
        frmWait.Dispose()
        Me.Cursor = Cursors.Default
        Exit Function
FailsafeOpen:
        frmWait.Dispose()
        Application.DoEvents()
        BusyShuffling = False
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        OpenFile3()
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' FileInfo.Length throws if the file does not exist, so callers must pass an existing path.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim fInfo As New System.IO.FileInfo(MyFilePath)
        Return fInfo.Length
    End Function

    ''' <summary>
    ''' Any drag over the list is accepted as a move; the drop handler decides whether anything
    ''' changes.
    ''' </summary>
    Private Sub List4_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles list4.DragOver

        e.Effect = DragDropEffects.Move

    End Sub

    ''' <summary>
    ''' SkipCode is a one-shot flag: a call that finds it set only clears it and does nothing else.
    ''' </summary>
    Private Sub EditFargo()
        On Error GoTo FailsafeOpen

        If SkipCode Then
            SkipCode = False
            Exit Sub
        End If

        ' When the event has started with TcalcRando 5, which the message calls Fair-Match, and a
        ' base rating is shown, ratings can only be changed from the bracket.
        If Tour.Tstatus > 0 And Tour.TcalcRando = 5 And lblFargoBase.Text <> "N/A" Then
            RC = CShort(MsgBox("This event is in progress using the Fair-Match handicap.  You must select the player from the bracket to modify a rating after the draw.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        ' The card line is copied first, and CardData is cleared and refilled from the Tour arrays
        ' at that line before frmRating.SetDetail is called with it.
        Dim LineServe As Short = PanCardLine
        If FarGOenabled Then
            Pool.ClearCardData()
            CardData.Alias1 = Tour.TPlayName(LineServe)
            CardData.Fname1 = Tour.TPlayFullName(LineServe)
            CardData.Skill1 = Tour.Tskill(LineServe)
            CardData.Sex1 = Tour.Tsex(LineServe)
            CardData.Line1 = LineServe
            CardData.FileID1 = Tour.TPlayNameMainID(LineServe)
            frmRating.SetDetail(False, True, True, (PanCardLine), False, False)
            If Tour.Tstatus = 0 And Tour.Tlisting = 2 Then If IsSigned(Trim(txtNickName.Text), False) = False Then Exit Sub
        End If

        Exit Sub

FailsafeOpen:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Resume Next continues with the statement after the one that failed, so a failed step is
        ' reported but the rest of the method still runs.
        Resume Next
    End Sub

    Private Sub labFargoGray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labFargoGray.Click
        RC = CShort(MsgBox("When an event is open, and the selected player is registered, clicking this field allows you to specify the player's current Fargo-rating in effect for the event." & vbCrLf & vbCrLf & "(If you got here from clicking a Blue-card icon, updates to Fargo Ratings must be done from the calling window.)", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub labCheckedOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labCheckedOut.Click, labCheckedIn.Click
        ' Check-in is refused when Tsingle is 5 and TRaceArr(3, 2) is 0, which the message
        ' describes as repeated-attendance events.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 2) = 0 Then
            RC = CShort(MsgBox("Attendance Check-In is not available for repeated-attendance events (OPEN and Round-Robin)",
                      MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        ' Character 35 of TWagerNote holds the attendance flag, so shorter notes are first trimmed
        ' and padded to 35. A note "abc" becomes "abc" plus 32 spaces; its 35th character is a
        ' space, not "1", so the player counts as checked out and Check-In is offered.
        If Len(Tour.TWagerNote(PanCardLine)) < 35 Then Tour.TWagerNote(PanCardLine) = Trim(Tour.TWagerNote(PanCardLine)).PadRight(35)
        If Mid(Tour.TWagerNote(PanCardLine), 35, 1) = "1" Then
            RC = CShort(MsgBox("Check-Out " & Trim(Tour.TPlayFullName(PanCardLine)) & "?", MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.No Then Exit Sub
            ' Only the first 34 characters are kept before the new flag is appended, so any text
            ' past position 35 is dropped.
            Tour.TWagerNote(PanCardLine) = Mid(Tour.TWagerNote(PanCardLine), 1, 34) & "0"
            labCheckedIn.Visible = False : labCheckedOut.Visible = True
        Else
            RC = CShort(MsgBox("Check-In " & Trim(Tour.TPlayFullName(PanCardLine)) & "?", MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.No Then Exit Sub
            Tour.TWagerNote(PanCardLine) = Mid(Tour.TWagerNote(PanCardLine), 1, 34) & "1"
            labCheckedIn.Visible = True : labCheckedOut.Visible = False
        End If
        ' When the tour window is open, its icons are made to match this form's, so both show the
        ' same attendance state.
        If IsTourUp() Then
            frmtour.labCheckedIn.Visible = labCheckedIn.Visible
            frmtour.labCheckedOut.Visible = labCheckedOut.Visible
            frmtour.SetAttendIcon(False)
        End If
    End Sub

    ''' <summary>
    ''' Right clicks and an empty list are ignored. DraggedIndex remembers the source row for
    ''' List4_DragDrop, and DoDragDrop does not return until the drag ends.
    ''' </summary>
    Private Sub List4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list4.MouseDown

        On Error GoTo FailsafeOpen

        If e.Button = Windows.Forms.MouseButtons.Right Or list4.Items.Count = 0 Then Exit Sub
        List4Select()
        If list4.SelectedIndex > -1 Then
            DraggedIndex = CShort(list4.SelectedIndex)
            list4.DoDragDrop(list4.SelectedItem, DragDropEffects.All)
        End If
        Exit Sub
FailsafeOpen:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' The drop swaps two rows rather than inserting. Dragging row 0 onto row 3 exchanges those two
    ''' rows and leaves rows 1 and 2 in place; SaveTeam then stores the new order.
    ''' </summary>
    Private Sub List4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles list4.DragDrop

        Dim NewIndex As Short
        Dim Dragged As String
        Dim Target As String

        On Error GoTo FailsafeOpen

        ' e.X and e.Y are screen coordinates, so they are converted to list coordinates;
        ' IndexFromPoint returns -1 when the drop is not over an item.
        NewIndex = CShort(list4.IndexFromPoint(list4.PointToClient(New System.Drawing.Point(e.X, e.Y))))

        If NewIndex = -1 Or DraggedIndex = -1 Or NewIndex = DraggedIndex Then
        Else
            Dragged = list4.Items(DraggedIndex).ToString
            Target = list4.Items(NewIndex).ToString
            list4.Items(NewIndex) = Dragged
            list4.Items(DraggedIndex) = Target
            PlaySound("sl1.wav", False)
            SaveTeam()
        End If

        ' Both drag markers are reset after every drop, so a later drop without a new MouseDown
        ' does nothing.
        DraggedLineUp = 0
        DraggedIndex = -1
        e.Effect = DragDropEffects.None
        Exit Sub

FailsafeOpen:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' While RefreshArrow is False this is a request to hold the Master-Copy. DatabaseIDwith equal
    ''' to this ID means it is already held here; "00000000" means it is free; any other value means
    ''' another ID holds it, and the user may only mirror it, which sets RefreshArrow to True.
    ''' </summary>
    Private Sub FetchDatabase(Optional RefreshOnly As Boolean = False)
        If RefreshArrow = False Then
            If DatabaseIDwith = Trim(Str(SOFTIDV3)) Then
                RC = CShort(MsgBox("This ID is already in possession of the database.", MsgBoxStyle.OkOnly, GameName))
                Exit Sub
            ElseIf DatabaseIDwith <> "00000000" Then
                GetUserDataStatus(False)
                RC = CShort(MsgBox("You may not get exclusivity off the ""Master-Copy"" as it is now with ID#" & DatabaseIDwith & vbCrLf & vbCrLf &
                                   "Mirror/Refresh your database content?", MsgBoxStyle.OkCancel, GameName))
                If RC = MsgBoxResult.Cancel Then
                    labGetDatabase.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                RefreshArrow = True
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' File 3 is closed before player.ipp is copied or later overwritten by the unzip.
        FileClose(3)
        ' LearnFlag(48) makes the safety copy happen once. Str puts a leading space before a
        ' positive number and Trim removes it, so TodayNum 45000 gives "playerBU45000.ipp".
        If Setting.LearnFlag(48) = False Then
            FileCopy(GamePath + DataPath + "player.ipp", GamePath + DataPath + "playerBU" + Trim(Str(TodayNum)) + ".ipp")
            Setting.LearnFlag(48) = True
            SaveSettings(False)
            RC = CShort(MsgBox("Since this is the first time you are downloading a database Master-Copy after turning ON the option in ""Settings"", a safety copy of your original ""player.ipp"" database called ""playerBU" + Trim(Str(TodayNum)) + ".ipp"", has been created in " + GamePath + DataPath + "." & vbCrLf & vbCrLf &
                               "You can open your data directory from menu ""Tool""-""Open Data Directory"".", MsgBoxStyle.OkOnly, GameName))
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        If FluentUp Then
            frmWait.PGB.Value = 0
            frmWait.PGB.Visible = True
            ' The remote name ends with DatabaseIDwith, so a free copy is fetched under the
            ' "00000000" name that ReleaseDatabase uploads, and a held copy is fetched under its
            ' holder's ID.
            If FTPSdownload(ServerRoot + "/userdatabase/" + Trim(SessionUser).PadRight(12, " "c) + DatabaseIDwith + ".zip", GamePath + DataPath + Trim(SessionUser).PadRight(12, " "c) + DatabaseIDwith + ".zip", frmWait.PGB) Then
                DownloadDone = 1
                ' FetchResults runs only after a successful download; each failure branch calls
                ' Restart3 instead so that file 3 is reopened.
                FetchResults(False)
            ElseIf DownloadDone = 0 Then
                RC = CShort(MsgBox("Cannot locate any online database backup for this account.  Check your Internet connection or contact support@" & PubWebsite & ".", MsgBoxStyle.OkOnly, GameName))
                Restart3()
            ElseIf DownloadDone > 1 Then
                RC = CShort(MsgBox(FTPSdownloadErrmessage, MsgBoxStyle.OkOnly, GameName))
                Restart3()
            End If

            frmWait.PGB.Value = 0
            frmWait.PGB.Visible = False
        Else
            Restart3()
        End If
    End Sub

    ''' <summary>
    ''' Case 1 either mirrors the copy (RefreshArrow True) or tries to claim it. Renaming the server
    ''' file from "00000000" to this ID is the claim itself, and the local database is replaced only
    ''' if that rename succeeds.
    ''' </summary>
    Private Sub FetchResults(Optional RefreshOnly As Boolean = False)
        Dim Identical As Boolean

        On Error GoTo FailsafeOpen
        Select Case DownloadDone
            Case 0
                RC = CShort(MsgBox("Master-Copy missing. Please ensure the Master-Copy has not been deleted by a co-user under this account." & vbCrLf & vbCrLf & "If you no longer wish to use the ""Shared WEB Database"" feature, all users should turn the option OFF in menu ""Setup""-""Settings"".", MsgBoxStyle.OkOnly, GameName))
                labGetDatabase.Enabled = True
                Me.Cursor = Cursors.Default
                RefreshArrow = False
            Case 1

                If RefreshArrow = True Then
                    unzip(GamePath + DataPath + Trim(SessionUser).PadRight(12, " "c) + DatabaseIDwith + ".zip", GamePath + DataPath + "player.ipp", True)
                    RC = CShort(MsgBox("Your local database will now be synced with the Master-Copy", MsgBoxStyle.OkOnly, GameName))
                Else
                    ' If another ID has already renamed the free file, this rename fails and
                    ' Identical stays False, so the downloaded copy is not unpacked.
                    If FluentUp Then Identical = FTPSrenameFile(ServerRoot + "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) + "00000000.zip", Trim(SessionUser).PadRight(12, " "c) + Trim(Str(SOFTIDV3)) + ".zip")
                    If Identical Then
                        unzip(GamePath + DataPath + Trim(SessionUser).PadRight(12, " "c) + DatabaseIDwith + ".zip", GamePath + DataPath + "player.ipp", True)
                        ' Recording this ID as the holder makes a later FetchDatabase call report
                        ' that the database is already held here.
                        DatabaseIDwith = Trim(Str(SOFTIDV3))
                        frmWait.lblTell.Text = "Updating Master Copy Status..."
                        Application.DoEvents()
                        GetUserDataStatus(False)
                        RC = CShort(MsgBox("The database Master-Copy is now on hold under your ID#.  You have access to make database updates." & vbCrLf & vbCrLf &
                                   "Once done, hit ""Release Master Copy"" at the top left allowing other PC under this account to access the database for editing.", MsgBoxStyle.OkOnly, GameName))
                    Else
                        RC = CShort(MsgBox("Unable to set exclusivity of the Master-Copy, please retry in a minute.", MsgBoxStyle.OkOnly, GameName))
                        GetUserDataStatus(False)
                    End If
                End If
                Restart3()
                labGetDatabase.Enabled = True
                Me.Cursor = Cursors.Default
                RefreshArrow = False
            Case 2, 3
                RC = CShort(MsgBox("Unable to set exclusivity of the Master-Copy, please try again in a few minutes.", MsgBoxStyle.OkOnly, GameName))
                Restart3()
                GetUserDataStatus(False)
                labGetDatabase.Enabled = True
                Me.Cursor = Cursors.Default
                RefreshArrow = False
        End Select
        Application.DoEvents()
        Exit Sub

FailsafeOpen:

        ' Errors 55 and 57 are reported as another instance holding the local database; other
        ' errors get the generic notice. Both paths end in Restart3.
        If Err.Number = 55 Or Err.Number = 57 Then
            RC = CShort(MsgBox("Unable to exclusively access the local player database.  Please close any other instance of Seldato using the same database, and retry.", MsgBoxStyle.OkOnly, GameName))
            GetUserDataStatus(False)
            labGetDatabase.Enabled = True
            Me.Cursor = Cursors.Default
            Restart3()
        Else
            ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Restart3()
        End If
    End Sub

    ''' <summary>
    ''' Restart3 reopens file 3, closes the card and settings panels, and reloads the grid. The
    ''' current record is then reloaded only when lblID holds a positive number, so "NEW" is
    ''' skipped.
    ''' </summary>
    Private Sub Restart3()
        OpenFile3()

        If PanCard.Visible Then CloseCard()
        panSet.Visible = False
        Application.DoEvents()

        RefreshGrid("", False, False)
        If lblID.Text <> "NEW" And Val(lblID.Text) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' Registration is disabled while GetIt reloads the record, so it cannot act on a
            ' half-loaded record.
            cmdRegister.Enabled = False
            GetIt(CInt(Val(lblID.Text)))
            cmdRegister.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The same unsaved-data guards as in GetBUdatabase apply before the record is cleared and the
    ''' work is passed to Pool.BackMyBase.
    ''' </summary>
    Private Sub BackupDatabase()
        If btnUpdate.Enabled Then
            RC = CShort(MsgBox("Please save any changes, or hit ""Clear Detail"".", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        If btnNew.Text = "Cancel" Then
            RC = CShort(MsgBox("You must first complete the new entry, or hit ""Cancel"".", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        If picMember.Visible Then
            RC = CShort(MsgBox("You must first close the ""Team/Member window .", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        ClearRecord()
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Pool.BackMyBase(False, False)
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Files 3 and 4 are closed so that ZipIPP can read player.ipp. The zip is named locally with
    ''' this ID but uploaded under the "00000000" name, which marks the Master-Copy as free for any
    ''' ID. Releasing only changes the wording of the error messages.
    ''' </summary>
    Private Sub ReleaseDatabase(Optional Releasing As Boolean = False)
        FileClose(3)
        FileClose(4)
        If ZipIPP(GamePath + DataPath + "player.ipp", GamePath + DataPath + Trim(SessionUser).PadRight(12, " "c) + Trim(Str(SOFTIDV3)) + ".zip") = False Then
            If Releasing = True Then
                RC = CShort(MsgBox("An error occured while compressing your database. The database may be in use by another process or instance. Upload failed.", MsgBoxStyle.OkOnly, GameName))
            Else
                RC = CShort(MsgBox("An error occured while compressing the Master Copy. The database may be in use by another process or instance. Upload failed.", MsgBoxStyle.OkOnly, GameName))
            End If
        Else
            ' Without FluentUp the code jumps straight to reopening file 3 and skips the
            ' progress-bar reset.
            If FluentUp = False Then GoTo ExitError
            frmWait.PGB.Value = 0
            frmWait.PGB.Visible = True
            If FTPSupload(GamePath + DataPath + Trim(SessionUser).PadRight(12, " "c) + Trim(Str(SOFTIDV3)) + ".zip", ServerRoot + "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) + "00000000.zip", frmWait.PGB) = False Then
                If Releasing = True Then
                    RC = CShort(MsgBox("An error occured while releasing your database.  Upload failed.", MsgBoxStyle.OkOnly, GameName))
                Else
                    RC = CShort(MsgBox("An error occured while creating Master Copy.  Upload failed.", MsgBoxStyle.OkOnly, GameName))
                End If
            End If
        End If

        ' A failed zip also reaches this reset, so the progress bar is hidden whichever branch ran
        ' above.
        frmWait.PGB.Value = 0
        frmWait.PGB.Visible = False

ExitError:
        OpenFile3()
    End Sub

End Class
