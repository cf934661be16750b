Imports WeldeRa.Module1
Imports QRCoder
Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the name/value fields for publishing the tournament into myNameValueCollection.
    ''' It returns "" when the fields are built and "ERROR" when the bracket build or the
    ''' handshake fails, so callers must check for "ERROR" before sending anything.
    ''' </summary>
    Public Function Mquery() As String
        ' Any runtime error from here on is logged by ErrorNotice and execution resumes at the
        ' next statement. A failed step can therefore leave a field empty or stale and the
        ' function still returns "".
        On Error GoTo err1
        Dim SAVETID As String
        Dim WhiteSPace As String
        Dim SqPLayer As Integer
        Dim gameTF, EventDateTTime, ExTime, EventDetail, EventMore, ArrangeIt As String
        Dim Eevent As Long
        Dim LL, ii As Integer
        Dim session As Short
        Dim Twhen, WHAT, Twhat, GAME, Aformat, Twebhead, Tstatus, GRadius As String
        Dim Tmemo(), WCompiled, TNotice, SpectEntry As String
        Dim WPre, TourNeyList As String
        Dim NumUsers As Short

        '============================= Uploading Event ==============
        '  Here we upload the all the module1.tour to one sever page and the "Register/Pay Page" to ANOTHER.
        'Let's load the .tour info
        NumUsers = SignUpCount() 'Let's pickup the number of REGISTERED PLAYERS

        ' TRaceArr(3, 1) selects the kind of Tsingle = 5 event: 0 is a round-robin and 1 is a
        ' chip race. Every later Tsingle = 5 branch relies on the same split.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then 'This is multiple events tourney (RR1)
            ' On an iFrame upload, WebStat is taken as already set and only the status text is
            ' derived from it. A WebStat this Select does not list leaves VarStat as it was.
            If Not UploadFromIFrame Then
                Dim j As Short : j = 0 'j will have what stage the current round is at.  j=0 means either round-robin has not start yet or in progress (or completed but ONLY has 1 round in a tourney).
                j = Pool.RTroundStatus(RoundInPlay, False)
                Dim LastComplete As Short : LastComplete = Pool.RTlastCompletedRound() 'This line will have the last round that has fully completed
                Dim LastCR As Short : LastCR = Pool.LastRobinRoundWithSomeCompleted()

                ' The branches are tested in order and the first match wins, so the
                ' not-started checks on j and Tstatus take priority over the round checks. If
                ' no branch matches, WebStat and VarStat keep whatever they held before.
                If j = 0 And Tour.Tstatus = 0 And (NumUsers < Tour.Tmaxentry) Then
                    WebStat = 0
                    VarStat = "ROUND-ROBIN status: Newly planned / Accepting registration! (" & NumUsers & " of " & Tour.Tmaxentry & " booked)"
                ElseIf j = 0 And Tour.Tstatus = 0 And (NumUsers >= Tour.Tmaxentry) Then
                    VarStat = "ROUND-ROBIN status: Fully booked. " & CStr(NumUsers) & " confirmed registration(s)"
                    WebStat = 1
                ElseIf j = 0 And Tour.Tstatus = 1 And (NumUsers >= Tour.Tmaxentry) Then
                    VarStat = "ROUND-ROBIN status: Round not yet started."
                    WebStat = 1
                ElseIf LastCR > 1 And (LastComplete < RoundInPlay) Then
                    VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " In Progress /  Registration closed"
                    WebStat = 3

                ElseIf LastCR <= 1 And (RoundInPlay > LastComplete) Then
                    VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " In Progress /  Late-Entry; contact Manager."
                    WebStat = 3
                ElseIf LastCR <= 1 And RoundInPlay = LastComplete Then
                    WebStat = 4
                    VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " Completed /  Late-Entry, contact Manager."
                ElseIf RoundInPlay <= LastComplete Then
                    WebStat = 4
                    VarStat = "ROUND-ROBIN Round # " & RoundInPlay & " Completed"
                End If
            Else       'This block is done when Uploading from the iFrame
                Select Case WebStat
                    Case 0
                        VarStat = "ROUND-ROBIN status: Newly planned / Now accepting registration!"
                    Case 1
                        VarStat = "ROUND-ROBIN status: Fully booked. " & CStr(NumUsers) & " confirmed registration(s)"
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

        ElseIf Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then 'This is CHIP Race
            If Not UploadFromIFrame Then
                If Tour.Tstatus = 0 Then
                    WebStat = 0
                    VarStat = Single5Name & ": In planning."
                ElseIf Tour.Tstatus = 1 Then
                    VarStat = Single5Name & ": In progress."
                    WebStat = 3
                ElseIf Tour.Tstatus = 2 Then
                    WebStat = 4
                    VarStat = Single5Name & ": Completed."
                End If
            Else
                Select Case WebStat
                    Case 0
                        VarStat = Single5Name & ": In planning."
                    Case 3
                        VarStat = Single5Name & ": In progress."
                    Case 4
                        VarStat = Single5Name & ": Completed."
                    Case 5
                        VarStat = Single5Name & ": Cancelled"
                    Case 6
                        VarStat = Single5Name & ": Deleted"
                End Select
            End If


        Else       'Any other Tourney type
            If Not UploadFromIFrame Then
                If Tour.Tstatus = 0 And (NumUsers < Tour.Tmaxentry) Then
                    WebStat = 0
                    VarStat = "Tournament status: Newly planned / Now accepting registration!"
                ElseIf Tour.Tstatus = 0 And (NumUsers >= Tour.Tmaxentry) Then
                    VarStat = "Tournament status: Fully booked. " & CStr(NumUsers) & " confirmed registration(s)"
                    WebStat = 1
                ElseIf Tour.Tstatus = 1 Then
                    VarStat = "Tournament status: Registration closed / Tournament in progress."
                    WebStat = 3
                ElseIf Tour.Tstatus = 2 Then
                    WebStat = 4
                    VarStat = "Tournament status: Completed, see results below."
                End If
            Else
                Select Case WebStat
                    Case 0
                        VarStat = "Tournament status: Newly planned / Now accepting registration!"
                    Case 1
                        VarStat = "Tournament status: Fully booked. " & CStr(NumUsers) & " confirmed registration(s)"
                    Case 3
                        VarStat = "Tournament status: Registration closed / Tournament in progress."
                    Case 4
                        VarStat = "Tournament status: Completed, see results below."
                    Case 5
                        VarStat = "Tournament Cancelled"
                    Case 6
                        VarStat = "Tournament Deleted"
                End Select
            End If
        End If

        'We need to upload 3 separate files to the server:  .TOUR, ".POOL" AND PageLink (Register page)

        'Here we create the data files for the game type and mode etc. that the web page can read.
        gameTF = ""
        ' Only TGameType 1 to 4 give a name. Type 4 uses the free-text TGameSType, and any
        ' other value leaves gameTF empty.
        If Tour.TGameType = 1 Then
            gameTF = "9 Ball"
        ElseIf Tour.TGameType = 3 Then
            gameTF = "8 Ball"
        ElseIf Tour.TGameType = 2 Then
            gameTF = "10 Ball"
        ElseIf Tour.TGameType = 4 Then
            gameTF = Trim(Tour.TGameSType)
        End If

        If Tour.TRanMan = 4 Then gameTF = gameTF & " " & DoubleID
        'how about being open to men / women / Pro or Am?
        Dim gender As String : gender = ""

        ' The team combinations must be tested before the plain men/women ones, because they
        ' share the same TMen/Twomen flags. If neither gender flag is set, gender stays "" and
        ' only the Pro/Am text follows.
        If Tour.TMen And Tour.Twomen And Tour.Tteam Then
            gender = "Open to all Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen And Not Tour.Twomen And Tour.Tteam Then
            gender = "Open to Male Team (" & Tour.TteamOf & ") / "
        ElseIf Not Tour.TMen And Tour.Twomen And Tour.Tteam Then
            gender = "Open to Female Team (" & Tour.TteamOf & ") / "
        ElseIf Tour.TMen And Tour.Twomen Then
            gender = "Open to Men & Women / "
        ElseIf Tour.TMen And Not Tour.Twomen Then
            gender = "Open to Men / "
        ElseIf Not Tour.TMen And Tour.Twomen Then
            gender = "Open to Women / "
        End If
        If Tour.Tpro And Tour.Tamateur Then
            gender = gender & "Pro & Am."
        ElseIf Tour.Tpro And Not Tour.Tamateur Then
            gender = gender & "Pro"
        ElseIf Not Tour.Tpro And Tour.Tamateur Then
            gender = gender & "Amateur"
        End If

        'M/D/Y
        TourNeyList = ""
        EventDateTTime = ""

        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 0 Then   'This is a Round-Robin.  We DON'T HAVE A SPECIFIC EVENT (m/d) AND NO REGISTER PAGE.  WE DO HAVE A TIME
                If Tour.Tstatus = 0 Then

                    EventDateTTime = MakeDate(Tour.EventDate, False, False, False) 'This is the First Round Date. Get the date.
                    ' The date string from MakeDate is read as day in characters 0-1, month in
                    ' 2-3 and a two-digit year in 4-5, with the year taken as 2000 plus those
                    ' digits. A string shorter than six characters makes Substring fail.
                    EventDateTTime = MonthID(Val(EventDateTTime.Substring(2, 2))) & " " & Val(EventDateTTime.Substring(0, 2)) & "/" & CStr(2000 + Val(EventDateTTime.Substring(4, 2)))
                    ' The weekday index is ((EventDate - 2) Mod 7) + 1, which stays in 1 to 7
                    ' while EventDate is at least 2. For example, EventDate 9 gives (7 Mod 7)
                    ' + 1 = 1.
                    EventDateTTime = WeekDN(CInt((Tour.EventDate - 2) Mod 7) + 1) & " " & EventDateTTime & " / " & "Start time: " & Tour.TDrawTime

                    ' This is EventDate whole days converted to seconds, plus a fixed offset.
                    ' For example, EventDate 10 gives 10 * 86400 + 946684800 = 947548800.
                    Eevent = Tour.EventDate * 24 * 60 * 60 + 946684800 'This is the EventDate marked as a number to be drawn.
                    TourNeyList = Eevent.ToString

                Else 'Start of the Finals (Tour.Tsingle = 7) so we put the Bracket link here
                    EventDateTTime = "SEE BRACKET FOR SCHEDULE"
                    'Line below Eevent gives the number of the tournament not just (EventDate * seconds per day....
                    Eevent = Tour.EventDate * 24 * 60 * 60 + 946684800 + RoundInPlay
                    TourNeyList = Eevent.ToString
                End If
            ElseIf Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then 'CHIP Race goes here
                EventDateTTime = "SEE MANAGER FOR SCHEDULE"
                Eevent = Tour.EventDate * 24 * 60 * 60 + 946684800 + RoundInPlay
                TourNeyList = Eevent.ToString

            ElseIf Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) <> 0 Then 'Open Chip Race format
                EventDateTTime = MakeDate(Tour.EventDate, False, False, False)
                EventDateTTime = MonthID(Val(EventDateTTime.Substring(2, 2))) & " " & Val(EventDateTTime.Substring(0, 2)) & "/" & CStr(2000 + Val(EventDateTTime.Substring(4, 2)))
                EventDateTTime = WeekDN(CInt((Tour.EventDate - 2) Mod 7) + 1) & " " & EventDateTTime & " / " & "Start time: " & Tour.TDrawTime
                Eevent = Tour.EventDate * 24 * 60 * 60 + 946684800 'This is the EventDate marked as a number to be drawn.
                TourNeyList = Eevent.ToString
            End If
        Else
            EventDateTTime = MakeDate(Tour.EventDate, False, False, False) 'This is the First Round(or a single elim or Race).  Get the date.
            EventDateTTime = MonthID(Val(EventDateTTime.Substring(2, 2))) & " " & Val(EventDateTTime.Substring(0, 2)) & "/" & CStr(2000 + Val(EventDateTTime.Substring(4, 2)))
            EventDateTTime = WeekDN(CInt((Tour.EventDate - 2) Mod 7) + 1) & " " & EventDateTTime & " / " & "Start time: " & Tour.TDrawTime
            Eevent = Tour.EventDate * 24 * 60 * 60 + 946684800
            TourNeyList = Eevent.ToString
        End If

        Select Case Tour.Tsingle
            Case 1
                Aformat = "Format: " & gameTF & " / " & "Single elimination"

            Case 5
                If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
                    Aformat = "Format: " & gameTF & " / " & "Open Session"
                ElseIf Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) <> 0 Then
                    If Tour.TRaceArr(3, 9) = 1 Then
                        Aformat = "Format: " & gameTF & " / " & ChipName & " 2.0 Challenge"
                    Else
                        Aformat = "Format: " & gameTF & " / " & ChipName & " Challenge"
                    End If
                Else
                    Aformat = "Format: " & gameTF & " / " & "Round-Robin"
                End If
            Case 4
                WhiteSPace = ""
                ' Only TDefinition(6) values 1 to 4 add a suffix. Any other value gives the
                ' bare ModName, and TDefinition(7) = 1 appends " Extended".
                Select Case Tour.TDefinition(6)
                    Case 1
                        WhiteSPace = "/16L"
                    Case 2
                        WhiteSPace = "/8L"
                    Case 3
                        WhiteSPace = "/4L"
                    Case 4
                        WhiteSPace = "/2L"
                End Select
                Aformat = "Format: " & gameTF & " / " & ModName & WhiteSPace & IIf(Tour.TDefinition(7) = 1, " Extended", "")
            Case Else
                ' Any non-zero TknockOut marks the format as Mixed-Knockout instead of Double
                ' elimination.
                If Tour.TknockOut <> 0 Then
                    Aformat = "Format: " & gameTF & " / " & "Mixed-Knockout"
                Else
                    Aformat = "Format: " & gameTF & " / " & "Double elimination"
                End If

        End Select

        'we total the total entry fees and the additional greenfees
        Dim PayTotal, FeeTotal, Uploadproecharge, Tgreen As String
        Tgreen = Format(Tour.TgreenFee, "###0.00")
        ' The pro add-on text appears only when pro entries are allowed and TProFee is above
        ' zero.
        PayTotal = IIf((Tour.Tpro And Tour.TProFee > 0), " ('" & Trim$(WRating(CInt(Tour.TProCutOut))) & "' add " & Format(Tour.TProFee, "###0.00") & ")", "")
        Tgreen = IIf(Tour.TgreenFee > 0, " - Green: " & Format(Tour.TgreenFee, "###0.00"), "")
        ' When TlastUpload is 1, TProFee is shown as a male upcharge, so the same fee can
        ' appear twice in the line.
        FeeTotal = IIf(Tour.TlastUpload = 1, (" - Male Upcharge: " & Format(Tour.TProFee, "###0.00")), "")
        ' With TFree = 999 the added-money amount is never shown, and the bar-matched text
        ' replaces it. The "###" format prints a zero percentage as an empty string, for
        ' example "50% to prizes" but "% to prizes" for 0.
        If Tour.TFree = 999 Then
            FeeTotal = "Fee: " & Format(Tour.TentryFee, "###0.00") & PayTotal & FeeTotal &
            " / " & Format(Tour.TPercPrize, "###") & "% to prizes" & " + Bar matched pot!" & Tgreen
        Else
            FeeTotal = "Fee: " & Format(Tour.TentryFee, "###0.00") & PayTotal & FeeTotal &
            " / " & Format(Tour.TPercPrize, "###") & "% to prizes" & IIf(Tour.Tadded > 0, " + " & Trim(Format(Tour.Tadded, "####0.00")) & " added!", ".") & Tgreen
        End If

        '================= Here is the Break Pool info for the Break online
        TNotice = IIf(Tour.BreakPool = 1, Tour.Tweb & " ticket sold at " & Format(Tour.TBreakFee, "##0.00") & " each" & " / Current pot at " & Format(Tour.TBreakPOT, "###0.00"), Tour.Tweb & " contest N/A")

        'Handicap Info
        Dim HandPointInfo As String : HandPointInfo = " "

        ' For round-robins, scoring system 1 overrides the handicap table. A negative
        ' TPassTable matches no branch and leaves HandPointInfo as a single space.
        If Tour.Tsingle = 5 Then
            If TourRR.TScoringSystem = 1 Then
                HandPointInfo = "POINTS-AVG Handicap"
            ElseIf Tour.TPassTable = 0 Then
                HandPointInfo = ""
            ElseIf Tour.TPassTable > 0 Then
                HandPointInfo = "- " & HandiInfo(0, False)
            End If
        Else
            If Tour.TPassTable = 0 Then
                HandPointInfo = ""
            ElseIf Tour.TPassTable > 0 Then
                HandPointInfo = "- " & HandiInfo(0, False)
            End If
        End If

        Dim RulesInfo(5) As String

        'LET'S UPLOAD the .tour here
        'Code copied from below (the RULES) dealing with the Results Link "WhiteStat" = tourney status.
        'We convert the  Webstatus = 0 (New), 1 (Fully Booked), and 2 (Deleted) here for the site.
        'This is where we upload a few files to the server. The els are built above
        'First one is .TourInfo

        'Preliminaries
        'We make the tid / game name for the register form
        'SESSnNum = 1 FOR SS#1 AND = 2 FOR SS#2
        'We append the ss number to the tid ONLY IF SS number > 1.  If session # = 1, TID = Tour.TID
        'This code 'IF' added to fix the TID in the webball.dat file.  Otherwise the TID would get saved and NOT be backward-compatible
        Dim TidN As String : TidN = ""
        Dim TRules As String
        ' TodayDateShort is read with the same day/month/two-digit-year layout, here through
        ' 1-based Mid. The time is in 24-hour form.
        Dim UpdateDate As String : UpdateDate = MonthID(Val(Mid(TodayDateShort, 3, 2))) & " " &
            Mid(TodayDateShort, 1, 2) & "/20" & Mid(TodayDateShort, 5, 2) & " @ " & Format(Now, "HH:mm")
        ' The converted date is appended straight after the time, with no separator.
        If UploadingFinalFargo Then UpdateDate = UpdateDate & MakeDate(Tour.TDefinition(1), True, False, False) 'CONVERT THE CATCH WEIGHT TO DISPLAY BY JULIAN - GREG
        Dim NumberOfRounds As Integer : NumberOfRounds = Tour.TupResults
        'We convert the Rules into a string
        For LL = 1 To 5
            ' A blank rule is sent as "X" so that every Rule field carries a value. Index 0 of
            ' RulesInfo is never used.
            RulesInfo(LL) = IIf(Trim(Tour.Trules(LL)) = "", "X", Trim(Tour.Trules(LL)))
        Next
        Dim BracketString As String : BracketString = ""
        'Now we upload the code to show .tour only.   WebStat is the status of the tourney "Not accepting", "fully booked", or "cancelled" - that dialog.
        'Tour.Status is "newly planned", "game in progress", and "completed"
        If Tour.Tsingle = 5 Then
            ' Before play, the bracket is just the roster: each name is padded to 12
            ' characters and followed by "F", so each entry takes 13 characters. For example,
            ' 3 players give 39 characters. PadRight never shortens, so a name longer than 12
            ' characters widens its entry. WebStat values not listed here leave BracketString
            ' empty.
            Select Case WebStat
                Case 0
                    If NumUsers > 0 Then
                        For LL = 1 To NumUsers
                            BracketString = BracketString & Trim(Tour.TPlayName(LL)).PadRight(12, " ") & "F"
                        Next
                    Else
                        BracketString = New String(" "c, 6132)
                    End If
                Case 1
                    ' For round-robins only, a fully booked event that has already started
                    ' sends the built bracket instead of the roster.
                    If Tour.Tstatus > 0 Then
                        MakeTour("") 'IF GAME is in progress THEN we upload ".POOL" version here:  NO PASSWORD E.G. ""
                        ' "Blueprint Error" in UpCVS is the failure marker from building the
                        ' bracket. The upload stops here and returns "ERROR" with ErrLog set.
                        If UpCVS = "Blueprint Error" Then
                            RC = MsgBox("An error occur during the preparation of the online bracket.  Please contact support/see Menu ""Help"" for link.)", MsgBoxStyle.OkOnly, GameName)
                            ErrLog = "Blueprint Error" + vbCrLf + "Please contact support"
                            Return "ERROR"
                        Else
                            BracketString = UpCVS
                        End If
                    Else
                        If NumUsers > 0 Then
                            For LL = 1 To NumUsers
                                BracketString = BracketString & Trim(Tour.TPlayName(LL)).PadRight(12, " ") & "F"
                            Next
                        Else
                            BracketString = New String(" "c, 6132)
                        End If
                    End If

                Case 3, 4 '  In progress DONT CHECK COMPLETE
                    MakeTour("")
                    If UpCVS = "Blueprint Error" Then
                        RC = MsgBox("An error occur during the preparation of the online bracket.  Please contact support/see Menu ""Help"" for link.)", MsgBoxStyle.OkOnly, GameName)
                        ErrLog = "Blueprint Error" + vbCrLf + "Please contact support"
                        Return "ERROR"
                    Else
                        BracketString = UpCVS
                    End If
            End Select
        Else

            Select Case WebStat
                Case 0, 1
                    If NumUsers > 0 Then
                        For LL = 1 To NumUsers
                            BracketString = BracketString & Trim(Tour.TPlayName(LL)).PadRight(12, " ") & "F"
                        Next
                    Else
                        BracketString = New String(" "c, 6132)
                    End If
                Case 3, 4 '  In progress
                    MakeTour("")
                    If UpCVS = "Blueprint Error" Then
                        RC = MsgBox("An error occur during the preparation of the online bracket.  Please contact support/see Menu ""Help"" for link.)", MsgBoxStyle.OkOnly, GameName)
                        ErrLog = "Blueprint Error" + vbCrLf + "Please contact support"
                        Return "ERROR"
                    Else
                        BracketString = UpCVS
                    End If
            End Select
        End If

        'We're now ready to upload the TOUR data to the server
        'First the .TOURN
        'This line of code will save the tourney, NOT 100% successful
        If Not Pool.TIDisSet("") Then
            NewTourney = True : Tour.Tid = Pool.UniStr()
            'IF there was NO TID then this is the educational version. In that case we create a TID and save
            TidN = Trim$(Tour.Tid)
            Pool.SaveTour(False, False, False)
        ElseIf Pool.TIDisUp("") Then 'Upload from .pool file  (normal way after creating the tournament)
            TidN = Pool.RTtheTID("")
            NewTourney = False
        Else        '(NONSTARRED)  If not in progress then WE BETTER BE IN SAVE MODE
            NewTourney = True
            TidN = Pool.RTtheTID("")
            Tour.Tid = TidN
        End If
        ' Results are built only after the event has started. Before that, Matches gets a
        ' fixed placeholder.
        If Tour.Tstatus > 0 Then     'If a tourney is newly created OR (already existing OR Completed) then we save/UPDATE/upload results/latest together here.  We do nothing if D(eleted) or (C)ancel

            If Tour.Tsingle = 5 Then
                'We need ONLY the Win-Lose score here NOT RESULT-LIST WITH THE PLAYER DATA.
                If TourRR.TScoringSystem = 1 Then
                    If UploadingFinalFargo Then
                        Pool.FargoOut(False, True, False, True)

                        ' Aline captures ResultList as it stands after FargoOut, before
                        ' ResultList is overwritten by the combined value below.
                        Dim Aline As String = ResultList
                        Dim Bline As String = Pool.ResultsRR(False, True)

                        ' Matches begins with a 3-character right-aligned count. For example,
                        ' HeadCount 7 gives "  7", and the not-started placeholder uses "000"
                        ' in the same slot.
                        ResultList = Trim$(Str(HeadCount)).PadLeft(3, " ") + Aline + Bline
                    Else
                        ResultList = Pool.ResultsRR(False, False) 'False means NO html Count # at front
                    End If
                ElseIf UploadingFinalFargo Then
                    Pool.FargoOut(False, True, False, False)
                ElseIf Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) <> 0 Then
                    Pool.CHIPOut(False, True, False, False)
                Else
                    Pool.PrintResults(True)
                End If
            Else
                If UploadingFinalFargo Then
                    Pool.FargoOut(False, True, False, False)
                Else
                    Pool.PrintResults(True)
                End If
            End If
        Else
            ResultList = "000<TABLE align='center' BORDER=0 FONTSIZE=2 CELLPADDING=2><TR><TD>TOURNAMENT NOT STARTED YET</TD></TR></TABLE>"
        End If
        'We put in the names of the players to the rank list and save them HERE. 2 parts: 1.DisplayRankList 2.RankList()
        'Get the rank list together too
        RankList = ""
        ' The rank source follows the event kind: round-robin, open chip race, or everything
        ' else.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
            RankList = Pool.BuildHTMLRR(False, True)
        ElseIf Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) <> 0 Then 'This is an Open CHIP Race
            Pool.CHIPresultsOUT(True, "", False)
        Else 'This will build the TourneyList String for all Non-Round-Robin / Non-Chip Races
            Pool.GetRankString(False, True, False)
        End If

        'Get the sign-up list together too
        RosterList = ""
        Dim HMPlay As Boolean = Setting.MiscBool(5)
        ' MiscBool(5) is forced off only while the player list is built, then restored. Under
        ' Resume Next the restore line still runs even if the build fails.
        Setting.MiscBool(5) = False
        Pool.GetPlayerListString(True)
        Setting.MiscBool(5) = HMPlay

        'Get the SCHEDULE list together too
        SchedList = "N/A"

        'Let's StartLINK ON THE MAIN UPLOAD HERE FOR SINGLE EVENTS AND BREAK CONTESTS
        Dim BreakLINK As String : BreakLINK = ""
        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 1 Then
                If Tour.TRaceArr(3, 2) <> 0 Then
                    ' A " [FR]" style suffix marks a final-results upload, and the Tour field
                    ' below carries the same marker.
                    BreakLINK = Trim$(Tour.Tname) & IIf(UploadingFinalFargo, " CHIP Session [FR]", "") 'Single return
                Else
                    BreakLINK = Trim$(Tour.Tname) & IIf(UploadingFinalFargo, " Open Session [FR]", "") 'Single return
                End If
            Else
                ' A blank first round-robin name falls back to the tournament name.
                If Trim$(TourRR.TRobinName(1)) = "" Then
                    BreakLINK = Trim$(Tour.Tname) & " ROUND-ROBIN / Round #" & CStr(RoundInPlay) & IIf(UploadingFinalFargo, " [FR]", "") 'Single return
                Else
                    BreakLINK = Trim$(TourRR.TRobinName(1)) & " / " & "Round #" & CStr(RoundInPlay) & IIf(UploadingFinalFargo, " [FR]", "") 'Single return
                End If
            End If
        Else
            ' Events that are not Tsingle = 5 send the break-contest notice in the Break
            ' field.
            BreakLINK = TNotice
        End If

        'Don't change the line below.  It is the Break Name for the uploaded TOUR
        'this will load the info for the results page - "HTMLinfo" but will Not be used in this routine
        If Tour.Tsingle = 5 Then HTMLinfo(BreakLINK) Else HTMLinfo("")

        'We build the name/value collection to be bundled in the myRequest.
        myNameValueCollection.Clear()
        ' Lets the form process pending messages during a long build. Any handler that runs
        ' now sees the collection already cleared.
        System.Windows.Forms.Application.DoEvents()

        Dim HSAKE As String
        HSAKE = HandShake(False, False)
        ' A failed handshake stops the upload after Clear, so the collection is left empty.
        If HSAKE = "ERROR" Then
            RC = MsgBox("An error occur during handshake.  Please contact support/see Menu ""Help"".)", MsgBoxStyle.OkOnly, GameName)
            'Exit from the upload at this juncture.  We cancel the upload and kick out
            Return "ERROR"
        Else
            myNameValueCollection.Add("key", HSAKE)
        End If

        'Replace the name/value below for signups (eventually get rid of big array and just the last digit of the count in a string file

        myNameValueCollection.Add("UserID", MAINVERSION & Trim(Str(SOFTIDV3)))
        myNameValueCollection.Add("Tid", TidN) ' TidN has the scenario (race Close) think about it
        myNameValueCollection.Add("PicArray", ImData64)
        myNameValueCollection.Add("PicArrPos", "")
        ' Round-robins add the current round number to the tournament name, and final-results
        ' uploads add " [FR]".
        myNameValueCollection.Add("Tour", Trim(Tour.Tname) & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, " - ROUND #" & CStr(RoundInPlay), "") & IIf(UploadingFinalFargo, " [FR]", ""))
        myNameValueCollection.Add("Time", EventDateTTime)
        'This changes the Eevent to the MF format for the Race page because we take EventDateTTime directly from
        'Tour.EventDate on the Race page to get the date.
        myNameValueCollection.Add("timeInMillis", TourNeyList)
        myNameValueCollection.Add("Format", Aformat)
        myNameValueCollection.Add("Handicap", HandPointInfo)
        myNameValueCollection.Add("Open", gender)
        myNameValueCollection.Add("Feeprize", HTMLmore)
        ' Counts are zero-padded: Max and registered to 3 digits (8 gives "008") and Min to 2
        ' digits (8 gives "08").
        myNameValueCollection.Add("Max", Format(Tour.Tmaxentry, "000"))
        myNameValueCollection.Add("Min", Format(Tour.TminEntry, "00"))
        myNameValueCollection.Add("registered", Format(NumUsers, "000"))
        myNameValueCollection.Add("Calc", IIf(Tour.Calcutta = 1, "Yes", "No"))
        myNameValueCollection.Add("Break", BreakLINK)
        ' statcode is the numeric WebStat and Stat is its text. Both come from the same status
        ' branch above, so they stay in step.
        myNameValueCollection.Add("statcode", CStr(WebStat))
        myNameValueCollection.Add("Stat", VarStat)
        myNameValueCollection.Add("Rule1", RulesInfo(1))
        myNameValueCollection.Add("Rule2", RulesInfo(2))
        myNameValueCollection.Add("Rule3", RulesInfo(3))
        myNameValueCollection.Add("Rule4", RulesInfo(4))
        myNameValueCollection.Add("Rule5", RulesInfo(5))
        myNameValueCollection.Add("Bracket", BracketString)
        myNameValueCollection.Add("Username", SessionUser) 'What about 2 managers? Could have a manager list sep by F
        myNameValueCollection.Add("Udate", UpdateDate)
        myNameValueCollection.Add("Matches", ResultList)
        myNameValueCollection.Add("Schedule", SchedList)
        myNameValueCollection.Add("Ranking", RankList)
        myNameValueCollection.Add("Roster", RosterList)
        myNameValueCollection.Add("champion", champ) 'For the break pool - email address of Breaker then add break person

        Mquery = ""
        System.Windows.Forms.Application.DoEvents()

        ' Exit Function keeps a successful run from falling through into the error handler.
        Exit Function

err1:
        ErrorNotice(Err.Number, "NewPublish")
        ' Resume Next continues after the failing statement rather than leaving the function.
        ' The caller still receives "" unless a later step returns "ERROR".
        Resume Next
    End Function


End Class
