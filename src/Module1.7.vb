' Keeps a per-user ELO match log as a CSV file. Each game result is appended as a 25-field line
' whose first field is a day number followed by four time digits, and the two players' Elo values
' in their game comments are updated. A maintenance pass drops blank or malformed lines and, when
' allowed, records older than 1095 days. It then swaps the new file in, keeps the old one under a
' timestamped name, and for backups or uploads zips the log and sends it over FTPS. The
' duplicate-TID check searches the in-memory text EloLogAll rather than the file.
Imports System.IO
Imports System.Reflection.MethodBase
Imports QRCoder


Partial Module Module1
    ''' <summary>
    ''' Works down the list in memory from index 1, leaving the header at index 0. A removed line
    ''' keeps i where it is and lowers totallines; a kept line advances i, so the loop runs until i
    ''' passes the last remaining index. An interactive run that finds nothing to change writes
    ''' nothing, while a backup or upload run always rewrites and rotates the file.
    ''' </summary>
    Public Sub ELOlog3yearsCut(Optional ForBackup As Boolean = False, Optional PoolUploadMenu As Boolean = False) '   let's streamline this thing once a month
        On Error GoTo bye
        Dim m As String = ""
        If ForBackup Then
            ' ShortVar(20) holds the day number of the last successful backup, so a backup within
            ' the last 30 days skips the whole run; 0 means none was ever recorded.
            If Newset.ShortVar(20) > TodayNum - 30 Then Exit Sub
            'Newset.ShortVar (20) daily = ELO backup date
            m = "We recommend backing up your ELO records online at least once a month.  This will prove handy in case of a disk crash, or moving your subscrition to a new device." & vbCrLf & vbCrLf
            If Newset.ShortVar(20) = 0 Then
                m += "This will be your first backup since the implementation of this new process.  "
            Else
                m += "Your last ELO backup took place on " & MakeDate(Newset.ShortVar(20), True) & ".  "
            End If
            m += "Seldato also takes this opportunity to streamline your log by removing any record older than 3 years, and correcting any malformed or corrupted lines."
            m += vbCrLf & vbCrLf & "Do you want to proceed with this backup?" & vbCrLf & vbCrLf & "(You can make an online backup at anytime using menu ""ELO""-""ELO Rating Maintenance""-""Backup ELO"".)"
            RC = MsgBox(m, MsgBoxStyle.YesNo, GameName)
            ' 7 is the No answer of the Yes/No box.
            If RC = 7 Then Exit Sub
        End If

        Dim DoINeedToMakeBackup As Boolean = False
        Dim ProblemRead As Boolean = False
        Dim SomeRecordDeleted As Boolean = False
        Dim SomeAreBad As Boolean = False

        ' Backup runs leave silently on each early exit below, without a message box.
        If Not System.IO.File.Exists(CSVpath) Then
            If ForBackup Then Exit Sub
            RC = MsgBox("The ELO log doesnt exist yet.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Dim MainFSize As Long = GetFileSize(CSVpath)
        Dim NumLinesToDelete As Integer = 0
        Dim NumbadLines As Integer = 0

        Dim sortedfilepath = GamePath & EloLogPath & "NewFile.csv"

        Dim OldestRecord As Integer = 0
        Dim MyList As List(Of String) = File.ReadAllLines(CSVpath).ToList()
        Dim t() As String
        Dim MatchD As Integer

        Dim i As Integer = 1 '               MyList position to read
        ' totallines is the index of the last line, not a count, so -1 means an empty file and 0
        ' means a header only.
        Dim totallines As Integer = MyList.Count - 1
        If totallines = -1 Then
            If ForBackup Then Exit Sub
            RC = MsgBox("Your ELO log file is blank.  Aborting.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        If totallines = 0 Then
            ' The header written by AppendElo begins with "MatchDate/", so a lone line without it
            ' is not treated as a header.
            If Mid(MyList(0), 1, 10) <> "MatchDate/" Then
                If ForBackup Then Exit Sub
                RC = MsgBox("Header missing.  Aborting.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            Else
                If ForBackup Then Exit Sub
                RC = MsgBox("Your ELO log file has no record yet.  Aborting.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If
        End If
others:

        If Trim(MyList(i)) = "" Then
            MyList.RemoveAt(i)
            totallines -= 1
            NumbadLines += 1
            GoTo NextLine
        End If

        ' A well-formed record has exactly 25 fields, the count of AppendElo's header including
        ' its two trailing empty fields; a line with an extra comma or a missing field is dropped.
        t = Split(MyList(i), ",")
        If t.Length <> 25 Then
            MyList.RemoveAt(i)
            totallines -= 1
            NumbadLines += 1
            GoTo NextLine
        End If

        If Len(t(0)) < 5 Then
            MyList.RemoveAt(i)
            totallines -= 1
            NumbadLines += 1
            GoTo NextLine
        End If

        ' The first field is the day number followed by four HHmm digits, so the last four
        ' characters are cut off: "456781432" gives day 45678.
        MatchD = Val(Mid(t(0), 1, Len(t(0)) - 4))
        ' A first record with a date part below 5000 stops the whole run before anything is
        ' written; a later one is removed as corrupted.
        If MatchD < 5000 Then
            If OldestRecord <> 0 Then
                MyList.RemoveAt(i)
                totallines -= 1
                NumbadLines += 1
                GoTo NextLine
            End If
            If ForBackup Then Exit Sub
            RC = MsgBox("Your ELO log file has no record yet.  Aborting.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        Else
            ' For backup and upload runs the first valid record is taken as the oldest, which
            ' relies on the log being in date order.
            If OldestRecord = 0 And (ForBackup Or PoolUploadMenu) Then OldestRecord = MatchD
        End If


        If ForBackup Or PoolUploadMenu Then '               removing older than 3 years for consistency to be done every time ELO file is saved for backup or to pools.cgi
            ' 1095 days is three years; if the oldest record is newer than that, nothing can be
            ' pruned and the run only checks lines. OldestRecord is fixed after the first record,
            ' so every pass gets the same answer.
            If OldestRecord > TodayNum - 1095 Then '                only delete if existing date is older than 3 years
                ProblemRead = True
            End If
        Else
            ' Interactive runs ask once, on the first record. Over 2,000,000 bytes with records
            ' older than 1195 days asks to prune, and under 2,000,000 bytes offers only a line
            ' check. Otherwise a log whose oldest record is within 1095 days offers a line check,
            ' and one between 1095 and 1195 days old is pruned without asking.
            If OldestRecord = 0 Then '              That means this is our first reading
                OldestRecord = MatchD
                If MainFSize > 2000000 And OldestRecord < TodayNum - 1195 Then '                only delete if existing date is older than 3 years (set at 3 years minus one month to avoid frequent popup)
                    RC = MsgBox("Your ELO log is larger than 2mb and has records older than 3 years.  We recommend deleting any records older than 3 years to reduce log size and improve compiler performance.  Proceed?", MsgBoxStyle.OkCancel, GameName)
                    If RC = MsgBoxResult.Cancel Then Exit Sub
                Else
                    If MainFSize < 2000000 Then
                        RC = MsgBox("Your ELO log size is less than 2mb, no streamlining necessary.  Would you like to verify for corrupted or blank lines?", MsgBoxStyle.OkCancel, GameName)
                        If RC = MsgBoxResult.Cancel Then Exit Sub Else ProblemRead = True        '                   check then for damages
                    Else
                        If OldestRecord > TodayNum - 1095 Then '                only delete if existing date is older than 3 years
                            RC = MsgBox("Your ELO log has no record older than 3 years.  Would you like to verify for corrupted or blank lines?", MsgBoxStyle.OkCancel, GameName)
                            If RC = MsgBoxResult.Cancel Then Exit Sub Else ProblemRead = True
                        End If
                    End If
                End If
            End If
        End If


        ' BusyShuffling stays True until FinalLine, which the error handler also resumes at.
        BusyShuffling = True
        If ForBackup Then
            frmWait.lblTell.Text = "Preparing ELO for monthly backup..."
        ElseIf PoolUploadMenu Then
            frmWait.lblTell.Text = "Preparing ELO for upload..."
        Else
            frmWait.lblTell.Text = "Streamlining ELO records..."
        End If
        frmWait.Show()

        System.Windows.Forms.Application.DoEvents()

        ' In check-only mode every valid line is kept; otherwise a record older than 1095 days is
        ' removed and counted, with i left in place.
        If ProblemRead = True Then
            i += 1
        Else
            If MatchD < TodayNum - 1095 Then
                MyList.RemoveAt(i)
                totallines -= 1
                NumLinesToDelete += 1
            Else
                i += 1
            End If
        End If
        ' Progress is position over the current last index, so it can move back after removals; i
        ' = 50 with totallines = 200 shows 25%.
        frmWait.lblWAIT.Text = Math.Round(i / totallines, 2) * 100 & "%"
        frmWait.lblWAIT.Refresh()
NextLine:
        If i <= totallines Then GoTo others

        ' Interactive runs report what changed and skip the rewrite when nothing did; backup and
        ' upload runs go on to rewrite regardless.
        If ForBackup = False And PoolUploadMenu = False Then
            If ProblemRead Then '                   finished verifying all records
                If NumbadLines > 0 Then
                    RC = MsgBox(NumbadLines & " blank or corrupted lines removed.", MsgBoxStyle.OkOnly, GameName)
                Else
                    RC = MsgBox("No blank or corrupted lines found.", MsgBoxStyle.OkOnly, GameName)
                    GoTo FinalLine
                End If
            Else
                If NumLinesToDelete > 0 Then
                    RC = MsgBox(NumLinesToDelete & " line(s) older than 3 years removed" & IIf(NumbadLines > 0, ", and " & NumbadLines & " blank or corrupted lines removed.", "."), MsgBoxStyle.OkOnly, GameName)
                Else
                    If NumbadLines > 0 Then
                        RC = MsgBox("No entry older than 3 years found.  " & NumbadLines & " blank or corrupted lines removed.", MsgBoxStyle.OkOnly, GameName)
                    Else
                        RC = MsgBox("No entry older than 3 years or corrupted lines found.", MsgBoxStyle.OkOnly, GameName)
                        GoTo FinalLine
                    End If
                End If
            End If
        End If

        ' The prefix is the day number padded to six characters plus the time as HHmmss, so each
        ' rotation gets its own name and the previous log stays beside the new one.
        Dim BST As String = Trim(Str(TodayNum)).PadLeft(6, " ") & Format(Now(), "HHmmss")  ' whether or not a backup file is made
        ' The cleaned list goes to a temporary file first; the live log must be renamed away
        ' before the temporary file can take its name, so the order of the two renames matters.
        File.WriteAllLines(sortedfilepath, MyList)
        My.Computer.FileSystem.RenameFile(CSVpath, BST & SessionUser & "_EloLog" & IngX)
        System.Windows.Forms.Application.DoEvents()

        Call wait(500)

        My.Computer.FileSystem.RenameFile(sortedfilepath, SessionUser & "_EloLog" & IngX)
        System.Windows.Forms.Application.DoEvents()

        Call wait(500)
        Call ELO_OPEN_AND_ELOLOGALL()

        Dim FN As String

        If ForBackup Or PoolUploadMenu Then
            ' From here on an error resumes at FinalLine without an error notice.
            DoINeedToMakeBackup = True
            ' The archive name pads the user name to 12 characters and appends SOFTIDV3, giving
            ' one fixed name per user and install.
            FN = "ELO_" & Trim(SessionUser).PadRight(12, " ") & Trim(Str(SOFTIDV3)) & ".zip"
            If FluentUp Then
                frmWait.lblTell.Text = "Compressing and Uploading ELO..."
                frmWait.lblWAIT.Text = ""
                frmWait.PGB.Value = 0
                frmWait.PGB.Visible = True
                Application.DoEvents()
                ' The rotated-in log is zipped, then sent by FTPS to the backup folder under
                ' ServerRoot with frmWait.PGB as its progress bar; either failure leaves the
                ' backup date unchanged and shows the failure for a second.
                If Not ZipIPP(GamePath & EloLogPath & SessionUser & "_EloLog" & IngX, GamePath & EloLogPath & FN) Then
                    frmWait.lblTell.Text = "ELO Compression Failed"
                Else
                    If FTPSupload(GamePath & EloLogPath & FN, ServerRoot & "/budataelo/", "", frmWait.PGB) Then
                        frmWait.lblTell.Text = "ELO Backup Successful!"
                        frmWait.lblWAIT.Text = ""
                        frmWait.PGB.Value = 0
                        frmWait.PGB.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        wait(1000)
                        ' Only a completed upload records today as the backup date, which restarts
                        ' the 30-day wait checked at the top; an upload-menu run sets it too.
                        Newset.ShortVar(20) = TodayNum '   ELO Backup Done
                        SaveNewSet()
                        System.Windows.Forms.Application.DoEvents()
                        ' The local archive is deleted only after a successful upload.
                        Kill(GamePath & EloLogPath & FN)
                        GoTo FinalLine
                    Else '                      FTP failed
                        frmWait.lblTell.Text = "ELO Backup Failed"
                    End If
                End If
                frmWait.lblWAIT.Text = ""
                frmWait.PGB.Value = 0
                frmWait.PGB.Visible = False
                Application.DoEvents()
                wait(1000)
            End If
        End If

FinalLine:
        ' After a backup run the wait form is left undisposed.
        If ForBackup = False Then frmWait.Dispose()

        BusyShuffling = False

        System.Windows.Forms.Application.DoEvents()
        Exit Sub

bye:
        If DoINeedToMakeBackup Then
            Resume FinalLine
        End If
        ErrorNotice(Err.Number, GetCurrentMethod.Name)
        Resume FinalLine
    End Sub
    ''' <summary>
    ''' Appends one prepared line to the user's log, first creating the file with the 25-field
    ''' header when it does not exist. Once an access-denied error sets AppendELOdenied, every later
    ''' append returns at once, so the message appears only until that flag is cleared.
    ''' </summary>
    Public Sub AppendElo(LineToAdd As String)
        On Error GoTo problem
        If AppendELOdenied Then Exit Sub
        Dim EloLogFileNm = SessionUser & "_EloLog" & IngX
        Dim ELOFILEPath As String
        d = GamePath & EloLogPath
        ELOFILEPath = d & EloLogFileNm
        If Not System.IO.File.Exists(ELOFILEPath) Then
            Using sw As StreamWriter = System.IO.File.CreateText(ELOFILEPath)
                sw.WriteLine("MatchDate/time,Match,Winner Name,Winner Alias,Elo-R,City,State,Cell,Email,Loser Name,Loser Alias,Elor-R,City,State,Cell,Email,Winner Games Won,Loser Games Won,Game,Hall,Event Name,Event Date,TID,,")
            End Using
        End If
        Using sw As StreamWriter = System.IO.File.AppendText(ELOFILEPath)
            sw.WriteLine(LineToAdd)

        End Using

        Exit Sub
problem:
        ' Only an error whose description contains "denied" sets the flag; any other error is
        ' reported and execution resumes at the next statement.
        If InStr(Err.Description, "denied") Then
            RC = MsgBox("Seldato is unable to access the ELO log file for update at " & ELOFILEPath & ".  Consult our online FAQ, or contact support@" & PubWebName & " for help in solving this issue.", MsgBoxStyle.OkOnly, GameName)
            AppendELOdenied = True
            Resume done
        End If
        ErrorNotice(Err.Number, GetCurrentMethod.Name)
        Resume Next
done:
    End Sub
    Public Sub AppendEloGame(ByVal W As Short, ByVal L As Short, ByVal g As Short) '   game g with its games-won recorded goes to the ELO log at the Elo both lines play at, then both go on at their new Elo
        On Error GoTo problem
        ' Each player's current Elo is the five characters from position 131 of their game
        ' comment.
        Dim EloW As String = Trim(Mid(Tour.GameComment(W), 131, 5)), EloL As String = Trim(Mid(Tour.GameComment(L), 131, 5))
        Dim GW As Double = Tour.TWinScore(g), GL As Double = Tour.TLoseScore(g)
        ' If either player's contact lookup returns "XXX", nothing is logged and no Elo changes.
        If GetContact(Trim(Tour.TPlayName(W)), False, False, True) = "XXX" Or GetContact(Trim(Tour.TPlayName(L)), False, False, False, True) = "XXX" Then Exit Sub
        With FargoCSV
            ' The first field is the day number plus HHmm, which ELOlog3yearsCut strips back to
            ' the day. Commas in free-text fields become spaces, and the line ends with two empty
            ' fields, keeping the count at 25 so it passes the field check there.
            AppendElo(Trim(Str(TodayNum)) & Format(Now, "HHmm") & "," & Trim(Mid(Tour.MachStartAt(g), 43, 12)).Replace(",", " ") & "," & .Player1Name & "," & Trim(Tour.TPlayName(W)) & "," & EloW & "," & .Player1City & "," & .Player1State & "," & .Player1Cell & "," & .Player1Email & "," _
                & .Player2Name & "," & Trim(Tour.TPlayName(L)) & "," & EloL & "," & .Player2City & "," & .Player2State & "," & .Player2Cell & "," & .Player2Email & "," _
                & GW & "," & GL & "," & ReturnGame() & "," & Trim(MyHall.Hall).Replace(",", " ") & "," & Trim(Tour.Tname).Replace(",", " ") & "," & MakeDate(Tour.EventDate, True).Replace(",", " ") & "," & Pool.RTtheTID("") & ",,")
        End With
        ' The step of EloCurrentFromCSV: K = 7 + 4 per game, at most 30, and an expected score on a 333 scale.
        Dim K As Double = 7 + (GW + GL) * 4
        If K > 30 Then K = 30
        Dim E1 As Double = 10 ^ (Val(EloW) / 333) / (10 ^ (Val(EloW) / 333) + 10 ^ (Val(EloL) / 333))
        ' Example: both at 500, 3 games to 1: K = 23 and E1 = 0.5, so the winner gets 500 + 23 ×
        ' 0.25 = 505.75 → 506 and the loser 494.25 → 494. With no games recorded the ratio is not
        ' a number, CInt raises an error, and the handler runs before any comment changes.
        Dim NewElo() As Integer = {CInt(Val(EloW) + K * (GW / (GW + GL) - E1)), CInt(Val(EloL) + K * (GL / (GW + GL) - (1 - E1)))}
        Dim x As Short = 0
        For Each i As Short In {W, L}
            ' The new Elo goes into positions 131–135, after padding the comment to 130
            ' characters, and everything from 136 on is kept; x walks NewElo in step with W, then
            ' L.
            Tour.GameComment(i) = Mid(Tour.GameComment(i).PadRight(130), 1, 130) & Trim(Str(NewElo(x))).PadRight(5, " "c) & Mid(Tour.GameComment(i), 136)
            ' With TcalcRando 6 the skill value follows the new Elo as well.
            If Tour.TcalcRando = 6 Then Tour.Tskill(i) = NewElo(x)
            x += 1
        Next
        Exit Sub
problem:
        ErrorNotice(Err.Number, GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' Looks for a record whose 23rd field equals TheTid; an empty or header-only text returns
    ''' False.
    ''' </summary>
    Public Function IsTidAlreadyLog(TheTid As String) As Boolean '   To make sure the tid is not already in ELO log when sent by another pool game
        strReader = New StringReader(EloLogAll)
        Dim tmpline As String
        Dim t() As String

        tmpline = strReader.ReadLine()
        ' The second read gives the first record.
        tmpline = strReader.ReadLine()  ' throw away first line of log, header line

        ' The search ends only at the end of the log; a blank line is skipped.
        While tmpline IsNot Nothing
            t = Split(tmpline, ",")
            ' A line with fewer than 23 fields raises an index error, which is caught so the line
            ' is skipped.
            Try
                If t(22) = TheTid Then
                    Return True
                Else
                    tmpline = strReader.ReadLine()
                End If
            Catch ex As Exception
                tmpline = strReader.ReadLine()
            End Try
        End While
        Return False

    End Function
End Module
