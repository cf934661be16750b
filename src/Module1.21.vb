Imports Microsoft.Win32

Partial Module Module1
    ''' <summary>
    ''' Returns a bracket pattern number chosen from Tour.Tsingle and the field size. Returns 0 when
    ''' no case matches: Tsingle outside 1 to 4, more than 128 players, or a Bk and MODcutAt pair
    ''' not listed below. OldTourType is set only for Tsingle 1 to 3, and otherwise keeps its
    ''' earlier value.
    ''' </summary>
    Public Function RTOpenTourPattern(Optional ByVal PlayCount As Short = 0) As Short
        Dim TourCount As Short
        Dim idx As Short
        TourCount = 0
        ' A positive PlayCount is used as given, even above 128. Otherwise players are counted as
        ' slots 1 to 128 with Tsex above 0, so an empty field counts 0 and falls in the smallest
        ' band.
        If PlayCount > 0 Then
            TourCount = PlayCount
        Else
            For idx = 1 To 128
                If Tour.Tsex(idx) > 0 Then
                    TourCount = TourCount + 1
                End If
            Next idx
        End If
        Select Case Tour.Tsingle
            Case 1
                Select Case TourCount
                    Case Is <= 16
                        RTOpenTourPattern = 2
                        OldTourType = 1
                    Case Is <= 32
                        RTOpenTourPattern = 4
                        OldTourType = 2
                    Case Is <= 64
                        RTOpenTourPattern = 6
                        OldTourType = 3
                    Case Is <= 128
                        RTOpenTourPattern = 8
                        OldTourType = 4
                End Select
            Case 2
                Select Case TourCount
                    Case Is <= 16
                        RTOpenTourPattern = 10
                        OldTourType = 5
                    Case Is <= 32
                        RTOpenTourPattern = 12
                        OldTourType = 6
                    Case Is <= 64
                        RTOpenTourPattern = 14
                        OldTourType = 7
                    Case Is <= 128
                        RTOpenTourPattern = 16
                        OldTourType = 8
                End Select
            ' Tsingle 3 reuses OldTourType 5 to 8 from Tsingle 2; only the pattern numbers differ.
            Case 3
                Select Case TourCount
                    Case Is <= 16
                        RTOpenTourPattern = 18
                        OldTourType = 5
                    Case Is <= 32
                        RTOpenTourPattern = 20
                        OldTourType = 6
                    Case Is <= 64
                        RTOpenTourPattern = 22
                        OldTourType = 7
                    Case Is <= 128
                        RTOpenTourPattern = 24
                        OldTourType = 8
                End Select
            Case 4  'match based
                Select Case MODcutAt
                    Case 1  'Main Tables
                    Case 2  'Pin Finals
                    Case 3  'Amateaur Finals
                    Case 4  'Pro Finals
                End Select
                ' In the match-based case Bk picks the size, not the player count. TDefinition(7)
                ' = 1 takes the first number of each pair. Example: Bk 64 with MODcutAt 3 gives
                ' 42, or 44 for any other TDefinition(7). Bk 16 only has Pro Finals, and Bk 32 has
                ' no Pin Finals or Main Tables, so those return 0.
                Select Case Bk
                    Case 16
                        Select Case MODcutAt
                            Case 4  'Pro Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 26, 28)
                        End Select
                    Case 32
                        Select Case MODcutAt
                            Case 3  'Amateaur Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 34, 36)
                            Case 4  'Pro Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 30, 32)
                        End Select
                    Case 64
                        Select Case MODcutAt
                            Case 4  'Pro Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 38, 40)
                            Case 3  'Amateaur Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 42, 44)
                            Case 2  'Pin Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 46, 48)
                        End Select
                    Case 128
                        Select Case MODcutAt
                            Case 4  'Pro Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 50, 52)
                            Case 3  'Amateaur Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 54, 56)
                            Case 2  'Pin Finals
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 58, 60)
                            Case 1  'Main Tables
                                RTOpenTourPattern = IIf(Tour.TDefinition(7) = 1, 62, 64)
                        End Select
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Busy-waits and holds the calling thread and a CPU core for the whole interval. No window
    ''' messages are handled meanwhile. A zero or negative interval returns after one check.
    ''' </summary>
    Public Sub wait(ByVal interval As Integer)
        Dim sw As New Stopwatch
        sw.Start()
        Do
        Loop While sw.ElapsedMilliseconds < interval
        sw.Stop()
    End Sub
    ''' <summary>
    ''' Asks the server for a login token. It returns exactly "ERROR" on any failure and the trimmed
    ''' reply on success. With BeQuiet a message box is never shown.
    ''' </summary>
    Public Function TokenShake(Optional ByVal BeQuiet As Boolean = False, Optional ByVal DoSuspiciousCheck As Boolean = False) As String
        ' The request is sent again for as long as VerifyHTTPresponse returns True.
        ' ServerUnderMaintenance is reset on each attempt so only the last reply sets it.
        Do
            TempURL = "https://" + PubWebsite + "seldato/loginhandshake"
            TokenShake = PHP(TempURL, "POST", "UserID=" + CStr(MAINVERSION) + Trim(Str(SOFTIDV3)))
            TokenShake = Trim(TokenShake)
            ServerUnderMaintenance = False
        Loop While VerifyHTTPresponse(TokenShake, False)

        ' Some replies carry no ERROR text but still mean the ID is unknown. Prefixing them with
        ' "ERROR: " sends them down the error path below, and Suspicious records why.
        If DoSuspiciousCheck Then
            If InStr(UCase(TokenShake), "ERROR") = 0 Then
                ' InStr gives a position, and a bitwise Or of two positions is non-zero when
                ' either text is found.
                If InStr(UCase(TokenShake), "USER DOES NOT EXIST") Or InStr(UCase(TokenShake), "UNABLE TO RETRIEVE") Then
                    TokenShake = "ERROR: " + TokenShake
                    Suspicious = True
                End If
            End If
        End If

        ' An empty reply holds no ERROR text, so it does not take this path and is returned as an
        ' empty string.
        If InStr(UCase(TokenShake), "ERROR") Then
            If Not BeQuiet Then
                If TokenShake = vbNullString Or TokenShake = "ERROR" Then
                    RC = MsgBox("Not able to communicate with server or database at this time.", MsgBoxStyle.OkOnly, GameName)
                ElseIf InStr(UCase(TokenShake), "USER DOES NOT EXIST") Or InStr(UCase(TokenShake), "UNABLE TO RETRIEVE") Then
                    RC = MsgBox("User ID# " + MAINPOSTFIX + MAINVERSION + Trim(Str(SOFTIDV3)) + " does not exist, or is not yet subscribed.", MsgBoxStyle.OkOnly, GameName)
                End If
            End If
            TokenShake = "ERROR"
        Else
            ' When the reply mentions MAINTENANCE, the function ends with that reply still held in
            ' its result, not "ERROR", and the flag is set for the caller.
            If InStr(UCase(TokenShake), "MAINTENANCE") Then
                ServerUnderMaintenance = True
            Else
                Return TokenShake
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlike TokenShake, only a reply of exactly "ERROR" or one containing UNABLE counts as a
    ''' failure. With IsTest the reason goes to CheckFailMessage instead of a message box.
    ''' </summary>
    Public Function HandShake(Optional ByVal ExpiryCheck As Boolean = False, Optional ByVal IsTest As Boolean = False) As String
        Do
            TempURL = "https://" + PubWebsite + "seldato/handshake"
            HandShake = PHP(TempURL, "POST", "UserID=" + CStr(MAINVERSION) + Trim(Str(SOFTIDV3)))
            HandShake = Trim(HandShake)
        Loop While VerifyHTTPresponse(HandShake, False)

        If HandShake = "ERROR" Then
            If Not IsTest Then
                RC = MsgBox("Not able to communicate with server.", MsgBoxStyle.OkOnly, GameName)
            Else
                CheckFailMessage = "Unable to achieve secure handshake with server"
            End If
            HandShake = "ERROR"
        ElseIf InStr(UCase(HandShake), "UNABLE") Then
            If Not IsTest Then
                RC = MsgBox("Unable to validate user.", MsgBoxStyle.OkOnly, GameName)
            Else
                CheckFailMessage = "Unable to achieve secure handshake with server"
            End If
            HandShake = "ERROR"
        Else
            ' Success returns the SHA-1 of the reply joined to the salt, not the raw reply.
            ' StartupCheckUser builds its key the same way, so both must append the same text.
            HandShake = EncryptSha1(HandShake + "YOUR_HANDSHAKE_SALT")
        End If
    End Function
    ''' <summary>
    ''' Checks the member with the server and writes the result to WelcomeReport. It may also update
    ''' the stored expiry and log the user off. The GetEmail and GetAddInfo modes only fetch that
    ''' text and return early.
    ''' </summary>
    Public Sub StartupCheckUser(Optional ByVal GetEmail As Boolean = False, Optional ByVal ToBringLogOnly As Boolean = False, Optional ByVal GetAddInfo As Boolean = False)
        ' ShootUp failure raises error 5, which ends at ExitPoint with a message. Any other
        ' runtime error, such as an overflow in Val or a missing registry key, goes to ErrorNotice
        ' and leaves WelcomeReport unchanged.
        On Error GoTo Proc_Err

        Dim Savetk As String = ""
        Dim ProcReply As String
        AddInfoRegis = "no response"

        ' On the first run the connection state found at startup is reused instead of probing
        ' again.
        If FromFirstTime Then
            If Not IsConnectedAtStartup Then
                Savetk = "Not able to access the Internet"
                GoTo ExitPoint
            End If
        Else
            If Not IsConnectionAvailable() Then
                Savetk = "Not able to access the Internet"
                GoTo ExitPoint
            End If
        End If

        ' Quiet, with the suspicious check on, so an unknown ID comes back as "ERROR" and sets
        ' Suspicious without showing a message.
        Dim ServerKey As String = TokenShake(True, True)
        If InStr(UCase(ServerKey), "ERROR") Then
            Savetk = "Error validating user"
            IDnotRecordedAtBudtour = True
            'Don't want to give bad security info for user when blocked or replicated, then provide a good value when trying to connect to waititingroom...
        Else
            IDnotRecordedAtBudtour = False
            ' NameValueCollection.Add appends to a key that already exists, so the collection must
            ' be cleared first. Otherwise key and UserID from an earlier call would be sent again.
            ' The collection must already exist.
            myNameValueCollection.Clear()
            myNameValueCollection.Add("key", EncryptSha1(ServerKey + "YOUR_HANDSHAKE_SALT"))
            ' Same UserID form as the handshake request: MAINVERSION then the number, without
            ' MAINPOSTFIX.
            myNameValueCollection.Add("UserID", MAINVERSION + Trim(Str(SOFTIDV3)))
            If Not ShootUp("EXPIRY", True, GetEmail, GetAddInfo) Then
                Err.Raise(5)
            Else
                ProcReply = ShootUpResponse
                ' Replies are matched exactly, case included. Any other text is taken as data.
                Select Case ProcReply
                    ' A missing handshake is treated like no membership: ExpiryNum 0 carries on
                    ' into the log-off check below.
                    Case "error: No handshake exists with this user." 'The handshake verification failed
                        Savetk = "No handshake exists with this user"
                        ExpiryNum = 0
                    ' Skips all expiry handling and leaves ExpiryNum unchanged.
                    Case "error: server"  'check for response, not www. timed out.
                        Savetk = "Server error validating user"
                        GoTo ExitPoint
                    Case Else
                        ' The early Exit Sub is required. Falling through to ExitPoint would
                        ' overwrite EmailRegis with the fallback text and would also run the
                        ' Suspicious reset.
                        If GetEmail Then
                            EmailRegis = ShootUpResponse
                            WelcomeReport = "Communication with Server OK"
                            Exit Sub
                        ElseIf GetAddInfo Then
                            AddInfoRegis = ShootUpResponse
                            WelcomeReport = "Communication with Server OK"
                            Exit Sub
                        Else
                            ' Val of non-numeric text gives 0, which is then handled as no
                            ' membership. A value outside the Short range raises an overflow.
                            ExpiryNum = Val(ShootUpResponse)
                            Savetk = "Communication with Server OK"
                        End If
                End Select
            End If

            ' With ToBringLogOnly and a current membership, only BringLog is set. The stored
            ' expiry is not touched and WelcomeReport keeps its old value.
            If ExpiryNum >= TodayNum Then
                If ToBringLogOnly Then
                    'if Not updating expiery, then know only to clear the log...
                    BringLog = True
                    Exit Sub
                End If
            End If
            ' Nothing changes unless the server value differs from the cached LASTADOBE.
            If ExpiryNum <> LASTADOBE Then
                If ExpiryNum = 0 Then
                    ' A cached value of 3400, 0 or 9999 is left as is when the server reports 0.
                    If LASTADOBE <> 3400 And LASTADOBE <> 0 And LASTADOBE <> 9999 Then
                        RC = MsgBox("No Membership exist for ID# " + MAINPOSTFIX + MAINVERSION + Trim(Str(SOFTIDV3)) + ", logging off...", MsgBoxStyle.OkOnly, GameName)
                        ' OpenSubKey returns Nothing when the key does not exist, and the next
                        ' line then fails into ErrorNotice.
                        regKey = Registry.CurrentUser.OpenSubKey("Software\" + ExpKey, True)
                        regKey.SetValue("mexpiry", "29499429")
                        regKey.SetValue("userid", "**" + encrypt("Anonymous", 3))
                        regKey.Close()
                        ' Setting the cache to 0 makes the next call with a server value of 0 skip
                        ' this block.
                        LASTADOBE = 0
                        SessionUser = "Anonymous"
                        Savetk = "Currently logged off"
                    End If
                Else
                    RC = MsgBox("Your Membership Expiry Date has been updated to " + MakeDate(ExpiryNum, True, False, False) + ".", MsgBoxStyle.OkOnly, GameName)
                    LASTADOBE = ExpiryNum
                    regKey = Registry.CurrentUser.OpenSubKey("Software\" + ExpKey, True)
                    regKey.SetValue("mexpiry", Pool.ShootNumber(ExpiryNum, False, True))
                    ' An expiry of 3400 is stored, but the user ID is still reset to Anonymous.
                    If ExpiryNum = 3400 Or ExpiryNum = 0 Then
                        regKey.SetValue("userid", "**" + encrypt("Anonymous", 3))
                        SessionUser = "Anonymous"
                    End If
                    regKey.Close()
                    Savetk = "Expiry Date Updated"
                End If
                ' Runs whenever the expiry differed, even when the zero case above changed
                ' nothing.
                LogFromFile()
            End If
        End If
ExitPoint:
        ' Suspicious survives only while one of these flags is set.
        If Not (UserFileLogged Or SetStringVal Or TrueReg) Then 'Don't run by user while awaiting game start
            Suspicious = False
        End If
        ' Reached only on failure, because a successful email fetch exits before this.
        If GetEmail Then
            EmailRegis = "Unable to retrieve at this time"
        End If
        WelcomeReport = Savetk
        Exit Sub
Proc_Err:
        ' Any error 5 lands here, not only the one raised after ShootUp.
        If Err.Number = 5 Then
            Savetk = "Unable to verify ID# " + MAINPOSTFIX + MAINVERSION + Trim(Str(SOFTIDV3))
            Resume ExitPoint
        End If
        ErrorNotice(Err.Number, "CheckUser")
    End Sub
    ''' <summary>
    ''' With SkillIs above 0 the result compares it to CutIs, and CheckRec is ignored. When CutIs is
    ''' left at 0, any positive SkillIs counts. Otherwise Tour.IsSQLplayer decides.
    ''' </summary>
    Public Function Ispro(ByVal CheckRec As Short, Optional ByVal SkillIs As Short = 0, Optional ByVal CutIs As Short = 0) As Boolean
        If SkillIs > 0 Then
            If SkillIs >= CutIs Then
                Ispro = True
            Else
                Ispro = False
            End If
        Else
            Ispro = Tour.IsSQLplayer(CheckRec)
        End If
    End Function

    ''' <summary>
    ''' The makeNum value is scaled by 86400 and offset by 946684800. Example: 2 gives 172800 +
    ''' 946684800 = 946857600.
    ''' </summary>
    Public Function RTtourTimeMil(ByVal TheTime As String) As String
        Dim TimeMil As Long
        TimeMil = Pool.makeNum(TheTime, False) * 24 * 60 * 60 + 946684800
        RTtourTimeMil = TimeMil.ToString
    End Function
    ''' <summary>
    ''' Sets SpareBool3 on every record in player.ipp. File number 4 is closed first so the open
    ''' cannot fail when it was left open elsewhere.
    ''' </summary>
    Public Sub ResetBool3()
        FileClose(4)
        ' The record length must match the PlayM layout, or records are read and written out of
        ' step.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        While Not EOF(4)
            FileGet(4, PlayM)
            PlayM.SpareBool3 = True
            ' After FileGet, Seek gives the next record number, so the - 1 writes back over the
            ' record just read.
            FilePut(4, PlayM, Seek(4) - 1)
        End While
        FileClose(4)
    End Sub
    ''' <summary>
    ''' Builds a report header plus the names of the methods on the current stack. Any error,
    ''' including a frame with no method, replaces the whole report with "Stack Log Error".
    ''' </summary>
    Public Function ErrorStack() As String
        On Error GoTo LogInstanceError
        Dim StackInfo As New StackTrace
        Dim ErrorFrame As StackFrame = StackInfo.GetFrame(1)
        Dim Frm As StackFrame
        ErrorStack = ""
        ErrorStack = "Version: " + CStr(strIPVersionShort) + PostStripVersion + vbCrLf + "ID: " + MAINPOSTFIX + MAINVERSION + CStr(SOFTIDV3) + vbCrLf + "Bracket: " + Pool.labMC.Text + vbCrLf + "Resolution: " + Lwidth.ToString + "X" + Lheight.ToString + vbCrLf
        ' The filter matches parts of names, case-sensitive, so any method whose name merely
        ' contains Run, Proc, Loop and so on is dropped as well. ErrorStack itself is listed.
        For Each Frm In StackInfo.GetFrames()
            ' instr returns true for not elminating
            If InStr(Frm.GetMethod().Name, "Assembly") = 0 And InStr(Frm.GetMethod().Name, "LogIssue") = 0 And InStr(Frm.GetMethod().Name, "Proc") = 0 And InStr(Frm.GetMethod().Name, "Loop") = 0 And InStr(Frm.GetMethod().Name, "Run") = 0 And InStr(Frm.GetMethod().Name, "Callback") = 0 Then
                ErrorStack = ErrorStack + Frm.GetMethod().Name + vbCrLf
            End If
        Next
        Exit Function
LogInstanceError:
        Return "Stack Log Error"
    End Function
    ''' <summary>
    ''' The arrays stay Nothing until Initialize runs. ReDim without Preserve clears any earlier
    ''' contents. Upper bounds are inclusive, so 12 gives 13 slots.
    ''' </summary>
    Public Structure SponsorCollection
        Public LoadFlag As Short
        Public SponsorSet() As String  'Set to be used          'Local dimensional value, not global
        Public SponsorSetDesc() As String  'Set to be used          'Local dimensional value, not global
        Public SponsorSetExpires() As Short  'what expires that set, 1= Bug club banner expiration, 2 = n/a for now     'Local dimensional value, not global
        Public TableName(,) As String  'SponsorID, Table Name
        Public TableBackColor(,) As Long
        Public TableForeColor(,) As Long
        Public TableIndexBack(,) As Short
        Public TableIndexFore(,) As Short
        Public TableFont(,) As String   '12, 65     'Which dimentional value and the different values
        Public TableWide(,) As Boolean
        Public TableTopOffset(,) As Short
        Public Sub Initialize()
            ReDim SponsorSet(12)
            ReDim SponsorSetDesc(12)
            ReDim SponsorSetExpires(12)
            ReDim TableName(12, 64)
            ReDim TableIndexBack(12, 64)
            ReDim TableIndexFore(12, 64)
            ReDim TableBackColor(12, 64)
            ReDim TableForeColor(12, 64)
            ReDim TableFont(12, 64)
            ReDim TableWide(12, 64)
            ReDim TableTopOffset(12, 64)
        End Sub
    End Structure
    Public Structure NewSettings
        Public LoadFlag As Short
        Public CalcPayoutArray1(,) As Double  'Calculation Table Raw Information
        Public CalcPayoutArray2(,) As Double  'Calculation Table Raw Information
        Public CalcPayoutArray3(,) As Double  'Calculation Table Raw Information
        Public PayoutArray1(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray2(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray3(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray4(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray5(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray6(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray7(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray8(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray9(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray10(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray11(,) As Double  'Payout P, sex, Skill Set(s)
        Public PayoutArray12(,) As Double  'Payout P, sex, Skill Set(s)
        Public LongVar() As Long
        Public IntegerVar() As Integer
        Public DoubleVar() As Double
        Public StringVar() As String
        Public ShortVar() As Short
        Public SponsorName() As String  'SponsorID

        Public TableName() As String  'SponsorID, Table Name
        Public TableBackColor() As Long
        Public TableForeColor() As Long
        Public TableIndexBack() As Short
        Public TableIndexFore() As Short
        Public TableFont() As String
        Public TableWide() As Boolean
        Public TableTopOffset() As Short
        Public TableSparestring() As String

        Public RaceArray(,) As Short  '100 folds, each Player sex and skill, 128   'Race ODD cell the Table Lookup
        Public RaceArrayODD(,) As String  '100 folds, each Player sex and skill, 128   'Race ODD cell the values
        Public RackPrioArray(,) As Object  '100 Racks, P, sex, skill and racks set, 12     'Priority List
        Public SKTable1(,) As String
        Public SKTable2(,) As String
        Public SKTable3(,) As String
        Public SKTable4(,) As String
        Public SKTable5(,) As String
        Public SKTable6(,) As String
        Public SKTable7(,) As String
        Public SKTable8(,) As String
        Public SKTable9(,) As String
        Public SKTable10(,) As String
        Public SKTableL1(,) As String
        Public SKTableL2(,) As String
        Public SKTableL3(,) As String
        Public SKTableL4(,) As String
        Public SKTableL5(,) As String
        Public SKTableL6(,) As String
        Public SKTableL7(,) As String
        Public SKTableL8(,) As String
        Public SKTableL9(,) As String
        Public SKTableL10(,) As String

        ''' <summary>
        ''' Each payout table is 13 by 13 (indexes 0 to 12). A copy of this structure shares these
        ''' arrays instead of duplicating them.
        ''' </summary>
        Public Sub Initialize()
            CalcPayoutArray1 = New Double(12, 12) {}
            CalcPayoutArray2 = New Double(12, 12) {}
            CalcPayoutArray3 = New Double(12, 12) {}
            PayoutArray1 = New Double(12, 12) {}
            PayoutArray2 = New Double(12, 12) {}
            PayoutArray3 = New Double(12, 12) {}
            PayoutArray4 = New Double(12, 12) {}
            PayoutArray5 = New Double(12, 12) {}
            PayoutArray6 = New Double(12, 12) {}
            PayoutArray7 = New Double(12, 12) {}
            PayoutArray8 = New Double(12, 12) {}
            PayoutArray9 = New Double(12, 12) {}
            PayoutArray10 = New Double(12, 12) {}
            PayoutArray11 = New Double(12, 12) {}
            PayoutArray12 = New Double(12, 12) {}
            LongVar = New Long(128) {}
            IntegerVar = New Integer(128) {}
            DoubleVar = New Double(128) {}
            StringVar = New String(128) {}
            ShortVar = New Short(128) {}
            SponsorName = New String(64) {}
            TableName = New String(64) {}
            TableIndexBack = New Short(64) {}
            TableIndexFore = New Short(64) {}
            TableBackColor = New Long(64) {}
            TableForeColor = New Long(64) {}
            TableFont = New String(64) {}
            TableWide = New Boolean(64) {}
            TableTopOffset = New Short(64) {}
            TableSparestring = New String(64) {}
            RaceArrayODD = New String(100, 21) {}
            RaceArray = New Short(100, 21) {}
            RackPrioArray = New Object(100, 30) {}
            SKTable1 = New String(10, 10) {}
            SKTable2 = New String(10, 10) {}
            SKTable3 = New String(10, 10) {}
            SKTable4 = New String(10, 10) {}
            SKTable5 = New String(10, 10) {}
            SKTable6 = New String(10, 10) {}
            SKTable7 = New String(10, 10) {}
            SKTable8 = New String(10, 10) {}
            SKTable9 = New String(10, 10) {}
            SKTable10 = New String(10, 10) {}
            SKTableL1 = New String(20, 20) {}
            SKTableL2 = New String(20, 20) {}
            SKTableL3 = New String(20, 20) {}
            SKTableL4 = New String(20, 20) {}
            SKTableL5 = New String(20, 20) {}
            SKTableL6 = New String(20, 20) {}
            SKTableL7 = New String(20, 20) {}
            SKTableL8 = New String(20, 20) {}
            SKTableL9 = New String(20, 20) {}
            SKTableL10 = New String(20, 20) {}

        End Sub
    End Structure
    Public Structure Dialoguer
        Public LabTell() As String  'SponsorID, Table Name
        Public RCTell(,) As String
        Public Sub Initialize()
            ReDim LabTell(500)
            ReDim RCTell(10, 500)
        End Sub
    End Structure
    ''' <summary>
    ''' Initialize allocates large arrays. Each 4-D array holds 65 x 33 x 6 x 8 = 102960 elements,
    ''' and HomeFeat and VisiFeat hold 514800 each. Serializing the structure writes all of them.
    ''' </summary>
    <Serializable()> Public Structure RobinCard
        Public SpareShort(,,,) As Short
        Public SpareString(,,) As String
        Public WasSaved(,) As Short
        Public IsFrozen(,) As Short
        Public ResultToBracket(,) As Boolean
        Public HasPaid(,,) As Boolean
        Public HVPointCumul(,,) As Short  'home or visi pt balance Cumulative
        Public RNDTeamPointWon(,,) As Short  'Round 7 or 8 home or visi points won
        Public OVRTeamPointWon(,,) As Short  'Overall points won as player, home or visitor.
        Public HVsportsRating(,,) As Short  'Overall avg match sports rating (4-36) for home, visi and copy
        Public OVERIDEPTSHV_BGT(,,,) As Short  'used to spread 7/8 HV points per home or visitor match
        Public HomeTeamAlias(,) As String  'Used for Team
        Public VisiTeamAlias(,) As String  'Used for Team
        Public HomeAlias(,,) As String  'player alias home
        Public VisiAlias(,,) As String  'player alias visitor
        Public HomeTeamID(,) As Short  'Necc, for player pool, distiction of Alpha P self versus "Pops"
        Public VisiTeamID(,) As Short  'Necc, for player pool, distiction of Alpha P self versus "Pops"
        Public HomeAVG(,,) As String  'player avg home for 10 pass = Chps
        Public VisiAVG(,,) As String  'player avg home for 10 pass = Chps
        Public HomeID(,,) As Short  'player ID number home!
        Public VisiID(,,) As Short  'player ID number visitor!
        Public HomeFF(,,) As Boolean  'For field filling, P, home means ready
        Public VisiFF(,,) As Boolean    'visitor means ready
        Public HomeVS(,,,) As Short  '64 Nodes, 10 Rounds, players 8 total, 6 sets each Round and Players.
        Public VisiVS(,,,) As Short  '64 Nodes, 10 Rounds, players 8 total, 6 sets each Round and Players.  'Visitor versus 
        Public ManagerNote(,) As String
        Public HVTieBreakPts(,,) As String
        Public HomePoints(,,,) As String  'Cumulative 
        Public VisiPoints(,,,) As String  'Cumulative 
        Public HomeFeat(,,,,) As Boolean    'Cumulative, last features as home, win perception.
        Public VisiFeat(,,,,) As Boolean
        Public Sub initialize()
            SpareShort = New Short(64, 32, 5, 7) {}
            SpareString = New String(64, 32, 7) {}
            WasSaved = New Short(64, 32) {}
            IsFrozen = New Short(64, 32) {}
            ResultToBracket = New Boolean(64, 32) {}
            HasPaid = New Boolean(64, 32, 2) {}
            HVTieBreakPts = New String(64, 32, 2) {}
            OVERIDEPTSHV_BGT = New Short(64, 32, 3, 2) {}
            HVPointCumul = New Short(64, 32, 2) {}
            RNDTeamPointWon = New Short(64, 32, 2) {}
            OVRTeamPointWon = New Short(64, 32, 2) {}
            HVsportsRating = New Short(64, 32, 2) {}
            HomeTeamAlias = New String(64, 32) {}
            VisiTeamAlias = New String(64, 32) {}
            HomeAlias = New String(64, 32, 7) {}
            VisiAlias = New String(64, 32, 7) {}
            HomeTeamID = New Short(64, 32) {}
            VisiTeamID = New Short(64, 32) {}
            HomeAVG = New String(64, 32, 7) {}
            VisiAVG = New String(64, 32, 7) {}
            HomeID = New Short(64, 32, 7) {}
            VisiID = New Short(64, 32, 7) {}
            HomeFF = New Boolean(64, 32, 7) {}
            VisiFF = New Boolean(64, 32, 7) {}
            HomeVS = New Short(64, 32, 5, 7) {}
            VisiVS = New Short(64, 32, 5, 7) {}  'Visitor versus 
            HomePoints = New String(64, 32, 5, 7) {}  'Cumulative 
            VisiPoints = New String(64, 32, 5, 7) {}  'Cumulative 
            HomeFeat = New Boolean(64, 32, 5, 7, 4) {}  'Cumulative, last features as home, win perception.
            VisiFeat = New Boolean(64, 32, 5, 7, 4) {}
            ManagerNote = New String(64, 32) {}
        End Sub
    End Structure
    ''' <summary>
    ''' Only the arrays listed in Initialize are allocated; all other fields keep their type
    ''' defaults.
    ''' </summary>
    Public Structure Settings
        Public LearnFlag() As Boolean
        Public MemExp As Short  'Uses as Saved Expiry remember, Base centuryw
        Public SQLon As Boolean  'Controls whether Sql data is loaded at start up
        Public PassLog As String  'remember remember variable, retains value of key to registry in Reg Remember Mode
        Public UserLog As String  'remember remember variable, retains value of key to registry in Reg Remember Mode
        Public GameStyle As Short  'Game withholding calculator and formula
        Public Hrules() As String  'Used as detailed formula for each player
        Public Exist As Short  'Number of Club Points at play in the war
        Public ProCut As Short  'Lowest number possible to come out pro
        Public Confirm As Boolean
        Public ByePlayer As Long  'Bye, Defined by Player Pool manager
        Public MatchToCome As Long  'For future matches
        Public MatchInProgress As Long  'For Ongoing matches
        Public Waiting As Long  'If !waiting after incrementing how long started
        Public Finished As Long  'All the ones that have been played.
        Public NoDraw As Long  'Used for byes in draw, for each round, or round, tbd
        Public ByeGuy As Long  'Working variable in the draw to detect if pairing is a bye or not.
        Public AutoSave As Boolean  'give back a warning
        Public Mess1 As String  'Minor use in the win cycle, for players or ...
        Public Mess2 As String  'Minor use in the win cycle, for players or ...
        Public Banner() As String
        Public BanFil() As Long
        Public BanRatio() As Boolean
        Public BanDelay As Short
        Public BanBlank As Boolean
        Public BackCol As Short
        Public ResoMess As Boolean
        Public DrawRace As Boolean
        Public Scheme As Short  'to scheme.ini, name to receive as big concern, "shakes down local settings levels"
        Public HideCalc As Boolean
        Public HideBanner As Boolean
        Public HideAdd As Boolean
        Public Remember As Boolean  'New remember remember variable, retains value here for saves
        Public RemPass As String  'New remember remember variable, retains value of key to avoid last click
        Public Announce As Boolean  'New Announce variable, retains whether text of game version is lost or not
        Public Credits As Boolean  'New Credits variable, retains whether start up text is sped up
        Public MiscBool() As Boolean  'New MiscBool variables, retains whether alternate other variables
        Public ProxyServer As String  'the consist server when saving to registry
        Public NotPassive As Boolean  '    Whether the Internet Explorer allows FTP Passive activity, default T
        Public UseProxy As Boolean  '    Whether LDOS uses a proxy server to get to the URL site
        Public ManualReseed As Boolean
        Public SchedOn As Boolean  ' set if a player Schedule of matches desired
        Public SoundOn As Boolean
        Public BleepAnnounce As Boolean
        Public Buzzer As Boolean
        Public Applause As Boolean
        Public DKO As Boolean
        Public ScrollSpeed As Short  'controls the speed in which a winner's text just hangs
        Public AlreadyTable As Boolean
        Public Sub Initialize()
            LearnFlag = New Boolean(50) {}
            Hrules = New String(5) {}
            Banner = New String(20) {}
            BanFil = New Long(20) {}
            BanRatio = New Boolean(20) {}
            MiscBool = New Boolean(20) {}
        End Sub
    End Structure
    Partial Public Structure LocSet
        Public Flag As Short
        Public AsID As Boolean
        Public Hall As String 'Hall of Fame Name, Defined by Player Pool manager
        Public HStreet As String 'Hall Street Address
        Public HCity As String 'Hall City Address
        Public HState As String 'State Abrev.
        Public HPostal As String 'Hall Postal Code, Zip
        Public HAreaCode As String  'Hall phone area code, Number
        Public Hnumber As String
        Public Hextension As String  'Hall phone extension
        Public Hemail As String 'Hall Email address
        Public Hfax As String  'Hall fax address
        Public HWeb As String  'Hall Web address      'Can Use file name.asp for the file name to be passed, if by .asp code.)
        Public PWeb As String  '' Partners Web address      'Can Use file name.asp for the file name to be passed, if by .asp code.)
        Public HHallLogo As String 'Unique Logo file name for Hall
        Public Inquiry As String 'Defines the inquiring entity:Complex Manager, Sub-Float Owner or ...
        Public HBreakPoolPot As Double  'Define Break Pool, Defined by Player Pool manager
        Public PayOut(,) As Double  'Defined by Player Pool manager
        Public PrizeAll As Double  'Total 'Pays out  Pot, Add all Sides together to create
        Public Definition() As Short  'Defines the Tour pot, big fish, ordinaire, Petite, side payout(Gold, Prize) mostly speciall case handling.
        Public HEregist As Short  'number of Players entered/Registered
        Public Hcountry As String  'Hall Country of Origination
        Public HdatePosted As String  'Date and Time in Pleasant Date format   'Date / Time when world view posted
        Public Hline1 As String    'line 1 of 4 lines available for player display in playerpool allow sponsors to show differing information
        Public Hline2 As String
        Public Hline3 As String
        Public Hline4 As String
        Public UserLink As String  'Not to be called locTour, rather used as a temporary remembrance of password of the Pro participant listed.
        Public HCalcTableD(,) As Double   'Arrays used as temporary placeholder of the relative calc values
        Public HCalcTableS(,) As Double   'Arrays used as temporary placeholder of the relative calc values
        Public HcpOK2 As Boolean
        Public HcpOK As Boolean
        Public HcpTbl As Short  'The HCP table used uniquely in the player bracket '0=Tbd, 1=Official table, 2= Localflex1, 3=...
        Public FlowDefault As Short  'As saved variable in pool enviorment used as default
        Public NoTable As Boolean  ' true if zero Pro find unable to find closest prior table.
        Public HVersion As String  'Required Hall's version at the time the events were created that match the comma positions
        Public ProOffset As Short  'Variable to replace for Ispro function
        Public HDP() As Short  'average lowest Pro
        Public HSP() As Short  'average highest amateur
        Public DefaultRace As Short  'Race Chosen by Component Event host or Sponsor associated with the event.
        Public HcpTable1(,) As String  'Hard coded values
        Public HcpTable2(,) As String  'Hard coded values
        Public HcpTable3(,) As String  'Hard coded values
        Public HcpTable4(,) As String  'Hard coded values
        Public HcpTable5(,) As String  'Hard coded values
        Public CustScore1() As String  'Score for the 3 is detailed by another procedure
        Public CustScore2() As String  'Score for the 3 is detailed by another procedure
        Public CustScore3() As String  'Score for the 3 is detailed by another procedure
        Public CustHand1(,) As String  'Hard coded values
        Public CustHand2(,) As String  'Hard coded values
        Public CustHand3(,) As String  'Hard coded values
        Public CustOpen(,) As String  'Each Sponsor's Players, sexes and class levels for unique ones
        Public RaceArr(,) As Short    'Each Sponsor's Players, sexes and class levels for unique ones
        Public PassMinRace1 As Short
        Public PassTune1 As Short
        Public FixedScoreRace() As Short
        Public Ball8TimeAllowed As Short
        Public Ball9TimeAllowed As Short
        Public Ball141TimeAllowed As Short
        Public SnookerTimeAllowed As Short
    End Structure
End Module
