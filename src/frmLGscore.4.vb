' Compiles a two-sided score sheet held in the DGH grid. Each side has its own rows (RowH and
' RowV). For each round it totals the game points plus bonus points from pink exploit cells, works
' out a handicap from the players' averages, and marks the round winner. It then totals each
' player's games won, points and exploit counts, and decides the match winner, including a points
' tie-breaker and a games-won tie-breaker. Finally it moves a per-match freeze code forward, posts
' or withdraws the bracket result through Pool, and stores the round points and match points in
' Module1.RCard.
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form
#Region "Part 1-Form Resizing and Initialise"
#Region "Part 6-Cell-Calculations Status Update and Print"
    Public Sub CompileALL()
        ' Any runtime error jumps to the handler at the end, which logs it and resumes at the next
        ' statement, so a bad cell skips one step instead of ending the compile.
        On Error GoTo err_Renamed

        Dim k, Team, mQ, ty, x, q As Short
        Dim bothscoresheetplayed, FirstRoundPlayed As Boolean
        bothscoresheetplayed = False
        FirstRoundPlayed = True
        ' Index 0 of each array is unused; the rounds run from 1 to TRRMatchPerRnd(1), and every
        ' loop writes at most indexes 1 to 5.
        Dim CumulWORKINGscore(5), GamePointScore(5), HVPointCumul(5), HVPointCumulWORKINGscore(5) As Double
        Dim hvpointcumulative, Hvictorypointscumul, Vvictorypointscumul As Double
        Dim Hpointstotal, Vpointstotal As Double
        Dim popup As String
        popup = ""
        Dim TotalHPoint, TotalVPoint As Short
        TotalHPoint = 0
        TotalVPoint = 0
        Dim TotalHStrike, TotalVStrike As Short
        TotalHStrike = 0
        TotalVStrike = 0
        Dim RndWinH, RndWinV As Short
        RndWinH = 0
        RndWinV = 0
        Dim TotalHNOFIRST, TotalVNOFIRST As Short
        TotalHNOFIRST = 0
        TotalVNOFIRST = 0
        Dim TempValue As Double
        Dim Winner As Short
        ' Per round and per player: a strike cell is 1 when that player scored 10 or more points
        ' in the round, and a NOFIRST cell holds the player's points including bonuses. These are
        ' summed per player further down.
        Dim WinStrikeScore(5, 7), LoseStrikeScore(5, 7) As Short
        Dim WinNOFIRSTScore(5, 7), LoseNOFIRSTScore(5, 7) As Double
        Dim TotaLWinStrike(5), TotaLLoseStrike(5), WinArr(5) As Short

        Dim ScoringInProgress, SheetHTypeP, SheetVTypeP As Boolean

        Dim IsItComplete(5), FirstScoringFinal(5) As Boolean

        ' RecompAVGforSub is form-level, so it is cleared here on every compile before the round
        ' loops set it again.
        For mQ = 1 To 5
            IsItComplete(mQ) = True
            FirstScoringFinal(mQ) = True
            RecompAVGforSub(mQ) = False
            CumulWORKINGscore(mQ) = 0
            GamePointScore(mQ) = 0
            HVPointCumulWORKINGscore(mQ) = 0
            HVPointCumul(mQ) = 0
            WinArr(mQ) = 0
            TotaLWinStrike(mQ) = 0
            TotaLLoseStrike(mQ) = 0
            For ty = 1 To 7
                WinStrikeScore(mQ, ty) = 0
                LoseStrikeScore(mQ, ty) = 0
                WinNOFIRSTScore(mQ, ty) = 0
                LoseNOFIRSTScore(mQ, ty) = 0
            Next ty
        Next

        SheetHTypeP = False
        Hvictorypointscumul = 0
        Vvictorypointscumul = 0

        ' Sums the average column of the regular players only (1 to TeamNum) for each side. These
        ' sums are shown on the sub-header rows, not used for the handicap.
        For Team = 1 To TeamNum
            Hvictorypointscumul = Hvictorypointscumul + Val(DGH.Rows(RowH(Team)).Cells(ColHVAVG).Value.ToString)
            Vvictorypointscumul = Vvictorypointscumul + Val(DGH.Rows(RowV(Team)).Cells(ColHVAVG).Value.ToString)
        Next

        'first cell compilation 
        'Horizontal cell compilation 
        'per Round
        For x = 1 To TourRR.TRRMatchPerRnd(1)

            'per Person
            For Team = 1 To TeamNum + Substitutes

                'no FirstRoundPlayed
                If Trim(DGH.Rows(RowH(Team)).Cells(ColPoints(x)).Value.ToString) = "----" Then
                    ' A "----" points cell on any row, played or not, marks the sheet as past its
                    ' opening state. The same applies to a played line with no "F" in its points,
                    ' a forfeit-coloured line that is not a team forfeit, and any pink exploit
                    ' cell. Each of these clears FirstRoundPlayed, which drives the freeze-code
                    ' switch near the end.
                    FirstRoundPlayed = False
                End If
                'check person is playing not empty line Or information line
                If DGH.Rows(RowH(Team)).Cells(ColVS(x)).Value.ToString <> "" And DGH.Rows(RowH(Team)).Cells(ColVS(x)).Style.ForeColor <> Color.DimGray Then


                    'check blank box exists - no need to Compile with 
                    'blank box
                    If DGH(ColForfeit, RowH(Team)).Style.BackColor = ForfeitCol Then
                        'this person has forfeited NO Game ever played
                        If DGH(ColHVTeam, RowH(Team)).Value <> "FORFEIT" Then
                            'this person has NOT forfeited 
                            FirstRoundPlayed = False
                        End If
                    Else
                        ' Records that the H side has at least one line not coloured as a forfeit.
                        ' If it stays False, the H match total is forced to 0 when the match is
                        ' decided.
                        SheetHTypeP = True
                    End If

                    ' An empty points cell on the H side means the round is not finished on the
                    ' first card. The round winner and the match completion both wait on this
                    ' flag.
                    If Trim(DGH.Rows(RowH(Team)).Cells(ColPoints(x)).Value.ToString) = "" Then

                        'blank field therefore cannot have Completed first scoring on 1st card
                        FirstScoringFinal(x) = False

                    ElseIf InStr(DGH.Rows(RowH(Team)).Cells(ColPoints(x)).Value.ToString, "F") = 0 Then
                        FirstRoundPlayed = False
                    End If

                    'convert from string to value
                    TempValue = Val(DGH.Rows(RowH(Team)).Cells(ColPoints(x)).Value.ToString)
                    ' Bonuses are added when an exploit cell is pink. Example: 7 game points plus
                    ' a 3-point first-type bonus gives TempValue 10, which counts as a game won.
                    If DGH(ColExploit(x, 1), RowH(Team)).Style.BackColor = Color.Pink Then TempValue = TempValue + TourRR.TPointsSysEROpoints

                    If DGH(ColExploit(x, 2), RowH(Team)).Style.BackColor = Color.Pink Then
                        TempValue = TempValue + TourRR.TPointsSysFIRSTpoints
                    End If

                    If DGH(ColExploit(x, 3), RowH(Team)).Style.BackColor = Color.Pink Then
                        TempValue = TempValue + TourRR.TPointsSys10ZIPpoints
                    End If
                    ' The 10-point threshold uses the total after bonuses, so a bonus can turn a
                    ' game into a win.
                    If TempValue >= 10 Then
                        WinStrikeScore(x, Team) = 1
                        TotaLWinStrike(x) = TotaLWinStrike(x) + 1
                    End If

                    'now 10+strike outcome add up game scores
                    GamePointScore(x) = GamePointScore(x) + TempValue

                    ' Stores the player's round points for the per-player totals. Team indexes the
                    ' player, including substitutes above TeamNum.
                    WinNOFIRSTScore(x, Team) = TempValue
                    ' A substitute playing in this round sets the flag that shows the "recompiled
                    ' with Substitute AVG" note under the round.
                    If Team > TeamNum Then
                        RecompAVGforSub(x) = True
                    End If
                    ' The H side's summed averages for this round. They are compared with the V
                    ' sum to set the handicap.
                    CumulWORKINGscore(x) = CumulWORKINGscore(x) + Val(DGH.Rows(RowH(Team)).Cells(ColHVAVG).Value.ToString())

                End If
            Next
        Next

        'Vertical cell compilation 
        'per Round
        SheetVTypeP = False
        ' Same pass as the H side, for the V rows. Empty cells here clear IsItComplete instead of
        ' FirstScoringFinal, so a round is final only when both cards are filled.
        For x = 1 To TourRR.TRRMatchPerRnd(1)

            'per Person
            For Team = 1 To TeamNum + Substitutes

                'no FirstRoundPlayed
                If Trim(DGH.Rows(RowV(Team)).Cells(ColPoints(x)).Value.ToString) = "----" Then
                    FirstRoundPlayed = False
                End If
                'check person is playing not empty line Or information line
                If DGH.Rows(RowV(Team)).Cells(ColVS(x)).Value.ToString <> "" And DGH.Rows(RowV(Team)).Cells(ColVS(x)).Style.ForeColor <> Color.DimGray Then


                    'check blank box exists - no need to Compile with 
                    'blank box
                    If DGH(ColForfeit, RowV(Team)).Style.BackColor = ForfeitCol Then
                        'this person has forfeited NO Game ever played
                        If DGH(ColHVTeam, RowV(Team)).Value <> "FORFEIT" Then
                            'this person has NOT forfeited 
                            FirstRoundPlayed = False
                        End If
                    Else
                        ' Same role as SheetHTypeP, for the V side.
                        SheetVTypeP = True

                    End If

                    ' A blank V points cell means the second card is incomplete for this round.
                    If Trim(DGH.Rows(RowV(Team)).Cells(ColPoints(x)).Value.ToString) = "" Then

                        'blank field therefore cannot have Completed scoring on 2nd card
                        IsItComplete(x) = False

                    ElseIf InStr(DGH.Rows(RowV(Team)).Cells(ColPoints(x)).Value.ToString, "F") = 0 Then
                        FirstRoundPlayed = False
                    End If

                    ' Bonus points are added exactly as on the H side, so both sides are scored by
                    ' the same rules.
                    TempValue = Val(DGH.Rows(RowV(Team)).Cells(ColPoints(x)).Value.ToString)
                    If DGH(ColExploit(x, 1), RowV(Team)).Style.BackColor = Color.Pink Then TempValue = TempValue + TourRR.TPointsSysEROpoints

                    If DGH(ColExploit(x, 2), RowV(Team)).Style.BackColor = Color.Pink Then
                        TempValue = TempValue + TourRR.TPointsSysFIRSTpoints
                    End If

                    If DGH(ColExploit(x, 3), RowV(Team)).Style.BackColor = Color.Pink Then
                        TempValue = TempValue + TourRR.TPointsSys10ZIPpoints
                    End If
                    ' A V game of 10 or more points counts toward the V side's games won. These
                    ' counts become the round tie-breaker.
                    If TempValue >= 10 Then
                        LoseStrikeScore(x, Team) = 1
                        TotaLLoseStrike(x) = TotaLLoseStrike(x) + 1
                    End If

                    'now 10+strike outcome add up game scores
                    HVPointCumul(x) = HVPointCumul(x) + TempValue

                    ' Holds the V player's points for this round, later summed into the per-player
                    ' and side point totals.
                    LoseNOFIRSTScore(x, Team) = TempValue

                    If Team > TeamNum Then
                        RecompAVGforSub(x) = True
                    End If
                    ' The V side's summed averages for this round, to be compared with
                    ' CumulWORKINGscore(x).
                    HVPointCumulWORKINGscore(x) = HVPointCumulWORKINGscore(x) + Val(DGH.Rows(RowV(Team)).Cells(ColHVAVG).Value.ToString())

                End If
            Next
        Next

        'displays average for this round only
        If (RoundInPlay = 1) And TourRR.TPointsSysNoAVGonFirst Then
            ' Round 1 with the "no average on first" option hides the side average sums.
            DGH.Rows(RowHSUBheader).Cells(ColHVAVG).Value = "----"
            DGH.Rows(RowVSUBheader).Cells(ColHVAVG).Value = "----"

        Else

            ' Rounded to one decimal before display. Example: 45.26 shows as 45.3.
            Hvictorypointscumul = Math.Round(Hvictorypointscumul, 1)

            Vvictorypointscumul = Math.Round(Vvictorypointscumul, 1)

            DGH.Rows(RowHSUBheader).Cells(ColHVAVG).Value = Hvictorypointscumul
            DGH.Rows(RowVSUBheader).Cells(ColHVAVG).Value = Vvictorypointscumul

        End If

        'displays average for cumulative rounds after rounding
        For x = 1 To TourRR.TRRMatchPerRnd(1)
            ' Under the same round-1 option, no handicap is given: both handicap labels show
            ' "----" and the round totals are the raw game points.
            If (RoundInPlay = 1) And TourRR.TPointsSysNoAVGonFirst Then
                LabHcpH(x).ForeColor = Color.Black
                LabHcpV(x).ForeColor = Color.Black
                LabHcpH(x).Text = "----"
                LabHcpV(x).Text = "----"

                ' CStr keeps any fractional bonus points in the displayed total.
                LabTotalRowH(x).Text = CStr(GamePointScore(x))
                LabTotalRowV(x).Text = CStr(HVPointCumul(x))

            Else

                'round it up 
                CumulWORKINGscore(x) = Math.Round(CumulWORKINGscore(x), 1)
                ' Both sums are rounded to one decimal before comparison, so tiny floating-point
                ' differences do not create a handicap.
                HVPointCumulWORKINGscore(x) = Math.Round(HVPointCumulWORKINGscore(x), 1)
                ' The side with the lower average sum gets the difference as its handicap, and the
                ' other side shows "--". Example: H sum 45.3 and V sum 52.8 gives H a handicap of
                ' 7.5.
                If HVPointCumulWORKINGscore(x) > CumulWORKINGscore(x) Then
                    LabHcpV(x).Text = "--"
                    hvpointcumulative = Math.Round(HVPointCumulWORKINGscore(x) - CumulWORKINGscore(x), 1)
                    ' The handicap is capped at TPointsSysMaxHCPgiven. A capped value shows in red
                    ' with SystemValue appended, and can be rounded to a whole number when
                    ' TPointsSysRoundHCP is set.
                    If hvpointcumulative > TourRR.TPointsSysMaxHCPgiven Then
                        hvpointcumulative = TourRR.TPointsSysMaxHCPgiven
                        LabHcpH(x).ForeColor = Color.Red
                        LabHcpH(x).Text = IIf(TourRR.TPointsSysRoundHCP, Math.Round(hvpointcumulative, 0), hvpointcumulative) & SystemValue
                    Else
                        LabHcpH(x).ForeColor = Color.Black
                        LabHcpH(x).Text = IIf(TourRR.TPointsSysRoundHCP, Math.Round(hvpointcumulative, 0), hvpointcumulative)
                    End If
                ElseIf HVPointCumulWORKINGscore(x) < CumulWORKINGscore(x) Then
                    ' Mirror case: V has the lower average sum and receives the capped, optionally
                    ' rounded handicap.
                    LabHcpH(x).Text = "--"

                    hvpointcumulative = Math.Round(CumulWORKINGscore(x) - HVPointCumulWORKINGscore(x), 1)
                    If hvpointcumulative > TourRR.TPointsSysMaxHCPgiven Then
                        hvpointcumulative = TourRR.TPointsSysMaxHCPgiven
                        LabHcpV(x).ForeColor = Color.Red
                        LabHcpV(x).Text = IIf(TourRR.TPointsSysRoundHCP, Math.Round(hvpointcumulative, 0), hvpointcumulative) & SystemValue
                    Else
                        LabHcpV(x).ForeColor = Color.Black
                        LabHcpV(x).Text = IIf(TourRR.TPointsSysRoundHCP, Math.Round(hvpointcumulative, 0), hvpointcumulative)
                    End If

                ElseIf HVPointCumulWORKINGscore(x) = CumulWORKINGscore(x) Then
                    ' Equal average sums mean no handicap on either side.
                    LabHcpH(x).ForeColor = Color.Black
                    LabHcpH(x).Text = "--"
                    LabHcpV(x).ForeColor = Color.Black
                    LabHcpV(x).Text = "--"
                End If


                ' Val reads the leading number of the handicap label, so "--" adds 0. Example: 38
                ' game points plus "7.5" gives a round total of 45.5.
                LabTotalRowH(x).Text = GamePointScore(x) + Val(LabHcpH(x).Text)
                LabTotalRowV(x).Text = HVPointCumul(x) + Val(LabHcpV(x).Text)
            End If

            ' Copies the handicap and the round total into the grid summary row below the last
            ' substitute row, with the handicap one column left of the points column.
            DGH.Rows(RowH(TeamNum) + 1 + Substitutes + 1).Cells(ColPoints(x) - 1).Value = LabHcpH(x).Text
            DGH.Rows(RowV(TeamNum) + 1 + Substitutes + 1).Cells(ColPoints(x) - 1).Value = LabHcpV(x).Text

            'insert point total
            DGH.Rows(RowH(TeamNum) + 1 + Substitutes + 1).Cells(ColPoints(x)).Value = Val(LabTotalRowH(x).Text)

            DGH.Rows(RowV(TeamNum) + 1 + Substitutes + 1).Cells(ColPoints(x)).Value = Val(LabTotalRowV(x).Text)

            ' Running totals across rounds. After round x, the LabRTTL labels and the second
            ' summary row show the cumulative points so far.
            Hpointstotal = Hpointstotal + Val(LabTotalRowH(x).Text)
            Vpointstotal = Vpointstotal + Val(LabTotalRowV(x).Text)
            LabRTTLH(x).Text = Hpointstotal
            LabRTTLV(x).Text = Vpointstotal

            ' Writes the running total to the row two below the last H player row. The match total
            ' and the match result go into the same row later.
            DGH.Rows(RowH(TeamNum + Substitutes) + 2).Cells(ColPoints(x)).Value = Val(LabRTTLH(x).Text)

            DGH.Rows(RowV(TeamNum + Substitutes) + 2).Cells(ColPoints(x)).Value = Val(LabRTTLV(x).Text)

            ' Highlights are cleared each pass, so a round that was a tie and later changes does
            ' not stay yellow.
            LabWinXH(x).BackColor = Color.Transparent
            LabWinXV(x).BackColor = Color.Transparent

            ' A round is decided only when both cards are filled. Equal totals fall back to
            ' comparing games won; if those are also equal the round is a true tie (-1, shown as
            ' yellow "T").
            If FirstScoringFinal(x) And IsItComplete(x) Then
                'displays average for cumulative rounds after rounding
                'when scoring completed

                'game draw 
                If Val(LabTotalRowH(x).Text) = Val(LabTotalRowV(x).Text) Then
                    ' Example: totals of 50 and 50 with H games won 3 and V games won 2 gives the
                    ' round to H.
                    If TotaLWinStrike(x) = TotaLLoseStrike(x) Then
                        WinArr(x) = -1
                    ElseIf TotaLWinStrike(x) > TotaLLoseStrike(x) Then
                        WinArr(x) = 1
                    ElseIf TotaLLoseStrike(x) > TotaLWinStrike(x) Then
                        WinArr(x) = 2
                    End If
                ElseIf Val(LabTotalRowH(x).Text) > Val(LabTotalRowV(x).Text) Then
                    WinArr(x) = 1
                ElseIf Val(LabTotalRowV(x).Text) > Val(LabTotalRowH(x).Text) Then
                    WinArr(x) = 2
                End If


                ' A tied round gives neither side a round point. A won round adds one to RndWinH
                ' or RndWinV; these counts later show in the side summaries and are stored as
                ' round points.
                Select Case WinArr(x)

                    Case -1 'is a draw truely despite strikes
                        LabWinXH(x).Text = "T" 'no wins
                        LabWinXV(x).Text = "T" 'no wins
                        LabWinXH(x).BackColor = Color.Yellow
                        LabWinXV(x).BackColor = Color.Yellow

                    Case 0 'dont know yet 
                        LabWinXH(x).Text = "" 'no wins
                        LabWinXV(x).Text = "" 'no wins
                    Case 1 'H side won the round
                        RndWinH = RndWinH + 1
                        LabWinXH(x).Text = "X"
                        LabWinXV(x).Text = "" 'no wins
                    Case 2 'V side won the round
                        RndWinV = RndWinV + 1
                        LabWinXH(x).Text = "" 'no wins
                        LabWinXV(x).Text = "X"
                End Select
            Else
                ' Unfinished round: the result is reset to unknown and no X marks are shown.
                WinArr(x) = 0
                LabWinXH(x).Text = "" 'no wins
                LabWinXV(x).Text = "" 'no wins
            End If

            'insert win 
            DGH.Rows(RowH(TeamNum + Substitutes) + 2).Cells(ColPoints(x) - 1).Value = LabWinXH(x).Text

            'insert lose
            DGH.Rows(RowV(TeamNum + Substitutes) + 2).Cells(ColPoints(x) - 1).Value = LabWinXV(x).Text
        Next

        ' Index 6 of the cumulative labels holds the match total across all rounds. It may be
        ' changed again below when a tie-breaker is added.
        LabCumulH(6).Text = Hpointstotal
        LabCumulV(6).Text = Vpointstotal


        ' Per-player totals, named as they stand. T2strike and T2NOFIRST are the H and V game-win
        ' counts; T2Totalstrike and T2TotalNOFIRST are the H and V points, held as Short so
        ' fractional points are rounded.
        Dim T2strike, T2NOFIRST, T2Totalstrike, T2TotalNOFIRST As Short
        Dim DummyTotalStrikeH(4), DummyTotalStrikeV(4) As Short
        Dim TotalXploitH(4), TotalXploitV(4) As Short
        Dim AllCompleted As Boolean


        For q = 1 To 4
            TotalXploitH(q) = 0
            TotalXploitV(q) = 0
        Next

        ' Each player index, substitutes included, is summed across all rounds. Blank is written
        ' instead of 0, so players with nothing show empty cells.
        For Team = 1 To TeamNum + Substitutes

            T2strike = 0
            T2NOFIRST = 0
            T2Totalstrike = 0
            T2TotalNOFIRST = 0

            For q = 1 To 4
                DummyTotalStrikeH(q) = 0
                DummyTotalStrikeV(q) = 0
            Next

            For x = 1 To TourRR.TRRMatchPerRnd(1)
                T2strike = T2strike + WinStrikeScore(x, Team)
                T2NOFIRST = T2NOFIRST + LoseStrikeScore(x, Team)
                T2Totalstrike = T2Totalstrike + WinNOFIRSTScore(x, Team)
                T2TotalNOFIRST = T2TotalNOFIRST + LoseNOFIRSTScore(x, Team)

                For q = 1 To 4
                    ' Counts pink cells for all four exploit columns. Only the first three add
                    ' points to the score above, but all four are counted and shown here.
                    If DGH(ColExploit(x, q), RowH(Team)).Style.BackColor = Color.Pink Then DummyTotalStrikeH(q) = DummyTotalStrikeH(q) + 1
                    If DGH(ColExploit(x, q), RowV(Team)).Style.BackColor = Color.Pink Then DummyTotalStrikeV(q) = DummyTotalStrikeV(q) + 1
                Next

            Next
            ' The side totals of games won become the match tie-breaker and the "G-Won" figures.
            ' The side point totals fill the totals row.
            TotalHStrike = TotalHStrike + T2strike
            TotalVStrike = TotalVStrike + T2NOFIRST
            TotalHPoint = TotalHPoint + T2Totalstrike
            TotalVPoint = TotalVPoint + T2TotalNOFIRST
            DGH.Rows(RowH(Team)).Cells(colwinsTTL).Value = IIf(T2strike > 0, T2strike, "")
            DGH.Rows(RowV(Team)).Cells(colwinsTTL).Value = IIf(T2NOFIRST > 0, T2NOFIRST, "")
            DGH.Rows(RowH(Team)).Cells(colptsTTL).Value = IIf(T2Totalstrike > 0, T2Totalstrike, "")
            DGH.Rows(RowV(Team)).Cells(colptsTTL).Value = IIf(T2TotalNOFIRST > 0, T2TotalNOFIRST, "")
            For q = 1 To 4
                TotalXploitH(q) = TotalXploitH(q) + DummyTotalStrikeH(q)
                TotalXploitV(q) = TotalXploitV(q) + DummyTotalStrikeV(q)
                DGH.Rows(RowH(Team)).Cells(colXploitTTL(q)).Value = IIf(DummyTotalStrikeH(q) > 0, DummyTotalStrikeH(q), "")
                DGH.Rows(RowV(Team)).Cells(colXploitTTL(q)).Value = IIf(DummyTotalStrikeV(q) > 0, DummyTotalStrikeV(q), "")
            Next
        Next

        DGH.Rows(RowHTotal).Cells(colwinsTTL).Value = IIf(TotalHStrike > 0, TotalHStrike, "")
        DGH.Rows(RowVTotal).Cells(colwinsTTL).Value = IIf(TotalVStrike > 0, TotalVStrike, "")

        DGH.Rows(RowHTotal).Cells(colptsTTL).Value = IIf(TotalHPoint > 0, TotalHPoint, "")
        DGH.Rows(RowVTotal).Cells(colptsTTL).Value = IIf(TotalVPoint > 0, TotalVPoint, "")

        For q = 1 To 4
            DGH.Rows(RowHTotal).Cells(colXploitTTL(q)).Value = IIf(TotalXploitH(q) > 0, TotalXploitH(q), "")
            DGH.Rows(RowVTotal).Cells(colXploitTTL(q)).Value = IIf(TotalXploitV(q) > 0, TotalXploitV(q), "")
        Next

        ' Any pink exploit cell anywhere on the sheet means play has started, so it clears
        ' FirstRoundPlayed.
        For q = 1 To 4
            If TotalXploitH(q) > 0 Or TotalXploitV(q) > 0 Then FirstRoundPlayed = False
        Next

        ' The match counts as complete only when every round has both cards filled.
        AllCompleted = True
        For x = 1 To TourRR.TRRMatchPerRnd(1)
            'at least one score incomplete therefore not Completed
            If FirstScoringFinal(x) = False Or IsItComplete(x) = False Then
                AllCompleted = False
                Exit For
            End If

        Next

        'check for errors in Sheets
        If SheetError() <> "" Then
            ' On a sheet error, the flashing warning label starts only when it is not already
            ' visible. Repeated compiles therefore do not restart the flash, and the match stays
            ' incomplete.
            If LabRTTLH(6).Visible = False Then
                'FLASHTIMER
                Timer2.Stop()
                LabRTTLH(6).Visible = True
                Timer2Flash = 0
                Timer2.Start()
            End If
            'then its not compiled yet
            AllCompleted = False
        Else
            'no errors and its compiling now 
            'stop timer 
            Timer2.Stop()
            ' Without errors, the flash stops and the warning label is hidden.
            Timer2Flash = 0
            LabRTTLH(6).Visible = False
        End If

        ' ScoringComplete is set True again only by the Winner cases below, and ScoringInProgress
        ' only when a tie-breaker is applied.
        ScoringComplete = False

        LabWinXV(6).BackColor = Color.Transparent
        LabWinXH(6).BackColor = Color.Transparent
        LabTotalRowH(0).Visible = False
        ScoringInProgress = False
        ' A side with no non-forfeit line has its total forced to 0, so a one-sided forfeit is
        ' decided by the other side's points alone. If both sides are zeroed, the match is treated
        ' as cancelled in the loop.
        If AllCompleted Then
            'FIRST CHECK IF SCORING SHEET IS FINISHED, MEANING, TOTAL BEFORE TIE-BREAKER

            If SheetVTypeP = False And SheetHTypeP = False Then
                'if H and V NONE no game played
                Vpointstotal = 0
                Hpointstotal = 0
            ElseIf SheetHTypeP = False Then
                'if H NONE no game played
                Hpointstotal = 0
            ElseIf SheetVTypeP = False Then
                'if V NONE no game played
                Vpointstotal = 0
            End If
            ' The loop runs only while the totals are equal, and every branch exits or changes the
            ' totals. After tie-breaker points are added, the totals differ, so the next check
            ' ends the loop.
            Do While Hpointstotal = Vpointstotal

                'scores all completed - BUT SCORES do match - 
                'do check for TIEBREAKER
                If Hpointstotal = 0 And Vpointstotal = 0 Then
                    'no scores so no tie breaker needed
                    Winner = -2

                    ' For a cancelled match the round X marks are cleared, including index
                    ' TRRMatchPerRnd(1)+1, and the round points and match points are reset to 0.
                    For k = 1 To TourRR.TRRMatchPerRnd(1) + 1
                        LabWinXH(k).Text = "" : LabWinXV(k).Text = ""
                    Next

                    RndWinH = 0
                    TotalHNOFIRST = 0
                    RndWinV = 0
                    TotalVNOFIRST = 0
                    Exit Do

                ElseIf TotalVStrike = TotalHStrike Then

                    'use pt Tiebreaker instead 
                    Winner = -1
                    ' Equal points and equal games won: a points tie-breaker is needed, and its
                    ' panel is shown. Winner stays -1 while the tie-breaker boxes are empty or
                    ' equal.
                    panTB.Visible = True

                    If Trim(txtHTB.Text) <> "" And Trim(txtVTB.Text) <> "" Then
                        If Val(txtHTB.Text) = Val(txtVTB.Text) Then
                            Exit Do
                        Else
                            ' Tie-breaker points are added to the match totals. The comparison
                            ' after the loop then picks the winner, and ScoringInProgress keeps
                            ' the panel open.
                            ScoringInProgress = True
                            Hpointstotal = Hpointstotal + Val(txtHTB.Text)
                            Vpointstotal = Vpointstotal + Val(txtVTB.Text)
                            LabCumulH(6).Text = Hpointstotal
                            LabCumulV(6).Text = Vpointstotal
                        End If
                    Else
                        'Keep waiting for text, cant save until have text
                        Exit Do
                    End If
                Else
                    ' Equal points but different games won: the games-won count decides the
                    ' winner, and a message names the winning side. The totals stay equal, so the
                    ' comparison below leaves Winner unchanged.
                    If TotalHStrike > TotalVStrike Then
                        popup = "Team-Point tie-breaker was used in favor of " & Pool.CapIt(BTN(CardDataRR.Alias1)) & " with " & TotalHStrike & " to " & TotalVStrike & " games won."
                        Winner = 1
                    ElseIf TotalVStrike > TotalHStrike Then
                        popup = "Team Point tie-breaker was used in favor of " & Pool.CapIt(BTN(CardDataRR.Alias2)) & " with " & TotalVStrike & " to " & TotalHStrike & " games won."
                        Winner = 2
                    End If
                    Exit Do
                End If
            Loop

            ' Plain point comparison. It overrides the loop's Winner only when the totals differ,
            ' including after tie-breaker points were added.
            If Hpointstotal > Vpointstotal Then
                Winner = 1
            ElseIf Vpointstotal > Hpointstotal Then
                Winner = 2
            End If

            LabWinXH(6).BackColor = Color.Transparent
            LabWinXV(6).BackColor = Color.Transparent

            ' Winner codes: -2 cancelled, -1 tie-breaker pending, 0 undecided, 1 H won, 2 V won. A
            ' decided match gives the winner 1 match point (TotalHNOFIRST or TotalVNOFIRST), which
            ' is added to its round points in the summaries.
            Select Case Winner

                Case -2 'no game played, match cancelled
                    labTrophy1.Visible = False : labTrophy2.Visible = False
                    LabWinXV(6).BackColor = Color.Yellow
                    LabWinXH(6).BackColor = Color.Yellow
                    ScoringComplete = True

                Case -1 'use tiebreaker
                    labTrophy1.Visible = False : labTrophy2.Visible = False
                    LabWinXH(6).Text = "T"
                    LabWinXV(6).Text = "T"
                    LabWinXV(6).BackColor = Color.Yellow
                    LabWinXH(6).BackColor = Color.Yellow
                    ScoringComplete = True

                Case 0 'hide DONT KNOW YET 
                    labTrophy1.Visible = False : labTrophy2.Visible = False
                    LabWinXH(6).Text = "" 'hide DONT KNOW YET
                    LabWinXV(6).Text = "" 'hide DONT KNOW YET 

                Case 1 'H side won the match
                    labTrophy1.Visible = True : labTrophy2.Visible = False
                    TotalHNOFIRST = 1
                    LabWinXH(6).Text = "X"
                    LabWinXV(6).Text = ""
                    ScoringComplete = True

                Case 2 'V side won the match
                    labTrophy2.Visible = True : labTrophy1.Visible = False
                    TotalVNOFIRST = 1
                    LabWinXH(6).Text = ""
                    LabWinXV(6).Text = "X"
                    ScoringComplete = True

            End Select

            ' The summary lines show the score, games won, and round points plus match point,
            ' labelled "Team" or "Rnd" depending on Tour.Tteam.
            LabHdum1.Text = Pool.CapIt(CardDataRR.Alias1)
            LabHdum1Win.Text = "Score: " & CStr(Hpointstotal) & " / G-Won:" & CStr(TotalHStrike) & " / " & IIf(Tour.Tteam, "Team", "Rnd") & "-Pts: " & (RndWinH + TotalHNOFIRST)
            LabHdum2.Text = Pool.CapIt(CardDataRR.Alias2)
            LabHdum2Win.Text = "Score: " & CStr(Vpointstotal) & " / G-Won:" & CStr(TotalVStrike) & " / " & IIf(Tour.Tteam, "Team", "Rnd") & "-Pts: " & (RndWinV + TotalVNOFIRST)

        Else
            ' An incomplete match clears the trophies, the match marks and any pending message,
            ' and shows empty summary templates.
            labTrophy1.Visible = False : labTrophy2.Visible = False
            LabWinXH(6).Text = ""
            LabWinXV(6).Text = ""
            popup = ""
            LabHdum1.Text = Pool.CapIt(CardDataRR.Alias1)
            LabHdum1Win.Text = IIf(Tour.Tteam, "Team", "Round") & "-Points:       Games Won:"
            LabHdum2.Text = Pool.CapIt(CardDataRR.Alias2)
            LabHdum2Win.Text = IIf(Tour.Tteam, "Team", "Round") & "-Points:       Games Won:"

        End If

        ' Match totals and the match X marks go into the same summary row as the running round
        ' totals, in the columns from colptsTTL onward.
        DGH.Rows(RowH(TeamNum + Substitutes) + 2).Cells(colptsTTL).Value = Hpointstotal
        'MAIN
        DGH.Rows(RowV(TeamNum + Substitutes) + 2).Cells(colptsTTL).Value = Vpointstotal

        DGH.Rows(RowH(TeamNum + Substitutes) + 2).Cells(colptsTTL + 1).Value = LabWinXH(6).Text

        DGH.Rows(RowV(TeamNum + Substitutes) + 2).Cells(colptsTTL + 1).Value = LabWinXV(6).Text

        ' The freeze code for this match is stepped by a small state switch. While
        ' FirstRoundPlayed holds, 899 becomes 888 and any code other than 888 or 899 becomes -1
        ' and unfreezes. Otherwise 888 becomes 899, 899 and 999 stay, and anything else becomes
        ' 999.
        If FirstRoundPlayed Then
            Select Case Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber)
                Case 888
                    FreezeTeam(True, False)
                Case 899
                    Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = 888
                    FreezeTeam(True, False)
                Case 999
                    Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = -1
                    FreezeTeam(False, False)
                Case Else
                    Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = -1
                    FreezeTeam(False, False)
            End Select
        Else
            ' Only the fall-through case from another code to 999 calls FreezeTeam with True as
            ' the second argument.
            Select Case Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber)
                Case 888
                    Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = 899
                    FreezeTeam(True, False)
                Case 899, 999
                    FreezeTeam(True, False)
                Case Else
                    'frozen but no one disabled
                    Module1.RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = 999
                    FreezeTeam(True, True)
            End Select
        End If

        ' With scoring complete, the sport labels turn red when their count is 0 (if sport rating
        ' is on). The paid boxes turn red when unchecked (if payment control is on). Without
        ' completion both go back to their normal colours.
        If ScoringComplete Then
            'colour pay buttons if scoring complete but cash not 
            'payed check is pending 
            If TourRR.TPointsSysRateSPHP Then
                'LAB1Sport, LabSS1 set sport for players on t-shirt 
                If Val(labSS1.Text) = 0 Then
                    lab1Sport.BackColor = Color.IndianRed
                Else
                    lab1Sport.BackColor = Color.Transparent
                End If

                If Val(LabSS2.Text) = 0 Then
                    lab2Sport.BackColor = Color.IndianRed
                Else
                    lab2Sport.BackColor = Color.Transparent
                End If

            End If
            If TourRR.TPointsSysCtrlPayment Then
                If Not chkHomePaid.Checked Then
                    chkHomePaid.BackColor = Color.IndianRed
                Else
                    chkHomePaid.BackColor = HomeCol
                End If

                If Not chkVisiPaid.Checked Then
                    chkVisiPaid.BackColor = Color.IndianRed
                Else
                    chkVisiPaid.BackColor = VisiCol
                End If
            End If
            ' A pending tie-breaker replaces any earlier message. The tie-breaker panel is hidden
            ' only when no tie-breaker was applied in this pass.
            If Winner = -1 Then
                popup = "A TIE-BREAKER is required in order to complete this match."
            ElseIf ScoringInProgress = False Then
                panTB.Visible = False
            End If

        Else
            chkVisiPaid.BackColor = VisiCol
            chkHomePaid.BackColor = HomeCol
            lab1Sport.BackColor = Color.Transparent
            lab2Sport.BackColor = Color.Transparent

        End If

        ' When the match is unfinished or waiting on a tie-breaker, the complete marker is hidden.
        ' Its previous visibility is kept in CompleteWasON so stored points can be zeroed at the
        ' end. Any result already posted to the bracket is withdrawn.
        If ScoringComplete = False Or Winner = -1 Then
            CompleteWasON = LabMidInfo(6).Visible 'hide results on bracket if un-complete
            LabMidInfo(6).Visible = False

            If Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) Or Pool.PlayRoot(CardData.MenuSelectX).BackColor = SchemeCol(4) Then
                Pool.RTgameTOprogress(CardData.MenuSelectX, False, True)
                'remove old incorrect result of LG number 
                Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = False
            End If
        ElseIf txtLocation.Visible = False Then

            'complete update file 

            If ((Winner = 1) Or (Winner = 2)) And Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = False And LoadingLG Then
                ' A decided result not yet posted is posted even while the sheet is loading, by
                ' clearing LoadingLG.
                LoadingLG = False
            End If

            ' When posting, TWinScore and TLoseScore get games won, TBothScore gets the points
            ' with the winner first, and the bracket is advanced. While still loading, only the
            ' complete marker is shown.
            If LoadingLG = False Then
                Select Case Winner
                    Case -2
                        ' A cancelled match posts -5 with zero scores, and is still flagged as
                        ' posted so the member averages are saved.
                        Tour.TWinScore(RoundMatchNUmber) = -5
                        Tour.TLoseScore(RoundMatchNUmber) = 0
                        Tour.TBothScore(RoundMatchNUmber, 1) = 0
                        Tour.TBothScore(RoundMatchNUmber, 2) = 0
                        bothscoresheetplayed = True
                        Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = True

                        'end complete compile and update file
                        Pool.Correcting = False
                        ' Odd rounds send the H winner to MenuSelectX and the V winner to
                        ' MenuSelectX+1; even rounds reverse this, so the bracket slot for each
                        ' side alternates with the round.
                        If RoundInPlay Mod 2 <> 0 Then
                            Pool.mnuWinGo(False, CardData.MenuSelectX, False)
                        Else
                            Pool.mnuWinGo(False, CardData.MenuSelectX + 1, False)
                        End If
                    Case 1
                        LabMidInfo(6).Image = labComplete.Image
                        LabMidInfo(6).BackColor = Color.Transparent
                        LabMidInfo(6).Visible = True
                        ' H won: H games won and H points go first in the Tour score arrays.
                        Tour.TWinScore(RoundMatchNUmber) = TotalHStrike

                        Tour.TLoseScore(RoundMatchNUmber) = TotalVStrike
                        Tour.TBothScore(RoundMatchNUmber, 1) = Hpointstotal
                        Tour.TBothScore(RoundMatchNUmber, 2) = Vpointstotal
                        Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = True

                        'end complete compile and update file
                        Pool.Correcting = False
                        If RoundInPlay Mod 2 <> 0 Then
                            Pool.mnuWinGo(False, CardData.MenuSelectX, False)
                        Else
                            Pool.mnuWinGo(False, CardData.MenuSelectX + 1, False)
                        End If

                        bothscoresheetplayed = True 'result needed
                    Case 2
                        LabMidInfo(6).Image = labComplete.Image
                        LabMidInfo(6).BackColor = Color.Transparent
                        LabMidInfo(6).Visible = True
                        Tour.TWinScore(RoundMatchNUmber) = TotalVStrike
                        Tour.TLoseScore(RoundMatchNUmber) = TotalHStrike
                        Tour.TBothScore(RoundMatchNUmber, 1) = Vpointstotal
                        Tour.TBothScore(RoundMatchNUmber, 2) = Hpointstotal
                        Module1.RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = True

                        'end complete compile and update file
                        Pool.Correcting = False
                        ' V won: in an odd round the V side's slot is MenuSelectX+1; in an even
                        ' round it is MenuSelectX.
                        If RoundInPlay Mod 2 <> 0 Then

                            Pool.mnuWinGo(False, CardData.MenuSelectX + 1, False)

                        Else
                            Pool.mnuWinGo(False, CardData.MenuSelectX, False)

                        End If

                        bothscoresheetplayed = True 'result needed

                End Select
            Else
                ' Complete and decided, but still loading with a result already posted: only the
                ' complete marker is restored.
                LabMidInfo(6).Image = labComplete.Image
                LabMidInfo(6).BackColor = Color.Transparent
                LabMidInfo(6).Visible = True
            End If
        End If

        ' TWinScore holds status codes: -4 for a pending tie-breaker and -5 for a cancelled match.
        ' When the match leaves either state, the code is reset to -1. Pool.UpTime runs after
        ' every such change.
        If Winner = -1 Then
            Tour.TWinScore(RoundMatchNUmber) = -4
            Pool.UpTime()
        ElseIf Winner = -2 Then
            LabTotalRowH(0).Image = labCancelled.Image
            LabTotalRowH(0).Text = ""
            LabTotalRowH(0).Visible = True
            Tour.TWinScore(RoundMatchNUmber) = -5
            Pool.UpTime()
        ElseIf Winner <> -2 And Tour.TWinScore(RoundMatchNUmber) = -5 Then
            Tour.TWinScore(RoundMatchNUmber) = -1
            Pool.UpTime()
        ElseIf Winner <> -1 And Tour.TWinScore(RoundMatchNUmber) = -4 Then
            Tour.TWinScore(RoundMatchNUmber) = -1
            Pool.UpTime()
        End If

        ' An empty message clears the notice only when Timer1 is idle and LabCumulH(0) has text.
        ' Otherwise the current message is shown with the popup flag set.
        If popup = "" Then
            If Timer1.Enabled = False And LabCumulH(0).Text <> "" Then
                TellPeople("", False)

            End If
        Else
            TellPeople(popup, True)
        End If

        ' Rounds where a substitute played show a note that the handicap used the substitute's
        ' average.
        For k = 1 To 5
            If RecompAVGforSub(k) Then
                LabMidInfo(k).Text = "Round HCP recompiled" & vbCrLf & "with Substitute AVG"
            Else
                LabMidInfo(k).Text = ""
            End If
        Next

        ' After a result is posted in an editable session, the member averages are saved and the
        ' round points, match points and point totals are stored per round and match. The
        ' play-time icon is then cleared.
        If EditAllowed And bothscoresheetplayed Then
            UpdateMemberAVGtoFile()
            Module1.RCard.RNDTeamPointWon(RoundInPlay, RoundMatchNUmber, 1) = RndWinH
            Module1.RCard.RNDTeamPointWon(RoundInPlay, RoundMatchNUmber, 2) = RndWinV
            Module1.RCard.OVRTeamPointWon(RoundInPlay, RoundMatchNUmber, 1) = TotalHNOFIRST
            Module1.RCard.OVRTeamPointWon(RoundInPlay, RoundMatchNUmber, 2) = TotalVNOFIRST
            Module1.RCard.HVPointCumul(RoundInPlay, RoundMatchNUmber, 1) = Hpointstotal
            Module1.RCard.HVPointCumul(RoundInPlay, RoundMatchNUmber, 2) = Vpointstotal

            RefreshScrollingStatOnExit = True
            Pool.PlayTime(CardData.MenuSelectX).Image = Nothing

        Else

            ' If the sheet was complete before and is not now, the stored points are zeroed. The
            ' play-time icon shows the exclamation image only when the roster is confirmed.
            If CompleteWasON Then

                'ZERO POINT

                Module1.RCard.RNDTeamPointWon(RoundInPlay, RoundMatchNUmber, 1) = 0
                Module1.RCard.RNDTeamPointWon(RoundInPlay, RoundMatchNUmber, 2) = 0

                Module1.RCard.OVRTeamPointWon(RoundInPlay, RoundMatchNUmber, 1) = 0
                Module1.RCard.OVRTeamPointWon(RoundInPlay, RoundMatchNUmber, 2) = 0

                Module1.RCard.HVPointCumul(RoundInPlay, RoundMatchNUmber, 1) = 0
                Module1.RCard.HVPointCumul(RoundInPlay, RoundMatchNUmber, 2) = 0

                RefreshScrollingStatOnExit = True
                Pool.PlayTime(CardData.MenuSelectX).Image = IIf(chkRosterConfirmed.Checked, Pool.labExclamation.Image, Nothing)
            End If
        End If

        Exit Sub

err_Renamed: With Err() : Dim errlog_Err_Num As Integer = .Number : ErrorNotice(errlog_Err_Num, System.Reflection.MethodBase.GetCurrentMethod().Name) : .Number = errlog_Err_Num : End With
        Resume Next

    End Sub

#End Region
#End Region
End Class
