' Builds and writes players' running averages (AVG) from the round-robin score card held in RCard.
' SpitAVGdetail reports one player's history in earlier rounds as an HTML page and opens it;
' UpdateMemberAVGtoFile recomputes the AVG of every player in the current match and stores it in
' their member record. Both scan rounds, match slots and lineup slots, and find a player by the
' first 12 characters of the alias. Both treat the AVG from the player's first appearance as a
' starting weight worth a fixed number of games, the Smoothing-Factor. They share the tournament
' settings, RoundInPlay and the Tour.Tteam flag that picks team or singles arithmetic.
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one table row with three cells: the hall's contact details on the left, the
    ''' tournament, team and player title in the centre, and the credit on the right. The three span
    ''' arguments set each cell's colspan so the row fits the report's width. AVGTeamName must
    ''' already be set by the caller, or the title shows a stale team name.
    ''' </summary>
    Private Function HTMLheaderAVG(ByVal SpanMe1 As Short, ByVal SpanMe2 As Short, ByVal SpanMe3 As Short, ByVal HoldAlias As String) As String
        Dim HtmlMade As String = ""
        HtmlMade = "<TR>" & vbCrLf
        HtmlMade = HtmlMade & "<TD nowrap colspan=" & SpanMe1 & " align ='left' valign='top'><font size='2'>" & Trim(MyHall.Hall) & "<BR>" & Trim(MyHall.HStreet) & "<BR>" & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & "<BR>Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & "<BR>" & Trim(MyHall.Hemail) & "</FONT></TD>" & vbCrLf
        HtmlMade = HtmlMade & "<TD nowrap colspan=" & SpanMe2 & " align ='center' valign='top'><font size='3'>Round-Robin " & UCase(Trim(Tour.Tname)) & "<BR>" & AVGTeamName & "<BR>" & Pool.CapIt(HoldAlias) & "'s AVG compilation<BR>As of Start of Round #" & RoundInPlay & " / " & MakeDate(TodayNum, True, False, False) & "</FONT></TD>" & vbCrLf
        HtmlMade = HtmlMade & "<TD nowrap colspan=" & SpanMe3 & " align ='right' valign='top'><font size='-1'>Powered by " & GameName & "<BR>www." & PubWebName & "</FONT></TD>" & vbCrLf
        HtmlMade = HtmlMade & "</TR>" & vbCrLf
        Return HtmlMade
    End Function

    ''' <summary>
    ''' Scans the rounds before RoundInPlay for every slot holding HoldAlias. It emits a detail row
    ''' per appearance and the running AVG after each round, then writes the page to a timestamped
    ''' file and opens it. FromTeam "HOME" or "VISITOR" picks the grid row for the team name; any
    ''' other value leaves AVGTeamName as it was.
    ''' </summary>
    Private Sub SpitAVGdetail(ByVal HoldAlias As String, ByVal FromTeam As String)
        'Print 'Holdalias' avg detail 
        On Error GoTo ErrorHandler
        ' A blank or forfeited slot has no player to report, so only a sound is played.
        If Trim(HoldAlias) = "" Or Trim(HoldAlias) = "FORFEIT" Then
            PlaySound("pop.wav", False)
            Exit Sub
        End If

        HoldAlias = Trim(HoldAlias)
        ' Padding to 12 lets the alias compare with Mid(...,1,12) of stored aliases, which keeps
        ' at most 12 characters. "Bob" becomes "Bob" plus nine spaces, so a stored alias must also
        ' be at least 12 characters long for a match.
        HoldAlias = HoldAlias.PadRight(12, CChar(" "))

        Dim i, h, k, j, l As Short
        Dim HtmlMade As String = ""
        Dim HtmlDetail As String = ""
        Dim StrHandiDumpA As String
        Dim StrHandiDumpB As String
        ' Counts the four fixed leading columns: session, side, match number and lineup or game
        ' number. Adding the match count to it gives every colspan in the report.
        Dim ColsPerMatch As Short = 4
        Dim NumHolder As Double = 0
        Dim NumHolder2 As Double
        Dim GamesPlayed As Short = 0
        Dim NewAVG As Double
        Dim Over10, Under10 As Short
        Dim HasFirstAVG, IsHome As Boolean
        Dim PrevAVG As Double = 0
        Dim GotFirstAVG, OverResult As Boolean
        Dim TmpArray(5) As String
        Dim HtmlName As String

        ' In round 1 there are no earlier rounds to list, so only the settings message is shown.
        If RoundInPlay = 1 Then
            If TourRR.TPointsSysNoAVGonFirst Then
                RC = MsgBox("As per your settings, everyone starts with a blank AVG on Match 1.", , GameName)
            Else
                RC = MsgBox("As per your settings, everyone starts with their AVG on file on Match 1.", , GameName)
            End If
            Exit Sub
        End If

        Select Case FromTeam
            Case "HOME"
                AVGTeamName = Pool.CapIt(BTN(DGH.Rows(RowHTeam).Cells(ColHVTeam).Value.ToString))
            Case "VISITOR"
                AVGTeamName = Pool.CapIt(BTN(DGH.Rows(RowVTeam).Cells(ColHVTeam).Value.ToString))
        End Select

        ' Without a compiled AVG for this side's previous match, the report is refused.
        If IsAVGcompiled(FromTeam) = False Then
            RC = MsgBox(AVGTeamName & " did not complete their previous match yet.  The member's AVG has not yet been updated for this match.", , GameName)
            Exit Sub
        End If

        ' These totals accumulate across all scanned rounds and are not reset per round, so each
        ' round's AVG line is cumulative.
        HasFirstAVG = False
        Over10 = 0
        GamesPlayed = 0
        NewAVG = 0
        NumHolder = 0
        PrevAVG = 0
        Under10 = 0
        GotFirstAVG = False

        ' i walks the earlier rounds, j the match slots, (PassUboundWheel + 1) / 2 per round, and
        ' k the lineup slots including substitutes.
        For i = 1 To RoundInPlay - 1 Step 1
            For j = 1 To (PassUboundWheel + 1) / 2 Step 1
                For k = 1 To TeamNum + Substitutes Step 1

                    ' The home side is checked first, and the matching side decides which AVG and
                    ' points arrays are read below.
                    If Mid(RCard.HomeAlias(i, j, k), 1, 12) = HoldAlias Then
                        IsHome = True
                        StrHandiDumpA = RCard.HomeAVG(i, j, k)
                    Else
                        If Mid(RCard.VisiAlias(i, j, k), 1, 12) = HoldAlias Then
                            IsHome = False
                            StrHandiDumpA = RCard.VisiAVG(i, j, k)
                        Else
                            Continue For
                        End If
                    End If

                    ' The first appearance found, in the earliest round, supplies the starting
                    ' AVG. A zero or non-numeric value, which Val turns into 0, leaves the player
                    ' without one.
                    If GotFirstAVG = False Then
                        GotFirstAVG = True
                        If Val(StrHandiDumpA) <> 0 Then
                            PrevAVG = Val(StrHandiDumpA)
                            HasFirstAVG = True
                        Else
                            PrevAVG = 0
                        End If
                    End If

                    ' Clears the per-game cells so labels from the previous appearance don't leak
                    ' into this row; index 0 is never used.
                    For h = 1 To 5 Step 1
                        TmpArray(h) = ""
                    Next

                    OverResult = False

                    ' Each game cell is classified. A number counts as played and adds to the
                    ' totals, a cell with F shows "FF Game", "----" shows "Was Subs." and an empty
                    ' cell shows "IDLE". A cell of only spaces matches none of these and stays
                    ' blank.
                    For l = 1 To TourRR.TRRMatchPerRnd(1) Step 1

                        If IsHome = True Then
                            StrHandiDumpB = RCard.HomePoints(i, j, l, k)
                        Else
                            StrHandiDumpB = RCard.VisiPoints(i, j, l, k)
                        End If

                        If InStr(StrHandiDumpB, "F") = 0 And Trim(StrHandiDumpB) <> "" And StrHandiDumpB <> "----" Then 'things to skip and not count as played but process
                            OverResult = True
                            GamesPlayed = GamesPlayed + 1
                            NumHolder2 = Val(StrHandiDumpB)
                            NumHolder = NumHolder + NumHolder2
                            Over10 = Over10 + IIf(NumHolder2 >= 10, 1, 0)
                            Under10 = Under10 + IIf(NumHolder2 < 10, 1, 0)
                            TmpArray(l) = CStr(NumHolder2)
                        Else
                            If InStr(StrHandiDumpB, "F") <> 0 Then
                                OverResult = True
                                TmpArray(l) = "FF Game"
                            Else
                                If StrHandiDumpB = "----" Then
                                    OverResult = True
                                    TmpArray(l) = "Was Subs."
                                Else
                                    If StrHandiDumpB = "" Then
                                        OverResult = True
                                        TmpArray(l) = "IDLE"
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' A row is written only when at least one game cell was classified. It carries
                    ' a green rule, then session info, side, round number i, slot k and one cell
                    ' per game.
                    If OverResult = True Then
                        HtmlDetail = HtmlDetail & "<TR><TD colspan=" & (4 + TourRR.TRRMatchPerRnd(1)) & "'><HR COLOR='green' WIDTH='100%'></TD></TR>"
                        HtmlDetail = HtmlDetail & "<TR><TD>" & Pool.RTSessionInfo(Pool.TopPlayID(j), i) & "</TD><TD>" & IIf(IsHome, "HOME", "VISITOR") & "</TD><TD align ='center'>" & i & "</TD><TD align ='center'>" & k & "</TD>"
                        For h = 1 To TourRR.TRRMatchPerRnd(1) Step 1
                            HtmlDetail = HtmlDetail & "<TD align ='center'>" & TmpArray(h) & "</TD>"
                        Next
                        HtmlDetail = HtmlDetail & "</TR>"
                    End If
                    ' In team mode, only the first matching slot of each match is processed.
                    If Tour.Tteam Then Exit For
                Next k

            Next j

            ' Running AVG after round i. In team mode with a starting AVG of 8, 3 games per round
            ' and 60 points in 6 games, the result is (60 + 8*3) / (6 + 3) = 84/9, which rounds to
            ' 9.3.
            If HasFirstAVG Then 'user has an AVG so use handicap method in next line
                If Tour.Tteam Then
                    NewAVG = Math.Round(((NumHolder + PrevAVG * TourRR.TRRMatchPerRnd(1)) / (GamesPlayed + TourRR.TRRMatchPerRnd(1))), 1)
                Else
                    ' In singles the Smoothing-Factor is games per round times singles games per
                    ' round. With a starting AVG of 8 and 3*2 = 6 games, 60 points in 6 games
                    ' gives (60 + 48) / 12 = 9.0.
                    NewAVG = Math.Round((NumHolder + (PrevAVG * (TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)))) / (GamesPlayed + (TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1))), 1)
                End If
            Else
                'user has no AVG so use regular method
                If GamesPlayed > 0 Then NewAVG = Math.Round(NumHolder / GamesPlayed, 1) Else NewAVG = 0
            End If

            ' A red rule closes each round, followed by text lines that restate the arithmetic
            ' behind that round's AVG.
            HtmlDetail = HtmlDetail & "<TR><TD colspan=" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'><HR COLOR='red' WIDTH='100%'></TD></TR>"
            If HasFirstAVG Then
                If Tour.Tteam Then
                    HtmlDetail = HtmlDetail & "<TR><TD colspan='" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'>1st appearance AVG: " & PrevAVG & ", using equivalent Smoothing-Factor (SF); " & PrevAVG * TourRR.TRRMatchPerRnd(1) & " points in " & TourRR.TRRMatchPerRnd(1) & " games.</TD></TR>"
                    HtmlDetail = HtmlDetail & "<TR><TD colspan='" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'>Total Points: " & NumHolder + (TourRR.TRRMatchPerRnd(1) * PrevAVG) & " (" & NumHolder & " earned + SF " & TourRR.TRRMatchPerRnd(1) * PrevAVG & ") divided by games: " & GamesPlayed + TourRR.TRRMatchPerRnd(1) & " (" & GamesPlayed & " played + SF " & TourRR.TRRMatchPerRnd(1) & ") = Current AVG: " & NewAVG & "</TD></TR>"
                Else
                    HtmlDetail = HtmlDetail & "<TR><TD colspan='" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'>1st appearance AVG: " & PrevAVG & ", using equivalent Smoothing-Factor (SF); " & PrevAVG * CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)) & " points in " & CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)) & " games.</TD></TR>"
                    HtmlDetail = HtmlDetail & "<TR><TD colspan='" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'>Total Points: " & NumHolder + (CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)) * PrevAVG) & " (" & NumHolder & " earned + SF " & (CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)) * PrevAVG) & ") divided by games: " & CShort(GamesPlayed + (TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1))) & " (" & GamesPlayed & " played + SF " & CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)) & ") = Current AVG: " & NewAVG & "</TD></TR>"
                End If
            Else
                ' Without a starting AVG, the figure is plain points over games played, and 0
                ' while no game has counted yet.
                HtmlDetail = HtmlDetail & "<TR><TD colspan='" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'>Total Points earned: " & NumHolder & " divided by games played " & GamesPlayed & " = Current AVG: " & NewAVG & "</TD></TR>"
            End If

        Next i

        ' If no game counted in any earlier round, only a message is shown and no file is written.
        If GamesPlayed = 0 Then
            NewAVG = PrevAVG
            RC = MsgBox(HoldAlias & " has yet to play a game in this event.", , GameName)
            Exit Sub
        End If

        ' Repeats the last round's arithmetic on the final totals, so it matches the AVG shown on
        ' the last red-ruled line.
        If HasFirstAVG Then 'user has an AVG so use handicap method in next line
            If Tour.Tteam Then
                NewAVG = Math.Round(((NumHolder + PrevAVG * TourRR.TRRMatchPerRnd(1)) / (GamesPlayed + TourRR.TRRMatchPerRnd(1))), 1)
            Else
                NewAVG = Math.Round((NumHolder + PrevAVG * CDbl(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1))) / (GamesPlayed + (TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1))), 1)
            End If
        Else
            'user has no AVG so use regular method
            NewAVG = Math.Round(NumHolder / GamesPlayed, 1)
        End If

        ' The name is built from the date and time down to the second. Two reports in the same
        ' second share a name, and CreateText overwrites the earlier file.
        HtmlName = "temp" & Format(Now, "ddMMyy") & Format(Now, "HHmmss") & ".html"

        HtmlMade = "<HTML><HEAD></HEAD><BODY>" & vbCrLf
        HtmlMade = HtmlMade & "<TABLE BORDER=0 FONTSIZE=1 CELLPADDING=2>" & vbCrLf

        ' The spans 1, matches + 1 and 2 add up to matches + 4, the same width as the four fixed
        ' columns plus one per game.
        HtmlMade = HtmlMade & HTMLheaderAVG(1, TourRR.TRRMatchPerRnd(1) + 1, 2, HoldAlias)

        If Tour.Tteam Then
            ' In team mode the fourth column holds the lineup slot; in singles it is headed Game
            ' #, but both modes write k there.
            HtmlMade = HtmlMade & "<TR><TD>SESSION INFO</TD><TD>TEAM</TD><TD>MATCH #</TD><TD>LINEUP #</TD>"
        Else
            HtmlMade = HtmlMade & "<TR><TD>SESSION INFO</TD><TD>HOME/VISI</TD><TD>MATCH #</TD><TD>Game #</TD>"
        End If

        ' One heading per game played in a round, numbered from 1.
        For i = 1 To TourRR.TRRMatchPerRnd(1) Step 1
            HtmlMade = HtmlMade & "<TD>MATCH-ROUND" & Trim(Str(i)) & "</TD>"
        Next
        HtmlMade = HtmlMade & "</TR>" & vbCrLf

        HtmlMade = HtmlMade & HtmlDetail
        HtmlMade = HtmlMade & "<TR><TD colspan=" & (ColsPerMatch + TourRR.TRRMatchPerRnd(1)) & "'><HR COLOR='red' WIDTH='100%'></TD></TR>"
        HtmlMade = HtmlMade & "</TABLE>"
        HtmlMade = HtmlMade & "</BODY></HTML>"
        Dim objOutFile As System.IO.StreamWriter
        objOutFile = System.IO.File.CreateText(GamePath & HTMLPath & HtmlName)
        'Write the HTML string
        objOutFile.WriteLine(HtmlMade)
        'Close the File
        objOutFile.Close()

        frmPrint.Dispose()

        ' Hands the written file to the shell's "open" action so the default handler displays it.
        RunShellExecute("open", GamePath & HTMLPath & HtmlName, 0, 0, 1)

        Application.DoEvents()
        Exit Sub

' Reports the error, then Resume Next continues at the statement after the failing one, so a
' failed step is skipped rather than ending the report.
ErrorHandler:

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' For every home slot, then every visitor slot, of match RoundMatchNUmber in RoundInPlay,
    ''' recomputes that player's AVG. It covers all rounds up to and including the current one and
    ''' stores the result in LastHandiFactor of member record z in file 6.
    ''' </summary>
    Private Sub UpdateMemberAVGtoFile()
        On Error GoTo L1
        Dim i, j, k, l, IsPair As Short
        Dim Tstring2, tstring5 As String

        Dim Team1, z As Short
        Dim NewAVG As Double = 0
        Dim PrevAVG As Double
        Dim GamesPlayed As Short = 0
        Dim Over10, Under10 As Short
        Dim TPointNum As Double = 0
        Dim HasFirstAVG As Boolean = False
        Dim PrevAVG2 As Double = 0
        Dim GotFirstAVG As Boolean = False

        ' IsPair 1 handles the home side and 2 the visitor side; the loop stops when it reaches 3.
        IsPair = 1

        Do Until IsPair = 3

            For Team1 = 1 To TeamNum + Substitutes Step 1 'second team assignment routine goes here 
                If IsPair = 1 Then
                    ' z is the member record number; when it is 0, the AVG is computed but nothing
                    ' is written.
                    z = RCard.HomeID(RoundInPlay, RoundMatchNUmber, Team1)
                    tstring5 = RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, Team1)
                Else
                    z = RCard.VisiID(RoundInPlay, RoundMatchNUmber, Team1)
                    tstring5 = RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, Team1)
                End If

                ' Blank and forfeited slots are skipped, and each remaining player's accumulators
                ' are reset before the scan.
                If Trim(tstring5) <> "" And Trim(tstring5) <> "FORFEIT" Then

                    Tstring2 = Mid(tstring5, 1, 12)
                    HasFirstAVG = False
                    Over10 = 0
                    GamesPlayed = 0
                    NewAVG = 0
                    PrevAVG = 0
                    PrevAVG2 = 0
                    Under10 = 0
                    GotFirstAVG = False

                    ' This scan includes RoundInPlay itself, unlike the report, so the points of
                    ' the match just played count.
                    For i = 1 To RoundInPlay Step 1
                        For j = 1 To (PassUboundWheel + 1) / 2 Step 1
                            For k = 1 To TeamNum + Substitutes Step 1

                                If Mid(RCard.HomeAlias(i, j, k), 1, 12) = Tstring2 Then
                                    If GotFirstAVG = False Then
                                        GotFirstAVG = True
                                        ' An F in the AVG cell leaves the player without a
                                        ' starting AVG, as does a blank or zero value. Any other
                                        ' value is taken through Val as the starting AVG.
                                        If InStr(RCard.HomeAVG(i, j, k), "F") = 0 And Val(RCard.HomeAVG(i, j, k)) <> 0 Then
                                            PrevAVG2 = Val(RCard.HomeAVG(i, j, k))
                                            HasFirstAVG = True
                                        Else
                                            PrevAVG2 = 0
                                        End If
                                    End If

                                    For l = 1 To TourRR.TRRMatchPerRnd(1) Step 1

                                        ' Same counting rule as the report: cells with F, blank
                                        ' cells and "----" are not counted as played.
                                        If InStr(RCard.HomePoints(i, j, l, k), "F") = 0 And Trim(RCard.HomePoints(i, j, l, k)) <> "" And RCard.HomePoints(i, j, l, k) <> "----" Then
                                            'things to skip and not count as played
                                            GamesPlayed = GamesPlayed + 1
                                            TPointNum = Val(RCard.HomePoints(i, j, l, k))
                                            NewAVG = NewAVG + TPointNum
                                            Over10 = Over10 + IIf(TPointNum >= 10, 1, 0)
                                            Under10 = Under10 + IIf(TPointNum < 10, 1, 0)

                                        End If
                                    Next l
                                    ' In team mode, only the first matching slot in each match is
                                    ' counted.
                                    If Tour.Tteam = True Then Exit For
                                Else
                                    ' The visitor side is checked only when the home alias
                                    ' differs, and the same rules then apply to the visitor
                                    ' arrays.
                                    If Mid(RCard.VisiAlias(i, j, k), 1, 12) = Tstring2 Then

                                        If GotFirstAVG = False Then
                                            GotFirstAVG = True
                                            If InStr(RCard.VisiAVG(i, j, k), "F") = 0 And Val(RCard.VisiAVG(i, j, k)) <> 0 Then
                                                PrevAVG2 = Val(RCard.VisiAVG(i, j, k))
                                                HasFirstAVG = True
                                            Else
                                                PrevAVG2 = 0
                                            End If
                                        End If

                                        For l = 1 To TourRR.TRRMatchPerRnd(1) Step 1

                                            If InStr(RCard.VisiPoints(i, j, l, k), "F") = 0 And Trim(RCard.VisiPoints(i, j, l, k)) <> "" And RCard.VisiPoints(i, j, l, k) <> "----" Then
                                                'things to skip and not count as played
                                                GamesPlayed = GamesPlayed + 1
                                                TPointNum = Val(RCard.VisiPoints(i, j, l, k))
                                                NewAVG = NewAVG + TPointNum
                                                Over10 = Over10 + IIf(TPointNum >= 10, 1, 0)
                                                Under10 = Under10 + IIf(TPointNum < 10, 1, 0)
                                            End If
                                        Next l
                                        If Tour.Tteam = True Then Exit For
                                    End If
                                End If
                            Next k
                        Next j
                    Next i

                    ' With no counted games, the starting AVG is kept, or 0 if the player had
                    ' none.
                    If GamesPlayed = 0 Then
                        PrevAVG = PrevAVG2
                    Else
                        ' With a starting AVG, the Smoothing-Factor games and points are added to
                        ' the totals before dividing. In singles with 3*2 = 6 games at AVG 8, 60
                        ' points in 6 games becomes 108/12 = 9.0.
                        If HasFirstAVG Then
                            'user has an AVG so use handicap method

                            If Tour.Tteam Then
                                GamesPlayed = GamesPlayed + TourRR.TRRMatchPerRnd(1)
                                NewAVG = NewAVG + (PrevAVG2 * TourRR.TRRMatchPerRnd(1))
                            Else
                                GamesPlayed = GamesPlayed + CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1))
                                NewAVG = NewAVG + (PrevAVG2 * CShort(TourRR.TRRMatchPerRnd(1) * TourRR.TRRSGLGamesPerRound(1)))
                            End If
                        End If
                        ' GamesPlayed is above 0 here, so the division is defined; the result is
                        ' rounded to one decimal.
                        PrevAVG = Math.Round((NewAVG / GamesPlayed), 1)
                    End If

                    If z <> 0 Then

                        ' Reads member record z from file number 6. That file must already be open
                        ' for record access in the layout of PlayM.
                        FileGet(6, PlayM, z)

                        ' The stored nickname must equal the 12-character alias. If it doesn't,
                        ' BadDataBaseCrash is set and the routine stops, leaving any players not
                        ' yet processed without an update.
                        If PlayM.NickName <> Tstring2 Then
                            RC = MsgBox("Not able to retrieve member " & Tstring2 & "'s record." & vbCrLf & vbCrLf & "Note: this Round-Robin may have been created using a different database then the one in use.", , GameName)
                            BadDataBaseCrash = True
                            Exit Sub
                        End If

                        PlayM.LastHandiFactor = PrevAVG

                        ' Writes the whole record back to the same position, changing only
                        ' LastHandiFactor.
                        FilePut(6, PlayM, z)

                    End If

                End If
            Next
            ' Moves from the home side to the visitor side.
            IsPair = IsPair + 1 'reset for second team

        Loop


        Exit Sub

' Reports the error, then resumes at the next statement, so one failed read or write does not stop
' the remaining players.
L1:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

End Class
