Partial Public Class Pool

#Region "R — [pool-robin]"

    ' Fargo functions follow the logged account: after a login or logoff the access must be confirmed online again.
    Public Sub SetFargoAccess(ByVal FromWelcome As Boolean)
        FargoAccessedFromPreviousLog = UserFileLogged And Setting.LearnFlag(40)
        If Not UserFileLogged And Setting.LearnFlag(40) Then
            Setting.LearnFlag(40) = False
            SaveSettings(False)
        End If
        If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
    End Sub

    Public Sub CallSet()
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub ClearFargoCSV()
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function FairMatchSet(ByVal MsgTail As String, ByVal b As Boolean) As Boolean
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub FargoOut(ByVal ShowIt As Boolean, ByVal ForUpload As Boolean, ByVal ToFile As Boolean, ByVal RR As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub GoRoundRobin(ByVal TheRound As Short)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub InitializeRcard()
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function IsFirstMatch() As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function LastRobinRoundWithSomeCompleted() As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub LockTable(ByVal LockIt As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function RaceDrivenHandicap() As Boolean
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub RaiseEloFlag(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function ResultsRR(ByVal b1 As Boolean, ByVal CountPrefix As Boolean) As String
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub RetrieveEloBU(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function RTCHIPelimYet() As Boolean
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTcurrentBPWins(ByVal b As Boolean) As Double
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub RTgameTOprogress(ByVal Slot As Short, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function RTgameWon(ByVal TheRound As Short, ByVal TheGame As Short, ByVal TheAlias As String, ByVal b As Boolean) As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTlastCompletedRound() As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTroundForMatchPair(ByVal a1 As String, ByVal a2 As String, ByVal n As Short) As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTroundStatus(ByVal TheRound As Short, ByVal b As Boolean) As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTSessionInfo(ByVal a As Short, ByVal TheRound As Short) As String
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTskillRankToShow(ByVal TheLine As Short, ByVal s As String, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean, ByVal b6 As Boolean) As String
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTskillVar(ByVal ShortName As Boolean) As String
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTticketCost(ByVal n As Short, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As Double
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Function RTtimeOptionEntry(ByVal i As Short) As String
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Public Sub RunThroughLog(ByVal TheAlias As String, ByVal Mode As Short, ByVal TheLine As Short, ByVal b4 As Boolean, ByVal b5 As Boolean, ByVal b6 As Boolean, ByVal n As Short, ByVal b8 As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub SessionInfo(ByVal InfoOn As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub SetELOimage()
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub UpdateELOicon()
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub UpdateRankSkillDisplay(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Sub UpdateRRCutoff(ByVal b As Boolean)
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Public Function WhichSessionAmI(ByVal Slot As Short, ByVal b As Boolean, ByVal n As Short) As Short
        Throw New NotImplementedException("[pool-robin]")
    End Function

    Private Sub mnuEditElo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditElo.Click
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Private Sub mnuEditFargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditFargo.Click
        Throw New NotImplementedException("[pool-robin]")
    End Sub

    Private Sub mnuToProgress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToProgress.Click
        Throw New NotImplementedException("[pool-robin]")
    End Sub

#End Region

End Class
