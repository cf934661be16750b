' Chooses race lengths (games each side must win) for a match from a pacing range, aiming for a
' win probability near a target percentage. RT_Pacing_Range can lower the pacing range toward the
' players' converted ratings. NewPullRace starts from a straight race of PacingRange each and
' calls Prob to get ProbTop for each candidate split. It logs every candidate to MyODDS and writes
' the chosen pair to the two race-to text boxes according to TopDog. Form fields such as TopRace,
' BotRace, ProbTop and MyODDS carry results between these steps, and each ProbTop read follows a
' Prob call for the pair in question.
Option Strict Off
Option Explicit On

Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns Range unchanged unless the learn flag is set and both converted ratings are below
    ''' Range; then it takes the larger, floored at Range-2 and then at 3. Example: Range 10 with
    ''' converted ratings 4 and 6 gives 6, raised to 8; Range 4 with 1 and 2 gives 2, raised to 3.
    ''' </summary>
    Private Function RT_Pacing_Range(ByVal Range As Short) As Short

        RT_Pacing_Range = Range

        ' Cleared on every call, whether or not the flag changes the range.
        PacingInUse = ""
        If Setting.LearnFlag(39) Then
            Dim I As Short = Pool.EloToSKA(User1Rating)
            Dim O As Short = Pool.EloToSKA(User2Rating)
            If I < Range And O < Range Then
                If I > O Then
                    RT_Pacing_Range = I
                ElseIf O > I Then
                    RT_Pacing_Range = O
                Else
                    RT_Pacing_Range = I
                End If

                If RT_Pacing_Range < Range - 2 Then
                    RT_Pacing_Range = Range - 2
                End If
                ' This floor is applied after the Range-2 floor, so it wins for small ranges.
                If RT_Pacing_Range < 3 Then
                    RT_Pacing_Range = 3
                End If

            End If
        End If

    End Function
    Private Sub NewPullRace()

        On Error GoTo L1

        Dim StraightRaceMapped As Boolean = False
        Dim PacingRangeIsLimited As Boolean = True
        Dim TopRaceRange As Double
        Dim PacingMax, PacingLoop As Short

        KeepOnTop = True
        Dim CloserToTopPerPossible As Double
        ' Starting at 999 lets the first qualifying candidate always win the closeness comparison.
        CloserToTopPerPossible = 999

        TopRace = PacingRange
        BotRace = PacingRange

        labProbTop.Cursor = Cursors.Hand
        labProbBottom.Cursor = Cursors.Hand

        Call Prob(TopRace, BotRace, 0, 0)

        ' Target percentage; when it is exactly 50, the 2.5-point tolerance below the target is
        ' dropped.
        Dim PossibleAdjustment As Double = TopODDS(Setting.MemExp + 2)
        If PossibleAdjustment = 50 And PacingRangeIsLimited Then
            PacingRangeIsLimited = False
        End If

        ' A straight race already at or under the target is kept; the loop below then only logs
        ' candidates.
        If ProbTop <= PossibleAdjustment Then
            MyODDS = "---RACES EVALUATION FOR " & TopODDS(Setting.MemExp + 2) & "/" & 100 - TopODDS(Setting.MemExp + 2) & " ODDS---" & PacingInUse & vbCrLf & vbCrLf & "(Straight Race " & TopRace & "|" & BotRace & " is below " & TopODDS(Setting.MemExp + 2) & "% (" & ProbTop & "%), no action taken." & vbCrLf & vbCrLf
            StraightRaceMapped = True
        Else
            MyODDS = "---RACES EVALUATION FOR " & TopODDS(Setting.MemExp + 2) & "/" & 100 - TopODDS(Setting.MemExp + 2) & " ODDS---" & PacingInUse & vbCrLf & vbCrLf & "Straight Race " & TopRace & "|" & BotRace & " win-probability is above " & TopODDS(Setting.MemExp + 2) & "% (" & ProbTop & "%)." & vbCrLf & "All options evaluated to reduce odds closer to " & TopODDS(Setting.MemExp + 2) & "%." & vbCrLf & vbCrLf
            StraightRaceMapped = False
        End If

        ' Example PacingRange 7: TopRaceRange 4 (3.5 rounds away from zero), PacingMax 14, first
        ' candidate 10|4; each pair always sums to PacingLoop.
        TopRaceRange = Math.Round(PacingRange / 2, 0, MidpointRounding.AwayFromZero)
        PacingMax = PacingRange * 2
        PacingLoop = PacingMax
        Dim FennerenTop As Short = PacingLoop - TopRaceRange
        Dim FennerenBottom As Short = PacingLoop - FennerenTop

        ' Each pass moves Top down and Bottom up by one until Top falls below Bottom, e.g. 10|4
        ' through 7|7 for range 7.
        Do
            TopWin = FennerenTop * IIf(TopDog = 1, E1, E2)
            BotWin = FennerenBottom * IIf(TopDog = 1, E2, E1)

            Dim TW As Double = TopWin
            Dim BW As Double = BotWin

            Call Prob(FennerenTop, FennerenBottom, 0, 0)
            MyODDS += "Race: " & FennerenTop & "|" & FennerenBottom & " Win Probability: " & ProbTop & "%" & vbCrLf

            If StraightRaceMapped = False Then
                ' Only candidates at or above target minus tolerance qualify; the one closest to
                ' that threshold is kept, and ties keep the earlier candidate.
                If ProbTop >= PossibleAdjustment - IIf(PacingRangeIsLimited, 2.5, 0) Then
                    If Math.Abs(ProbTop - (PossibleAdjustment - IIf(PacingRangeIsLimited, 2.5, 0))) < CloserToTopPerPossible Then
                        CloserToTopPerPossible = Math.Abs(ProbTop - (PossibleAdjustment - IIf(PacingRangeIsLimited, 2.5, 0)))
                        TopRace = FennerenTop
                        BotRace = FennerenBottom
                    End If
                End If
            End If

            FennerenTop -= 1
            FennerenBottom += 1

            ' For PacingRange up to 12, two more passes run: total 2R-1 (9|4 to 7|6 for range 7),
            ' then 2R+1 with Bottom one higher (10|5 to 8|7), then exit. For range 1 the 2R-1 pass
            ' is skipped and the total goes straight to 3.
            If FennerenTop < FennerenBottom Then 'has the top dropped below the bottom?
                If PacingRange <= 12 Then   'can the pacing mode be adjusted?
                    If PacingLoop = PacingMax Then 'start one lower range
                        PacingLoop = PacingMax - 1
                        If PacingRange <> 1 And PacingLoop >= 2 Then
                            FennerenTop = PacingLoop - TopRaceRange
                            FennerenBottom = PacingLoop - FennerenTop
                            Continue Do
                        End If
                    End If

                    If PacingLoop = PacingMax - 1 Then    'start one higher range
                        PacingLoop = PacingMax + 1
                        FennerenTop = PacingLoop - (TopRaceRange + IIf(PacingRange >= 2, 1, 0))
                        FennerenBottom = PacingLoop - FennerenTop
                    Else
                        Exit Do
                    End If

                Else
                    Exit Do
                End If
            End If
        Loop

        Dim TwoPlusExtraWin As String = ""

        ' Re-evaluates the chosen pair so ProbTop in the summary matches it rather than the last
        ' logged candidate.
        Call Prob(TopRace, BotRace, 0, 0)

        If StraightRaceMapped Then
            MyODDS += vbCrLf & "Straight Race Selected: " & TopRace & "|" & BotRace & " Win-Probability: " & ProbTop & "%"
        Else
            If TopRace = PacingRange And BotRace = PacingRange Then
                MyODDS += vbCrLf & "Straight Race Selected: " & TopRace & "|" & BotRace & " Win-Probability: " & ProbTop & "%"
            Else
                ' True only when the chosen race sits in the tolerance band below the target.
                If ProbTop < PossibleAdjustment Then TwoPlusExtraWin = " (within 2.5%)"
                MyODDS += vbCrLf & "Race Selected: " & TopRace & "|" & BotRace & " Win-Probability: " & ProbTop & "%" & TwoPlusExtraWin
            End If
        End If

        ' TopDog 1 gives player 1 TopRace; otherwise player 2 gets it.
        If TopDog = 1 Then
            LBtxtRaceto1.Text = TopRace
            LBtxtRaceto2.Text = BotRace
        Else
            LBtxtRaceto2.Text = TopRace
            LBtxtRaceto1.Text = BotRace
        End If


        Exit Sub

' The error is reported with the method name, and Resume Next continues after the failing
' statement, so the method goes on with whatever values were already set.
L1:
        Call ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub
    ''' <summary>
    ''' Returns e.g. "7-5", built from whatever the two text boxes hold after UpdateELOmatch runs.
    ''' </summary>
    Public Function Set_Elo_Match(Optional GetRaceOnly As Boolean = False) As String
        UpdateELOmatch(GetRaceOnly, "", 333)
        Return LBtxtRaceto1.Text + "-" + LBtxtRaceto2.Text
    End Function

End Class
