' Supports the league scorecard form: swapping two members' places in a team's stored lineup,
' allowing drag moves over the DGH grid, and two checks that decide whether the scorecard may
' still be edited. Both checks treat CardData.MenuSelectX and MenuSelectX + 1 as the card's two
' sides. They look up each side's neighbouring bracket match through RT helpers that leave their
' answer in shared variables, which must be read straight after each call. Every routine sends
' errors to ErrorNotice and then uses Resume Next, so a failing statement is skipped and the
' routine carries on.
Imports WeldeRa.Module1

Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps members Mem1 and Mem2 in team record FromTeam of file 6. The swap is applied to both
    ''' the TL1..TL10 slot values and the matching characters of Street, so the two stay aligned by
    ''' position.
    ''' </summary>
    Private Sub UpdatingFileOrder(FromTeam As Short, Mem1 As Short, Mem2 As Short)
        On Error GoTo PROC_ERR
        Dim I As Short, A As Short, B As Short, TMP As Short, TEMP As String, TEMP2 As String
        ' Reads the team record into the shared PlayM; LoadTLM runs after the read and before
        ' PlayMTL is searched.
        FileGet(6, PlayM, CShort(FromTeam))
        LoadTLM()
        ' Finds each member's slot, stopping at the first zero slot, so nothing after an empty
        ' slot is searched. Example: PlayMTL = 5, 8, 3, 0 with Mem1 = 8 and Mem2 = 3 gives A = 2
        ' and B = 3.
        For I = 1 To 10
            If PlayMTL(I) = 0 Then Exit For
            If PlayMTL(I) = Mem1 Then
                A = I
            ElseIf PlayMTL(I) = Mem2 Then
                B = I
            End If
        Next I
        ' Continuing the example, the slots become 5, 3, 8.
        TMP = PlayMTL(A)
        PlayMTL(A) = PlayMTL(B)
        PlayMTL(B) = TMP
        TEMP = Trim(PlayM.Street)
        TEMP2 = ""
        ' Rebuilds Street one character at a time with positions A and B exchanged, so Street
        ' "XYZ" becomes "XZY" for A = 2, B = 3. Characters past the trimmed length are not
        ' visited.
        For I = 1 To CShort(Len(TEMP))
            If I = A Then
                TEMP2 = TEMP2 + Mid(TEMP, B, 1)
            ElseIf I = B Then
                TEMP2 = TEMP2 + Mid(TEMP, A, 1)
            Else
                TEMP2 = TEMP2 + Mid(TEMP, I, 1)
            End If
        Next I
        PlayM.Street = TEMP2
        ' All ten slots are copied back so the record written next holds the swapped order.
        PlayM.TL1 = PlayMTL(1)
        PlayM.TL2 = PlayMTL(2)
        PlayM.TL3 = PlayMTL(3)
        PlayM.TL4 = PlayMTL(4)
        PlayM.TL5 = PlayMTL(5)
        PlayM.TL6 = PlayMTL(6)
        PlayM.TL7 = PlayMTL(7)
        PlayM.TL8 = PlayMTL(8)
        PlayM.TL9 = PlayMTL(9)
        PlayM.TL10 = PlayMTL(10)
        ' Writes the record back at the same position it was read from.
        FilePut(6, PlayM, CShort(FromTeam))
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ' Execution continues with the statement after the one that failed, so a failed read can
        ' still lead to a write.
        Resume Next
    End Sub
    Private Sub DGH_DragOver(sender As Object, e As DragEventArgs) Handles DGH.DragOver
        ' Accepts every drag over DGH as a move, whatever the data.
        e.Effect = DragDropEffects.Move
    End Sub
    ''' <summary>
    ''' Returns True when this match already has a bracket result and either side's next match has a
    ''' frozen value of 888 or more. When that happens, a message box names the side or sides
    ''' concerned.
    ''' </summary>
    Private Function IsNextStarted() As Boolean
        On Error GoTo PROC_ERR
        Dim NextNextTeam As Boolean
        Dim MatchNumber1 As Short
        Dim MatchNumber2 As Short
        Dim RTMN1 As Short
        Dim RTMN2 As Short
        IsNextStarted = False
        If RCard.ResultToBracket(RoundInPlay, RoundMatchNUmber) = True Then
            ' MynextMatch and MynextRound are overwritten by the second call, so each side's
            ' values are copied out immediately.
            RTMyNextMatchNumber(CardData.MenuSelectX, RoundInPlay)
            MatchNumber1 = MynextMatch
            RTMN1 = MynextRound
            RTMyNextMatchNumber(CardData.MenuSelectX + 1S, RoundInPlay)
            MatchNumber2 = MynextMatch
            RTMN2 = MynextRound
            ' A next match of -1 is skipped. If both sides are -1, the result is False.
            If MatchNumber1 = -1 Or MatchNumber2 = -1 Then
                If MatchNumber1 = -1 And MatchNumber2 = -1 Then
                    IsNextStarted = False
                    Exit Function
                End If
                If MatchNumber1 = -1 Then
                    ' Only side two has a next match, so only its frozen state is tested.
                    If RCard.IsFrozen(RTMN2, MatchNumber2) >= 888 Then
                        RC = MsgBox(Pool.CapIt(BTN(CardData.Alias2)) & " next match's ""LINEUP SECTION"" (Match # " & RTMN2 & ") is confirmed, no more editing allowed on this scorecard since their subsequent match is most likely started.", , GameName)
                        IsNextStarted = True
                    End If
                    Exit Function
                Else
                    If RCard.IsFrozen(RTMN1, MatchNumber1) >= 888 Then
                        RC = MsgBox(Pool.CapIt(BTN(CardData.Alias1)) & " next match's "" LINEUP SECTION"" (Match # " & RTMN1 & ") is confirmed, no more editing allowed on this scorecard since their subsequent match is most likely started.", , GameName)
                        IsNextStarted = True
                    End If
                End If
                Exit Function
            Else
                ' The second test tells apart one blocked side and both blocked sides, but only
                ' for choosing the message. Either case returns True.
                If RCard.IsFrozen(RTMN1, MatchNumber1) >= 888 Or RCard.IsFrozen(RTMN2, MatchNumber2) >= 888 Then
                    If RCard.IsFrozen(RTMN1, MatchNumber1) >= 888 And RCard.IsFrozen(RTMN2, MatchNumber2) >= 888 Then
                        RC = MsgBox(Pool.CapIt(BTN(CardData.Alias1)) & " next match's ""LINEUP SECTION"" (Match # " & RTMN1 & ") is confirmed, and " & Pool.CapIt(BTN(CardData.Alias2)) & "'s next match "" LINEUP SECTION"" (Match # " & RTMN2 & ") is also confirmed, no more editing allowed on this scorecard since both their subsequent matches are most likely started.", , GameName)
                    Else
                        If RCard.IsFrozen(RTMN1, MatchNumber1) >= 888 Then
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias1)) & " next match's ""LINEUP SECTION"" (Match # " & RTMN1 & ") is confirmed, no more editing allowed on this scorecard since their subsequent match is most likely started.", , GameName)
                        ElseIf RCard.IsFrozen(RTMN2, MatchNumber2) >= 888 Then
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias2)) & " next match's ""LINEUP SECTION"" (Match # " & RTMN2 & ") is confirmed, no more editing allowed on this scorecard since their subsequent match is most likely started.", , GameName)
                        End If
                    End If
                    IsNextStarted = True
                End If
            End If
        End If

PROC_EXIT:
        Exit Function

PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Function
    ''' <summary>
    ''' Returns False, with a message, when this match is not yet frozen at 888 and a side's
    ''' previous match has no bracket result. FromRedDGHcell adds the team-lineup hint to the
    ''' message.
    ''' </summary>
    Private Function IsPreviousCompleted(Optional FromRedDGHcell As Boolean = False) As Boolean
        On Error GoTo PROC_ERR
        ' The hint is only non-empty for team tournaments, where Tour.Tteam is set.
        Dim ToTeamTeamLineupWarning As String = IIf(Tour.Tteam, vbCrLf & vbCrLf & "To make Team ""LINEUP"" changes, click the ""Rolodex"" icon to the right of the Team's header.", "")
        Dim Ar1 As Short
        Dim Ar2 As Short
        Dim Round1 As Short
        Dim Round2 As Short
        Dim SuggestedSolution As String = ""
        Dim AddNote As String = "  No editing is allowed on this scorecard since the updated AVERAGE(S) still need to be recompiled by Seldato to set the new handicap "

        ' Defaults to True, so a frozen card, or sides with no earlier match, count as completed.
        IsPreviousCompleted = True
        If RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) < 888 Then
            ' As with the next-match lookup, MyPreviousMatch and MyPreviousRound are shared and
            ' must be read after each call.
            RTMyPreviousMatchNumber(CardData.MenuSelectX, RoundInPlay)
            Ar1 = MyPreviousMatch
            Round1 = MyPreviousRound
            RTMyPreviousMatchNumber(CardData.MenuSelectX + 1S, RoundInPlay)
            Ar2 = MyPreviousMatch
            Round2 = MyPreviousRound
            ' A side whose previous match is -1 has none to wait for. Only the other side's
            ' ResultToBracket decides the result.
            If Ar1 = -1 Or Ar2 = -1 Then
                If Ar1 = -1 And Ar2 = -1 Then
                    IsPreviousCompleted = True
                    Exit Function
                Else
                    If Ar1 = -1 Then
                        If RCard.ResultToBracket(Round2, Ar2) = False Then
                            IsPreviousCompleted = False
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias2)) & "'s previous Match # " & Round2 & " is not completed." & AddNote & "prior to starting this match # " & RoundInPlay & "." & SuggestedSolution & IIf(FromRedDGHcell, ToTeamTeamLineupWarning, ""), , GameName)
                        End If
                        Exit Function
                    Else
                        If RCard.ResultToBracket(Round1, Ar1) = False Then
                            IsPreviousCompleted = False
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias1)) & "'s previous Match # " & Round1 & " is not completed." & AddNote & "prior to starting this match # " & RoundInPlay & "." & SuggestedSolution & IIf(FromRedDGHcell, ToTeamTeamLineupWarning, ""), , GameName)
                        End If
                    End If
                End If
                Exit Function
            Else
                ' Either side lacking a result returns False. The inner tests only choose which
                ' message names the side or sides.
                If RCard.ResultToBracket(Round1, Ar1) = False Or RCard.ResultToBracket(Round2, Ar2) = False Then
                    If RCard.ResultToBracket(Round1, Ar1) = False And RCard.ResultToBracket(Round2, Ar2) = False Then
                        RC = MsgBox("Both " & Pool.CapIt(BTN(CardData.Alias1)) & " and " & Pool.CapIt(BTN(CardData.Alias2)) & "'s previous Match are not completed." & AddNote & "prior to starting this match # " & RoundInPlay & "." & SuggestedSolution & IIf(FromRedDGHcell, ToTeamTeamLineupWarning, ""), , GameName)
                    Else
                        If RCard.ResultToBracket(Round1, Ar1) = False Then
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias1)) & "'s previous Match # " & Round1 & " is not completed." & AddNote & "prior to starting this match # " & RoundInPlay & "." & SuggestedSolution & IIf(FromRedDGHcell, ToTeamTeamLineupWarning, ""), , GameName)
                        ElseIf RCard.ResultToBracket(Round2, Ar2) = False Then
                            RC = MsgBox(Pool.CapIt(BTN(CardData.Alias2)) & "'s previous Match # " & Round2 & " is not completed." & AddNote & "prior to starting this match # " & RoundInPlay & "." & SuggestedSolution & IIf(FromRedDGHcell, ToTeamTeamLineupWarning, ""), , GameName)
                        End If
                    End If
                    IsPreviousCompleted = False
                End If
            End If
        End If

PROC_EXIT:
        Exit Function

PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Function
End Class
