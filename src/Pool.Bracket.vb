Partial Public Class Pool

#Region "B — [pool-bracket]"

    ' First slot of a game: 2 x game - 1; game 128 is slot 255 and game 255 is slot 256 (frmHistory.TopPlayID).
    Public Function TopPlayID(ByVal Index As Integer) As Short
        If Index = 255 Then
            Return 256
        ElseIf Index = 128 Then
            Return 255
        Else
            Return Index * 2 - 1
        End If
    End Function

    ' Game of a slot; both slots of a pair give the same game (frmHistory.GameID).
    Public Function GameID(ByVal Index As Integer, Optional ByVal MatchTime As Boolean = False) As Short
        If Index = 509 Or Index = 255 Then
            Return IIf(MatchTime, 255, 128)
        ElseIf Index = 510 Or Index = 256 Or Index = 511 Then
            Return 255
        Else
            Return IIf(Index Mod 2 = 0, Index / 2, (Index + 1) / 2)
        End If
    End Function

    Public Sub AddRemChip(ByVal Slot As Short, ByVal AddIt As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub AssignBye(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub BattleUpdate()
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub Bracket(ByVal Rebuild As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub BracketChange()
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub BringtoView(ByVal Slot As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub CHIPassignment(ByVal TheAlias As String, ByVal TheLine As Short, ByVal TheSkill As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function CHIPthrough(ByVal b1 As Boolean, ByVal b2 As Boolean) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Sub ChipUpdate(ByVal TheAlias As String, ByVal n As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub ClearCall(ByVal TheAlias As String)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub ClearCardData()
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub DecWinnerByNoBBack(ByVal OppSlot As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub DoCallNEW(ByVal a1 As String, ByVal a2 As String, ByVal TheTable As Short, ByVal Horn As Short, ByVal n As Short, ByVal b6 As Boolean, ByVal b7 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub FindPlayer(ByVal TheAlias As String, ByVal PartialName As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub GangClose(ByVal Idx As Short, ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function GetMainId(ByVal TheAlias As String, ByVal WithHand As Boolean, ByVal ShortHand As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As String
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Function GetRank(ByVal TSingle As Short, ByVal Slot As Integer, ByVal b As Boolean) As String
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Sub GoJoePic(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub HideWaiter(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub HighlightMatch(ByVal HighOn As Boolean, ByVal Slot As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub ImaRackD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub LabTruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabTruck.Click
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub ListPaidBB()
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub LoadJoePic(ByVal TheLine As Short, ByVal All As Boolean, ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub LoadPosition(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function Losenext(ByVal Slot As Short, ByVal Sorted As Boolean, ByVal ThereIam As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Function LoseNextBreak(ByVal Slot As Short, ByVal b2 As Boolean, ByVal b3 As Boolean) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Sub mnuWinGo(ByVal FromMenu As Boolean, ByVal Slot As Short, ByVal b3 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function Partner(ByVal Slot As Short) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Sub PrepLabel(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub RecordBuyBackPayment(ByVal Slot As Short, ByVal All As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function RootIsATwin(ByVal Slot As Integer) As Boolean
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Sub SetCramp(ByVal CrampOn As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub SetGrim(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub SetModCutoff(ByVal Def6 As Short, ByVal Def7 As Short, ByVal Brack As Short, ByVal HowMany As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub SetRoot(ByVal Slot As Short, ByVal State As Short)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub SetTopPosLbl(ByVal ShowRound As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub UpTableTwin(ByVal TheRound As Short, ByVal b As Boolean)
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Sub UpTime()
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Public Function WhoIs(ByVal Slot As Short, ByVal n As Short, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As String
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Function WinNext(ByVal Slot As Short, ByVal b As Boolean) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Public Function WinNextBreak(ByVal Slot As Short, ByVal b As Boolean) As Short
        Throw New NotImplementedException("[pool-bracket]")
    End Function

    Private Sub mnuRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecord.Click
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Private Sub mnuBuyBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuyBack.Click
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Private Sub mnuComment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuComment.Click
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

    Private Sub mnuSwithPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSwithPlayer.Click
        Throw New NotImplementedException("[pool-bracket]")
    End Sub

#End Region

End Class
