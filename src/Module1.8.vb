' Builds the HTML information panel for the current tournament, plus a helper that cleans imported
' text. HTMLinfo reads the shared Tour, TourRR, MyHall, Pool and Newset state and several
' module-level flags. It writes one table into the shared HTMLmore string and also sets VarStat
' and QAtested as side effects. The tournament section depends on Tour.Tsingle: the value 5 takes
' the session/round-robin path, and every other value takes the elimination path. Both paths then
' share the same footer of rules, venue, contact, upload stamp and director comments.
' cleanImportStr reduces a string to letters, digits, hyphens and single spaces.
#Region "Imports"

Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports QRCoder


#End Region

Partial Module Module1

#Region "Report variable"
#End Region


#Region "Type Records Global Variables"

    'Base Type Records


#End Region


    ''' <summary>
    ''' Single5Longname is used as the title row only when Tour.Tsingle is 5; the other formats take
    ''' the title from Tour.Tname.
    ''' </summary>
    Public Sub HTMLinfo(Optional Single5Longname As String = "")
        ' Any runtime error jumps to L1, which reports it and resumes at the next statement. A
        ' failing row is therefore skipped and the rest of the table is still built.
        On Error GoTo L1
        ' HTMLmore is cleared first because every later step appends to it.
        HTMLmore = ""
        Dim STemp1 As String = ""
        '           1      2        3            4           5
        Dim PRD(5), PRF(5) As String
        ' Each PRD/PRF pair wraps one line of text in its own table row. Index 1 gives the largest
        ' span tag and index 4 the smallest; indexes 0 and 5 are never filled.
        PRD(1) = "<TR><TD><spanl>"
        PRD(2) = "<TR><TD><spanm>"
        PRD(3) = "<TR><TD><spans>"
        PRD(4) = "<TR><TD><spanxs>"
        'Only 4 font sections, dimension is 5
        PRF(1) = "</spanl></TD></TR>"
        PRF(2) = "</spanm></TD></TR>"
        PRF(3) = "</spans></TD></TR>"
        PRF(4) = "</spanxs></TD></TR>"
        Dim GameStr As String = Pool.ReturnGame
        Dim Ppref As String = ""
        ' The team tests come first, so a team event never gets the plain men/women wording. If
        ' Tteam is set while both TMen and Twomen are off, Ppref stays empty.
        If Tour.TMen And Tour.Twomen And Tour.Tteam Then
            Ppref = "Open to all Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen And Not Tour.Twomen And Tour.Tteam Then
            Ppref = "Open To Male Team (" & Tour.TteamOf & ") / "
        ElseIf Not Tour.TMen And Tour.Twomen And Tour.Tteam Then
            Ppref = "Open To Female Team (" & Tour.TteamOf & ") / "

        ElseIf Tour.TMen And Tour.Twomen Then
            Ppref = "Open To Men & Women / "
        ElseIf Tour.TMen And Not Tour.Twomen Then
            Ppref = "Open To Men / "
        ElseIf Not Tour.TMen And Tour.Twomen Then
            Ppref = "Open To Women / "
        End If
        ' The pro/amateur text is appended after the " / " already in Ppref. For example, TMen and
        ' Twomen on, Tteam off and only Tpro on gives "Open To Men & Women / Pro". If neither pro
        ' nor amateur is set, the trailing " / " is left as it is.
        If Tour.Tpro And Tour.Tamateur Then
            Ppref = Ppref & "Pro & Amateur"
        ElseIf Tour.Tpro And Not Tour.Tamateur Then
            Ppref = Ppref & "Pro"
        ElseIf Not Tour.Tpro And Tour.Tamateur Then
            Ppref = Ppref & "Amateur"
        End If

        ' The table opens here and is closed by "</TABLE>" at the end. Every row added in between
        ' must go through a PRD/PRF pair.
        HTMLmore = "<TABLE align='left' BORDER=0 FONTSIZE=2 CELLPADDING=2><TR>"

        ' Tsingle = 5 selects the session/round-robin layout. Every other Tsingle value uses the
        ' dated elimination layout in the Else branch.
        If Tour.Tsingle = 5 Then
            HTMLmore = HTMLmore & PRD(1) & Single5Longname & PRF(1) 'Name (limited to 40)
            If Trim(Mid(Tour.TtimeOption, 1, 50)) <> "" Then
                HTMLmore = HTMLmore & PRD(2) & Trim(Mid(Tour.TtimeOption, 1, 50)) & PRF(2) 'Additional label
            End If
            ' STemp1 is still empty at this point, so this announcement row is always blank.
            HTMLmore = HTMLmore & PRD(3) & STemp1 & PRF(3)     'Reserved for announcements
            'Website section
            If UploadFromIFrame Then  'Use WebSite Commands
                ' TRaceArr(3,1) = 1 marks a session event and selects the session wording. Any
                ' other value uses the ROUND-ROBIN wording, which includes RoundInPlay.
                If Tour.TRaceArr(3, 1) = 1 Then  'Round-Robin Event
                    ' WebStat 2, or any value not listed, leaves VarStat unchanged. VarStat also
                    ' keeps its earlier value when UploadFromIFrame is off, so the status row can
                    ' show older text.
                    Select Case WebStat
                        Case 0
                            VarStat = "Session status: In planning"

                        Case 1
                            VarStat = "Session status: In planning" '1 should never happen, we are taking a short-round-robin instead

                        Case 3
                            VarStat = "Session In Progress /  Registration closed"

                        Case 4
                            VarStat = "Session Completed"

                        Case 5
                            VarStat = "Session Cancelled"

                        Case 6
                            VarStat = "Session Deleted"

                    End Select
                Else  'Regular Round-Robin
                    Select Case WebStat
                        Case 0
                            VarStat = "ROUND-ROBIN status: Newly planned / Now accepting registration!"

                        Case 1
                            VarStat = "ROUND-ROBIN status: Fully booked. " & CountReg & " confirmed registration(s)"

                        Case 3
                            VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " In Progress /  Registration closed"

                        Case 4
                            VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " Completed"

                        Case 5
                            VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " Cancelled"

                        Case 6
                            VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " Deleted"

                    End Select
                End If
            End If
            ' The status row is written whether or not VarStat was updated above.
            HTMLmore = HTMLmore & PRD(3) & VarStat & PRF(3)

            ' For sessions, a non-zero TRaceArr(3,2) names a chip session. TRaceArr(3,9) = 1 adds
            ' the "2.0" label; otherwise the session is shown as open.
            If Tour.TRaceArr(3, 1) = 1 Then  'Round-Robin Event
                If Tour.TRaceArr(3, 2) <> 0 Then
                    If Tour.TRaceArr(3, 9) = 1 Then
                        STemp1 = GameStr & " / " & ChipNameC & " 2.0 SESSION "
                    Else
                        STemp1 = GameStr & " / " & ChipNameC & " SESSION "
                    End If
                Else
                    STemp1 = GameStr & " / OPEN SESSION "
                End If
            Else
                STemp1 = GameStr & " / ROUND-ROBIN "
            End If
            ' The handicap label is added only when Tstatus > 0. TScoringSystem = 1 takes
            ' precedence over TPassTable, and a negative TPassTable adds nothing.
            If Tour.Tstatus > 0 Then
                If TourRR.TScoringSystem = 1 Then
                    STemp1 = STemp1 & " / POINTS-AVG Handicap"
                ElseIf Tour.TPassTable = 0 Then
                    STemp1 = STemp1 & " / No Handicap"
                ElseIf Tour.TPassTable > 0 Then
                    STemp1 = STemp1 & " / " & HandiInfo(0, True)
                End If
            End If

            HTMLmore = HTMLmore & PRD(3) & STemp1 & PRF(3)  'Event Detail
            HTMLmore = HTMLmore & PRD(3) & Ppref & PRF(3)    'Type of Game
            HTMLmore = HTMLmore & PRD(3) & ReturnStartPosition() & PRF(3)
            If Tour.TRaceArr(3, 1) = 1 Then  'Round-Robin Event'Show GreenFee & Etc!
                ' Session fees are shown per event. The green fee is added only when it is
                ' positive. The "###0.00" format always gives two decimals, so 12.5 shows as
                ' "12.50".
                HTMLmore = HTMLmore & PRD(3) & IIf(Tour.TentryFee = 0, "No Entry Fee", "Entry Fee: " & Format(Tour.TentryFee, "###0.00")) & IIf(Tour.TgreenFee > 0, " - Green Fee: : " & Format(Tour.TgreenFee, "###0.00"), "") & PRF(3)
                If (Tour.Tpro And Tour.TProFee > 0) Or (Tour.TlastUpload = 1) Then
                    HTMLmore = HTMLmore & PRD(3) & IIf(Tour.Tpro And Tour.TProFee > 0, "Skill " & Trim(WRating(Tour.TProCutOut)) & " and up add " & Format(Tour.TProFee, "###0.00"), "") & IIf(Tour.TlastUpload = 1, " - Male player add " & Format(Tour.TProFee, "###0.00"), "") & PRF(3)
                End If
                ' Buy-back text appears only when Tour.Flow reaches MinBuyBack. The wording comes
                ' from TRaceArr(3,16): 0 gives the 50% option, with rounding chosen by
                ' Newset.ShortVar(19), and 1 gives the single final chip.
                If Tour.Flow >= MinBuyBack Then
                    ' A TRaceArr(3,16) value other than 0 or 1 adds no buy-back row, even though
                    ' Flow qualifies.
                    If Tour.TRaceArr(3, 16) = 0 Then
                        HTMLmore = HTMLmore & PRD(3) & "Buy-Back option: 50% more CHIP " & IIf(Newset.ShortVar(19) = 1, "(Rd-Up)", "(Rd-Down)") & " at elimination: " & DolSign & Format(Tour.Flow, "0.00") & PRF(3)
                    ElseIf Tour.TRaceArr(3, 16) = 1 Then
                        HTMLmore = HTMLmore & PRD(3) & "Buy-Back option: 1 final Do-or-Die CHIP at elimination: " & DolSign & Format(Tour.Flow, "0.00") & PRF(3)
                    End If
                Else
                    HTMLmore = HTMLmore & PRD(3) & "Buy-Back option: NONE" & PRF(3)
                End If

                ' Prizes are listed only for chip sessions. Pool.ShowPay is called only after the
                ' session has started (Tstatus > 0).
                If Tour.TRaceArr(3, 2) <> 0 Then
                    If Tour.Tstatus > 0 Then
                        HTMLmore = HTMLmore & PRD(3) & "PRIZES: " & Pool.ShowPay(True) & PRF(3)
                    Else
                        HTMLmore = HTMLmore & PRD(3) & "PRIZES: CHIP SESSION NOT YET STARTED" & PRF(3)
                    End If
                End If
            Else
                'Round robin, cost is PER MATCH
                HTMLmore = HTMLmore & PRD(3) & IIf(Tour.TentryFee = 0, "No Entry Fee", "Entry Fee per MATCH: " & Format(Tour.TentryFee, "###0.00")) & IIf(Tour.TgreenFee > 0, " - Green Fee per MATCH: : " & Format(Tour.TgreenFee, "###0.00"), "") & PRF(3)
                If (Tour.Tpro And Tour.TProFee > 0) Or (Tour.TlastUpload = 1) Then 'Show ProPrice only in Pro games
                    HTMLmore = HTMLmore & PRD(3) & IIf(Tour.Tpro And Tour.TProFee > 0, "Skill " & Trim(WRating(Tour.TProCutOut)) & " and up add " & Format(Tour.TProFee, "###0.00") & " per MATCH", "") & IIf(Tour.TlastUpload = 1, " - Male player add " & Format(Tour.TProFee, "###0.00") & " per MATCH", "") & PRF(3)
                End If
            End If
            ' The empty row separates the event details from the rules that follow.
            HTMLmore = HTMLmore & PRD(3) & PRF(3) 'End of tournament
        Else
            HTMLmore = HTMLmore & PRD(1) & "Tournament: " & Trim(Tour.Tname) & PRF(1)   'Name (limited to 40)
            If Trim(Mid(Tour.TtimeOption, 1, 50)) <> "" Then
                HTMLmore = HTMLmore & PRD(2) & Trim(Mid(Tour.TtimeOption, 1, 50)) & PRF(2) 'Additional label
            End If
            HTMLmore = HTMLmore & PRD(3) & STemp1 & PRF(3)     'Reserved for announcements
            Dim std As String = ""
            std = MakeDate(Tour.EventDate, False, False, False)
            ' The date string from MakeDate is read by position. Characters 0–1 give the day
            ' shown, 2–3 select the MonthID entry, and 4–5 are added to 2000. For example,
            ' "150324" becomes MonthID(3) & " 15/2024". At least six characters are needed, or
            ' Substring throws and the error handler skips this row.
            std = MonthID(Val(std.Substring(2, 2))) & " " & Val(std.Substring(0, 2)) & "/" & 2000 + Val(std.Substring(4, 2))
            ' EventDate is mapped onto indexes 1 to 7 for WeekDN. For example, EventDate 9 gives
            ' ((9 - 2) Mod 7) + 1 = 1.
            HTMLmore = HTMLmore & PRD(3) & "Starts: " & WeekDN(((Tour.EventDate - 2) Mod 7) + 1) & " " & std & " @ " & Tour.TDrawTime & "." & PRF(3)
            ' Here only WebStat values 0, 1, 3 and 4 update VarStat; any other value keeps the
            ' previous text.
            If WebStat = 0 Then
                ' When TRanMan is 4, the player limit is also shown as doubles. For example,
                ' Tmaxentry 32 adds " (16 Doubles)".
                VarStat = "Now accepting registration!  Register early, entries limited to " & Tour.Tmaxentry & IIf(Tour.Tteam, " Teams.", " Players" & IIf(Tour.TRanMan = 4, " (" & Tour.Tmaxentry / 2 & " Doubles)", "."))
            ElseIf WebStat = 1 Then
                VarStat = "Tournament status: Fully booked (" & Tour.Tmaxentry & ").  See ""Roster"" for detail."
            ElseIf WebStat = 3 Then
                VarStat = "Tournament status: Registration closed / Tournament in progress."
            ElseIf WebStat = 4 Then
                VarStat = "Tournament status: Completed"
            End If

            HTMLmore = HTMLmore & PRD(3) & VarStat & PRF(3)

            Select Case Tour.Tsingle
                Case 1
                    STemp1 = GameStr & " / Single Elimination"

                Case 2
                    STemp1 = GameStr & " / Double elimination"

                Case 3
                    STemp1 = GameStr & " / Mixed Knockout"

                Case 4
                    STemp1 = GameStr & " / " & ModName & " Elimination"

                Case 5
                    STemp1 = GameStr & " / Round-Robin"

            End Select
            If Tour.TPassTable = 0 Then
                STemp1 = STemp1 & "" 'reserve for future handicap system
            ElseIf Tour.TPassTable > 0 Then     'Replaced Singles/Vari with Fast/ICLike
                STemp1 = STemp1 & " / " & HandiInfo(0, True)
            End If
            HTMLmore = HTMLmore & PRD(3) & STemp1 & PRF(3)
            HTMLmore = HTMLmore & PRD(3) & Ppref & PRF(3)    'Type of Game
            HTMLmore = HTMLmore & PRD(3) & ReturnStartPosition() & PRF(3)
            ' The buy-back cost is not shown for Tsingle = 1 (single elimination), even when Flow
            ' meets MinBuyBack.
            If Tour.Tsingle > 1 And Tour.Flow >= MinBuyBack Then  'First BuyBackFL and more.
                HTMLmore = HTMLmore & PRD(3) & "Buy-Back cost after 1st elimination: " & DolSign & Format(Tour.Flow, "0.00") & PRF(3)
            End If
            HTMLmore = HTMLmore & PRD(3) & IIf(Tour.TentryFee = 0, "No Entry Fee", "Entry: " & Format(Tour.TentryFee, "###0.00")) & IIf(Tour.TgreenFee > 0, " - Green: " & Format(Tour.TgreenFee, "###0.00"), "") & PRF(3) 'Green Move
            If (Tour.Tpro And Tour.TProFee > 0) Or (Tour.TlastUpload = 1) Then
                HTMLmore = HTMLmore & PRD(3) & IIf(Tour.Tpro And Tour.TProFee > 0, "Skill " & Trim(WRating(Tour.TProCutOut)) & " and up add " & Format(Tour.TProFee, "###0.00"), "") & IIf(Tour.TlastUpload = 1, " - Male player add " & Format(Tour.TProFee, "###0.00"), "") & PRF(3)
            End If
            ' A manual payout shows only the winner amount, PayManData(0), instead of the
            ' percentage wording.
            If Tour.TpayManual Then
                HTMLmore = HTMLmore & PRD(3) & "Winner: " & Format(Tour.PayManData(0), "0.00") & " (see Manager for detail)" & PRF(3) 'Add to prize fund
            Else
                If Tour.TentryFee = 0 Then
                    If Tour.Tadded > 0 Then
                        HTMLmore = HTMLmore & PRD(3) & Trim(Format(Tour.Tadded, "####0.00")) & " in Prizes" & PRF(3) 'Add to prize fund
                    End If
                Else
                    ' TFree = 999 switches to the bar-matched-pot wording, and Tadded is then not
                    ' shown.
                    If Tour.TFree = 999 Then
                        HTMLmore = HTMLmore & PRD(3) & Format(Tour.TPercPrize, "###.#") & "% of entry fee to prizes + Bar matched pot!" & PRF(3)
                    Else
                        HTMLmore = HTMLmore & PRD(3) & Format(Tour.TPercPrize, "###.#") & "% of entry fee to prizes" & IIf(Tour.Tadded > 0, " + " & Trim(Format(Tour.Tadded, "####0.00")) & " added!", ".") & PRF(3) 'Add to prize fund
                    End If

                End If
            End If

            ' Tour.Tweb is used as the label of the side contest. Its ticket and starting-pot
            ' figures are shown only when BreakPool is 1; the auction line always follows.
            If Tour.BreakPool = 1 Then
                STemp1 = Tour.Tweb & ": Tickets " & Format(Tour.TBreakFee, "##0.00") & IIf(Tour.TBreakPOT > 0, " / Starting Pot: " & Format(Tour.TBreakPOT, "###0.00"), "")
            Else
                STemp1 = Tour.Tweb & " contest N/A"
            End If
            If Tour.Calcutta = 1 Then
                STemp1 = STemp1 & " / " & MyAuction & ": YES."
            Else
                STemp1 = STemp1 & " / " & MyAuction & ": N/A"
            End If

            HTMLmore = HTMLmore & PRD(3) & STemp1 & PRF(3)

            HTMLmore = HTMLmore & PRD(3) & PRF(3) 'End of rules
        End If
        ' Only non-blank entries among rule slots 1 to 5 become rows.
        For S As Integer = 1 To 5
            If Trim(Tour.Trules(S)) <> "" Then HTMLmore = HTMLmore & PRD(4) & Trim(Tour.Trules(S)) & PRF(4)
        Next S
        HTMLmore = HTMLmore & PRD(4) & "____________________________________________________________" & PRF(4)
        ' With TupResults set, the location comes from fixed 40-character slices of TgamingStamp
        ' starting at characters 13, 53 and 93. Otherwise the hall's stored address is used.
        If Tour.TupResults Then
            HTMLmore = HTMLmore & PRD(3) & "Organized by: " & Trim(MyHall.Hall) & PRF(3)
            HTMLmore = HTMLmore & PRD(3) & "Event Location: " & Mid(Tour.TgamingStamp, 13, 40) & PRF(3)
            HTMLmore = HTMLmore & PRD(3) & Mid(Tour.TgamingStamp, 53, 40) & PRF(3)
            HTMLmore = HTMLmore & PRD(3) & Mid(Tour.TgamingStamp, 93, 40) & PRF(3)
        Else
            ' The postal code and its comma are left out when HPostal is blank; every other
            ' address part is always included.
            HTMLmore = HTMLmore & PRD(4) & Trim(MyHall.Hall) & ", " & Trim(MyHall.HStreet) & ", " & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & IIf(Trim(MyHall.HPostal) = "", "", ", " & Trim(MyHall.HPostal)) & ", " & Trim(MyHall.Hcountry) & PRF(4) 'Name (limited to 40)
        End If

        HTMLmore = HTMLmore & PRD(4) & "Inquiry: " & Trim(MyHall.Inquiry) & " " & Trim(MyHall.HAreaCode) & " " & MyHall.Hnumber & IIf(Trim(MyHall.Hextension) <> "", " Ext: " & Trim(MyHall.Hextension), "") & PRF(4)
        STemp1 = ""
        ' If there is no email but there is a web address, the row starts with " Web:". If both
        ' are blank, an empty row is still added.
        If Trim(MyHall.Hemail) <> "" Then STemp1 = "Email: " & Trim(MyHall.Hemail)
        If Trim(MyHall.HWeb) <> "" Then STemp1 = STemp1 & " Web: " & Trim(MyHall.HWeb)
        HTMLmore = HTMLmore & PRD(4) & STemp1 & PRF(4)
        HTMLmore = HTMLmore & PRD(4) & PRF(4)
        If Trim(MyHall.Hline1) <> "" Then HTMLmore = HTMLmore & PRD(4) & "-" & Trim(MyHall.Hline1) & PRF(4)
        If Trim(MyHall.Hline2) <> "" Then HTMLmore = HTMLmore & PRD(4) & "-" & Trim(MyHall.Hline2) & PRF(4)
        If Trim(MyHall.Hline3) <> "" Then HTMLmore = HTMLmore & PRD(4) & "-" & Trim(MyHall.Hline3) & PRF(4)
        If Trim(MyHall.Hline4) <> "" Then HTMLmore = HTMLmore & PRD(4) & "-" & Trim(MyHall.Hline4) & PRF(4)
        ' QAtested is a shared value refreshed here from Pool.TestedOk on every call, before the
        ' upload stamp uses it.
        QAtested = Pool.TestedOk
        ' The stamp ends with TRaceArr(3,17) in SMSA mode or TRaceArr(5,3) in SMSF mode, as chosen
        ' by MySMSadvanced.
        If MySMSadvanced Then
            HTMLmore = HTMLmore & PRD(4) & "(Uploaded with Seldato-Pro V" & strIPVersion & PostStripVersion & "/QA" & QAtested & " SMSA:" & Tour.TRaceArr(3, 17) & ")" & PRF(4)
        Else
            HTMLmore = HTMLmore & PRD(4) & "(Uploaded with Seldato-Pro V" & strIPVersion & PostStripVersion & "/QA" & QAtested & " SMSF:" & Tour.TRaceArr(5, 3) & ")" & PRF(4)
        End If
        HTMLmore = HTMLmore & PRD(4) & "____________________________________________________________" & PRF(4)
        HTMLmore = HTMLmore & PRD(3) & "TOURNAMENT DIRECTOR'S COMMENTS AND SUMMARY" & PRF(3)
        ' The first 30 characters of Torganisation are skipped. CRLF pairs in the rest become
        ' "</br>" so the director's line breaks show in the HTML.
        HTMLmore = HTMLmore & PRD(4) & Trim(Mid(Tour.Torganisation, 31)).Replace(vbCrLf, "</br>") & PRF(4)
        HTMLmore = HTMLmore & PRD(4) & "____________________________________________________________" & PRF(4)
        HTMLmore = HTMLmore & "</TABLE>"
        ' Exit Sub stops a successful run from falling into the error handler.
        Exit Sub
' The error is reported with this method's name, and Resume Next continues the build after the
' failing statement.
L1:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub
    ''' <summary>
    ''' Returns the input trimmed, with null characters removed, with the bracketed text cut out,
    ''' and with any character other than a letter, digit, space or hyphen turned into a space.
    ''' </summary>
    Private Function cleanImportStr(ByVal StripMe As String) As String
        Dim NT As String = ""
        ' The greedy ".*" removes everything from the first "(" to the last ")". For example, "Ann
        ' (A) Lee (B)" becomes "Ann ".
        Dim ARe As Regex = New Regex("\(.*\)")
        StripMe = Trim(StripMe)
        StripMe = StripMe.Replace(vbNullChar, "")
        ' The regex runs only if a parenthesis is present. With only "(" or only ")", it finds no
        ' match and nothing is removed here; the stray bracket becomes a space in the next step.
        If InStr(StripMe, "(") Or InStr(StripMe, ")") Then
            NT = ""
            StripMe = ARe.Replace(StripMe, NT)
        End If
        NT = " "
        ' The hyphen at the end of the class is literal, so hyphens survive. For example, "O'Neil,
        ' J." becomes "O Neil  J ".
        ARe = New Regex("[^a-zA-Z0-9 -]")
        StripMe = ARe.Replace(StripMe, NT)
        ' Runs of spaces collapse to one, so the example becomes "O Neil J ". A leading or
        ' trailing space may remain because there is no final trim.
        StripMe = Regex.Replace(StripMe, " {2,}", " ")
        Return StripMe
    End Function


End Module
