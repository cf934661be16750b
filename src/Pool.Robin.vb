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
        ' The Equalizer 9-Ball and the custom score tables play to a target score; the other tables set races.
        Select Case Tour.TPassTable
            Case 3, 8, 9, 10
                Return False
            Case Is < 0
                Return False
            Case Else
                Return True
        End Select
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
        Dim i As Short, Won As Double = 0
        For i = 1 To 128
            If Tour.TBreakWon(i) > 0 Then Won = Won + Tour.TBreakWon(i)
        Next i
        Return Won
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
        ' b5: the Fargo rating held at 126 of the line's GameComment; b3: the value alone, b4 with the short skill name.
        Dim Val1 As Integer
        If b5 Then
            Val1 = Val(Mid(Tour.GameComment(TheLine), 126, 3))
            Return IIf(Val1 = 0, "N/A", CStr(Val1))
        End If
        Val1 = Tour.Tskill(TheLine)
        If Val1 = 0 Then
            s = "N/A"
        ElseIf Tour.TcalcRando <= 2 And Val1 <= 10 Then
            s = Trim(WRating(Val1))
        Else
            s = CStr(Val1)
        End If
        If b3 Then Return IIf(b4, RTskillVar(True) & ":", "") & s
        Return RTskillVar(False) & ": " & s
    End Function

    Public Function RTskillVar(ByVal ShortName As Boolean) As String
        Select Case IIf(Tour.Tsingle = 5 And TourRR.TScoringSystem = 1, 3, Tour.TcalcRando)
            Case 2 : Return IIf(ShortName, "SkB", "Skill-B")
            Case 3 : Return IIf(ShortName, "AVG", "Average")
            Case 4 : Return IIf(ShortName, "RTG", "Rating")
            Case 5 : Return IIf(ShortName, "Fargo", "FargoRate")
            Case 6 : Return IIf(ShortName, "Elo", "Elo-Rating")
            Case Else : Return IIf(ShortName, "SkA", "Skill-A")
        End Select
    End Function

    Public Function RTticketCost(ByVal n As Short, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As Double
        ' Tickets sell at TBreakFee each; at a fixed 1 a ticket (TRaceArr(3, 11) = 0) 6 tickets go for 5.
        Dim Rebate As Boolean = (Tour.TRaceArr(3, 11) = 0 And Tour.TBreakFee = 1)
        If b2 Or b5 Then
            DetailStr = " " & DolSign & Format(Tour.TBreakFee, "0.00") & IIf(Rebate, " (6 for " & DolSign & "5)", "")
        End If
        If b3 Or b4 Then
            If Rebate Then
                RC = MsgBox("Rebate structure for " & DolSign & "1 ticket: 6 tickets for " & DolSign & "5, 12 for " & DolSign & "10, 18 for " & DolSign & "15, 24 for " & DolSign & "20.", MsgBoxStyle.OkOnly, GameName)
            Else
                RC = MsgBox("No rebate: " & Tour.Tweb & " tickets sell at" & " " & DolSign & Format(Tour.TBreakFee, "0.00") & " each.  (The rebate applies to " & DolSign & "1 tickets)", MsgBoxStyle.OkOnly, GameName)
            End If
        End If
        If n <= 0 Or Tour.TBreakFee <= 0 Then Return 0
        If Rebate Then Return (n \ 6) * 5 + (n Mod 6)
        Return n * Tour.TBreakFee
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
        lblEloMini.Visible = ELO_ON
        lblEloMini.Image = IIf(EloRateON, labEloON.Image, labEloOFF.Image)
    End Sub

    ' After a change of table or skill on a drawn event, Elo tracking follows the rule of the draw (frmMemTour.AssignGo).
    Public Sub UpdateELOicon()
        If Tour.Tstatus > 0 Then
            EloRateON = (Tour.TDefinition(3) >= 4006 And ELO_ON = True And Tour.Tteam = False And RaceDrivenHandicap() = True And Tour.TGameType <= 3 And Tour.TRanMan <> 4)
        End If
        SetELOimage()
    End Sub

    Public Sub UpdateRankSkillDisplay(ByVal b1 As Boolean, ByVal b2 As Boolean)
        If TourON() And Tour.Tsingle <> 5 Then PrepLabel(b1, b2)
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
