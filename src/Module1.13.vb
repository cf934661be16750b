' Turns the shared tournament, round and hall records into display text. It also shifts text
' character by character, reports the OS name, fills the main form's labels, places floating call
' windows on a grid, and converts between two numeric code ranges. Nothing is passed between these
' routines: each reads or writes module-level state such as Tour, TourRR, MyHall, Pool, FDC,
' SCgang and Bk. HandiInfo and UpMain rely on RaceDesc, SkillVarShort and the Return* helpers
' defined elsewhere. UpMain, CallPos, encrypt and decrypt send runtime errors to ErrorNotice,
' while HandiInfo returns a fixed fallback string instead.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Partial Module Module1

    ''' <summary>
    ''' Builds a one-line race description: RaceDesc of the selected table plus suffixes such as
    ''' race-to, minimum, tuning or a table hint, then the skill text. MakeSmall drops most detail
    ''' suffixes. When Tour.Tsingle is 5, settings come per round from TourRR indexed by TheRound;
    ''' otherwise they come tournament-wide from Tour. Any runtime error returns "Handicap Selection
    ''' N/A".
    ''' </summary>
    Public Function HandiInfo(TheRound As Short, Optional MakeSmall As Boolean = False) As String
        On Error GoTo Err_Renamed

        Dim HLong As String = ""
        Dim SkillStr As String = ""

        ' Only values 1 to 3 set a suffix; any other value leaves HLong empty. HLong is appended
        ' only in the case 15 branches, and only when SollevelFR is True.
        Select Case Tour.TRaceArr(3, 21)
            Case 1
                HLong = "/HOT"
            Case 2
                HLong = "/MED"
            Case 3
                HLong = "/MILD"
        End Select

        If Tour.Tsingle = 5 Then
            ' TheRound 0 means the round in play. RoundInPlay is first raised to at least 1 so the
            ' per-round arrays below are never read at index 0 by default, and the shared variable
            ' itself keeps that value.
            If RoundInPlay = 0 Then RoundInPlay = 1
            If TheRound = 0 Then TheRound = RoundInPlay
            ' The round's own setting replaces the tournament-wide HLong chosen above, but only
            ' when it is 1 to 3.
            Select Case TourRR.TPointsSysSPAREpointsValue(TheRound, 3)
                Case 1
                    HLong = "/HOT"
                Case 2
                    HLong = "/MED"
                Case 3
                    HLong = "/MILD"
            End Select

            If TourRR.TScoringSystem = 1 Then
                SkillStr = " / " & Pool.RTskillVar(True)
            Else
                SkillStr = " / " & Trim$(SkillVarShort(TourRR.TRoundSkillinUse(TheRound)))
            End If

            ' Scoring system 1 returns here with the points-scorecard text, before any race table
            ' is consulted.
            If TourRR.TScoringSystem = 1 Then
                If MakeSmall Then
                    Return "8-Ball " & CStr(TourRR.TPointsSys1017Points) & "-Points " & IIf(Tour.Tteam, "Team", "Single") & " scorecard"
                Else
                    Return "Scoring system in use: 8-Ball " & CStr(TourRR.TPointsSys1017Points) & "-Points " & IIf(Tour.Tteam, "Team", "Single") & " scorecard"
                End If
            End If

            ' Example: TPassTable(2)=4, TPassTune1(2)=0, shared trophy off, MakeSmall False gives
            ' RaceDesc(4) & " / Tuning: 1" & SkillStr; tuning is shown one-based.
            Select Case TourRR.TPassTable(TheRound)
                Case 0
                    If Tour.TRaceArr(3, 1) = 1 Then 'Shared Trophy
                        If Tour.TRaceArr(3, 2) = 0 And Tour.TRaceArr(3, 4) = 1 Then 'NO hcp & Ghost in
                            Return "FREE-Race / NO HCP" & SkillStr
                        Else 'Straight with ghost and hcp
                            ' With Tstatus 0 the race-to value is left out even when MakeSmall is
                            ' False.
                            If (Tour.Tstatus = 0) Then
                                Return RaceDesc(TourRR.TPassTable(TheRound)) & SkillStr
                            Else
                                Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", (" / Race to: " & CType(TourRR.RoundRace(TheRound), String))) & SkillStr
                            End If
                        End If
                    Else
                        Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", (" / Race to: " & CType(TourRR.RoundRace(TheRound), String))) & SkillStr
                    End If

                Case 1
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " (Min:" & TourRR.TPassMinRace1(TheRound) & ") ") & SkillStr
                Case 4
                    If Tour.TRaceArr(3, 1) = 1 Then 'Shared Trophy
                        ' Here MakeSmall removes only the tuning part; the race-to part is
                        ' appended either way.
                        Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / Tuning: " & CType(TourRR.TPassTune1(TheRound) + 1, String)) & " / Race to: " & CType(TourRR.RoundRace(TheRound), String) & SkillStr
                    Else
                        Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / Tuning: " & CType(TourRR.TPassTune1(TheRound) + 1, String)) & SkillStr
                    End If
                Case 11 To 13
                    ' SkillStr sits inside the IIf here, so MakeSmall drops the skill text as
                    ' well; case 14 keeps it.
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / See table for detail" & SkillStr)
                Case 14
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                Case 15
                    If Tour.TRaceArr(3, 1) = 1 Then 'Shared Trophy
                        ' Under a shared trophy this reads the tournament-wide table, not the
                        ' round's, and appends no skill text or range.
                        Return RaceDesc(Tour.TPassTable) & IIf(SollevelFR = True, HLong, "")
                    Else
                        Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(SollevelFR = True, HLong, "") & IIf(MakeSmall, "", (" / Range: " & CType(TourRR.RoundRace(TheRound), String))) & SkillStr
                    End If
                Case 16 'TgtRace
                    If Tour.TRaceArr(3, 1) = 1 Then 'Shared Trophy
                        Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                    Else
                        Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / Range: " & CType(TourRR.RoundRace(TheRound), String)) & SkillStr
                    End If
                Case 5 To 7
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / See table") & SkillStr
                Case 8 To 10
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / See table") & SkillStr
                Case Else
                    Return RaceDesc(TourRR.TPassTable(TheRound)) & IIf(MakeSmall, "", " / See table") & SkillStr
            End Select
        Else
            ' Outside the per-round mode, the skill text always comes from Pool.RTskillVar.
            SkillStr = " / " & Pool.RTskillVar(True)
            Select Case Tour.TPassTable
                Case 0
                    ' The FREE-Race marker is added regardless of MakeSmall.
                    If Tour.TRaceArr(3, 4) = 1 Then
                        Return RaceDesc(Tour.TPassTable) & " (FREE-Race)" & SkillStr
                    Else
                        Return RaceDesc(Tour.TPassTable) & SkillStr
                    End If
                Case 1
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / Min:" & Tour.TPassMinRace1) & SkillStr
                Case 2 To 3
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                Case 4
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / Tuning: " & CType(Tour.TPassTune1 + 1, String)) & SkillStr
                Case 5 To 7
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for Race Info") & SkillStr
                Case 8 To 10
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for Target-Score Info") & SkillStr
                Case 11 To 13
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                Case 14 ' MODIFIED TABLE MATCH
                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                Case 15 'FargoRate
                    ' When SollevelFR is set, the result is the description plus HLong only, with
                    ' no skill text.
                    If SollevelFR = True Then
                        Return RaceDesc(Tour.TPassTable) & HLong
                    Else
                        Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See Fargo Chart for detail") & SkillStr
                    End If
                Case 16 'TgtRace

                    Return RaceDesc(Tour.TPassTable) & IIf(MakeSmall, "", " / See table for detail") & SkillStr
                Case Else
                    ' Unlisted table values get the bare description with no skill text.
                    Return RaceDesc(Tour.TPassTable)
            End Select
        End If

        Exit Function

        Err_Renamed:
        ' Reached only through On Error; assigning the function name sets the return value.
        HandiInfo = "Handicap Selection N/A"
    End Function

    ''' <summary>
    ''' Subtracts Val(en) from each character code, so with en "2" the character "B" (66) becomes
    ''' "@" (64). A carriage return (13) is written as vbNewLine, so it becomes CR LF, while a
    ''' following LF is shifted like any other character. The result is preset to "Error"; that
    ''' value is returned if en is out of range or an error is caught.
    ''' </summary>
    Public Function encrypt(ByVal rf As String, ByVal en As String) As String
        On Error GoTo cokks2
        encrypt = "Error"
        ' CDbl throws on non-numeric en, which jumps to the handler and leaves the result as
        ' "Error".
        If CDbl(en) < 0 Then
            RC = MsgBox("Invalid usage of Cypher" & vbCrLf & "You cannot have a algorythm lesser than 0", MsgBoxStyle.Critical, "Error")
            Exit Function
        End If
        If CDbl(en) > 31 Then
            RC = MsgBox("Invalid usage of Cypher" & vbCrLf & "You cannot have a algorythm greater than 31", MsgBoxStyle.Critical, "Error")
            Exit Function
        End If
        Dim q As Integer
        Dim z As String = ""
        Dim rs As String
        Dim sq As Integer
        rs = rf
        For q% = 1 To Len(rs$)
            sq% = Asc(Mid(rs$, q%, 1))
            ' The string "13" is converted for the comparison, so this tests for a carriage-return
            ' code.
            If sq% = "13" Then
                z = z + vbNewLine
            Else
                sq% = sq% - Val(en)
                z = z + Chr(sq%)
            End If
        Next q%
        encrypt = z
        Exit Function
        cokks2:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Function

    ''' <summary>
    ''' Reverse of encrypt: adds Val(en) to each code, so "@" (64) with en "2" becomes "B" (66). A
    ''' carriage return again becomes vbNewLine. There is no 0 to 31 range check here, and the
    ''' result is "Error" if an exception is caught.
    ''' </summary>
    Public Function decrypt(ByVal rf As String, ByVal en As String) As String
        On Error GoTo cokks2
        decrypt = "Error"
        Dim q As Integer
        Dim z As String = ""
        Dim rs As String
        Dim sq As Integer
        rs = rf
        For q% = 1 To Len(rs$)
            sq% = Asc(Mid(rs$, q%, 1))
            If sq% = "13" Then
                z = z + vbNewLine
            Else
                sq% = sq% + Val(en)
                z = z + Chr(sq%)
            End If
        Next q%
        decrypt = z
        Exit Function
        cokks2:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Function


    ''' <summary>
    ''' AllOfIt appends the version in parentheses after the OS full name.
    ''' </summary>
    Public Function GetOSVersion(Optional AllOfIt As Boolean = False) As String
        If AllOfIt = True Then
            GetOSVersion = My.Computer.Info.OSFullName & " (" & My.Computer.Info.OSVersion & ")"
        Else
            GetOSVersion = My.Computer.Info.OSFullName
        End If
    End Function


    ''' <summary>
    ''' Copies tournament and hall fields into the main form's labels. Resume Next in the handler
    ''' means a failing line reports through ErrorNotice and the remaining labels are still filled.
    ''' </summary>
    Public Sub UpMain()
        On Error GoTo j3
        Pool.lblTour.Text = Trim$(Tour.Tname)
        Pool.lblPoolHall.Text = Trim$(MyHall.Hall)
        Pool.lblAddress.Text = Trim$(MyHall.HStreet)
        Pool.lblStaCount.Text = Trim$(MyHall.HState) & " " & Trim$(MyHall.Hcountry)
        Pool.lblFormat.Text = ReturnFormat(False) & " " & ReturnHandicap()
        Pool.lblOpen.Text = ReturnOpenTo()
        Pool.lblDate.Text = ReturnDrawDate() & " @ " & ReturnDrawTime()
        ' Only the first 50 characters of the time option are shown.
        Pool.labMore.Text = Trim$(Mid$(Tour.TtimeOption, 1, 50))
        Pool.lblFee.Text = ReturnFee()
        Pool.labUpcharge.Text = ReturnXFee()
        Pool.lblPrize.Text = ReturnPrize()
        Pool.lblBreak.Text = ReturnBreak() & " / " & ReturnCalc()
        Pool.lblEarly.Text = ReturnEntry()
        Pool.lblAssign.Text = ReturnStartPosition()
        ' Rules 2, 4 and 5 are joined with " / " only when they are not blank, so empty entries
        ' leave no dangling separators.
        Pool.labRuling1.Text = Tour.Trules(1) & IIf(Trim$(Tour.Trules(2)) <> "", " / " & Trim$(Tour.Trules(2)), "")
        Pool.labRuling2.Text = Tour.Trules(3) & IIf(Trim$(Tour.Trules(4)) <> "", " / " & Trim$(Tour.Trules(4)), "") & IIf(Trim$(Tour.Trules(5)) <> "", " / " & Trim$(Tour.Trules(5)), "")
        Pool.lblInquiry.Text = "Inquiry: " & Trim$(MyHall.Inquiry)
        ' Appends the area code, number and an "Ext:" part, the last only when an extension
        ' exists.
        Pool.lblInquiry.Text += " " & Trim$(MyHall.HAreaCode) & " " & MyHall.Hnumber & IIf(Trim$(MyHall.Hextension) <> "", " Ext: " & Trim$(MyHall.Hextension), "")
        Pool.lblInquiry2.Text = IIf(Trim$(MyHall.Hemail) = "", "Email: /", "Email: " & Trim$(MyHall.Hemail))
        Pool.lblInquiry2.Text += IIf(Trim$(MyHall.HWeb) = "", " Web:", " Web: " & Trim$(MyHall.HWeb))

        Exit Sub
        j3:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub
    ''' <summary>
    ''' For each occupied call window, scans the 20x20 grid SCgang(GangX, column, row), where 0 is
    ''' skipped, -1 marks a free cell and a window number marks the cell that window holds. A window
    ''' keeps its cell if it reaches that cell first. Otherwise it takes the earlier free cell and
    ''' its old cell is freed. Example: window 3 at (1,2) with (1,1) free moves to (1,1) at Top 0,
    ''' and (1,2) becomes -1.
    ''' </summary>
    Public Sub CallPos()
        On Error GoTo j3
        Dim AA As Short = 0
        Dim C, GG, M As Short
        For M = 1 To MaxCallWindow
            If FDC(M).IsFree = False Then
                Pool.labCHorn.Visible = True
                ' AA of -2 means this window has not claimed a cell yet in this scan.
                AA = -2
                For C = 1 To 20
                    For GG = 1 To 20
                        Select Case SCgang(GangX, C, GG)
                            Case 0
                            ' The case expression is re-evaluated each time: -1 And (AA = -2)
                            ' equals -1 only while AA is -2, so each window claims at most one
                            ' free cell.
                            Case -1 And AA = -2
                                AA = M
                                SCgang(GangX, C, GG) = M
                                If FDC(M).IAmCustomPlaced = False Then
                                    ' Columns are 251 pixels apart, offset 6 from the form's left
                                    ' edge, and rows are 166 pixels apart. Windows marked
                                    ' custom-placed keep their position but still occupy the cell.
                                    FDC(M).Left = Pool.Left + ((C - 1) * 251) + 6
                                    FDC(M).Top = (GG - 1) * 166
                                End If
                                Application.DoEvents()
                            ' After a claim, AA equals M, so the window's previous cell matches
                            ' here and is released.
                            Case AA
                                SCgang(GangX, C, GG) = -1
                                GoTo kpkpp
                            Case M
                                ' The window already holds this cell, so it stays where it is.
                                GoTo kpkpp
                        End Select
                    Next GG
                Next C
            End If
            kpkpp:
        Next M
        Exit Sub
        j3:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Maps a code to a number from 0 to 64 that SelKnock converts back. The exact matches 502,
    ''' 503, 508 and 256 are tested before the ranges. The result is rounded when stored as Short:
    ''' 322 gives 1.5, stored as 2. Codes in the 466 to 496 bands that are not listed fall through,
    ''' so the result is 0.
    ''' </summary>
    Public Function SelImage(ByRef Want As Short) As Short
        Select Case Want
            Case Is = 502
                SelImage = 61
            Case Is = 503
                SelImage = 62
            Case Is = 508
                SelImage = 63
            Case Is = 256
                SelImage = 64
            Case Is < 321
                SelImage = 0
            Case Is < 384
                ' 321 gives 1 and 383 gives 32, the inverse of SelKnock's 319 + 2 * Want.
                SelImage = (Want - 319) / 2
            Case Is < 449
                SelImage = (Want - 352) / 2
            Case Is < 482
                ' Bk above 32 selects the paired codes (466, 467, 470, 471, ...); otherwise the
                ' codes step by 2. SelKnock uses the same split, so both directions agree for a
                ' given Bk.
                If Bk > 32 Then
                    Select Case Want
                        Case 466
                            SelImage = 49
                        Case 467
                            SelImage = 50
                        Case 470
                            SelImage = 51
                        Case 471
                            SelImage = 52
                        Case 474
                            SelImage = 53
                        Case 475
                            SelImage = 54
                        Case 478
                            SelImage = 55
                        Case 479
                            SelImage = 56
                    End Select
                Else
                    Select Case Want
                        Case 466
                            SelImage = 49
                        Case 468
                            SelImage = 50
                        Case 470
                            SelImage = 51
                        Case 472
                            SelImage = 52
                        Case 474
                            SelImage = 53
                        Case 476
                            SelImage = 54
                        Case 478
                            SelImage = 55
                        Case 480
                            SelImage = 56
                    End Select
                End If
            Case Is < 497
                ' Same split as above with a threshold of 16 for the 490 to 496 band.
                If Bk > 16 Then
                    Select Case Want
                        Case 490
                            SelImage = 57
                        Case 491
                            SelImage = 58
                        Case 494
                            SelImage = 59
                        Case 495
                            SelImage = 60
                    End Select
                Else
                    Select Case Want
                        Case 490
                            SelImage = 57
                        Case 492
                            SelImage = 58
                        Case 494
                            SelImage = 59
                        Case 496
                            SelImage = 60
                    End Select
                End If
            Case Else
                SelImage = 0
        End Select
    End Function

    ''' <summary>
    ''' Inverse of SelImage for 1 to 64. Example: Want 3 gives 325, and SelImage(325) gives 3.
    ''' Values below 33, including 0 and negatives, use the linear formula, so 0 gives 319. Values
    ''' above 64 match no case and return 0.
    ''' </summary>
    Public Function SelKnock(ByRef Want As Short) As Short
        Select Case Want
            Case Is < 33
                SelKnock = 319 + (Want * 2)
            Case Is < 49
                SelKnock = 352 + (Want * 2)
            Case Is < 57
                If Bk > 32 Then
                    Select Case Want
                        Case 49
                            SelKnock = 466
                        Case 50
                            SelKnock = 467
                        Case 51
                            SelKnock = 470
                        Case 52
                            SelKnock = 471
                        Case 53
                            SelKnock = 474
                        Case 54
                            SelKnock = 475
                        Case 55
                            SelKnock = 478
                        Case 56
                            SelKnock = 479
                    End Select
                Else
                    Select Case Want
                        Case 49
                            SelKnock = 466
                        Case 50
                            SelKnock = 468
                        Case 51
                            SelKnock = 470
                        Case 52
                            SelKnock = 472
                        Case 53
                            SelKnock = 474
                        Case 54
                            SelKnock = 476
                        Case 55
                            SelKnock = 478
                        Case 56
                            SelKnock = 480
                    End Select
                End If
            Case Is < 61
                ' Bk must match the value used when SelImage produced the number, or 58 maps to a
                ' different code.
                If Bk > 16 Then
                    Select Case Want
                        Case 57
                            SelKnock = 490
                        Case 58
                            SelKnock = 491
                        Case 59
                            SelKnock = 494
                        Case 60
                            SelKnock = 495
                    End Select
                Else
                    Select Case Want
                        Case 57
                            SelKnock = 490
                        Case 58
                            SelKnock = 492
                        Case 59
                            SelKnock = 494
                        Case 60
                            SelKnock = 496
                    End Select
                End If
            Case 61
                SelKnock = 502
            Case 62
                SelKnock = 503
            Case 63
                SelKnock = 508
            Case 64
                SelKnock = 256
        End Select
    End Function


End Module
