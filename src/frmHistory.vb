' Compiles one player's tournament history by reading every tournament file (.tmn) under a chosen
' folder tree and listing that player's matches, rank, points and prize in Grid4. LoadHistory
' loads the player record, fills the profile labels, sets the folder and shows the form modally;
' the form's Load event calls UpTourList. UpTourList gathers the file list through LoadTourList
' and GetFilesRecursive, then runs PlayResults. For each file, PlayResults reads the record into
' the shared Tourd (OpenTourFile), sizes the bracket (LoadPosTourd), ranks the player
' (GetManRankSGL), fills Pair (HistComplist) and walks the bracket to emit rows. The running
' totals sit in form fields that UpTourList turns into summary labels, and CrashStop, set by
' Cancel and polled after DoEvents, lets each long loop stop. The HTML export and the print pages
' both read the finished Grid4 rows.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing


Public Class frmHistory
    ''' <summary>
    ''' CorruptCount counts the files skipped in one run, whether unreadable or of an excluded
    ''' format, and feeds the closing message of PlayResults. BusyCompiling is True only while
    ''' butComp_Click runs, so butReset can refuse to change folder.
    ''' </summary>
    Dim CorruptCount As Int16 = 0, BusyCompiling As Boolean = False
    ''' <summary>
    ''' FirstPosNum is the numeric finishing place handed to RTpointEarned. PageNum is reset before
    ''' each print job.
    ''' </summary>
    Dim FirstPosNum As Int16 = 0, PageNum As Int16
    ''' <summary>
    ''' Set by butCancel and polled after DoEvents in GetFilesRecursive, LoadTourList and
    ''' PlayResults; once it is seen, callers clear the grid and the summary labels.
    ''' </summary>
    Dim CrashStop As Boolean = False
    Dim SGLrank As String
    Dim SGLPoint As Int16
    Dim SGLlatestPart As String = ""
    Dim BadTMNFile As Boolean = False
    ''' <summary>
    ''' Largest Tourd.EventDate seen so far, compared numerically in GetTourString to choose the
    ''' text for SGLlatestPart; PlayResults sets it back to 0.
    ''' </summary>
    Dim MostRecent As Int16 = 0
    ''' <summary>
    ''' These totals build up across every tournament in one PlayResults run and are shown by
    ''' UpTourList afterwards.
    ''' </summary>
    Dim TtlSGLPrizeEarned As Double
    Dim TtlSGLPointEarned As Int16
    Dim TtlSGLMatchPlay As Int16
    Dim TtlSGLTourneyPlay As Int16
    Dim TtlTourneySearched As Int16
    Dim TtlSGLMatchWon As Int16
    Dim TtlSGLMatchLost As Int16
    ''' <summary>
    ''' LoadPosTourd sets these from the player count; HistFirstRootVisible is the first grid slot
    ''' that GetManRankSGL scans.
    ''' </summary>
    Dim HistNotCenterStart As Int16
    Dim HistFirstRootVisible As Int16
    Dim Brack As Int16 = 0
    ''' <summary>
    ''' Trimmed alias of the player whose history is shown; it is compared with grid nicknames to
    ''' find rank, wins and losses.
    ''' </summary>
    Dim AliasOn As String = ""
    Dim RankIsXTop As Int16 = 0, HowMany As Int16
    Dim RankIsRight As Boolean = False
    Dim TempOpen As String
    ''' <summary>
    ''' Set True only by LoadPLayerData when a nickname matches; LoadHistory closes the form if it
    ''' is still False.
    ''' </summary>
    Dim FoundPLayerRecord As Boolean = False
    Dim FavPath As String
    Dim LoadingMe As Boolean = True, FirstLoad As Boolean = True

    ''' <summary>
    ''' Reads one whole record from file number 9 in binary mode into the shared Tourd. Records with
    ''' Tsingle 5 or TRanMan 4 are refused: they raise CorruptCount and BadTMNFile and never reach
    ''' the player count. A TcalcRando of 0 is raised to 1, so later lookups keyed on it, such as
    ''' SkillVarShort, do not get 0.
    ''' </summary>
    Private Sub OpenTourFile(ByVal MyFile As String)
        'Opens *.tmn file and populate variable Tourd
        BadTMNFile = False
        Try
            ' Closing number 9 first frees a handle that an earlier failed call may have left
            ' open, so FileOpen does not fail on a number already in use.
            FileClose(9)
            FileOpen(9, MyFile, OpenMode.Binary)
            FileGet(9, Tourd)
            If Tourd.Tsingle = 5 Then
                CorruptCount += 1
                BadTMNFile = True
                FileClose(9)
                Exit Sub
            ElseIf Tourd.TRanMan = 4 Then
                CorruptCount += 1
                BadTMNFile = True
                FileClose(9)
                Exit Sub
            ElseIf Tourd.TcalcRando = 0 Then
                Tourd.TcalcRando = 1
            End If

            ' HowMany must be set before the file closes, because LoadPosTourd and the player
            ' search in PlayResults both rely on it.
            HowMany = PlayList()

            FileClose(9)
        Catch ex As Exception
            ' A read failure adds a reason line to CorruptedTourney, which PlayResults shows in
            ' its closing message.
            BadTMNFile = True
            CorruptedTourney &= "● Tourney " & RTpathOkLenght(MyFile) & " not Compile. Reason: Unable to open, may be corrupted." & vbCrLf
            CorruptCount += 1
        End Try
    End Sub

    Private Function PlayList() As Int16
        'Count number of players, copies result to variable CountReg (module) and PlayList variable on caller
        CountReg = 0
        ' Any of slots 1 to 128 with a Tsex above 0 counts as a player. For example, 20 filled
        ' slots give 20, which LoadPosTourd turns into a 32 bracket.
        For X = 1 To 128
            If Tourd.Tsex(X) > 0 Then CountReg += 1
        Next
        PlayList = CountReg
    End Function

    Private Sub frmHistory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    ''' <summary>
    ''' Scans the random-access player file record by record, with the record length taken from
    ''' Len(PlayM), until a match is found or EOF is reached. Errors go to ErrorNotice, and Resume
    ''' Next carries on at the next statement.
    ''' </summary>
    Private Sub LoadPLayerData(ByVal TheAlias As String)
        'Load the Player details into variable PlayM (module)
On Error GoTo ErrHand
        ' Uppercasing and trimming the search alias lets the compare below ignore case and
        ' surrounding spaces.
        TheAlias = UCase(Trim(TheAlias))
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        Do While Not EOF(4)
            FileGet(4, PlayM)
            ' Records whose Used flag is True are passed over without comparing their nickname.
            If PlayM.Used Then GoTo ExtIt
                ' The whole uppercased nickname must match, so the alias BOB does not match BOBBY.
                ' If nothing matches, PlayM holds the last record read.
                If Trim(UCase(PlayM.NickName)) = TheAlias Then
                    FoundPLayerRecord = True
                    GoTo outid
                End If

ExtIt:
        Loop
outid:
        FileClose(4)
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' A picture named after the alias in PicPath is used only when UserFileLogged is set and the
    ''' jpg exists. Otherwise a stock image from Pool.ImageList4 is chosen from PlayM's flags, and
    ''' when none of the three flags is set the picture box keeps its current image.
    ''' </summary>
    Private Sub LoadShooterPic(ByVal CatYou As String)
        'Load the shooter's picture
On Error GoTo ErrHand
        If UserFileLogged Then
            If System.IO.File.Exists(GamePath & PicPath & CatYou & ".jpg") Then
                LoadFSpic(picPerson, GamePath & PicPath & CatYou & ".jpg")
                GoTo outid
            End If
        End If

        ' Team is tested before the gender flags, so a team record always gets the team image.
        If PlayM.IsAteam Then
            picPerson.Image = Pool.ImageList4.Images(42)
        ElseIf PlayM.Male Then
            picPerson.Image = Pool.ImageList4.Images(40)
        ElseIf PlayM.Female Then
            picPerson.Image = Pool.ImageList4.Images(41)
        End If

outid:
        'Fit picture to window
        FitMyPic(picPerson, picRep)
        
ExitL:
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Drive1.SelectedIndexChanged
        'Drive listbox
        If LoadingComp Then Exit Sub
On Error GoTo ErrHand:
        ' Moving Dir1 to the new drive and then calling Dir1_Click keeps the directory list in
        ' step with the drive list.
        Dir1.Path = Drive1.Drive
        Dir1_Click(sender, e)

        Exit Sub

ErrHand:
        ' VB runtime error 68 means the device is unavailable. Retry re-runs the failing statement
        ' through Resume; Cancel falls back to the second entry of the drive list.
        If Err.Number = 68 Then
            RC = MsgBox("Drive is not available.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "FennerenLab")
            If RC = MsgBoxResult.Retry Then Resume
            Drive1.Drive = Drive1.Items(1)
            Resume Next
        Else
            RC = MsgBox("Unknow error. " & Err.Description, 48, "C&SL search")
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' One entry per bracket game, filled by HistComplist. WIN is 1 when PL1 won, 2 when PL2 won,
    ''' and 999 when the slot had no game. PLR and PLS hold the win and lose scores, PLT the length
    ''' in minutes, PLST the start text, and PL1H and PL2H the skill values.
    ''' </summary>
    Private Structure PairKeeper
        Dim PL1 As String
        Dim PL2 As String
        Dim PLS As Short
        Dim PLT As Int16
        Dim PLST As String
        Dim PLR As Int16
        Dim WIN As Int16
        Dim PL1S As Int16
        Dim PL2S As Int16
        Dim PL1H As Int16
        Dim PL2H As Int16
        Dim PLFARGO As String
    End Structure
    ''' <summary>
    ''' Redimmed to 0..256 in PlayResults. Because of the order HistComplist is called in, Pair(n)
    ''' ends up describing game n.
    ''' </summary>
    Dim Pair() As PairKeeper
    ''' <summary>
    ''' Cpair is the next Pair slot HistComplist writes; GIDN is the game index of the grid slot it
    ''' is handling.
    ''' </summary>
    Dim Cpair As Int32 = 0, GIDN As Int32
    Dim DummyString As String
    ''' <summary>
    ''' Side results of HistGetMainId for the last name it matched.
    ''' </summary>
    Dim PassLevel As String
    Dim PlisMale As Boolean

    ''' <summary>
    ''' Compiles every file in lstTMN. Files are skipped when their path starts with BU, when they
    ''' are empty or unreadable, when they are not closed (Tclose False), or when ThePlayer is given
    ''' and is not among the first HowMany names. Each remaining tournament adds a header row with
    ''' rank, points and prize, then one row per game found in Pair. An empty ThePlayer lists every
    ''' game, without the per-player filter or the played-match count.
    ''' </summary>
    Public Sub PlayResults(Optional ByVal ThePlayer As String = "")
        Dim SpecialLook As Boolean = False, XPL As Int16 = 0, SetLook As Boolean = False
        Dim BrackTopAlreadySeen As Boolean = False, BrackRightSeeSide2 As Boolean = False
        Dim PlayDB As Boolean = True, PL1ok As Int16, PL2ok As Int16, HitBotton As Boolean = False
        Dim Winneris As String, sLoseris As String, sVisitor As String, sStatus As String
        Dim Pl1 As String = "", Pl2 As String = "", sReason As String = ""
        Dim FixNow As String = Format(Now, "ddmmyy")
        Dim IsTtlSGL As Short = 0, ReAssignIndex As Int16
        Dim ss As Double, NowLook As Int16 = 0, GetAOpp As Boolean = True, WhoSide As Boolean = True
        Dim AssignIndex As Int16

On Error GoTo ErrHand:
        Cpair = 0
        TtlSGLPrizeEarned = 0
        TtlSGLPointEarned = 0
        TtlSGLMatchPlay = 0
        TtlSGLTourneyPlay = 0
        TtlSGLMatchWon = 0
        TtlSGLMatchLost = 0
        TtlTourneySearched = 0
        SGLlatestPart = ""
        MostRecent = 0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Slots 0 to 256 cover the 255 games HistComplist writes, starting at 1.
        ReDim Pair(256)
        StringToPrint = ""

        ' Exits at once when the folder held no .tmn files.
        If lstTMN.Items.Count = 0 Then
            RC = MsgBox("No tournament to compile in current directory.", MsgBoxStyle.OkOnly, GameName) : Exit Sub
        End If

        Grid4.Items.Clear()
        CorruptedTourney = ""
        CorruptCount = 0

        For i = 1 To lstTMN.Items.Count
            HistoryFail = False
            ' The test looks at the first two characters of the whole trimmed path and is
            ' case-sensitive.
            If Mid(Trim(lstTMN.Items(i - 1)), 1, 2) = "BU" Then Continue For
            If GetFileSize(lstTMN.Items(i - 1)) = 0 Then Continue For
            OpenTourFile(lstTMN.Items(i - 1))

            If BadTMNFile Then Continue For
            labTour.Text = Tourd.Tname & "..."
            System.Windows.Forms.Application.DoEvents()
            ' Every readable file counts as searched, even one that is then skipped because it is
            ' not closed.
            TtlTourneySearched += 1
            If Not Tourd.Tclose Then Continue For
            System.Windows.Forms.Application.DoEvents()
            ' Answer 6 is Yes and ends the run. CrashStop stays True whichever button is pressed,
            ' so UpTourList stops after this method returns.
            If CrashStop Then
                RC = MsgBox("Stop compilation?", MsgBoxStyle.YesNo, GameName)
                If RC = 6 Then Exit Sub
            End If

            If ThePlayer <> "" Then
                ' XPL keeps the player's line number so that TskillDouble(XPL) can be read as the
                ' prize later on.
                For X = 1 To HowMany
                    If Trim(Tourd.TPlayName(X)) = ThePlayer Then
                        XPL = X
                        GoTo play
                    End If
                Next
                Continue For
            End If

play:
            LoadPosTourd()
            ' The modified cutoff is set only for Tsingle 4, before the rank system is loaded.
            If Tourd.Tsingle = 4 Then Pool.SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Brack, HowMany)
            ' HistoryFail is cleared at the top of each pass, so a True value here can only come
            ' from this load.
            LoadTourRank(2, Tourd.Tsingle, Brack, True)

            If HistoryFail Then
                CorruptedTourney &= "● Tourney " & RTpathOkLenght(lstTMN.Items(i - 1)) & " not Compile. Reason: Unable to load rank system." & vbCrLf
                CorruptCount += 1
                Continue For
            Else
                TtlSGLTourneyPlay += 1
            End If

            Cpair = 0
            ' Clearing Pair keeps one tournament's games from showing up under the next.
            Array.Clear(Pair, 0, Pair.Length)

            ' These two steps keep only the name of the file's parent folder: a path such as
            ' C:\Data\Hall\x.tmn becomes C:\Data\Hall and then Hall.
            sVisitor = Mid(lstTMN.Items(i - 1), 1, (InStrRev(lstTMN.Items(i - 1), "\") - 1))
            sVisitor = Mid(sVisitor, (InStrRev(sVisitor, "\") + 1))

            ' PlayDB starts True, so a blank separator row goes before every tournament header
            ' except the first.
            If Not PlayDB Then Grid4.Items.Add("")

            GetManRankSGL()
            TtlSGLPointEarned += SGLPoint
            ss = -1
            ' The prize is read only when Tcompiled(0) is 999. Otherwise ss stays -1 and the
            ' header shows Not Logged.
            If Tourd.Tcompiled(0) = 999 Then
                ss = Tourd.TskillDouble(XPL)
                TtlSGLPrizeEarned += ss
            End If

            ' Header rows start with ●; the HTML export looks for that mark to stretch the row
            ' across all ten columns.
            Grid4.Items.Add("●(" & UCase(sVisitor) & ") Tournament: " & GetTourString() & ", Rank: " & SGLrank & ", Points: " & Format(SGLPoint, "000000") & ", Gain: " &
                       IIf(ss > -1, DolSign & Format(ss, "0.00"), "Not Logged"))
            PlayDB = False

            ' The odd slots 1 to 507 give 254 calls and slot 256 adds one more, so Cpair runs from
            ' 1 to 255. Game n therefore lands in Pair(n), since Cpair always equals GameID(x).
            For lab1 = 1 To 507 Step 2
                HistComplist(lab1)
            Next
            HistComplist(256)

            ' For Tsingle 2 to 4 the games run in the order 1 to 127, 129 to 254, then 128, then
            ' 255. For Tsingle 1 only games 1 to 127 are visited, because Next takes i1 to 128,
            ' which is past the bound of 127.
            If Tourd.Tsingle < 5 Then
                'Play list is now populated with all pairs, let's look up the winner and loser
                'First get root of the bracket based on the number of rounds in the bracket
                For i1 = 1 To CInt(IIf(Tourd.Tsingle > 1, 254, 127))    'Number of game to look it up in pair(n)
                    ' Game 128 is held back on the first pass. skip03 comes back to it after 254,
                    ' and PlayOut then moves on to 255.
                    If i1 = 128 Then
                        GoTo skip03
                    End If

label01:
                    ' Modified brackets: TopPlayID turns the game number into its top grid slot.
                    ' For each bracket size in Bk, one slot number ends the walk, and reaching
                    ' HistFirstRootPast493 the first time makes i1 jump to the second side's start
                    ' game. The branches differ only in those slot numbers.
                    If Tourd.Tsingle = 4 Then
                        NowLook = TopPlayID(i1)
                        If Bk = 128 Then
                            If NowLook = 477 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 507 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(477)
                                BrackRightSeeSide2 = True : NowLook = 477
                            End If
                        ElseIf Bk = 24 Then
                            If NowLook = 501 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 507 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(501)
                                BrackRightSeeSide2 = True : NowLook = 501
                            End If
                        ElseIf Bk = 16 Then
                            If NowLook = 503 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 505 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(503)
                                BrackRightSeeSide2 = True : NowLook = 503
                            End If
                        ElseIf Bk = 12 Then
                            If NowLook = 505 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 507 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(505)
                                BrackRightSeeSide2 = True : NowLook = 505
                            End If
                        ElseIf Bk = 8 Then
                            If NowLook = 507 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 507 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(507)
                                BrackRightSeeSide2 = True : NowLook = 507
                            End If
                        Else
                            If NowLook = 493 Then Exit For
                            If BrackRightSeeSide2 And NowLook = 507 Then
                                SpecialLook = True
                            ElseIf NowLook = HistFirstRootPast493 And Not BrackRightSeeSide2 Then
                                i1 = GameID(493)
                                BrackRightSeeSide2 = True : NowLook = 493
                            End If
                        End If
                    End If

                    ' A game without the chosen player goes straight to PlayOut, which also passes
                    ' over the modified-bracket jump below.
                    If ThePlayer <> "" Then
                        If Pair(i1).PL1 <> ThePlayer And Pair(i1).PL2 <> ThePlayer Then
                            GoTo PlayOut
                        End If
                    End If

                    ' A row is written only for a real game (WIN is not 999) in which both names
                    ' are filled.
                    If Not Pair(i1).WIN = 999 And Pair(i1).PL1 <> "" And Pair(i1).PL2 <> "" Then
                        'Winner here
                        If Pair(i1).WIN = 1 Then
                            Winneris = Trim(Pair(i1).PL1)
                            sLoseris = Trim(Pair(i1).PL2)
                            PL1ok = Pair(i1).PL1H
                            PL2ok = Pair(i1).PL2H
                        Else
                            Winneris = Trim(Pair(i1).PL2)
                            sLoseris = Trim(Pair(i1).PL1)
                            PL1ok = Pair(i1).PL2H
                            PL2ok = Pair(i1).PL1H
                        End If

                        ' A win score of 0 is shown as a forfeit and is left out of the won, lost
                        ' and played totals.
                        If Tourd.TWinScore(i1) = 0 Then
                            sStatus = "defeated" : sReason = "FORFEIT"
                        Else
                            If Winneris = AliasOn Then
                                TtlSGLMatchWon += 1
                            Else
                                TtlSGLMatchLost += 1
                            End If
                            ' A WIN of 0 is the cleared default for a slot HistComplist did not
                            ' decide.
                            If Pair(i1).WIN = 0 Then
                                sStatus = "opposing"
                                sReason = "Not finish "
                            Else
                                sStatus = "defeated"
                                If Tourd.TRecordGame Then
                                    ' A lose score of -1 or below means none was recorded;
                                    ' otherwise a win score of 7 and a lose score of 3 read 7 to
                                    ' 3.
                                    If Pair(i1).PLS > -1 Then
                                        sReason = Trim(Str(Pair(i1).PLR)) & " to " & Trim(Str(Pair(i1).PLS))
                                    Else
                                        sReason = "N/A to N/A"
                                    End If
                                Else
                                    sReason = "--- to ---"
                                End If
                            End If
                            ' Together with the swap in HistComplist, the winner's column always
                            ' shows TBothScore column 1 and the loser's column shows column 2.
                            If Tourd.TRecordScore Then
                                If Pair(i1).WIN = 0 Then
                                    Pl1 = "(N/A)" : Pl2 = "(N/A)"
                                ElseIf Pair(i1).WIN = 1 Then
                                    If Pair(i1).PL1S > -1 Then Pl1 = Sco(Pair(i1).PL1S) Else Pl1 = "(N/A)"
                                    If Pair(i1).PL2S > -1 Then Pl2 = Sco(Pair(i1).PL2S) Else Pl2 = "(N/A)"
                                Else
                                    If Pair(i1).PL1S > -1 Then Pl2 = Sco(Pair(i1).PL1S) Else Pl2 = "(N/A)"
                                    If Pair(i1).PL2S > -1 Then Pl1 = Sco(Pair(i1).PL2S) Else Pl1 = "(N/A)"
                                End If
                            Else
                                Pl1 = "(---)"
                                Pl2 = "(---)"
                            End If
                        End If
                        ' Both branches build the same fixed-width row: score 7+1, skill 10,
                        ' winner 12+1, status 11+1, score 7+1, skill 10, loser 12+1, reason 11+3,
                        ' duration 12, then on and the start text. Only the filtered branch counts
                        ' played matches.
                        If ThePlayer <> "" Then
                            If Tourd.TWinScore(i1) <> 0 Then
                                TtlSGLMatchPlay += 1
                            End If
                            Grid4.Items.Add(Pl1.PadRight(7, " ") & " " & Trim(SkillVarShort(Tourd.TcalcRando) & ":" & PL1ok.ToString).PadRight(10, " ") & _
                                       Winneris.PadRight(12, " ") & " " & sStatus.PadRight(11, " ") & " " & Pl2.PadRight(7, " ") & " " & Trim(SkillVarShort(Tourd.TcalcRando) & ":" & PL2ok.ToString).PadRight(10, " ") & _
                                       sLoseris.PadRight(12, " ") & " " & sReason.PadRight(11, " ") & "   " & IIf(Pair(i1).PLT = 0, "N/A         ", Format(Pair(i1).PLT, "0").PadLeft(4, " ") & " minutes") & " on " & Pair(i1).PLST)
                        Else
                            Grid4.Items.Add(Pl1.PadRight(7, " ") & " " & Trim(SkillVarShort(Tourd.TcalcRando) & ":" & PL1ok.ToString).PadRight(10, " ") & _
                                       Winneris.PadRight(12, " ") & " " & sStatus.PadRight(11, " ") & " " & Pl2.PadRight(7, " ") & " " & Trim(SkillVarShort(Tourd.TcalcRando) & ":" & PL2ok.ToString).PadRight(10, " ") & _
                                       sLoseris.PadRight(12, " ") & " " & sReason.PadRight(11, " ") & "   " & IIf(Pair(i1).PLT = 0, "N/A         ", Format(Pair(i1).PLT, "0").PadLeft(4, " ") & " minutes") & " on " & Pair(i1).PLST)
                        End If
                    End If

                    ' After a modified-bracket row, i1 is set to one less than the second root's
                    ' game so that Next resumes there. This happens at game 254 for Bk 8 or 12, or
                    ' the first time SpecialLook is set.
                    If Tourd.Tsingle = 4 Then
                        If (Bk = 8 Or Bk = 12) And i1 = 254 Then
                            BrackTopAlreadySeen = True
                            SpecialLook = False : i1 = GameID(HistFirstRootPast493) - 1
                        ElseIf SpecialLook And Not BrackTopAlreadySeen Then
                            BrackTopAlreadySeen = True
                            SpecialLook = False : i1 = GameID(HistFirstRootPast493) - 1
                        End If
                    End If
PlayOut:
                    ' Game 128 is followed by 255 through label01, which sets up the last step of
                    ' the order described above.
                    If i1 = 128 Then
                        i1 = 255
                        GoTo label01
                    End If
skip03:
                    If i1 = 254 Then
                        i1 = 128
                        GoTo label01
                    End If
                Next
            End If
        Next

        ' The closing message runs whenever anything was skipped. It lists the reasons gathered in
        ' CorruptedTourney and then resets them for the next run.
        If CorruptCount > 0 Then
            RC = MsgBox("Please note, compilation does not include participation in Round-Robin, " & UCase(DoubleID) & ", CHIP and Open competition events. " & CorruptCount & " of these event(s) have been ignored." & IIf(CorruptedTourney <> "", vbCrLf & vbCrLf & CorruptedTourney, ""), MsgBoxStyle.OkOnly, GameName)
            CorruptedTourney = ""
            CorruptCount = 0
            HistoryFail = False
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Maps the player count to a bracket size: over 64 gives 128, 33 to 64 gives 64, 17 to 32
    ''' gives 32, and 16 or fewer, including 0, gives 16. For example, 20 players give Brack 32,
    ''' HistFirstRootVisible 193 and HistNotCenterStart 225. Bk is kept equal to Brack for the
    ''' bracket walk.
    ''' </summary>
    Private Sub LoadPosTourd()
        If HowMany > 64 Then
            HistNotCenterStart = 129 : HistFirstRootVisible = 1 : Brack = 128
        ElseIf HowMany < 65 And HowMany > 32 Then
            HistNotCenterStart = 193 : HistFirstRootVisible = 129 : Brack = 64
        ElseIf HowMany < 33 And HowMany > 16 Then
            HistNotCenterStart = 225 : HistFirstRootVisible = 193 : Brack = 32
        ElseIf HowMany < 17 Then
            HistNotCenterStart = 241 : HistFirstRootVisible = 225 : Brack = 16
        End If
        Bk = Brack
    End Sub

    ''' <summary>
    ''' Records the game whose first player sits in grid slot x. The opponent is at x+1, except that
    ''' slot 255 faces 509 and slot 256 faces 510. A slot not marked 6 gets WIN 999, but Cpair still
    ''' advances, so slot numbering stays aligned with GameID.
    ''' </summary>
    Private Sub HistComplist(ByVal x As Int16)
        Dim GameOk As Boolean = True, ss As Double
        Dim GameMainID As String, LookingRt As Boolean = False
        Dim testreport As String, RtID As Int32 = 0
        Dim tempPath As String, testin As Boolean = False

On Error GoTo ErrHand:
        Cpair += 1
        GIDN = GameID(x)

        If Tourd.GridPos(x) = 6 Then
            Pair(Cpair).PL1 = Trim(Tourd.GridIDNick(x))
            If x = 255 Then
                Pair(Cpair).PL2 = Trim(Tourd.GridIDNick(509))
            ElseIf x = 256 Then
                Pair(Cpair).PL2 = Trim(Tourd.GridIDNick(510))
            Else
                Pair(Cpair).PL2 = Trim(Tourd.GridIDNick(x + 1))
            End If

            ' HistGetMainId sets the shared GetLineID as a side effect, and that is the index used
            ' for Tskill. A name it cannot find leaves GetLineID at its previous value.
            DummyString = HistGetMainId(Trim(Pair(Cpair).PL1))
            Pair(Cpair).PL1H = Tourd.Tskill(GetLineID)
            DummyString = HistGetMainId(Trim(Pair(Cpair).PL2))
            Pair(Cpair).PL2H = Tourd.Tskill(GetLineID)

            Pair(Cpair).PLR = Tourd.TWinScore(GIDN)
            Pair(Cpair).PLS = Tourd.TLoseScore(GIDN)
            ' The stored length is divided by 6 and truncated, so 125 becomes 20; a stored 0 stays
            ' 0, and the row then shows N/A.
            Pair(Cpair).PLT = IIf(Tourd.MatchLen(GIDN) = 0, 0, Fix(Tourd.MatchLen(GIDN) / 6))
            ' Only the first 42 characters of the start text are kept, and blank text becomes ---.
            Pair(Cpair).PLST = IIf(Trim(Mid(Tourd.MachStartAt(GIDN), 1, 42)) = "", "---", Trim(Mid(Tourd.MachStartAt(GIDN), 1, 42)))
            If Tourd.GridPos(x) = 6 Then
                ' For slot 255 the winner is found by comparing names with slot 511 when TkickOut
                ' is set, and with slot 256 otherwise.
                If x = 255 Then
                    If Tourd.TkickOut Then
                        If Trim(Tourd.GridIDNick(511)) = Trim(Tourd.GridIDNick(x)) Then
                            Pair(Cpair).WIN = 1
                        Else
                            Pair(Cpair).WIN = 2
                        End If
                    Else
                        If Trim(Tourd.GridIDNick(256)) = Trim(Tourd.GridIDNick(x)) Then
                            Pair(Cpair).WIN = 2
                        Else
                            Pair(Cpair).WIN = 1
                        End If
                    End If
                Else
                    ' A player who won also sits in the slot that Pool.WinNext gives for x, so a
                    ' matching nickname there means PL1 won.
                    If Trim(Tourd.GridIDNick(Pool.WinNext(x, True))) = Trim(Tourd.GridIDNick(x)) Then
                        Pair(Cpair).WIN = 1
                    Else
                        Pair(Cpair).WIN = 2
                    End If
                End If

                ' When both TRaceArr flags match, the method leaves before copying scores, and the
                ' score fields keep their cleared values.
                If Tourd.TRaceArr(3, 1) = 1 And Tourd.TRaceArr(3, 2) Then Exit Sub
                ' Scores are stored so that TBothScore column 1 always follows the winner,
                ' whichever side that is.
                If Pair(Cpair).WIN = 2 Then
                    Pair(Cpair).PL2S = Tourd.TBothScore(GIDN, 1) : Pair(Cpair).PL1S = Tourd.TBothScore(GIDN, 2)
                Else
                    Pair(Cpair).PL1S = Tourd.TBothScore(GIDN, 1) : Pair(Cpair).PL2S = Tourd.TBothScore(GIDN, 2)
                End If
            End If
        Else
            Pair(Cpair).WIN = 999
        End If

ExitL:
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, "complist")
        Resume Next
    End Sub

    ''' <summary>
    ''' Gives the top grid slot of a game: 255 gives 256, 128 gives 255, and any other index gives
    ''' twice the index minus one. Index*2 is always even, so the test always subtracts one; for
    ''' example, 5 gives 9.
    ''' </summary>
    Private Function TopPlayID(ByVal Index As Int32) As Int16
        If Index = 255 Then
            Return 256
        ElseIf Index = 128 Then
            Return 255
        Else
            TopPlayID = Index * 2
            If TopPlayID Mod 2 = 0 Then TopPlayID -= 1
        End If
    End Function

    ''' <summary>
    ''' Gives the game number of a grid slot, the inverse of TopPlayID. 509 and 255 give 128 (or 255
    ''' when MatchTime is set), and 510, 256 and 511 give 255. Any other slot is rounded up by
    ''' halving, so 19 and 20 both give 10.
    ''' </summary>
    Private Function GameID(ByVal Index As Int32, Optional ByVal MatchTime As Boolean = False) As Object
        If Index = 509 Or Index = 255 Then
            Return IIf(MatchTime, 255, 128)
        ElseIf Index = 510 Or Index = 256 Or Index = 511 Then
            Return 255
        Else
            Dim Div As Double = Index + 1
            Return IIf(Index Mod 2 = 0, Index / 2, Div / 2)
        End If
    End Function
    
    ''' <summary>
    ''' Entry point for showing a player. It loads the record, fills the profile labels and picture,
    ''' points Dir1 at the saved folder and opens the form modally; the Load event then compiles the
    ''' history. A player record that cannot be found closes the form before anything is shown.
    ''' </summary>
    Public Sub LoadHistory(ByVal AliasHistory As String)
        Dim H1 As String, VS(5) As String, RR As Int16 = 0
On Error GoTo ErrHand:
        AliasOn = Trim(AliasHistory)
        LoadPLayerData(AliasOn)
        If Not FoundPLayerRecord Then
            RC = MsgBox("Not able to retrieve " & AliasHistory & "'s database record.", MsgBoxStyle.OkOnly, GameName)
            Close() : Exit Sub
        End If

        labFull.Text = RTFName(1, False)
        labAlias.Text = "Alias: " & Trim(PlayM.NickName)

        VS(1) = WRating(PlayM.Handicap)
        ' Characters 6 to 10 of Last25match give the second skill rating, and characters 1 to 5
        ' give the average, with 0 shown as N/A.
        VS(2) = WRating(Val(Trim(Mid(PlayM.Last25match, 6, 5))))
        VS(3) = IIf(PlayM.LastHandiFactor = 0, "N/A", PlayM.LastHandiFactor)
        VS(4) = IIf(Val(Trim(Mid(PlayM.Last25match, 1, 5))) = 0, "N/A", Val(Trim(Mid(PlayM.Last25match, 1, 5))))
        VS(5) = EloCurrentFromCSV(Trim(PlayM.NickName), PlayM.Handicap, False, False, False, False, 0)
        labSkill.Text = "Skill-A: " & VS(1) & vbCrLf & "Skill-B :" & VS(2) & vbCrLf & _
                            "8BAVG :" & VS(3) & vbCrLf & "ELO-R :" & VS(5)

        labLeague.Text = RTleagueC(PlayM.spareLong)
        labCity.Text = Trim(PlayM.City)

        LoadShooterPic(AliasOn)

        LoadingMe = False
        ' RR marks the stage for the error handler: 1 means setting the folder from the saved
        ' path, 2 means the retry with the default path, and 0 means past both.
        RR = 1
Resume_Point:
        If Trim(MyHall.HVersion) <> "" Then
            Dir1.Path = Trim(MyHall.HVersion)
        Else
            Dir1.Path = GamePath & DataPath
        End If

        RR = 0
        ShowDialog()

        Exit Sub

ErrHand:
        ' When the saved folder cannot be used, the default data folder is saved in its place and
        ' the folder step is tried once more; a second failure shows a message and closes the
        ' form.
        If RR = 1 Then
            MyHall.HVersion = GamePath & DataPath
            SaveHall()
            RR = 2
            Resume Resume_Point
        End If
        If RR = 2 Then
            RC = MsgBox("Unable to access directory structure.", MsgBoxStyle.OkOnly, GameName)
            Close()
        End If
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Finds MyAlias among the tournament's names, stopping at the first zero TPlayNameMainID or
    ''' after entry 128. On a match it sets GetLineID, PassLevel and PlisMale and returns the full
    ''' name, followed by / Lvl: and the level when WithHand is set. It returns Data Error when
    ''' there is no match.
    ''' </summary>
    Private Function HistGetMainId(ByRef MyAlias As String, Optional ByRef WithHand As Boolean = False, Optional ByVal ShortHand As Boolean = False) As String
        ' Retrieve full name of individual who play in tournament...with skill or not.

        Dim xline As Int16, namere As String, HandiLevel As String
On Error GoTo ErrHand:
        HistGetMainId = "Error"
        ' MyAlias is passed ByRef and is trimmed in place before the search.
        MyAlias = Trim(MyAlias) : xline = 1
        Do Until Tourd.TPlayNameMainID(xline) = 0
            If Trim(Tourd.TPlayName(xline)) = MyAlias Then
                GetLineID = xline
                PassLevel = Tourd.Tskill(xline)
                namere = Trim(Tourd.TPlayFullName(xline))
                PlisMale = IIf(Tourd.Tsex(xline) = 1, True, False)
                If WithHand Then
                    ' TcalcRando values of 2 or less show the level through WRating, and higher
                    ' values show the raw Tskill; ShortHand drops the Lvl: prefix.
                    If Tourd.TcalcRando <= 2 Then
                        namere = namere & " / " & IIf(ShortHand, "", "Lvl: ") & WRating(Tourd.Tskill(xline))
                    Else
                        namere = namere & " / " & IIf(ShortHand, "", "Lvl: ") & Tourd.Tskill(xline)
                    End If
                End If
                HistGetMainId = namere
                Exit Function
            End If
            xline += 1
            If xline = 129 Then
                Exit Do
            End If
        Loop
        HistGetMainId = "Data Error"
    Exit Function
ErrHand:
    ErrorNotice(Err.Number, "GetMainID")
    Resume Next
    End Function

    Dim SQLT As SQL
    ''' <summary>
    ''' GetTourString uses SQLT as scratch space and fills only MyDate, Time, Game and Format.
    ''' </summary>
    Private Structure SQL
        Dim Name As String
        Dim MyDate As String
        Dim Time As String
        Dim Game As String
        Dim EntryFee As String
        Dim ProFee As String
        Dim ProCut As String
        Dim GreenFee As String
        Dim Status As String
        Dim Format As String
        Dim KickOut As String
        Dim KnockOut As String
        Dim SglTeam As String
        Dim Gender As String
        Dim Level As String
        Dim Regist As String
        Dim Handicap As String
        Dim Table As String
        Dim Calcutta As String
        Dim BreakPool As String
        Dim BreakFee As String
        Dim BreakSold As String
        Dim BreakDraw As String
        Dim BreakPot As String
        Dim BreakWin As String
        Dim MaxIn As String
        Dim MinIn As String
        Dim RanType As String
        Dim RaceType As String
    End Structure
    ''' <summary>
    ''' Builds the header text as NAME date, Format: game format, and keeps SGLlatestPart pointing
    ''' at the newest event seen in this run. TGameType 1 to 3 takes its name from GamePlay, 4 uses
    ''' the first 10 characters of TGameSType, and any other value reads Game N/A.
    ''' </summary>
    Private Function GetTourString() As String
        SQLT.MyDate = MakeDate(Tourd.EventDate, True, False, False)
        'Update latest participation in tournament.
        If Tourd.EventDate > MostRecent Then
            MostRecent = Tourd.EventDate
            SGLlatestPart = SQLT.MyDate & " Tourney: " & UCase(Trim(Tourd.Tname))
        End If
        SQLT.MyDate = MakeDate(Tourd.EventDate, True, False, False)    '10/10/2010 We 'ddd f w

        SQLT.Time = Tourd.TDrawTime
        If Tourd.TGameType > 0 And Tourd.TGameType < 4 Then SQLT.Game = GamePlay(Tourd.TGameType) Else SQLT.Game = "Game N/A  "
        If Tourd.TGameType = 4 Then SQLT.Game = Mid(Tourd.TGameSType, 1, 10)

        ' SQLT is a form field, so a Tsingle outside 1 to 4 leaves the Format text from the
        ' previous tournament.
        Select Case Tourd.Tsingle
            Case 1
                SQLT.Format = "Single"
            Case 2
                SQLT.Format = "Double"
            Case 3
                SQLT.Format = "Mixed-KO"
            Case 4
                SQLT.Format = "Modified"
        End Select
        GetTourString = UCase(Trim(Tourd.Tname)) & " " & SQLT.MyDate & _
                                                   ", Format: " & Trim(SQLT.Game) & " " & Trim(SQLT.Format)
    End Function

    ''' <summary>
    ''' Centres the form horizontally and places it a third of the way down the primary area, then
    ''' compiles at once with the folder LoadHistory set. A cancelled compile leaves an empty grid
    ''' and cleared labels.
    ''' </summary>
    Private Sub frmHistory_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Left = (PrimeWidth - Me.Width) / 2
        Me.Top = (PrimeHeight - Me.Height) / 3

        LabHead.Text = "SCORE    SKILL    PLAYER        WIN/LOSS    SCORE    SKILL    PLAYER       RACE RESULT    DURATION     PLAYED ON"
        panPath.Left = 810 : panPath.Top = 183
        If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / Player's History"
        FadeIn(Me)
        System.Windows.Forms.Application.DoEvents()

        Grid4.Items.Clear() : CrashStop = False
        UpTourList()
        If CrashStop Then
            Grid4.Items.Clear()
            ClearHead()
            CrashStop = False
        End If
    End Sub

    ''' <summary>
    ''' Writes Grid4 to a new HTML file named with the date and time under HTMLPath, then opens it
    ''' with the shell open verb. The footer line is written and the file closed only after the
    ''' message box is dismissed.
    ''' </summary>
    Private Sub lblHtml1_Click(sender As Object, e As EventArgs) Handles lblHtml1.Click
On Error GoTo ErrHand

        Dim SG As System.IO.StreamWriter, Xcount As Int16
        Dim rc1 As String = "", TempFile = "temp" & Format(Now, "ddMMyy") & Format(Now, "HHmmss") & ".html"
        Dim printit As String

        SG = System.IO.File.CreateText(GamePath & HTMLPath & TempFile)

        rc1 = "<HTML><HEAD></HEAD><BODY>" & vbCrLf
        rc1 &= "<TABLE BORDER=1 FONTSIZE=2 CELLPADDING=2>" & vbCrLf
        rc1 &= "<TR><TD nowrap colspan=10 align='left'><font size='2'>" & _
            "History Results for " & labFull.Text & " (" & labAlias.Text & ") " & _
            "League: " & labLeague.Text & "</FONT></TD></TR>" & vbCrLf
        rc1 &= "<TR><TD>Score</TD><TD>Skill</TD><TD>Alias</TD><TD>Status</TD><TD>Score</TD><TD>Skill</TD><TD>Alias</TD><TD>Race Result</TD><TD>Duration mins</TD><TD>Start & Table</TD></TR>" & vbCrLf
        SG.WriteLine(rc1)
        For Xcount = 0 To Grid4.Items.Count - 1
            printit = "" : rc1 = "<TR>" & vbCrLf
            ' Header rows span all ten columns. Game rows are cut at fixed positions (1-8, 9-18,
            ' 19-31, 32-43, 44-51, 52-61, 62-74, 75-88, 89-101 and 102 onwards) that match the
            ' padding used in PlayResults, so a field longer than its padding moves the text in
            ' every later cell.
            If Mid(Grid4.Items(Xcount), 1, 1) = "●" Then
                rc1 &= " <TD nowrap colspan=10 align='left'><font size='2'>" & Mid(Grid4.Items(Xcount), 2) & "</FONT></TD>" & vbCrLf
            Else
                printit = Mid(Grid4.Items(Xcount), 1, 8)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 9, 10)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 19, 13)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 32, 12)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf

                printit = Mid(Grid4.Items(Xcount), 44, 8)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 52, 10)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 62, 13)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 75, 14)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 89, 13)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
                printit = Mid(Grid4.Items(Xcount), 102)
                rc1 &= " <TD nowrap align='center'><font size='2'>" & printit & "</FONT></TD>" & vbCrLf
            End If
            rc1 &= "</TR>"
            SG.WriteLine(rc1)
        Next
        rc1 = "</TABLE></BODY></HTML>"

        RC = MsgBox("This report will output as " & TempFile & vbCrLf & vbCrLf & _
                    "Select ""File""-""Save as"" to save permanently with a meaningful name)", vbOKOnly, GameName)
        SG.WriteLine(rc1)
        SG.Close()
        frmPrint.Dispose()
        RunShellExecute("open", GamePath & HTMLPath & TempFile, 0L, 0L, 1)
        System.Windows.Forms.Application.DoEvents()

ExitL:
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub labFolder_Click(sender As Object, e As EventArgs) Handles labFolder.Click
        ' Shows or hides the folder picker panel.
        panPath.Visible = Not panPath.Visible
    End Sub

    ''' <summary>
    ''' Walks the folder tree depth-first with an explicit stack and collects *.tmn files. It skips
    ''' any folder whose path contains PREDRAW in any case, and passes over a folder that throws. It
    ''' returns Nothing rather than a list when CrashStop is seen, so the caller can tell a cancel
    ''' from an empty result.
    ''' </summary>
    Private Function GetFilesRecursive(ByVal initial As String) As List(Of String)
        Dim result As New List(Of String)
        Dim stack As New Stack(Of String)
        stack.Push(initial)

        Do While (stack.Count > 0)
            Dim dir As String = stack.Pop
            Try
                ' DoEvents on each folder lets a Cancel click run and set CrashStop during long
                ' scans.
                System.Windows.Forms.Application.DoEvents()
                If CrashStop Then
                    Return Nothing
                End If
                result.AddRange(Directory.GetFiles(dir, "*.tmn"))
                For Each directoryName In Directory.GetDirectories(dir)
                    If InStr(UCase(directoryName), "PREDRAW") = 0 Then
                        stack.Push(directoryName)
                    End If
                Next

            Catch ex As Exception
            End Try
        Loop
        Return result
    End Function

    ''' <summary>
    ''' Fills lstTMN from the recursive file list. A cancel during the scan, or a Yes (6) during the
    ''' fill, ends early with CrashStop still True, which UpTourList checks straight after.
    ''' </summary>
    Private Function LoadTourList(ByVal ThePath As String) As Boolean
        Try
            'Read list of files recursingly
            Dim TheList As List(Of String) = GetFilesRecursive(ThePath)

            If TheList Is Nothing Then
                'Stop reading files requeted...population can be very slow.
                CrashStop = True
                GoTo ExitL
            End If
            lstTMN.Items.Clear()
            For Each TheFile In TheList
                System.Windows.Forms.Application.DoEvents()
                If CrashStop Then
                    RC = MsgBox("Stop compilation?", MsgBoxStyle.YesNo, GameName)
                    If RC = 6 Then GoTo ExitL
                End If
                ' The *.tmn pattern of Directory.GetFiles also matches longer extensions that
                ' begin with tmn, so this test keeps only names ending in .TMN.
                If UCase(RRight(TheFile, 4)) = ".TMN" Then lstTMN.Items.Add(TheFile)
            Next

            Exit Try
        Catch ex As Exception

        End Try
ExitL:
    End Function

    ''' <summary>
    ''' Runs a full compile for the folder selected in Dir1: list the files, run PlayResults for
    ''' AliasOn, then fill the summary labels from the totals. It returns early, with labels
    ''' untouched, when CrashStop is set after either stage.
    ''' </summary>
    Private Sub UpTourList()
On Error GoTo ErrHand:
        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)

        Dir1.Refresh()
        ' The check is made against the saved default folder; when that is the backup folder, both
        ' Dir1 and the saved default are set back to the data folder.
        If Trim(MyHall.HVersion) = GamePath & BackupPath Then
            RC = MsgBox("The PreDraw backup directory cannot be selected for compilation.", MsgBoxStyle.OkOnly, GameName)
            Dir1.Path = GamePath & DataPath
            MyHall.HVersion = Dir1.Path & "\" : SaveHall()
        End If

        Label2.Text = Dir1.Path & "\"
        labTour.Text = "Loading Folder(s)..."

        PanPro.Visible = True
        labFolder.Visible = False
        'getting list of .tmn files...
        System.Windows.Forms.Application.DoEvents()
        LoadTourList(Dir1.Path)
        If CrashStop Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'Compiling tourneys...
        PlayResults(AliasOn)
        If CrashStop Then Exit Sub

        PanPro.Visible = False : labFolder.Visible = True
        labPoint.Text = "Total Points: " & TtlSGLPointEarned

        labPlayed.Text = "Total Match Played: " & TtlSGLMatchPlay
        ' For example, 7 wins in 10 played give 70.0. The value is shown only when at least one
        ' match was played.
        Dim WonPerc As Double = Math.Round(TtlSGLMatchWon / TtlSGLMatchPlay * 100, 1)

        If TtlSGLMatchPlay > 0 Then
            labWon.Text = "Won: " & TtlSGLMatchWon & " (" & WonPerc & "%)"
            labLost.Text = "Lost: " & TtlSGLMatchLost
        Else
            labWon.Text = "N/A" : labLost.Text = "N/A"
        End If

        ' The flag appears only with at least 3 matches and more than 60 percent won: 2 of 3
        ' (66.7) shows it, while 3 of 5 (60.0) does not.
        If TtlSGLMatchPlay >= 3 Then lblUnder.Visible = (WonPerc > 60) Else lblUnder.Visible = False
        labSearch.Text = "Tournament in selected folder and sub-folder(s): " & TtlTourneySearched
        labPart.Text = AliasOn & "'s Participation: " & TtlSGLTourneyPlay
        If TtlSGLTourneyPlay > 0 Then
            labRecent.Text = "Recent Event: " & SGLlatestPart
        Else
            labRecent.Text = "Recent Event: N/A"
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Returns the summary labels to their empty captions after a cancelled compile.
    ''' </summary>
    Private Sub ClearHead()
        lblUnder.Visible = False
        Label2.Text = ""
        labPoint.Text = "Total Points: "
        labPlayed.Text = "Total Match Played: " : labWon.Text = "Won:" : labLost.Text = "Lost:"
        labSearch.Text = "" : labPart.Text = AliasOn & "'s Participation: " : labRecent.Text = "Recent Event: " 
    End Sub

    Private Sub Dir1_Click(sender As Object, e As EventArgs) Handles Dir1.Click
        'Directory listbox
        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
    End Sub

    ''' <summary>
    ''' Turns a finishing place into points. Doubles and mixed events use the HDP table when
    ''' UseNewPoint is set, and every other case uses HSP. Select takes the first matching Case, so
    ''' place 3 gets HSP(3) but HDP(3), and place 10 gets HSP(5) but HDP(7). A place of 0, as Val
    ''' gives for text, falls into the second entry.
    ''' </summary>
    Private Function RTpointEarned(ByVal FirstPos As Int16) As Int16
        If UseNewPoint And (Tourd.Tsingle = 2 Or Tourd.Tsingle = 3) Then
            Select Case FirstPos
                Case 1 : Return MyHall.HDP(1)
                Case < 3 : Return MyHall.HDP(2)
                Case < 4 : Return MyHall.HDP(3)
                Case < 5 : Return MyHall.HDP(4)
                Case < 7 : Return MyHall.HDP(5)
                Case < 9 : Return MyHall.HDP(6)
                Case < 13 : Return MyHall.HDP(7)
                Case < 17 : Return MyHall.HDP(8)
                Case < 25 : Return MyHall.HDP(9)
                Case < 33 : Return MyHall.HDP(10)
                Case < 49 : Return MyHall.HDP(11)
                Case < 65 : Return MyHall.HDP(12)
                Case < 97 : Return MyHall.HDP(13)
                Case Else : Return MyHall.HDP(14)
            End Select
        Else
            Select Case FirstPos
                Case 1 : Return MyHall.HSP(1)
                Case < 3 : Return MyHall.HSP(2)
                Case < 5 : Return MyHall.HSP(3)
                Case < 9 : Return MyHall.HSP(4)
                Case < 17 : Return MyHall.HSP(5)
                Case < 33 : Return MyHall.HSP(6)
                Case < 65 : Return MyHall.HSP(7)
                Case Else : Return MyHall.HSP(8)
            End Select
        End If
    End Function

    Private Sub GetManRankSGL()
        'Return with SGLRank as String: Rank of Auditor in Tourney and SGLPoint as Int16: POint Earned
        Dim BestRank As Int16 = 22, sxx As Int16, FinalRank As Int16, i As Int32

On Error GoTo ErrHand
        ' Each grid slot holding the alias is ranked through HistWhoIs and HistRankPosX, and the
        ' smallest rank value is kept. For example, slots ranked 9 and 5 give 5. The nickname is
        ' compared untrimmed.
        For i = HistFirstRootVisible To 511
            If Tourd.GridPos(i) = 6 Then
                If Tourd.GridIDNick(i) = AliasOn Then
                    HistWhoIs(i)
                    If HistRankPosX(WhoIsXTop) < BestRank Then BestRank = HistRankPosX(WhoIsXTop)
                End If
            End If
        Next i
        FinalRank = BestRank

        ' If no entry from 1 to 21 equals FinalRank, SGLrank shows N/A and SGLPoint is 0.
        SGLrank = "N/A" : SGLPoint = 0
        ' The first of the 21 positions whose rank equals the best one gives the label. WINNER
        ' counts as place 1, and any other label is read with Val.
        For sxx = 1 To 21
            If HistRankPosX(sxx) = FinalRank Then
                SGLrank = HistPosiMOD(sxx)
                FirstPosNum = IIf(HistPosiMOD(sxx) = "WINNER", 1, Val(HistPosiMOD(sxx)))
                SGLPoint = RTpointEarned(FirstPosNum)
                Exit For
            End If
        Next sxx

outid:
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads a payout for a 1-based place from PayData, or from PayManData when TpayManual is set;
    ''' both arrays are 0-based. A payout of 0 or less gives 0, and Index 0 returns 0 before
    ''' anything is read.
    ''' </summary>
    Private Function GetHistMoney(ByVal Index As Int16, Optional ByVal DBLrank As Int16 = 0) As Double
        If Index = 0 Then Exit Function
On Error GoTo ErrHand:
        Dim wow As Int16 = Index
        wow = Index
        If Not Tourd.TpayManual Then
            If Tourd.PayData(wow - 1) > 0 Then
                If DBLrank > 0 Then
                    ' Multiplying by DBLrank/2 and then dividing by DBLrank leaves the mean of the
                    ' two neighbouring payouts: 100 and 50 give 75.
                    GetHistMoney = Fix(((Tourd.PayData(wow - 1) + Tourd.PayData(wow + 1 - 1)) * (DBLrank / 2)) / DBLrank)
                    Exit Function
                End If
                GetHistMoney = Tourd.PayData(wow - 1)
            Else
                GetHistMoney = 0
            End If
            Exit Function
        End If
        If Tourd.PayManData(wow - 1) > 0 Then
            If DBLrank > 0 Then
                GetHistMoney = Fix(((Tourd.PayManData(wow - 1) + Tourd.PayManData(wow + 1 - 1)) * (DBLrank / 2)) / DBLrank)
                Exit Function
            End If
            GetHistMoney = Tourd.PayManData(wow - 1)
        Else
            GetHistMoney = 0
        End If
        Exit Function

ErrHand:
        ErrorNotice(Err.Number, "GetHistMoney")
        Resume Next
    End Function

    ''' <summary>
    ''' Finds which of the 21 position bands grid slot WhoNow falls in, storing the band in
    ''' WhoIsXTop and setting WhoIsRight by comparing it with the band of HistFirstRootVisible.
    ''' Slots 509, 256 and 510 map to the band whose value is 255, and 511 maps to the band whose
    ''' value is 511. The return value is the band label, or Tournament Champion for 511.
    ''' </summary>
    Private Function HistWhoIs(ByVal WhoNow As Int16) As String
        'Obtain absolute position in player's flow position
        Dim xx As Int16
On Error GoTo errhand
        If WhoNow = 509 Or WhoNow = 256 Or WhoNow = 510 Then
            For i = 1 To 21
                If HistPosiMODT(i) = 255 Then xx = i : GoTo OnWeGo
            Next i
        End If
        If WhoNow = 511 Then
            For i = 1 To 21
                If HistPosiMODT(i) = 511 Then xx = i : GoTo OnWeGo
            Next i
        End If

        xx = 1
        ' Bands are tried in order until a zero entry or past 21. A band fits when WhoNow is at
        ' least its value and below the next larger value in the table. For instance, with entries
        ' 1, 129 and 193, slot 150 fails band 1, because it is not below 129, and fits band 2.
        Do Until HistPosiMODT(xx) = 0
            If WhoNow >= HistPosiMODT(xx) Then
                For ic = 1 To 21
                    If HistPosiMODT(ic) > HistPosiMODT(xx) Then
                        If WhoNow < HistPosiMODT(ic) Then GoTo DoneNext Else GoTo Outofhere
                    End If
                Next ic

DoneNext:
                For gk = 1 To 21
                    If HistPosiMODT(gk) = HistFirstRootVisible Then
                        If xx >= gk Then WhoIsRight = True : GoTo OnWeGo
                        WhoIsRight = False : GoTo OnWeGo
                    End If
                Next gk
                Exit Do
            End If

Outofhere:
            xx += 1
            If xx = 22 Then
                Exit Do
            End If
        Loop
OnWeGo:
        WhoIsXTop = xx
        If WhoNow = 511 Then
            Return "Tournament Champion"
        Else
            Return HistPosiMOD(xx)
        End If

        Exit Function

errhand:
        ErrorNotice(Err.Number, "GetHistMoney")
        Resume Next
    End Function

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        ' Loops that call DoEvents pick this flag up and stop.
        CrashStop = True
    End Sub

    Private Sub butComp_Click(sender As Object, e As EventArgs) Handles butComp.Click
        ' Recompiles for the folder currently selected, with the button disabled so a second run
        ' cannot start while the first is still going.
        BusyCompiling = True : panPath.Visible = False
        butComp.Enabled = False : Grid4.Items.Clear() : ClearHead() : CrashStop = False
        UpTourList()
        If CrashStop Then Grid4.Items.Clear() : ClearHead() : CrashStop = False
        PanPro.Visible = False : labFolder.Visible = True : BusyCompiling = False : butComp.Enabled = True
    End Sub

    Private Sub butReset_Click(sender As Object, e As EventArgs) Handles butReset.Click
        If BusyCompiling Then Beep() : Exit Sub
        Dir1.Path = GamePath & DataPath
    End Sub

    Private Sub labFav_Click(sender As Object, e As EventArgs) Handles labFav.Click
        'Save current if needed
        If Trim(MyHall.HVersion) = Label2.Text Then
            RC = MsgBox("The currently compiled Folder is already your default.", MsgBoxStyle.OkOnly, GameName & " default history Folder") : Exit Sub
        End If

        If Trim(Label2.Text) <> "" Then
            RC = MsgBox("Set current folder as the default when calling History?", 4, GameName & " default history Folder")
            ' 7 is No, so any other answer saves the folder as the default.
            If RC <> 7 Then
                MyHall.HVersion = Label2.Text : SaveHall()
                RC = MsgBox("Current Folder now set as default.", MsgBoxStyle.OkOnly, GameName & " default history Folder")
            End If
        Else
            RC = MsgBox("You must have a valid path selected first.  Click the folder icon on the right to select a folder.", MsgBoxStyle.OkOnly, GameName & " default history Folder")
        End If
    End Sub
    
    Private Sub HistoryOut()
        ' Joins every grid row with CRLF into the text that PrintDocument1_PrintPage splits across
        ' pages.
        StringToPrint = ""
        Dim x As Short
        For x = 0 To Grid4.Items.Count - 1
            StringToPrint &= Grid4.Items(x) & vbCrLf
        Next
    End Sub

    Private Sub PrintHistory()
        Try
            System.Windows.Forms.Application.DoEvents()
            PageNum = 0 : HistoryOut() : Dim ps As System.Drawing.Printing.PaperSize = Nothing
            For Each size As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                ' RawKind 1 is Letter paper, and printing stops with a message when the printer
                ' does not offer it.
                If size.RawKind = 1 Then ps = size : Exit For
            Next
            If ps Is Nothing Then
                Throw New Exception("The current printer does not support the selected paper size.")
            End If
            Dim m As New System.Drawing.Printing.Margins
            ' Margins are in hundredths of an inch.
            m.Top = 30 : m.Left = 60 : m.Right = 60 : m.Bottom = 30
            PrintDocument1.DefaultPageSettings.Margins = m
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.DefaultPageSettings.PaperSize = ps

            If PreviewOnly Then
                PrintPreviewDialog1.Document = PrintDocument1
                PrintPreviewDialog1.TopMost = True
                PrintPreviewDialog1.ShowDialog()
            Else
                PrintDialog1.Document = PrintDocument1
                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    If UseNewPrinterNameSetting Then
                        PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                    End If
                    PrintDocument1.Print()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the page header on every page: hall details, logo, page banner, player picture,
    ''' profile text, summary and column titles. Below that it prints as much of StringToPrint as
    ''' fits and keeps the rest for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim stringForPage As String, linesFilled As Integer, charsFitted As Integer
        Dim aFont As Font, myBrush As Brush, drawRect As RectangleF, measureRect As SizeF, newFont As Font
        Dim layoutArea As SizeF
        Dim rcw As String, drawR As Rectangle
On Error GoTo ErrHand
        Dim ffont As New StringFormat

        'Print Pool Table Logo
        aFont = New Font("Times New Roman", 12, FontStyle.Bold)
        newFont = Courier7B

        'draw hall info
        drawR = e.MarginBounds
        drawRect = New RectangleF(drawR.Left, drawR.Top, drawR.Width, 80)
        ffont.Alignment = StringAlignment.Near
        rcw = Trim(MyHall.Hall) & vbCrLf & _
                   Trim(MyHall.HStreet) & vbCrLf & _
                   Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & _
                   "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & _
                   Trim(MyHall.Hemail)
        e.Graphics.DrawString(rcw, FontA8B, Brushes.Black, drawRect, ffont)

        ffont.Alignment = StringAlignment.Far
        rcw = "Powered by " & GameName & vbCrLf & _
                   "www." & PubWebName & "" & ""
        e.Graphics.DrawString(rcw, FontSM6, Brushes.Black, drawRect, ffont)

        drawR = e.MarginBounds
        Dim XX As Single = ((drawR.Width - 234) / 2) + drawR.Left
        drawR = e.MarginBounds
        drawRect = New RectangleF(XX, drawR.Top, 234, 60)
        ffont.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(Pool.imaLogo.BackgroundImage, drawRect)

        drawR = e.MarginBounds
        XX = ((drawR.Width - 333) / 2) + drawR.Left
        drawR = e.MarginBounds
        drawRect = New RectangleF(XX, drawR.Top + 75, 333, 30)
        ffont.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(picPage.BackgroundImage, drawRect)

        drawR = e.MarginBounds
        drawRect = New RectangleF(drawR.Left, drawR.Top + 110, picRep.Image.Width, picRep.Image.Height)
        ffont.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(picRep.Image, drawRect)

        'Split string
        ffont.Alignment = StringAlignment.Near
        drawR = e.MarginBounds
        drawRect = New RectangleF(drawR.Left + 110, drawR.Top + 108, drawR.Width, 130)
        rcw = labFull.Text & vbCrLf & labAlias.Text & vbCrLf & _
            labSkill.Text & vbCrLf & "City: " & labCity.Text & vbCrLf & "League: " & labLeague.Text
        e.Graphics.DrawString(rcw, FontA10, Brushes.Black, drawRect, ffont)

        'drawResult Summary
        ffont.Alignment = StringAlignment.Near
        drawR = e.MarginBounds
        drawRect = New RectangleF((drawR.Width / 2) + 75, drawR.Top + 125, drawR.Width, 120)
        rcw = labPoint.Text & vbCrLf & labPlayed.Text & "    " & labWon.Text & "    " & labLost.Text & vbCrLf & _
            labSearch.Text & vbCrLf & labPart.Text & vbCrLf & labRecent.Text
        e.Graphics.DrawString(rcw, FontA10, Brushes.Black, drawRect, ffont)

        'Draw Columns Header
        ffont.Alignment = StringAlignment.Near
        drawR = e.MarginBounds
        drawRect = New RectangleF(drawR.Left, 270, drawR.Width, 50)
        rcw = vbCrLf & "SCORE    SKILL  PLAYER       WIN/LOSS    SCORE    SKILL  PLAYER       RACE RESULT   DURATION     PLAYED ON"
        e.Graphics.DrawString(rcw, aFont, Brushes.Black, drawRect, ffont)

        aFont.Dispose()
        aFont = newFont
        ffont.Alignment = StringAlignment.Near
        drawR = e.MarginBounds

        drawRect = New RectangleF(drawR.Left, 300, drawR.Width, drawR.Height - 130)
        layoutArea = New SizeF(drawR.Width, drawR.Height - 130 - aFont.GetHeight(e.Graphics))

        'turn on word trim to avoid end-of-line problems
        ffont.Trimming = StringTrimming.Word

        'get the number of characters that will fit in the layoutArea (measureRect)
        e.Graphics.MeasureString(StringToPrint, aFont, layoutArea, ffont, charsFitted, linesFilled)
        'Draw That portion into e.Graphics creating drawRect
        stringForPage = StringToPrint.Substring(0, charsFitted)
        e.Graphics.DrawString(stringForPage, aFont, Brushes.Black, drawRect, ffont)
        ' The full text is saved on the first page, so the end of a job can restore it; a preview
        ' followed by printing from the preview then starts again from the top.
        If StrToPrintBU = "" Then StrToPrintBU = StringToPrint

        If charsFitted < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(charsFitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            StringToPrint = StrToPrintBU
        End If

ExitL:
        Exit Sub

ErrHand:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub picPrint_Click(sender As Object, e As EventArgs) Handles picPrint.Click
        ' Clearing the saved copy makes the next first page save the fresh text.
        StrToPrintBU = ""
        PreviewOnly = True
        PrintHistory()
    End Sub

    Private Sub picCon_Click(sender As Object, e As EventArgs) Handles picCon.Click
        ' The message depends only on UserFileLogged.
        If Not UserFileLogged Then
            RC = MsgBox("This icon highlights an advanced feature only available with an active annual-subscription.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        RC = MsgBox("This icon highlights an advanced feature to which you currently have access.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub lblUnder_Click(sender As Object, e As EventArgs) Handles lblUnder.Click
        ' Explains the flag shown by UpTourList, using the same 60 percent and three-match rules.
        RC = MsgBox("This flag highlights the fact that " & AliasOn & " wins more than 60% of the matches. (Minimum 3 match results required for this computation)", MsgBoxStyle.OkOnly, GameName)
    End Sub
End Class
