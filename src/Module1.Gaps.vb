Partial Module Module1

    ''' <summary>
    ''' Tour.TRanMan values (RTranMan in Module2 names them).
    ''' </summary>
    Public Enum Draw_Type As Short
        Man = 2
    End Enum

    ''' <summary>
    ''' Tour.TGameType values, as GamePlay(1 to 3) names them.
    ''' </summary>
    Public Enum GType As Short
        _8Ball = 3
    End Enum

    ''' <summary>
    ''' TourRR.TScoringSystem values: 0 is win/loss, 1 the 10/17 points system.
    ''' </summary>
    Public Enum rrMatchResult As Short
        Win = 0
    End Enum

    ''' <summary>
    ''' Tour.Tstatus values: 0 is setup/registration, 1 in progress, 2 closed.
    ''' </summary>
    Public Enum Tournament_Status As Short
        Tmt_Starting = 0
    End Enum

    ''' <summary>
    ''' Setting.LearnFlag indexes named in code. Slots 1 to 50 are the tips and literals, so the
    ''' call-sheet flag takes the free slot 0.
    ''' </summary>
    Public Enum LEARN As Short
        DOCALLSHEET = 0
    End Enum

    ''' <summary>
    ''' File number of player.ipp, opened by OpenFile3.
    ''' </summary>
    Public Const PlayerFileNum As Integer = 3
    Public Const QT As String = """"
    Public Const SW_SHOWNORMAL As Integer = 1
    ''' <summary>
    ''' Registry key names under Software\, set in Main beside ExpKey.
    ''' </summary>
    Public OLEKey As String, WOLEKey As String, regCleanKey As String
    ''' <summary>
    ''' Shared connection of MySQLADOConnectionConnect; onSQL is set once the first search has
    ''' loaded rows.
    ''' </summary>
    Public SQLconn As MySql.Data.MySqlClient.MySqlConnection
    Public onSQL As Boolean
    ''' <summary>
    ''' The player search takes street and city online (4), the short column list otherwise (2).
    ''' </summary>
    Public ReadOnly Property connType As Short
        Get
            Return IIf(ConnTypeOnline, 4, 2)
        End Get
    End Property
    ''' <summary>
    ''' Progress bar that DownUploadProgress moves; FTPSdownload and FTPSupload set it.
    ''' </summary>
    Private FtpProgressBar As ProgressBar

    ''' <summary>
    ''' Shows the skill in use (Tour.TcalcRando, or the 8-ball average under the points system)
    ''' on the tournament window and on the bracket.
    ''' </summary>
    Public Sub UpdateTourSkill()
        If Pool.IsTourUp() Then
            frmtour.SetSKABchip()
            frmtour.UpList2(False)
            If Tour.Tstatus = 0 And Tour.Tlisting = 2 Then frmtour.SkillBubble(True)
        End If
        Pool.UpdateRankSkillDisplay(True, True)
    End Sub

    ''' <summary>
    ''' Current Elo of HisAlias from the user's ELO log: the Elo recorded with his last logged match
    ''' plus that match's adjustment. Also counts his matches into EloGamesLogged and sets
    ''' EloLastGameLogged/EloLastEvent. A player not yet logged gets the starter rating of his
    ''' Skill-A (SKAtoElo) followed by NewEloChar.
    ''' </summary>
    Public Function EloCurrentFromCSV(ByVal HisAlias As String, ByVal Handicap As Double, Optional ByVal Opt1 As Boolean = False, Optional ByVal Opt2 As Boolean = False, Optional ByVal Opt3 As Boolean = False, Optional ByVal Opt4 As Boolean = False, Optional ByVal Opt5 As Short = 0) As String
        On Error GoTo EloCurrentError
        Dim LogFile As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim LastElos() As String = Nothing
        Dim t() As String
        If IO.File.Exists(LogFile) Then
            Dim Lines() As String = IO.File.ReadAllLines(LogFile)
            For i As Integer = 1 To Lines.Length - 1 '   line 0 is the header
                t = Split(Lines(i), ",")
                If t.Length > 20 AndAlso (Trim(t(3)) = HisAlias Or Trim(t(10)) = HisAlias) Then
                    EloGamesLogged += 1
                    If Val(Mid(t(0), 1, 4)) > EloLastGameLogged Then EloLastGameLogged = Val(Mid(t(0), 1, 4)) : EloLastEvent = t(20)
                    LastElos = t
                End If
            Next
        End If
        If LastElos Is Nothing Then
            If Handicap < 1 Or Handicap > 11 Then Return "0" & NewEloChar
            Return Trim(Str(SKAtoElo(CInt(Handicap)))) & NewEloChar
        End If
        ' Same rating step as frmELOControl's GetEloAdjust: K = 7 + 4 per game, at most 30, and
        ' an expected score on a 333 scale.
        Dim W As Double = Val(LastElos(16)), L As Double = Val(LastElos(17))
        Dim P1 As Double = Val(LastElos(4)), P2 As Double = Val(LastElos(11))
        Dim Mine As Double = IIf(Trim(LastElos(3)) = HisAlias, P1, P2)
        If W + L = 0 Then Return Trim(Str(CInt(Mine)))
        Dim K As Double = 7 + (W + L) * 4
        If K > 30 Then K = 30
        Dim E1 As Double = 10 ^ (P1 / 333) / (10 ^ (P1 / 333) + 10 ^ (P2 / 333))
        If Trim(LastElos(3)) = HisAlias Then
            Return Trim(Str(CInt(P1 + K * (W / (W + L) - E1))))
        Else
            Return Trim(Str(CInt(P2 + K * (L / (W + L) - (1 - E1)))))
        End If
EloCurrentError:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Return "0"
    End Function

    ''' <summary>
    ''' Points CSVpath at the signed-in user's ELO log and loads the whole log into EloLogAll,
    ''' which IsTidAlreadyLog searches. IsEloLogEmpty is True when the log holds no match line.
    ''' </summary>
    Public Sub ELO_OPEN_AND_ELOLOGALL()
        On Error GoTo ErrorHandler
        CSVpath = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        EloLogAll = "" : IsEloLogEmpty = True
        If Not IO.File.Exists(CSVpath) Then Exit Sub
        EloLogAll = IO.File.ReadAllText(CSVpath)
        Dim Lines() As String = Split(EloLogAll, vbLf)
        For i As Integer = 1 To Lines.Length - 1 '   line 0 is the header
            If Trim(Lines(i)).Replace(vbCr, "") <> "" Then IsEloLogEmpty = False : Exit For
        Next
        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' The player database holds the extended First and Last name fields of a later version, so
    ''' this copy cannot go on without the upgrade.
    ''' </summary>
    Public Sub DoWeContinue()
        RC = MsgBox("The player database you are connecting to features the extended First & Last name fields.  You must upgrade to Version " & LongNameFirstRelease & " or higher in order to continue.  " & GameName & " will now close.", MsgBoxStyle.OkOnly, GameName)
        End
    End Sub

    ''' <summary>
    ''' Closes and reopens the player database on file 3. CountRecords also sets
    ''' HowManyRecordInDatabase and checks the database for the extended name fields.
    ''' </summary>
    Public Sub ReOpenFiles(ByVal CountRecords As Boolean)
        FileClose(PlayerFileNum) : FileClose(4)
        If CountRecords Then HowManyRecordInDatabase = SQLbase.RecInDatabase(False, True)
        OpenFile3()
    End Sub

    ''' <summary>
    ''' Shows the error box with Msg and returns the button picked: VBretry (continue, also when
    ''' the box is closed), VBemail or VBend.
    ''' </summary>
    Public Function MyMsg(ByVal Msg As String, ByVal Opt1 As Short, ByVal Opt2 As Boolean, ByVal Opt3 As Boolean, ByVal Opt4 As Short, ByVal Opt5 As Short) As Short
        MsgRecord = Msg
        WittyBoxReturn = VBretry
        MyMsgbox.WittyShow()
        Return WittyBoxReturn
    End Function

    ''' <summary>
    ''' FluentFTP progress callback: moves FtpProgressBar to the percentage done.
    ''' </summary>
    Public Sub DownUploadProgress(ByVal p As FluentFTP.FtpProgress)
        Dim Bar As ProgressBar = FtpProgressBar
        If Bar Is Nothing OrElse Bar.IsDisposed Then Exit Sub
        If Bar.InvokeRequired Then
            Bar.BeginInvoke(New Action(Of FluentFTP.FtpProgress)(AddressOf DownUploadProgress), p)
            Exit Sub
        End If
        Bar.Value = Bar.Minimum + CInt((Bar.Maximum - Bar.Minimum) * Math.Max(0, Math.Min(100, p.Progress)) / 100)
        Bar.Refresh()
    End Sub

    ''' <summary>
    ''' Opens SQLconn on the publishing host with the program's server access. Sets AbortSQL on
    ''' failure, and tells the user unless FromTest (the caller reports it).
    ''' </summary>
    Public Sub MySQLADOConnectionConnect()
        AbortSQL = False
        Try
            If SQLconn Is Nothing Then SQLconn = New MySql.Data.MySqlClient.MySqlConnection()
            If SQLconn.State <> ConnectionState.Open Then
                Dim Csb As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder()
                Csb.Server = PubWebName
                Csb.UserID = decrypt(MainAss, 3)
                Csb.Password = decrypt(MainSer, 3)
                Csb.ConnectionTimeout = 10
                SQLconn.ConnectionString = Csb.ConnectionString
                SQLconn.Open()
            End If
        Catch ex As Exception
            AbortSQL = True
            If Not FromTest Then RC = MsgBox("Unable to connect to " & PubWebName & ".  " & ex.Message, MsgBoxStyle.OkOnly, GameName)
        End Try
    End Sub

    ''' <summary>
    ''' Closes SQLconn. Any error text goes back in ErrText, empty when it closed cleanly.
    ''' </summary>
    Public Sub MySQLADOConnectionClose(ByRef ErrText As String)
        ErrText = ""
        Try
            If SQLconn IsNot Nothing Then SQLconn.Close()
        Catch ex As Exception
            ErrText = ex.Message
        End Try
    End Sub

End Module
