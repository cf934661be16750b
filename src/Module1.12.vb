' Holds shared helper routines: email validation, quoted team-name formatting, a registry-backed
' expiry and user check, a paired digit scramble and unscramble, the welcome dialog, sound
' playback, window title text and moving a form between monitors. CheckExpiry relies on unscramble
' and writes its results into module-level state (LASTADOBE, ShowLogin, SessionUser) for other
' code to read. Scramble and unscramble share module-level working state and the Wave patterns, so
' each call overwrites what the other left behind. MoveToNextMonitor works on the pool form and,
' for call windows, on the SCgang grid and GangX.
Imports System.Net.Mail
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Printing


Partial Module Module1
    ' V.4.0.s

    'I D   R O U T I N E S

    'V.3.9.9.4

    Public Function ValidateEmail(ByRef str_Renamed As String) As Boolean
        Const NullString As String = ""

        On Error GoTo ErrHandler
        Dim IsValid As Boolean
        Dim xVal As Short
        Dim I As Short
        Dim T As String

        ' The parameter is ByRef, so the caller's string is trimmed in place even when validation
        ' fails.
        str_Renamed = Trim(str_Renamed)
        If str_Renamed <> NullString Then
            Dim atPOS As Short
            Dim AtPOS2 As Short
            Dim dotpos As Short
            Dim spacepos As Short
            atPOS = InStr(1, str_Renamed, "@")
            AtPOS2 = InStr(1, str_Renamed, "@.")
            dotpos = InStr(1, str_Renamed, ".")
            spacepos = InStr(str_Renamed, " ")
            ' Counts every "@" so that an address with more than one is rejected below.
            For I = 1 To Len(str_Renamed)
                T = Mid(str_Renamed, I, 1)
                If T = "@" Then xVal = xVal + 1
            Next
            Dim RangeError As Short
            Dim DotError As Short
            RangeError = InStr(1, str_Renamed, "@.")
            DotError = InStr(1, str_Renamed, "..")
            Dim tld As String
            Dim tldDot As Short = InStr(atPOS + 1, str_Renamed, ".")
            If tldDot > 0 Then tld = Mid(str_Renamed, tldDot + 1) Else tld = ""
            Dim AtPOS3 As Short
            AtPOS3 = InStr(1, str_Renamed, ".@")
            If (spacepos) Or (atPOS <= 1) Or (dotpos <= 1) Or (xVal > 1) Or (RangeError) Or (DotError) Or (Len(tld) < 2) Or (AtPOS3 > 0) Then
                IsValid = False
                Return IsValid
            Else
                IsValid = True
                Return IsValid
            End If
        Else
            IsValid = False
            Return IsValid
        End If
ErrHandler:
        Dim v As Long
        v = Err.Number
        ErrorNotice(v, Reflection.MethodInfo.GetCurrentMethod.Name)
        Err.Number = v
        Resume Next
    End Function

    Public Function BTN(TN As String) As String
        Dim boo As String = ""
        ' "The " is added unless the trimmed name already starts with "the", in any case.
        If LCase(Mid(Trim(TN), 1, 3)) <> "the" Then boo = "The "
        boo = boo & Chr(34) & Trim(TN) & Chr(34)
        If InStr(LCase(TN), "team") = 0 Then
            ' " Team" is added only when the name does not contain "team" and the quoted text is
            ' under 25 characters; "Hawks" becomes The "Hawks" (11 characters) and so gains "
            ' Team".
            If Len(boo) < 25 Then boo &= " Team"
        End If
        Return boo
    End Function

    ' V.3.8.o
    Public Sub CheckExpiry()
        Dim Mon As String
        Dim I As Short


        ' When the key is missing it is created with a default expiry value and an encrypted
        ' anonymous user ID, so the read below always finds values.
        regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
        If regKey Is Nothing Then
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey(ExpKey)
            regKey.Close()
            regKey = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
            regKey.SetValue("mexpiry", "29499429")
            regKey.SetValue("userid", "**" & encrypt("Anonymous", 3))
            regKey.Close()
        End If


        Dim key As String = "SOFTWARE\" & ExpKey
        Dim result As String
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey(key, False)
        If Not (rk Is Nothing) Then
            result = rk.GetValue("mexpiry")
            _UserFile = rk.GetValue("userid")
            ' A "**" prefix marks an encrypted user ID; a plain value is encrypted and written
            ' back so later runs find the prefixed form.
            If Mid(_UserFile, 1, 2) = "**" Then
                _UserFile = decrypt(Mid(_UserFile, 3), 3)
            Else
                rk.Close()
                rk = Registry.CurrentUser.OpenSubKey("Software\" & ExpKey, True)
                rk.SetValue("userid", "**" & encrypt(_UserFile, 3))
            End If
            rk.Close()
        Else
            result = "29499429"
        End If
        ' An empty expiry value falls back to the same default used when the key is created.
        If result = "" Then result = "29499429"
        'V.2.9.8
        Mon = Mid(unscramble(result), 5)
        SessionUser = _UserFile
        '  VALUE BUT NOT DATE E-X-P-I-R-Y
        Dim word As String
        Dim tel As String
        word = ""
        ' Collects only the digit characters of those four into word, skipping any others.
        For I = 1 To 4
            tel = Mid(Mon, I, 1)
            Select Case tel
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                Case Else
                    GoTo nextnum
            End Select
            word = word & Mid(Mon, I, 1)
nextnum:
        Next
        ' With Test180527 set, a word that is nonzero, not 3400 and not 9999, and under 5000 makes
        ' Mon read as hexadecimal; "1A2B" gives word "12", so Mon becomes 6699.
        If (Test180527) Then
            If Not (Val(word) = 0 Or Val(word) = 3400 Or Val(word) = 9999) Then
                If Val(word) < 5000 Then
                    Mon = CInt("&H" & Mon)
                End If
            End If
        End If
        LASTADOBE = Val(Mon)

        ' V.3.0.5
        If LASTADOBE > 0 And LASTADOBE <> 9999 Then
            If LASTADOBE >= TodayNum Then ShowLogin = True
        End If

    End Sub

    ' IDS CODE ADOBE
    Function unscramble(ByRef NumToUnscramble As String, Optional ByRef forme As Boolean = False) As String
        ' The pattern is Wave(8) when forme is set, otherwise the one picked by the first digit,
        ' matching how Scramble chose it.
        If forme Then
            WaveC = Wave(8)
        Else
            WaveC = Wave(Val(Mid(NumToUnscramble, 1, 1)))
        End If
        Dim q As String
        Dim I As Short
        ' The first character is kept in place because it selects the pattern.
        q = Trim(Mid(NumToUnscramble, 1, 1))
        For I = 1 To 7
            b(I) = Mid(NumToUnscramble, I + 1, 1)
        Next
        ' Each digit of the pattern names where the corresponding input character goes, undoing
        ' Scramble; if the pattern starts with "3", input character 2 lands in position 3.
        For I = 1 To 7
            WavePos = Val(Mid(WaveC, I, 1))
            A(WavePos) = b(I)
        Next
        For I = 1 To 7
            q = q & A(I)
        Next

        unscramble = q
    End Function

    Public Function Scramble(ByRef OriCoCo As String, Optional ByRef forme As Boolean = False) As String
        Dim xt As String
        Dim I As Short
        xt = ""
        ' Reads eight characters, index 0 being the first; its value selects the pattern below
        ' unless forme is set.
        For I = 0 To 7
            A(I) = Mid(Trim(OriCoCo), I + 1, 1)
        Next
        If forme Then
            WaveC = Wave(8)
        Else
            WaveC = Wave(A(0))
        End If
        xt = A(0)
        For I = 1 To 7
            WavePos = Val(Mid(WaveC, I, 1))
            b(I) = A(WavePos)
            xt = xt & b(I)
        Next
        Scramble = xt    ' cos Trim will kill it.
    End Function

    Public Sub ShowMemberForm()
        ' DoEvents lets the wait cursor and label paint before the modal dialog blocks.
        pool.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        pool.lblWAIT.Visible = True
        frmWelcome.ShowDialog()
        ' PopFargo is read after the dialog closes and cleared afterwards, so the follow-up form
        ' loads at most once per call.
        If PopFargo Then
            frmFargoWelcome.LoadTheForm()
        End If
        PopFargo = False
        pool.Cursor = Cursors.Default
        pool.lblWAIT.Visible = False
        Application.DoEvents()

    End Sub

    ' V.3.9.o
    Public Sub PlaySound(MySound As String, Optional DoItAll As Boolean = False)

        ' Sound is skipped when it is switched off, suppressed or during a rebuild, before any
        ' file access.
        If Not Setting.SoundOn Then Exit Sub
        If SkipSound Then Exit Sub
        If Rebuilding Then Exit Sub
        On Error GoTo ERR
        Dim temp As String
        ' A missing file is silently ignored; DoItAll blocks until playback ends instead of
        ' playing in the background.
        If Not IO.File.Exists(GamePath & MediaPath & MySound) Then Exit Sub

        If DoItAll Then
            My.Computer.Audio.Play(GamePath & MediaPath & MySound, AudioPlayMode.WaitToComplete)
        Else
            My.Computer.Audio.Play(GamePath & MediaPath & MySound, AudioPlayMode.Background)
        End If

        Exit Sub
ERR:
        ' Any playback error is skipped and the routine ends normally.
        Resume Next
    End Sub


    '  V.3x
    Public Function MeText() As String
        ' Only a second or later instance gets its number appended, such as "Name(2)".
        If InstanceNumber > 1 Then
            MeText = GameName & "(" & InstanceNumber & ")"
        Else
            MeText = GameName
        End If

    End Function

    Public Sub MoveToNextMonitor(FRM As Form, Optional ExtendME As Boolean = False, Optional ToPrime As Boolean = False, Optional DoCallLeft As Boolean = False)
        ' V.4.0.4.3
        CancelMonitorMove = False
        Dim screens() As Screen
        screens = Screen.AllScreens
        ' IF NO SECOND MONITOR ASK USER IF WANT TO MOVE FORM!
        If screens.Length < 2 And Not ToPrime Then
            RC = MsgBox("Single monitor setting currently detected.  Would you like to re-adjust the bracket to current monitor size?", vbYesNo, GameName)
            CancelMonitorMove = True
            If RC = vbYes Then
                ' Around ResizeMe, RollIt is called with True before and False after, unless
                ' dynamic updates are stopped.
                If Not pool.StopDynamic Then pool.RollIt(True, False)
                pool.ResizeMe(False, False)
                If Not pool.StopDynamic Then pool.RollIt(False, False)
            End If
            Exit Sub
        ElseIf screens.Length >= 2 Then ' IF MULTI MONITOR AND WS MAX THEN SET NORMAL
            ' A maximized window is restored first so its location and size can be changed.
            If pool.WindowState = FormWindowState.Maximized Then pool.WindowState = FormWindowState.Normal
            Application.DoEvents()
        End If


        Dim CurrentScreen As Screen
        CurrentScreen = Screen.FromControl(FRM)
        Dim n As Integer = Array.IndexOf(screens, CurrentScreen)
        Dim NewScreenIndex As Integer
        ' The primary screen is the target when asked for or when the form is on any other screen;
        ' otherwise the instance number is used, clamped to the last screen, so instance 5 on
        ' three screens targets index 2.
        If ToPrime Then ' V.3.9.9.b
            NewScreenIndex = 0
        ElseIf n > 0 Then
            NewScreenIndex = 0
        Else
            NewScreenIndex = InstanceNumber
            If NewScreenIndex >= screens.Length Then NewScreenIndex = screens.Length - 1
        End If
        Dim bPoint As New Point
        bPoint.X = FRM.Location.X - CurrentScreen.Bounds.X
        bPoint.Y = FRM.Location.Y - CurrentScreen.Bounds.Y
        Dim NewScreen As Screen = screens(NewScreenIndex)
        If ExtendME Then
            FRM.Height = NewScreen.Bounds.Size.Height
            FRM.Width = NewScreen.Bounds.Size.Width
        End If
        MainScreenWidth = NewScreen.Bounds.Size.Width
        Dim location As New Point
        If DoCallLeft Then ' V.4.0.4.3 M.C.
            Dim GangCount As Short
            Dim A1 As Short
            ' Counts call windows in use, then free cells (value -1) in the target screen's 20 by
            ' 20 grid, and aborts if they will not all fit.
            For A1 = 1 To MaxCallWindow
                If Not FDC(A1).IsFree Then GangCount = GangCount + 1
            Next
            Dim FreeCount As Short
            Dim B1, C1 As Short
            For B1 = 1 To 20
                For C1 = 1 To 20
                    If SCgang(NewScreenIndex, B1, C1) = -1 Then FreeCount = FreeCount + 1
                Next
            Next
            If FreeCount < GangCount Then
                RC = MsgBox("Only enough space for " & FreeCount & " calls on other screen. You must close " & GangCount - FreeCount & " to transfer screen.  This may be caused by the fact that the extended screen was OFF when SeldaTo started, if so please restart Seldato to recognize the extended screen.", vbOKOnly, GameName)
                Exit Sub
            End If
            ' Cells on the old screen that are nonzero are set back to -1, leaving zero cells
            ' untouched, before GangX switches and CallPos lays the windows out again.
            For A1 = 1 To 20
                For B1 = 1 To 20
                    If SCgang(GangX, A1, B1) <> 0 Then SCgang(GangX, A1, B1) = -1
                Next
            Next
            GangX = NewScreenIndex
            GangXOffset = NewScreen.Bounds.X
            CallPos()
        Else
            ' Centres horizontally and places the form a third of the way down; on a screen at X
            ' 1920 that is 1920 wide, an 800-wide form lands at X 2480.
            location.X = NewScreen.Bounds.X + (NewScreen.Bounds.Size.Width - FRM.Width) / 2
            location.Y = NewScreen.Bounds.Y + (NewScreen.Bounds.Size.Height - FRM.Height) / 3
            ' Only the top-left point is checked; when it falls outside the screen it is pulled
            ' back to the nearest edge.
            If Not NewScreen.Bounds.Contains(location) Then
                ' at this point the window rectangle is NOT in the visible screen
                ' and we need to move it back to the monitor
                If NewScreen.Bounds.Right < location.X Then
                    location.X = NewScreen.Bounds.Right - FRM.Width
                ElseIf location.X < NewScreen.Bounds.Left Then
                    location.X = NewScreen.Bounds.Left
                End If
                If location.Y < NewScreen.Bounds.Top Then
                    location.Y = NewScreen.Bounds.Top
                ElseIf NewScreen.Bounds.Bottom < location.Y Then
                    location.Y = NewScreen.Bounds.Bottom - FRM.Height
                End If
            End If
            FRM.Location = location
        End If
    End Sub

End Module
