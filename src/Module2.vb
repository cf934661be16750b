' Turns the settings held in the shared Tour record into the readable lines of a tournament
' description: game, format, who may enter, draw date and time, lineup method, fees, handicap,
' prizes, side contests and entry limit. Each Return function reads Tour (TourRR for round-robin
' scoring) and returns one line of text, and no call order is needed between them. ReturnFormat,
' ReturnOpenTo, ReturnDrawDate and ReturnXFee also fill the private short codes FormT, WhoT, ProT,
' WhenT and FeeT, so those codes are current only after their function has run. DisposeLater waits
' until a dialog's modal loop has ended and then disposes the dialog.
Partial Module Module2

    Private PosXY(511, 2) As Short
    Private NewBlankRankVis() As Boolean = New Boolean(508) {}
    Private NewBlankRankTxt() As String = New String(508) {}
    Private strFormat As New StringFormat()
    Private BRwidth As Short
    Private BRHeight As Short
    Private PAlign As Short
    Private Bcramp As Short
    Private TimePRT As String
    Private DumRootY As Short
    Private DumRootX As Short
    Private rectDraw As RectangleF
    Private rectRoot As RectangleF

    Private WhoT As String = ""
    Private ProT As String = ""
    Private WhenT As String = ""
    Private FormT As String = ""
    Private HandT As String = ""
    Private BKCAT As String = ""
    Private FeeT As String = ""

    Public Function RTranMan(TheRanMan As Short) As String

        ' Codes 1 to 3 have fixed labels and code 4 returns the DoubleID text. Any other value,
        ' including 0, gives "Not-Set".
        Select Case TheRanMan
            Case 1 : RTranMan = "Random"
            Case 2 : RTranMan = "Manual Draw"
            Case 3 : RTranMan = "Line-Up"
            Case 4 : RTranMan = DoubleID
            Case Else : RTranMan = "Not-Set"
        End Select

    End Function

    Public Function ReturnGame() As String

        ' Types 1 to 3 index the GamePlay table directly. Type 4 is a custom game whose TGameSType
        ' has each comma turned into a space and the ends trimmed, so "8 Ball,Bar" becomes "8 Ball
        ' Bar".
        If Tour.TGameType > 0 And Tour.TGameType < 4 Then
            ReturnGame = GamePlay(Tour.TGameType)
        ElseIf Tour.TGameType = 4 Then
            ReturnGame = Trim(Tour.TGameSType.Replace(",", " "))
        Else
            ReturnGame = "Game Not Set"
        End If

    End Function

    Public Function ReturnFormat(Optional ByVal MakeShort As Boolean = False) As String

        Dim TWork As String
        Dim TPrefix As String
        Dim TGame As String

        TWork = "" : ReturnFormat = ""
        TGame = ReturnGame()

        ' MakeShort only drops the "Format: " prefix. The FormT code is built without a prefix
        ' either way.
        If MakeShort = True Then
            TPrefix = ""
        Else
            TPrefix = "Format: "
        End If

        ' A Tsingle value outside 1 to 5 returns "" and leaves FormT at its previous value.
        Select Case Tour.Tsingle
            Case 1 : TWork = TPrefix & TGame & " / Single Elim." : FormT = TGame & "-SGL"
            Case 5
                'Open Tournament Calculation
                If Tour.TRaceArr(3, 1) = 1 Then
                    If Tour.TRaceArr(3, 2) = 0 Then
                        TWork = TPrefix & TGame & " / Open Session"
                        FormT = TGame & "-OPEN"
                    Else
                        If Tour.TRaceArr(3, 9) = 1 Then
                            TWork = TPrefix & TGame & " / " & ChipNameC & " 2.0 Session"
                            FormT = TGame & "-" & ChipNameC & " 2.0"
                        Else
                            TWork = TPrefix & TGame & " / " & ChipNameC & " Session"
                            FormT = TGame & "-" & ChipNameC
                        End If
                    End If
                Else
                    TWork = TPrefix & TGame & " / Round-Robin" : FormT = TGame & "-RR"
                End If
            Case 2 : TWork = TPrefix & TGame & " / Double Elim." : FormT = TGame & "-DBL"
            Case 3 : TWork = TPrefix & TGame & " / Mixed Knockout" : FormT = TGame & "-MKO"
            Case 4
                ' TDefinition(7)=1 adds "/Ext." to the text and "X" to the code, so game "9 Ball"
                ' gives FormT "9 Ball-MODX".
                TWork = TPrefix & TGame & " / " & ModName & " Elim." & IIf(Tour.TDefinition(7) = 1, "/Ext.", "")
                FormT = TGame & "-MOD" & IIf(Tour.TDefinition(7) = 1, "X", "")
        End Select

        ReturnFormat = TWork

    End Function

    Public Function ReturnOpenTo() As String

        ReturnOpenTo = ""
        ' The three team tests come first because a team event also has TMen or Twomen set and
        ' would otherwise match the plain Men/Women branches. If neither sex is set, nothing is
        ' written and WhoT keeps its old value.
        If Tour.TMen And Tour.Twomen And Tour.Tteam Then
            ReturnOpenTo = "Open to all Team (" & Tour.TteamOf & ") / " : WhoT = "M/F Team/" & Tour.TteamOf
        ElseIf Tour.TMen And Not Tour.Twomen And Tour.Tteam Then
            ReturnOpenTo = "Open to Male Team (" & Tour.TteamOf & ") / " : WhoT = "Male Team/" & Tour.TteamOf
        ElseIf Not Tour.TMen And Tour.Twomen And Tour.Tteam Then
            ReturnOpenTo = "Open to Female Team (" & Tour.TteamOf & ") / " : WhoT = "Fem Team/" & Tour.TteamOf
        ElseIf Tour.TMen And Tour.Twomen Then
            ReturnOpenTo = "Open to Men & Women / " : WhoT = "M/F"
        ElseIf Tour.TMen And Not Tour.Twomen Then
            ReturnOpenTo = "Open to Men / " : WhoT = "Male"
        ElseIf Not Tour.TMen And Tour.Twomen Then
            ReturnOpenTo = "Open to Women / " : WhoT = "Fem"
        End If

        ' The pro/amateur part is appended after the "/ " left by the first part. With neither
        ' flag set nothing is added and ProT is unchanged.
        If Tour.Tpro And Tour.Tamateur Then
            ReturnOpenTo = ReturnOpenTo & "Pro & Amateur" : ProT = "Pro/Am"
        ElseIf Tour.Tpro And Not Tour.Tamateur Then
            ReturnOpenTo = ReturnOpenTo & "Pro" : ProT = "Pro"
        ElseIf Not Tour.Tpro And Tour.Tamateur Then
            ReturnOpenTo = ReturnOpenTo & "Amateur" : ProT = "Am"
        End If

    End Function


    Public Function ReturnDrawTime() As String

        ReturnDrawTime = ""

        ' An open session (type 5, (3,1)=1, (3,2)=0) has no fixed draw time, so a label replaces
        ' TDrawTime.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            ReturnDrawTime = "Open Session"
        Else
            ReturnDrawTime = Tour.TDrawTime
        End If

    End Function


    Public Function ReturnDrawDate() As String

        On Error GoTo ErrorHandler

        Dim work As String = ""
        Dim work2 As String = ""
        ' The MakeDate string is read as day at 0-1, month at 2-3 and two-digit year at 4-5. For
        ' example, "150324" gives MonthID(3) & " 15/2024".
        work2 = MakeDate(Tour.EventDate, False, False, False)
        work2 = MonthID(CInt(Val(work2.Substring(2, 2)))) & " " & Val(work2.Substring(0, 2)) & "/" & 2000 + Val(work2.Substring(4, 2))
        ' WhenT is set even when EventDate is 0, but the returned text stays "" in that case.
        WhenT = work2 & " " & Tour.TDrawTime
        ' The weekday index is ((EventDate - 2) Mod 7) + 1. For example, EventDate 9 gives (7 Mod
        ' 7) + 1 = 1.
        If Tour.EventDate > 0 Then work &= WeekDN(((Tour.EventDate - 2) Mod 7) + 1) & " " & work2
        ReturnDrawDate = work
        Exit Function

ErrorHandler:
        ' After reporting the error, Resume Next continues with the statement after the failing
        ' one. A date string too short for Substring therefore leaves work2 partly built instead
        ' of ending the function.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Function

    Public Function ReturnStartPosition() As String

        ReturnStartPosition = "" : Dim Title As String = "Starting lineup: "

        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 1 Then
                If Tour.TRaceArr(3, 2) = 0 Then
                    ReturnStartPosition = Title & "N/A"
                Else
                    ' Chip-session lineup depends on (3,3). Value 1 reports the chip count, with
                    ' "s" when more than one, so 3 chips with TRanMan 1 reads "Starting lineup:
                    ' Random / 3 Chips issued". Values 2 and 3 use the shorter "Lineup:" title.
                    ' Any other value leaves "".
                    Select Case Tour.TRaceArr(3, 3)
                        Case 1 : ReturnStartPosition = Title & RTranMan(Tour.TRanMan) & " / " & Tour.TRaceArr(3, 2) & " Chip" & IIf(Tour.TRaceArr(3, 2) > 1, "s", "") & " issued"
                        Case 2 : ReturnStartPosition = "Lineup:" & RTranMan(Tour.TRanMan) & " / # Chips A/P " & IIf(Tour.TcalcRando = 2, "Skill-B", "Skill-A")
                        Case 3 : ReturnStartPosition = "Lineup:" & RTranMan(Tour.TRanMan) & " / # Chips A/P Fargo rating"
                    End Select
                End If
            Else
                ' A round-robin session always reports Random, whatever TRanMan holds.
                ReturnStartPosition = Title & "Random"
            End If
        Else
            ReturnStartPosition = Title & RTranMan(Tour.TRanMan)
        End If

    End Function

    Public Function ReturnFee() As String

        Dim TWork As String = ""

        If Tour.Flow >= MinBuyBack Then
            If Tour.TRaceArr(3, 1) = 1 Then
                If Tour.TRaceArr(3, 16) = 0 Then
                    If Newset.ShortVar(19) = 1 Then
                        TWork = " B-Back(50" & ChrW(8593) & "):" & Format(Tour.Flow, "0.00")
                    Else
                        TWork = " B-Back(50" & ChrW(8595) & "):" & Format(Tour.Flow, "0.00")
                    End If
                ElseIf Tour.TRaceArr(3, 16) = 1 Then
                    TWork = " B-Back(DoD):" & Format(Tour.Flow, "0.00")
                End If
            Else
                TWork = " Buy-Back:" & Format(Tour.Flow, "0.00")
            End If
        End If

        ' The entry part comes first, then green fee and buy-back. Team sessions say "Match Entry:
        ' ". For example, entry 10, green 2 and Flow below MinBuyBack give "Entry:10.00 + Green
        ' :2.00".
        ReturnFee = IIf(Tour.TentryFee = 0, "No Entry Fee", (IIf(Tour.Tsingle = 5 And Tour.Tteam, "Match Entry: ", "Entry:") & Format(Tour.TentryFee, "###0.00"))) & IIf(Tour.TgreenFee > 0, " + Green :" & Format(Tour.TgreenFee, "###0.00"), "") & IIf(Tour.Flow >= MinBuyBack, " /" & TWork, "")

    End Function

    Public Function ReturnXFee() As String

        Dim TWork As String = ""

        If Tour.Tpro And Tour.TProFee > 0 And Tour.TProCutOut < 11 Then
            TWork = "Skill " & Trim(WRating(Tour.TProCutOut)) & " and up add " & Format(Tour.TProFee, "###0.00")
        End If

        If Tour.TlastUpload = 1 And Tour.TProFee > 0 Then
            If TWork <> "" Then
                TWork = TWork & " / Male add " & Format(Tour.TProFee, "###0.00")
            Else
                TWork = "Male add " & Format(Tour.TProFee, "###0.00")
            End If
        End If

        ' FeeT is rebuilt on every call, whether or not any surcharge text was produced.
        FeeT = "Fee:" & Format(Tour.TentryFee, "0.00") & IIf(Tour.TgreenFee > 0, " +GF", "")

        ReturnXFee = TWork

    End Function


    Public Function ReturnHandicap() As String

        ReturnHandicap = ""

        ' For sessions, an unconfirmed round-robin (status 0) gets a placeholder. Chip sessions
        ' call HandiInfo with False, and round-robin otherwise depends on TourRR.TScoringSystem.
        ' Other formats call HandiInfo with True.
        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 0 And Tour.Tstatus = 0 Then
                ReturnHandicap = "Handicap/Scoring system to be confirmed"
            ElseIf Tour.TRaceArr(3, 1) = 1 Then
                If Tour.TPassTable = 0 Then
                    ReturnHandicap = "Handicap: None selected"
                Else
                    ReturnHandicap = "Handicap: " & HandiInfo(0, False)
                End If
            Else
                If TourRR.TScoringSystem = 1 Then
                    ReturnHandicap = "Handicap/Scoring system: Points system / 8 Ball Average"
                Else
                    ReturnHandicap = "Handicap/Scoring system: TBD per Round"
                End If
            End If
        Else
            If Tour.TPassTable = 0 Then
                ReturnHandicap = "Handicap: None selected"
            Else
                ReturnHandicap = "Handicap: " & HandiInfo(0, True)
            End If
        End If

    End Function

    Public Function ReturnPrize() As String

        ReturnPrize = "" : Dim TWork As String = ""

        ' Round-robin and open sessions have no prize line and return "" at once.
        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 0 Then
                TWork = ""
                Return TWork
            ElseIf Tour.TRaceArr(3, 1) = 1 AndAlso Tour.TRaceArr(3, 2) = 0 Then
                TWork = ""
                Return TWork
            End If
        End If

        ' A manual payout takes priority and shows PayManData(0) as the winner amount. A free
        ' event shows only the added money, or nothing. Otherwise a percentage is shown, so 82.5
        ' with 50 added reads "82.5% of entry fee to prizes + 50.00 added!".
        If Tour.TpayManual = True Then
            TWork = "Winner: " & Format(Tour.PayManData(0), "0.00") & " (see Manager for detail)"
        ElseIf Tour.TentryFee = 0 Then
            If Tour.Tadded > 0 Then
                TWork = Trim(Format(Tour.Tadded, "####0.00")) & " in Prizes"
            Else
                TWork = ""
            End If
        Else
            ' TFree = 999 switches to the bar-matched pot wording and ignores Tadded.
            If Tour.TFree = 999 Then
                TWork = Format(Tour.TPercPrize, "###.#") & "% of entry fee to prizes + Bar matched pot!"
            Else
                TWork = Format(Tour.TPercPrize, "###.#") & "% of entry fee to prizes" & IIf(Tour.Tadded > 0, " + " & Trim(Format(Tour.Tadded, "####0.00")) & " added!", ".")
            End If
        End If

        Return TWork

    End Function

    Public Function ReturnBreak() As String

        ReturnBreak = ""

        ' Tweb serves as the contest name. The starting pot is shown only when positive.
        If Tour.BreakPool = 1 Then
            ReturnBreak = Tour.Tweb & ": Tickets " & Format(Tour.TBreakFee, "##0.00") & IIf(Tour.TBreakPOT > 0, " / Starting Pot: " & Format(Tour.TBreakPOT, "###0.00"), "")
        Else
            ReturnBreak = Tour.Tweb & " contest N/A"
        End If

    End Function

    Public Function ReturnCalc() As String

        ReturnCalc = ""
        ' Only Calcutta = 1 counts as enabled, and any other value gives N/A.
        If Tour.Calcutta = 1 Then ReturnCalc = MyAuction & ": YES" Else ReturnCalc = MyAuction & ": N/A"

    End Function

    Public Function ReturnEntry() As String

        ReturnEntry = ""

        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            ReturnEntry = "Register as many time as you want!"
        ElseIf Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
            ReturnEntry = "Maximum entries: " & Tour.Tmaxentry
        Else
            ' A doubles draw (TRanMan 4) also shows the pair count from Fix, so 33 entries shows
            ' 16 Doubles.
            ReturnEntry = "Maximum entries: " & Tour.Tmaxentry & IIf(Tour.Tteam = True, " Teams.", " Players" & IIf(Tour.TRanMan = 4, " (" & Fix(Tour.Tmaxentry / 2) & " Doubles)", "."))
        End If

    End Function

    ' Under Mono a dialog that disposes itself while its ShowDialog loop still runs leaves that loop running on a
    ' dead window, and the main window with it: the dialog is disposed once its loop has ended (no longer Modal).
    Public Sub DisposeLater(ByVal f As Form)
        ' The Windows Forms timer ticks on the UI thread, so it sees Modal change once ShowDialog
        ' returns. Each tick before that simply returns. Afterwards the timer is disposed before
        ' the form, so no further tick can touch the disposed dialog.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 1}
        AddHandler t.Tick, Sub()
                               If f.Modal Then Exit Sub
                               t.Dispose()
                               f.Dispose()
                           End Sub
        t.Start()
    End Sub

End Module
