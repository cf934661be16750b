' Compiles points or participation for the players of every tournament file found under a chosen
' folder. UpTourList takes the folder from Dir1 and calls LoadTourList. LoadTourList gets the file
' list from GetFilesRecursive, opens each file into the shared Tourd record and adds a fixed-width
' summary row to GridTour. For closed tournaments it loads the rankings and calls GetManRankAll,
' which adds each player's points to a fixed-width row in GridPlay. These rows are later parsed
' back by column: the alias is in columns 1–12 and the points start at column 39. The shared
' CrashStop flag is checked after each Application.DoEvents so the user can abort the long scan.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack instead of recursion and returns the .tmn
    ''' paths of the starting folder and all its kept subfolders. Results are in visit order, not
    ''' sorted. Returns Nothing when CrashStop is raised during the walk, and the caller treats that
    ''' as an abort.
    ''' </summary>
    Private Function GetFilesRecursive(initial As String) As List(Of String)

        ' This list stores the results.
        Dim result As New List(Of String)

        ' This stack stores the directories to process.
        Dim stack As New Stack(Of String)

        ' Add the initial directory
        stack.Push(initial)

        ' Continue processing for each stacked directory
        Do While (stack.Count > 0)
            ' Get top directory string
            Dim dir As String = stack.Pop
            ' An exception while reading one directory skips only that directory; the loop goes on
            ' with the rest of the stack.
            Try
                ' Add all immediate file paths
                Application.DoEvents()
                ' DoEvents lets the abort key be processed, so the flag is checked once per
                ' directory before any more disk work.
                If CrashStop Then
                    GetFilesRecursive = Nothing
                    Exit Function
                End If
                result.AddRange(Directory.GetFiles(dir, "*.tmn"))

                ' Loop through all subdirectories and add them to the stack.
                Dim directoryName As String
                For Each directoryName In Directory.GetDirectories(dir)
                    ' The test runs on the whole upper-cased path, so a folder is not descended if
                    ' its own name or any name above it contains PREDRAW. The starting folder
                    ' itself is never tested, so its own files are always collected.
                    If InStr(UCase(directoryName), "PREDRAW") = 0 Then
                        stack.Push(directoryName)
                    End If
                Next
            Catch ex As Exception
            End Try
        Loop
        GetFilesRecursive = result
    End Function

    ''' <summary>
    ''' Clears both grids, lists the tournament files, fills GridTour, accumulates points in
    ''' GridPlay for closed events, sorts both grids and reports the outcome. UpTourList ignores the
    ''' Boolean result.
    ''' </summary>
    Private Function LoadTourList(ThePath As String) As Boolean
        Dim RootPath As String
        ' IsError records the current phase, 1 to 6, so the error handler can report where a
        ' failure happened as "-WA" followed by the number.
        Dim IsError As Short
        Dim PartToo As Boolean

        lblHtml3.Visible = False
        Application.DoEvents()
        IsError = 0
        PartToo = False
        ' With Resume Next in the handler, a runtime error is reported and execution goes on with
        ' the next statement, so one bad file does not end the whole compilation.
        On Error GoTo Erreur

        GridTour.Items.Clear()
        GridPlay.Items.Clear()

        IsError = 1
        Dim prof As String, Ub, LastCol, FirstSlash As Short
        Dim paths As List(Of String)
        paths = GetFilesRecursive(ThePath)
        ' Nothing from the file walk means the user aborted. CrashStop stays set so that
        ' UpTourList also returns before it calls GetPF.
        If paths Is Nothing Then
            CrashStop = True
            Exit Function
        End If
        lstTMN.Items.Clear()
        IsError = 2
        Dim path As String
        For Each path In paths
            Application.DoEvents()
            ' A Yes answer (6) leaves with the grids still empty. A No answer clears the flag and
            ' the scan continues.
            If CrashStop Then
                RC = MsgBox("Stop compilation?", vbYesNo, GameName)
                If RC = 6 Then
                    Exit Function
                End If
                CrashStop = False
            End If

            ' A three-letter extension pattern in Directory.GetFiles also matches longer
            ' extensions that begin with .tmn, so the last four characters are checked again here.
            If UCase(RRight(path, 4)) = ".TMN" Then
                lstTMN.Items.Add(path)
            End If
        Next

        IsError = 3
        GridPlay.Visible = False
        lblHtml1.Visible = GridPlay.Visible
        GridPlay.Items.Clear()
        Application.DoEvents()
        IsError = 4
        CorruptedTourney = ""
        CorruptCount = 0
        ' Ub indexes lstTMN and is written into each row as "IX:n", so a row can still be linked
        ' to its file after the grid is sorted.
        For Ub = 0 To lstTMN.Items.Count - 1
            ' Reset for each file, so a failure flag raised while loading ranks refers only to the
            ' current tournament.
            HistoryFail = False
            OpenTourFile(lstTMN.Items.Item(Ub))
            If BadTMNFile Then
                GoTo TryNext
            End If
            prof = lstTMN.Items.Item(Ub)
            ' The parent folder name is cut out between the last two backslashes. For example,
            ' with "C:\Data\Spring\t1.tmn", LastCol is 15, FirstSlash is 8 + 1 = 9, and Mid(prof,
            ' 9, 6) gives "Spring".
            LastCol = InStrRev(prof, "\")
            FirstSlash = InStrRev(prof, "\", LastCol - 1) + 1
            RootPath = Mid(prof, FirstSlash, LastCol - FirstSlash)
            SQLT.Name = UCase(Trim(Tourd.Tname))
            SQLT.MyDate = Trim(MakeDate(Tourd.EventDate, True))
            ' Status code 2 is split by the Tclose flag: a closed event shows as "Closed" and any
            ' other as "Completed".
            Select Case Tourd.Tstatus
                Case 0
                    SQLT.Status = "In setup"
                Case 1
                    SQLT.Status = "Progress"
                Case 2
                    SQLT.Status = IIf(Tourd.Tclose = True, "Closed", "Completed")
            End Select
            ' Game types 1 to 3 take their names from the GamePlay table. Type 4 uses its own type
            ' text cut to 10 characters, and any other value shows a 10-character N/A.
            If Tourd.TGameType > 0 And Tourd.TGameType < 4 Then
                SQLT.Game = GamePlay(Tourd.TGameType)
            ElseIf Tourd.TGameType = 4 Then
                SQLT.Game = Mid(Tourd.TGameSType, 1, 10)
            Else
                SQLT.Game = "Game N/A  "
            End If
            Select Case Tourd.Tsingle
                Case 1
                    SQLT.Format = "Single"
                Case 2
                    SQLT.Format = "Double"
                Case 3
                    SQLT.Format = "Mixed-KO"
                Case 4
                    SQLT.Format = "Modified"
                Case 5
                    ' Format 5 is shown as Open when TRaceArr(3, 2) is zero and as CHIP otherwise.
                    If Tourd.TRaceArr(3, 2) = 0 Then SQLT.Format = "Open" Else SQLT.Format = "CHIP"
                Case Else
                    SQLT.Format = "Unknown"
            End Select
            If Len(SQLT.Name) > 35 Then SQLT.Name = Mid(SQLT.Name, 1, 35)
            ' Row layout is name (35) + space + date (10) + status (9) + game (10) + format (9) +
            ' space + folder (50) + "IX:" + index. Only the name is truncated; the other fields
            ' are padded.
            GridTour.Items.Add(SQLT.Name.PadRight(35, " ") & " " & SQLT.MyDate.PadRight(10, " ") & SQLT.Status.PadRight(9, " ") & SQLT.Game.PadRight(10, " ") & SQLT.Format.PadRight(9, " ") & " " & RootPath.PadRight(50, " ") & "IX:" & Trim(Str(Ub)))

            ' Only closed tournaments add points. The player count, the positions, the
            ' modified-format cutoff and then the rank system have to be loaded in this order
            ' before GetManRankAll reads them.
            If Tourd.Tclose = True Then
                HowMany = PlayList()
                LoadPosTourd()
                If Tourd.Tsingle = 4 Then
                    Pool.SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Brack, HowMany)
                End If
                LoadTourRank(2, Tourd.Tsingle, Brack, True)
                ' LoadTourRank signals failure through HistoryFail. The tournament is then listed
                ' in CorruptedTourney, counted and skipped, so it adds no points.
                If HistoryFail = True Then
                    CorruptedTourney = CorruptedTourney & "● Tourney " & RTpathOkLenght(lstTMN.Items.Item(Ub)) & " not Compile. Reason: Unable to load rank system." + vbCrLf
                    CorruptCount += 1
                    GoTo TryNext
                End If

                GetManRankAll()
                ' Set once any closed tournament has been compiled; it controls whether lblHtml3
                ' is shown at the end.
                PartToo = True
            End If
            Application.DoEvents()
            If CrashStop Then
                RC = MsgBox("Stop compilation?", vbYesNo, GameName)
                If RC = 6 Then
                    Exit Function
                Else
                    CrashStop = False
                End If
            End If
TryNext:
        Next Ub
        IsError = 5
        SortMePlay(1, GridPlay)
        IsError = 6
        SortMePlay(3, GridTour)
        SetHeader()
        GridTour.Visible = True
        GridPlay.Visible = True
        lblHtml1.Visible = GridPlay.Visible
        Application.DoEvents()

        lblHtml3.Visible = PartToo
        If Participation = True Then
            labBR.Text = "Issue participation " & Tour.Tweb & " tickets for tourney " & UCase(Trim(Tour.Tname))
            labBR.Visible = ParticipationTicket
        End If
        ' SkipRC suppresses every message. When some tournaments were skipped, the message lists
        ' them, then the counters and HistoryFail are reset so the next run starts clean.
        If CorruptCount > 0 Then
            If SkipRC = False Then
                If Participation = True Then
                    If ParticipationTicket = True Then
                        RC = MsgBox("Participation has been compiled for all ""CLOSED"" tournaments in folder " & Dir1.Path & " (and sub-folders).  Hit the link at the top-right to issue corresponding participation " & Tour.Tweb & " tickets for this tournament.  For participation detail, select a player from the top grid." & vbCrLf & vbCrLf & "NOTE: The maximum number of " & Tour.Tweb & " tickets issued (paid + participation) per event is 2500.  If this compilation exceeds this limit, a message will come up, and all participation will be reset to 0.  NO participation-tickets are compiled for Round-Robin, and multiple entries in OPEN event count for 1 point.", vbOKOnly, GameName)
                    Else
                        RC = MsgBox("Participation has been compiled for all ""CLOSED"" tournaments in folder " & Dir1.Path & " (and sub-folders)." + vbCrLf + vbCrLf + "NO participation-tickets are compiled for Round-Robin, and multiple entries in OPEN event count for 1 point.", vbOKOnly, GameName)
                    End If
                Else
                    RC = MsgBox("Please note, points are based on finishing-ranking in standard formats events only.   " & "NO points are compiled for Round-Robin, " & UCase(DoubleID) & ", CHIP and Open competition events. " & CorruptCount & " of these event(s) have been ignored." & IIf(CorruptedTourney <> "", vbCrLf + vbCrLf & CorruptedTourney, ""), vbOKOnly, GameName)
                End If
            End If
            CorruptedTourney = ""
            CorruptCount = 0
            HistoryFail = False
            Exit Function
        Else
            If SkipRC = False Then
                If Participation = True Then
                    If ParticipationTicket = True Then
                        RC = MsgBox("Participation has been compiled for all ""CLOSED"" tournaments in folder " & Dir1.Path & " (and sub-folders).  Hit the link at the top-right to issue corresponding " & Tour.Tweb & " tickets for this tournament.  For detail participation, select a player from the grid.", vbOKOnly, GameName)
                        Exit Function
                    Else
                        RC = MsgBox("Participation has been compiled for all ""CLOSED"" tournaments in folder " & Dir1.Path & " (and sub-folders).", vbOKOnly, GameName)
                    End If
                End If
            End If
        End If

        Exit Function
' Reports the error with the method name and phase, then resumes at the statement after the
' failing one.
Erreur:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name & "-WA" & Trim(Str(IsError)))
        Resume Next

    End Function

    ''' <summary>
    ''' Applies the directory selected in Dir1 and recompiles it. If the stored folder in
    ''' MyHall.HVersion is the PreDraw backup folder, it is reset to the data folder and saved
    ''' before loading. After loading, the previously viewed player is selected again.
    ''' </summary>
    Private Sub UpTourList()
        On Error GoTo Erreur

        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
        Dir1.Refresh()
        If Trim(MyHall.HVersion) = GamePath & BackupPath Then
            RC = MsgBox("The PreDraw backup directory cannot be selected for compilation.", vbOKOnly, GameName)
            Dir1.Path = GamePath & DataPath
            MyHall.HVersion = Dir1.Path & "\"
            SaveHall()
        End If

        Label2.Text = Dir1.Path & "\"
        Application.DoEvents()
        LoadTourList(Dir1.Path)
        If CrashStop Then
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        GetPF()
        If CrashStop Then
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
Erreur:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub
    ''' <summary>
    ''' After a compilation, brings back the player whose points were open before: his row is
    ''' selected again by alias. Escape (CrashStop) skips it.
    ''' </summary>
    Private Sub GetPF()
        ' The alias is compared with the trimmed first 12 characters of each row, the width it is
        ' padded to when rows are built. If no row matches, GridPlayIndex is set to -1.
        If CrashStop Or AliasOn = "" Then Exit Sub
        For I As Integer = 0 To GridPlay.Items.Count - 1
            If Trim(Mid(GridPlay.Items(I), 1, 12)) = AliasOn Then
                GridPlay.SelectedIndex = I
                Exit Sub
            End If
        Next
        GridPlayIndex = -1
    End Sub

    ''' <summary>
    ''' Resets the player detail panel: the detail grid, the logo, the flyer and the picture are
    ''' hidden or emptied, and the labels go back to their bare captions.
    ''' </summary>
    Private Sub ClearHead()

        GridPlaySGL.Items.Clear()
        picPrint2.Visible = False  'Logo
        lblUnder.Visible = False
        panFlyer.Visible = False
        picRep.Image = Nothing
        labWho.Text = ""
        Label2.Text = ""
        labFull.Text = ""
        labAlias.Text = ""
        labCity.Text = ""
        labSkill.Text = ""
        labLeague.Text = ""
        labPoint.Text = "Total Points:"
        labPlayed.Text = "Total Participation:"
        labSearch.Text = "Closed Tourney Searched:"
        labRecent.Text = "Last Tourney:"
        labTop5.Text = "Average Rank:"
    End Sub

    ''' <summary>
    ''' Only updates the path, the label and the reset button. Compilation is started elsewhere,
    ''' through UpTourList.
    ''' </summary>
    Private Sub Dir1_Click(sender As Object, e As EventArgs) Handles Dir1.Click
        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
        Label2.Text = Dir1.Path & "\"
        SetResetBut()
    End Sub
    Private Sub Dir1_SelectedIndexChanged(sender As Object, e As EventArgs)
        If LoadingMe = True Then Exit Sub
    End Sub
    ''' <summary>
    ''' Returns the league label for player slot TDBX, read from random-access file 4. That file
    ''' must already be open, as GetManRankAll opens it. Returns "" when leagues are hidden and
    ''' "ERR" when the stored id is outside 1..HowManyRecordInDatabase or the record's nickname
    ''' differs from the slot's name. Returns "---" when the player has no league.
    ''' </summary>
    Private Function RTDBLeague(TDBX As Short) As String
        On Error GoTo Erreur
        If ShowLeague = False Then
            RTDBLeague = ""
            Exit Function
        End If
        If Tourd.TPlayNameMainID(TDBX) < 1 Or Tourd.TPlayNameMainID(TDBX) > HowManyRecordInDatabase Then
            RTDBLeague = "ERR"
            Exit Function
        End If


        ' The player's main id is used directly as the record number in the file.
        FileGet(4, PlayM, Tourd.TPlayNameMainID(TDBX))
        If Trim(PlayM.NickName) <> Tourd.TPlayName(TDBX) Then
            RTDBLeague = "ERR"
            Exit Function
        End If
        Dim TLeag As String = RTleagueC(PlayM.spareLong)
        If TLeag = "" Then
            RTDBLeague = "---"
        Else
            RTDBLeague = TLeag
        End If
        Exit Function
Erreur:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Function
    ''' <summary>
    ''' Adds the points of the tournament in Tourd to the GridPlay rows, creating a row when an
    ''' alias is new. Round-robin, format 5 and TRanMan 4 events give every distinct player the same
    ''' amount. When Tcompiled(0) is 999, each slot is paid from its stored position. Otherwise each
    ''' player's best rank is found in the bracket history.
    ''' </summary>
    Private Sub GetManRankAll()

        Dim c As Short, C2 As Short, H As Short, I As Short
        Dim BigArray(128) As String
        Dim BigT As Short
        Dim TTP As Short

        On Error GoTo Erreur

        'find X point
        If ShowLeague = True Then
            ' File 4 is reopened shared, with the record length of PlayM, so that RTDBLeague can
            ' read player records while rows are built. It is closed again at the end.
            FileClose(4)
            FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        End If
        For I = 1 To 64
            BigArray(I) = ""
        Next
        ' In every branch, slots are read from 1 and the list ends at the first slot whose Tsex is
        ' 0, or after slot 128.
        If Tourd.Tsingle = 5 Or Tourd.TRanMan = 4 Then 'R-R
            PointEarned = RTpointEarned(FirstPosNum) 'WHY 1 FOR HIGHEST?
            C2 = 1
1444:
            If Tourd.Tsex(C2) = 0 Then
                GoTo 4444
            Else
                FoundPlay = False
                ' BigArray keeps the names already paid in this tournament, so a player with
                ' several entries gets the points only once.
                For TTP = 1 To BigT
                    If BigArray(TTP) = Tourd.TPlayName(C2) Then
                        GoTo NextNumberWinner
                    End If
                Next
                BigT = BigT + 1
                BigArray(BigT) = Tourd.TPlayName(C2)
                Dim TTln As Short = GridPlay.Items.Count - 1
                For C = 0 To TTln
                    If Trim(Mid(GridPlay.Items(C), 1, 12)) = Tourd.TPlayName(C2) Then
                        FoundPlay = True
                        ' Points are read from the 5 characters starting at column 39, which
                        ' assumes the name field before them is 25 characters wide. For example, "
                        ' 12" plus 5 earned points is rewritten as "   17", with the league column
                        ' refreshed.
                        CurPoint = Val(Mid(GridPlay.Items(C), 39, 5)) + PointEarned
                        GridPlay.Items(C) = Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague, "    " & RTDBLeague(C2), "")
                        GoTo 1742
                    End If
                Next C
1742:
                If FoundPlay = False Then
                    CurPoint = PointEarned
                    GridPlay.Items.Add(Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague, "    " & RTDBLeague(C2), ""))
                End If
NextNumberWinner:
                C2 = C2 + 1
                If C2 > 128 Then GoTo 4444
                GoTo 1444
            End If
4444:
        ElseIf Tourd.Tcompiled(0) = 999 Then
            C2 = 1
Point1444:
            If Tourd.Tsex(C2) = 0 Then
                GoTo Point4444
            Else
                ' Tcompiled(C2) holds the slot's finishing position. There is no duplicate check
                ' here, so each entry of a player is paid.
                PointEarned = RTpointEarned(Tourd.Tcompiled(C2))
                FoundPlay = False
                Dim TTln As Short = GridPlay.Items.Count - 1
                For C = 0 To TTln
                    If Trim(Mid(GridPlay.Items(C), 1, 12)) = Tourd.TPlayName(C2) Then
                        FoundPlay = True
                        CurPoint = Val(Mid(GridPlay.Items(C), 39, 5)) + PointEarned
                        GridPlay.Items(C) = Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague = True, "    " & RTDBLeague(C2), "")
                        GoTo stop1742
                    End If
                Next C
stop1742:
                If FoundPlay = False Then
                    CurPoint = PointEarned
                    GridPlay.Items.Add(Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague = True, "    " & RTDBLeague(C2), ""))
                End If
                C2 = C2 + 1
                If C2 > 128 Then GoTo Point4444
                GoTo Point1444
            End If
Point4444:
        Else
            ' For each player, grid cells with GridPos 6 and the cells 255, 256, 510 and 511 are
            ' scanned. HistWhoIs is called for each cell with a matching nickname, and the rank is
            ' then read through WhoIsXTop. The smallest rank is kept; 22 means none was found and
            ' is never paid, since ranks 1 to 21 are looped below.
            Array.Clear(LineUpRank, 0, LineUpRank.Length)
            PlayCount = 0
            C2 = 1
1184:
            If Tourd.Tsex(C2) = 0 Then
                GoTo 4244
            Else
                PlayCount = PlayCount + 1
                BestRank = 22
                For H = HistFirstRootVisible To 511
                    If Tourd.GridPos(H) = 6 Or H = 255 Or H = 256 Or H = 511 Or H = 510 Then
                        If Tourd.TPlayName(C2) = Tourd.GridIDNick(H) Then
                            Dumass = HistWhoIs(H)
                            If HistRankPosX(WhoIsXTop) < BestRank Then
                                BestRank = HistRankPosX(WhoIsXTop)
                            End If
                        End If
                    End If
                Next H
                LineUpRank(C2) = BestRank
                C2 = C2 + 1
                If C2 > 128 Then GoTo 4244
                GoTo 1184
            End If
4244:
            For I = 1 To 21
                For C2 = 1 To 21
                    If HistRankPosX(C2) = I Then
                        FirstPosNum = IIf(HistPosiMOD(C2) = "WINNER", 1, Val(HistPosiMOD(C2)))
                        Exit For ' WITH THIS EXIT THEN SMALL NUMBER CAUSE TOO MANY OF THE SAME KIND
                    End If
                Next C2
                For C2 = 1 To PlayCount
                    If LineUpRank(C2) = I Then
                        PointEarned = RTpointEarned(FirstPosNum)
                        FoundPlay = False
                        Dim TTln As Short = GridPlay.Items.Count - 1
                        For C = 0 To TTln
                            If Trim(Mid(GridPlay.Items(C), 1, 12)) = Tourd.TPlayName(C2) Then
                                FoundPlay = True
                                CurPoint = Val(Mid(GridPlay.Items(C), 39, 5)) + PointEarned
                                GridPlay.Items(C) = Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague = True, "    " & RTDBLeague(C2), "")
                                GoTo stop1742a
                            End If
                        Next C
stop1742a:
                        If FoundPlay = False Then
                            CurPoint = PointEarned
                            GridPlay.Items.Add(Tourd.TPlayName(C2).PadRight(12, " ") & " " & Make25Max(Tourd.TPlayFullName(C2), 25, False) & Format(CurPoint, "0").PadLeft(5, " ") & IIf(ShowLeague = True, "    " & RTDBLeague(C2), ""))
                        End If
                    End If
                Next C2
            Next I
        End If

        If ShowLeague = True Then FileClose(4)
        Exit Sub

Erreur:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub
    ''' <summary>
    ''' Returns the payout for position Index from the automatic PayData or the manual PayManData
    ''' table. Both tables are zero-based, hence Index - 1. Index 0 gives 0.
    ''' </summary>
    Private Function GetHistMoney(Index As Short, Optional DBLrank As Short = 0) As Double

        If Index = 0 Then

            GetHistMoney = 0
            Exit Function
        End If
        On Error GoTo Erreur
        Dim I As Short
        I = Index
        I = Index
        If Tourd.TpayManual = False Then
            If Tourd.PayData(I - 1) > 0 Then
                ' For a shared rank, this payout and the next one are summed, divided by DBLrank
                ' and truncated. For example, 300 and 100 with DBLrank 2 give Fix(400 / 2) = 200.
                ' A zero payout at Index gives 0 without looking at the next position.
                If DBLrank > 0 Then
                    GetHistMoney = Fix((Tourd.PayData(I - 1) + Tourd.PayData(I + 1 - 1)) / DBLrank)
                    Exit Function
                Else
                    GetHistMoney = Tourd.PayData(I - 1)
                    Exit Function
                End If
            Else
                GetHistMoney = 0
                Exit Function
            End If
        Else
            If Tourd.PayManData(I - 1) > 0 Then
                If DBLrank > 0 Then
                    GetHistMoney = Fix((Tourd.PayManData(I - 1) + Tourd.PayManData(I + 1 - 1)) / DBLrank)
                    Exit Function
                Else
                    GetHistMoney = Tourd.PayManData(I - 1)
                    Exit Function
                End If
            Else
                GetHistMoney = 0
                Exit Function
            End If
        End If


        Exit Function
Erreur:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Function

End Class
