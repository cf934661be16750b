' Compares two players' ratings on the race form, sets each player's race length, draws a bar
' graph of expected and won games, and works out the Elo change for a recorded match. Data comes
' either from a comma-separated match record in Tour.MachStartAt or from CardData. From there it
' flows to expected scores, then race targets, then graph positions, then rating adjustments.
' Form-level fields such as TrueStrSplit, TopDog, TopRace, BotRace, E1, E2, WinnerIs and the
' Adjust values carry results between steps and out to the caller. Runtime errors go to
' ErrorNotice, and execution resumes at the next statement.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms

Imports CLS = System.Drawing.Color

#End Region


Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

#Region "   LOGIC "

    ''' <summary>
    ''' Updates ELO ratings for users involved in a match and calculates adjustments.
    ''' </summary>
    ''' <param name="GetRaceOnly">
    ''' Default is False. If True, only retrieves race details without updating ELO ratings.
    ''' </param>
    ''' <param name="GetAdjustFor">
    ''' Default is an empty string. If specified, only the rating adjustment for this user is returned.
    ''' </param>
    ''' <param name="Diff">
    ''' A constant value used in ELO rating calculations. A difference of this amount in rating corresponds to a 91% winning probability. 
    ''' Common values are:
    ''' - 400.0 for many sports/games like Chess, Scrabble, World of Warcraft.
    ''' - 333.3333333 for Facebook, etc.
    ''' - 111.111111 for FIDE Women's titles.
    ''' - 480.0 for FIDE Rapid and Blitz.
    ''' </param>
    ''' <remarks>
    ''' This routine updates the ELO ratings of both users in a match based on their performance. 
    ''' It calculates the new ratings and refreshes the user interface to reflect the changes.
    ''' </remarks>
    Function UpdateELOmatch(ByVal Optional GetRaceOnly As Boolean = False, ByVal Optional GetAdjustFor As String = "", Optional ByVal Diff As Double = 333.0) As Short
        ' After ErrorNotice reports an error, Resume Next continues with the following statement.
        ' A bad field or a race pair without "-" therefore does not stop the method, but it can
        ' leave labels partly filled.
        On Error GoTo localerr
        Dim sMatch As Short = CardData.MatchNumber
        ' An empty GetAdjustFor selects the display path, which fills the form. Any other value
        ' selects the compute-only path at the final Else, which returns one player's adjustment
        ' and leaves most controls alone.
        If GetAdjustFor = "" Then
            LBtxtWBestOf1.Visible = True
            LBtxtRaceto1.Visible = True
            LBtxtWBestOf2.Visible = True
            LBtxtRaceto2.Visible = True
            panHideGraph.Visible = False
            ' DoEvents lets the labels just shown and the hidden cover panel repaint before the
            ' longer work below.
            System.Windows.Forms.Application.DoEvents()

            ClearEloField()
            WinnerIs = 0
            labForfeit.Visible = False
            ' A row painted SchemeCol(4) has a stored result, read from the record text at
            ' character 43 onward and split on commas. Field 0 is the race pair "a-b", fields 1
            ' and 2 are aliases, 3 and 4 are games won, and 6 and 7 are ratings. Field 1's player
            ' takes the left race number, field 3 and rating 6.
            If Pool.PlayRoot(CardData.MenuSelectX).BackColor = SchemeCol(4) Then
                Pool.ClearFargoCSV()
                TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(sMatch), 43)), ",")
                '-----------------
                If TrueStrSplit.Length <> 1 Then
                    ' Field 1 names the winner, so WinnerIs is 1 when it equals Alias1. Example:
                    ' with record "7-5,P,Q,7,3,x,1500,1420" and Alias1 P, player 1 races to 7, won
                    ' 7 and is rated 1500, while player 2 races to 5, won 3 and is rated 1420.
                    If TrueStrSplit(1) = CardData.Alias1 Then
                        WinnerIs = 1
                        lblEloAlias1.Text = TrueStrSplit(1) & "  (" & Make25Max(CardData.Fname1, 35, True) & ")"
                        User1Rating = Val(TrueStrSplit(6))
                        SetRatingText(1)
                        LBtxtRaceto1.Text = Mid(TrueStrSplit(0), 1, InStr(TrueStrSplit(0), "-") - 1)
                        ' A zero in field 3 means the winner took no games, shown as a forfeit;
                        ' the graph and rating steps below test the same field.
                        LBtxtGW1.Text = IIf(TrueStrSplit(3) = 0, "By Forfeit", TrueStrSplit(3))
                        lblEloAlias2.Text = TrueStrSplit(2) & "  (" & Make25Max(CardData.Fname2, 35, True) & ")"
                        User2Rating = Val(TrueStrSplit(7))
                        SetRatingText(2)
                        LBtxtRaceto2.Text = Mid(TrueStrSplit(0), InStr(TrueStrSplit(0), "-") + 1)
                        LBtxtGW2.Text = TrueStrSplit(4)
                    Else
                        WinnerIs = 2
                        lblEloAlias1.Text = TrueStrSplit(2) & "  (" & Make25Max(CardData.Fname1, 35, True) & ")"
                        User1Rating = Val(TrueStrSplit(7))
                        SetRatingText(1)
                        LBtxtRaceto1.Text = Mid(TrueStrSplit(0), InStr(TrueStrSplit(0), "-") + 1)
                        LBtxtGW1.Text = TrueStrSplit(4)
                        lblEloAlias2.Text = TrueStrSplit(1) & "  (" & Make25Max(CardData.Fname2, 35, True) & ")"
                        User2Rating = Val(TrueStrSplit(6))
                        SetRatingText(2)
                        LBtxtRaceto2.Text = Mid(TrueStrSplit(0), 1, InStr(TrueStrSplit(0), "-") - 1)
                        LBtxtGW2.Text = IIf(TrueStrSplit(3) = 0, "By Forfeit", TrueStrSplit(3))
                    End If
                Else
                    Return 0
                End If
                ' A race-only call needs nothing more from a stored result, so it returns Nothing
                ' (0 as a Short) before expectations are computed.
                If GetRaceOnly = True Then
                    Return Nothing
                End If
            Else
                lblEloAlias1.Text = CardData.Alias1 & "  (" & Make25Max(CardData.Fname1, 35, True) & ")"
                ' For table 15, a race-only call uses the Skill fields as the ratings; every other
                ' call converts the Elo text with Val.
                If Tour.TPassTable = 15 And GetRaceOnly = True Then
                    User1Rating = CardData.Skill1
                Else
                    User1Rating = Val(CardData.Elo1)
                End If
                SetRatingText(1)
                LBtxtRaceto1.Text = ""
                LBtxtGW1.Text = ""
                lblEloAlias2.Text = CardData.Alias2 & "  (" & Make25Max(CardData.Fname2, 35, True) & ")"
                If Tour.TPassTable = 15 And GetRaceOnly = True Then
                    User2Rating = CardData.Skill2
                Else
                    User2Rating = Val(CardData.Elo2)
                End If
                SetRatingText(2)
                LBtxtRaceto2.Text = ""
                LBtxtGW2.Text = ""
            End If
            ' Elo expected score: E = R1/(R1+R2), so E1 + E2 = 1 and only the rating difference
            ' matters. Example with Diff 333, 1500 against 1400: E1 = 1/(1+10^(-100/333)) ≈ 0.6663
            ' and E2 ≈ 0.3337.
            R1 = 10 ^ (User1Rating / Diff)
            R2 = 10 ^ (User2Rating / Diff)
            E1 = R1 / (R1 + R2)
            E2 = R2 / (R1 + R2)
            LBtxtExpected1.Text = Math.Round(E1, 4)
            LBtxtExpected2.Text = Math.Round(E2, 4)
            ' Rounding to four places and multiplying by 100 gives a percentage with two decimals,
            ' so 0.6663 becomes "66.63%".
            LBtxtExpected1.Text = Val(LBtxtExpected1.Text) * 100 & "%"
            LBtxtExpected2.Text = Val(LBtxtExpected2.Text) * 100 & "%"
            ' TopDog marks the favoured player; labUnder goes above the other player's photo and
            ' that player's alias is indented. On equal expectations player 1 counts as top dog
            ' and the marker is hidden.
            If E1 > E2 Then
                TopDog = 1
                labUnder.Top = PicPlay2Elo.Top - labUnder.Height
                lblEloAlias2.Left = 49
                lblEloAlias1.Left = 22
                labUnder.Visible = True
            ElseIf E1 < E2 Then
                TopDog = 2
                labUnder.Top = PicPlay1Elo.Top - labUnder.Height
                lblEloAlias1.Left = 49
                lblEloAlias2.Left = 22
                labUnder.Visible = True
            Else
                TopDog = 1
                labUnder.Visible = False
            End If
            PacingInUse = ""
            ' Only table 16 applies the pacing factor. RT_Pacing_Range may shrink
            ' CardData.RaceRange, and when it does, a note is prepared for the odds text.
            If (Tour.TPassTable = 16) Then
                PacingRange = RT_Pacing_Range(CardData.RaceRange)
                If (PacingRange <> CardData.RaceRange) Then
                    PacingInUse = vbCrLf & "(Low-Skill PACING-FACTOR active, range reduced from " & CardData.RaceRange & " to " & PacingRange & ")"
                End If
            Else
                PacingRange = CardData.RaceRange
            End If

            If Tour.TPassTable = 16 Or Tour.TPassTable = 15 Then
                Label15.Text = "RACE RANGE: " & PacingRange & IIf(PacingRange <> CardData.RaceRange, "(PF)", "")
                Label15.Visible = True
            Else
                Label15.Visible = False
            End If

            If GetRaceOnly = False Then
                LoadEloPhoto()
            End If

            MyODDS = ""
            ' Rows without a stored result choose races by table. Table 0 gives both players the
            ' plain range, and tables other than 15 and 16 subtract each spot from CardData.Race.
            ' Table 16 with equal ratings gives a straight race at the pacing range, and the rest
            ' go through the record or NewPullRace.
            If Pool.PlayRoot(CardData.MenuSelectX).BackColor <> SchemeCol(4) Then
                If Tour.TPassTable = 0 Then
                    LBtxtRaceto1.Text = CardData.RaceRange
                    LBtxtRaceto2.Text = CardData.RaceRange
                    TopRace = CardData.RaceRange
                    BotRace = CardData.RaceRange
                ElseIf Tour.TPassTable <> 16 And Tour.TPassTable <> 15 Then
                    ' Example: Race 9, Spot1 0 and Spot2 2 give races of 9 and 7, with TopRace 9
                    ' and BotRace 7.
                    LBtxtRaceto1.Text = CardData.Race - CardData.Spot1
                    LBtxtRaceto2.Text = CardData.Race - CardData.Spot2
                    TopRace = CardData.Race
                    BotRace = CardData.Race - CardData.Spot1 - CardData.Spot2
                ElseIf E1 = E2 And Tour.TPassTable <> 15 Then
                    LBtxtRaceto1.Text = PacingRange
                    LBtxtRaceto2.Text = PacingRange
                    TopRace = PacingRange
                    BotRace = PacingRange
                    MyODDS = "---RACES EVALUATION---" & PacingInUse & vbCrLf & vbCrLf & "(Straight Race " & TopRace & "|" & BotRace & " selected, player's ratings are equal, no action taken." & vbCrLf & vbCrLf
                Else
                    ' Table 15 outside a race-only call splits the stored record again and reads
                    ' its race pair. The larger number becomes TopRace and goes to the top dog's
                    ' side.
                    If Tour.TPassTable = 15 And GetRaceOnly = False Then
                        Dim iRace1 As String
                        Dim iRace2 As String
                        Dim RT1 As Short
                        Dim RT2 As Short
                        TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(sMatch), 43)), ",")
                        iRace1 = Mid(TrueStrSplit(0), 1, InStr(TrueStrSplit(0), "-") - 1)
                        iRace2 = Mid(TrueStrSplit(0), InStr(TrueStrSplit(0), "-") + 1)
                        RT1 = iRace1
                        RT2 = iRace2
                        If RT1 > RT2 Then
                            TopRace = RT1
                            BotRace = RT2
                        ElseIf RT1 <= RT2 Then
                            TopRace = RT2
                            BotRace = RT1
                        End If
                        If TopDog = 1 Then
                            LBtxtRaceto1.Text = TopRace
                            LBtxtRaceto2.Text = BotRace
                        Else
                            LBtxtRaceto2.Text = TopRace
                            LBtxtRaceto1.Text = BotRace
                        End If
                    Else
                        ' Table 16 with unequal ratings, and table 15 race-only calls, leave the
                        ' race choice to NewPullRace.
                        NewPullRace()
                    End If
                End If
            Else
                ' With a stored result the race labels already hold the recorded pair. The larger
                ' one becomes TopRace, so the graph always scales from the longer race.
                If Val(LBtxtRaceto1.Text) > Val(LBtxtRaceto2.Text) Then
                    TopRace = Val(LBtxtRaceto1.Text)
                    BotRace = Val(LBtxtRaceto2.Text)
                ElseIf Val(LBtxtRaceto1.Text) <= Val(LBtxtRaceto2.Text) Then
                    TopRace = Val(LBtxtRaceto2.Text)
                    BotRace = Val(LBtxtRaceto1.Text)
                End If
            End If

            ' Race-only calls stop here, after TopRace, BotRace, TopDog and the race labels are
            ' set but before probabilities, graph and ratings.
            If GetRaceOnly = True Then
                Return Nothing
            End If

            If TopDog = 1 Then
                labAliasBarBotDog.Text = CardData.Alias2
                labAliasBarTopDog.Text = CardData.Alias1
            Else
                labAliasBarBotDog.Text = CardData.Alias1
                labAliasBarTopDog.Text = CardData.Alias2
            End If

            ' Prob is called with the two race lengths before ProbTop and ProbBot are read into
            ' the labels.
            Prob(TopRace, BotRace, 0, 0)
            labProbBottom.Text = "Win Prob.:" & ProbBot & "%"
            labProbTop.Text = "Win Prob.:" & ProbTop & "%"

            ToolTip1.SetToolTip(labProbTop, "View Selection Process")
            ToolTip1.SetToolTip(labProbBottom, "View Selection Process")

            ' Expected games are the combined race lengths split by expectation. Example: races of
            ' 7 and 5 with E1 0.6663 give 12 games and 8.0 expected for player 1, which reaches 7,
            ' so that alias turns green. Player 2 gets 4.0 against 5 and turns maroon.
            BestOf = Val(LBtxtRaceto1.Text) + Val(LBtxtRaceto2.Text)
            WinExpected1 = BestOf * E1
            WinExpected2 = BestOf * E2
            lblEloAlias1.ForeColor = IIf(WinExpected1 >= Val(LBtxtRaceto1.Text), Color.Green, Color.Maroon)
            lblEloAlias2.ForeColor = IIf(WinExpected2 >= Val(LBtxtRaceto2.Text), Color.Green, Color.Maroon)
            labAliasBarBotDog.ForeColor = IIf(TopDog = 1, lblEloAlias2.ForeColor, lblEloAlias1.ForeColor)
            labAliasBarTopDog.ForeColor = IIf(TopDog = 1, lblEloAlias1.ForeColor, lblEloAlias2.ForeColor)
            If TopRace <> BotRace Then
                labBestOf.Text = "RACE TO: " & BotRace & "/" & TopRace
                If TopDog = 1 Then
                    LBtxtWBestOf1.Text = Math.Round(WinExpected1, 1, MidpointRounding.AwayFromZero)
                    LBtxtWBestOf2.Text = Math.Round(WinExpected2, 1, MidpointRounding.AwayFromZero)
                Else
                    LBtxtWBestOf1.Text = Math.Round(WinExpected1, 1, MidpointRounding.AwayFromZero)
                    LBtxtWBestOf2.Text = Math.Round(WinExpected2, 1, MidpointRounding.AwayFromZero)
                End If
            Else
                labBestOf.Text = "RACE TO: " & IIf(TopRace = 0, "FREE-Race", TopRace)
                LBtxtWBestOf1.Text = Math.Round(WinExpected1, 1, MidpointRounding.AwayFromZero)
                LBtxtWBestOf2.Text = Math.Round(WinExpected2, 1, MidpointRounding.AwayFromZero)
            End If
            ' LineTop is reset to 92 and nHeight is the pixel span down to linebottom. Multi is
            ' pixels per game, so a bar of TopRace games reaches LineTop exactly.
            LineTop.Top = 92
            Dim nHeight As Short = linebottom.Top - LineTop.Top
            Dim Multi As Double = nHeight / TopRace
OnceMore:
            ' A zero expectation on either side covers the graph with panHideGraph and jumps past
            ' the bar sizing. Multi 10 is then used by the head-start marker placed after the
            ' jump.
            If WinExpected1 = 0 Or WinExpected2 = 0 Then
                labTropheBar.Visible = False
                Label15.Visible = False
                LBtxtWBestOf1.Visible = False
                LBtxtRaceto1.Visible = False
                LBtxtWBestOf2.Visible = False
                LBtxtRaceto2.Visible = False
                panHideGraph.Visible = True
                Multi = 10
                GoTo SkipGraph
            Else
                ' Bars rise from linebottom, each 6 pixels plus expected games times Multi. The
                ' underdog's bar also carries the head start TopRace - BotRace, so both bars share
                ' one game scale.
                picBot.Height = 6 + Multi * IIf(TopDog = 1, WinExpected2, WinExpected1) + (TopRace - BotRace) * Multi
                picBot.Top = (nHeight - picBot.Height) + LineTop.Top
                picTop.Height = 6 + Multi * IIf(TopDog = 1, WinExpected1, WinExpected2)
                picTop.Top = (nHeight - picTop.Height) + LineTop.Top
                ' A favourite's bar over 132 pixels is set to 126, Multi is recomputed from it and
                ' LineTop moves up to match. The retry then gives 6 + 126 = 132, which is not over
                ' the limit, so at most one retry runs. Example: nHeight 120, TopRace 7 and 8.0
                ' expected give a 143-pixel bar; Multi becomes 15.75 and nHeight 110.
                If picTop.Height > 132 Then
                    picTop.Height = 126
                    Multi = picTop.Height / IIf(TopDog = 1, WinExpected1, WinExpected2)
                    nHeight = Multi * TopRace
                    LineTop.Top = linebottom.Top - nHeight
                    GoTo OnceMore
                End If
            End If

            If picBot.Height < 12 Then picBot.Height = 12
            LabTarget.Top = LineTop.Top - 5
SkipGraph:
            ' The head-start marker sits TopRace - BotRace games above linebottom and is hidden
            ' for table 0 and straight races. The labBot position set here is replaced or hidden
            ' further down.
            If Tour.TPassTable = 0 Or TopRace = BotRace Then
                labHeadStart.Visible = False
                lblHeadS.Visible = False
                labUnderSm.Visible = False
            Else
                labHeadStart.Top = nHeight + LineTop.Top - ((TopRace - BotRace) * Multi)
                labBot.Top = nHeight + LineTop.Top - ((Val(LBtxtGW1.Text) + (TopRace - BotRace)) * Multi)
                labHeadStart.Visible = True
                labUnderSm.Top = labHeadStart.Top - labUnderSm.Height
                labUnderSm.Visible = True
                ' & binds looser than -, so the text shows the difference, for example "HS:2".
                lblHeadS.Text = "HS:" & TopRace - BotRace
                lblHeadS.Top = labHeadStart.Top + 1
                lblHeadS.Visible = True
            End If
            Dim winTopStart As Short = 0
            If Pool.PlayRoot(CardData.MenuSelectX).BackColor = SchemeCol(4) Then
                ' A forfeit shows only the forfeit label, at 165 when player 1 won and 49
                ' otherwise, and hides the game labels and trophy.
                If TrueStrSplit(3) = 0 Then
                    If WinnerIs = 1 Then labForfeit.Top = 165 Else labForfeit.Top = 49
                    labForfeit.Visible = True
                    labTop.Visible = False
                    labBot.Visible = False
                    labTropheBar.Visible = False
                    labTrophy.Visible = False
                Else
                    ' Total games played, appended further down to each games label as
                    ' "won/total".
                    Dim wWons As Short = Val(TrueStrSplit(3)) + Val(TrueStrSplit(4))
                    ' Each "WON n" label sits 7 pixels above its games on the scale, with the
                    ' underdog's raised by the head start as its bar is. The trophy bar goes over
                    ' the winner's bar: picTop when the winner is top dog, picBot otherwise. The
                    ' winner's label turns Chocolate and winTopStart keeps its top.
                    If WinnerIs = 1 Then
                        labTrophy.Top = PicPlay1Elo.Top + 30
                        If TopDog = 1 Then
                            labTop.Top = nHeight + LineTop.Top - (Val(LBtxtGW1.Text) * Multi) - 7
                            labTop.Text = "WON " & LBtxtGW1.Text
                            labTop.Visible = True
                            labBot.Top = nHeight + LineTop.Top - ((Val(LBtxtGW2.Text) + (TopRace - BotRace)) * Multi) - 7
                            labBot.Text = "WON " & LBtxtGW2.Text
                            labBot.Visible = True
                            labTropheBar.Left = picTop.Left + 5
                            labTropheBar.Top = picTop.Top - labTropheBar.Height
                            labTop.ForeColor = Color.Chocolate
                            winTopStart = labTop.Top
                            labBot.ForeColor = Color.Black

                        Else
                            labTop.Top = nHeight + LineTop.Top - (Val(LBtxtGW2.Text) * Multi) - 7
                            labTop.Text = "WON " & LBtxtGW2.Text
                            labTop.Visible = True
                            labBot.Top = nHeight + LineTop.Top - ((Val(LBtxtGW1.Text) + (TopRace - BotRace)) * Multi) - 7
                            labBot.Text = "WON " & LBtxtGW1.Text
                            labBot.Visible = True
                            labTropheBar.Left = picBot.Left + 5
                            labTropheBar.Top = picBot.Top - labTropheBar.Height
                            labTop.ForeColor = Color.Black
                            labBot.ForeColor = Color.Chocolate
                            winTopStart = labBot.Top
                        End If

                    Else
                        labTrophy.Top = PicPlay2Elo.Top + 30
                        If TopDog = 1 Then
                            labTop.Top = nHeight + LineTop.Top - (Val(LBtxtGW1.Text) * Multi) - 7
                            labTop.Text = "WON " & LBtxtGW1.Text
                            labTop.Visible = True
                            labBot.Top = nHeight + LineTop.Top - ((Val(LBtxtGW2.Text) + (TopRace - BotRace)) * Multi) - 7
                            labBot.Text = "WON " & LBtxtGW2.Text
                            labBot.Visible = True
                            labTropheBar.Left = picBot.Left + 5
                            labTropheBar.Top = picBot.Top - labTropheBar.Height
                            labTop.ForeColor = Color.Black
                            labBot.ForeColor = Color.Chocolate
                            winTopStart = labBot.Top

                        Else
                            labTop.Top = nHeight + LineTop.Top - (Val(LBtxtGW2.Text) * Multi) - 7
                            labTop.Text = "WON " & LBtxtGW2.Text
                            labTop.Visible = True
                            labBot.Top = nHeight + LineTop.Top - ((Val(LBtxtGW1.Text) + (TopRace - BotRace)) * Multi) - 7
                            labBot.Text = "WON " & LBtxtGW1.Text
                            labBot.Visible = True
                            labTropheBar.Left = picTop.Left + 5
                            labTropheBar.Top = picTop.Top - labTropheBar.Height
                            labTop.ForeColor = Color.Chocolate
                            winTopStart = labTop.Top
                            labBot.ForeColor = Color.Black
                        End If
                    End If
                    labTropheBar.Visible = True
                    labTrophy.Visible = True
                    With LBtxtGW1
                        .Text = .Text & "/" & wWons
                    End With
                    With LBtxtGW2
                        .Text = .Text & "/" & wWons
                    End With
                    ' Adding back the 7 pixels gives the winner's games height. Unless that equals
                    ' LineTop.Top, meaning the winner's games times Multi fill the whole span, the
                    ' trophy bar is hidden and the graph covered.
                    If winTopStart + 7 <> LineTop.Top Then
                        labTropheBar.Visible = False
                        panHideGraph.Visible = True
                    End If
                End If
            Else
                labTropheBar.Visible = False
                labTrophy.Visible = False
                labTop.Visible = False
                labBot.Visible = False
            End If
            If Pool.PlayRoot(CardData.MenuSelectX).BackColor = SchemeCol(4) Then
                ' Forfeits and records where the winner has no games get no rating change, so Exit
                ' Function leaves before the Elo step.
                If TrueStrSplit(3) <= 0 Then Exit Function
                ' Val reads only the leading number, so "7/10" from the label above gives 7.
                sc1 = Val(LBtxtGW1.Text) : sc2 = Val(LBtxtGW2.Text)
                If sc1 > 0 Or sc2 > 0 Then
                    ' When strIPVersionShort is 4008 or more, K is 7 plus 4 per game played,
                    ' capped at 30. For example, 2 and 1 gives 19, while 7 and 3 gives 47, capped
                    ' to 30. Otherwise KeyFactorConstant is used, and both players always share
                    ' one K.
                    If strIPVersionShort >= 4008 Then
                        KFactor1 = 7 + ((sc1 + sc2) * 4)
                        If KFactor1 > 30 Then KFactor1 = 30
                        KFactor2 = KFactor1
                    Else
                        KFactor1 = KeyFactorConstant
                        KFactor2 = KeyFactorConstant
                    End If

                    ' Performance is each player's share of games, so Perf1 + Perf2 = 1 like the
                    ' expectations, and with a shared K the two changes are opposite before
                    ' rounding.
                    Perf1 = sc1 / (sc1 + sc2)
                    Perf2 = sc2 / (sc1 + sc2)
                    LBtxtPerf1.Text = Math.Round(Perf1, 4)
                    LBtxtPerf2.Text = Math.Round(Perf2, 4)
                    LBtxtPerf1.Text = (Val(LBtxtPerf1.Text) * 100) & "%"
                    LBtxtPerf2.Text = (Val(LBtxtPerf2.Text) * 100) & "%"

                    ' New rating = old + K × (share − expected), rounded to a whole number by
                    ' Convert.ToInt32 with halves going to even. Example: 1500 against 1400, score
                    ' 7-3, K 30 gives 1500 + 30 × (0.7 − 0.6663) ≈ 1501.01, so 1501 and an
                    ' adjustment of +1; player 2 gets 1399 and −1.
                    NewUser1Rating = Convert.ToInt32(User1Rating + (KFactor1 * (Perf1 - E1)))
                    NewUser2Rating = Convert.ToInt32(User2Rating + (KFactor2 * (Perf2 - E2)))
                    LBtxtNewRating1.Text = NewUser1Rating
                    LBtxtNewRating2.Text = NewUser2Rating
                    Adjust1 = NewUser1Rating - User1Rating
                    Adjust2 = NewUser2Rating - User2Rating


                    ' The sign chooses the colour, and a zero change shows dashes instead of a
                    ' number.
                    If Adjust1 > 0 Then
                        LBtxtAdjust1.ForeColor = Color.DarkGreen
                        LBtxtAdjust1.Text = "+" & Adjust1
                    ElseIf Adjust1 < 0 Then
                        LBtxtAdjust1.ForeColor = Color.DarkRed
                        LBtxtAdjust1.Text = Adjust1
                    ElseIf Adjust1 = 0 Then
                        LBtxtAdjust1.ForeColor = Color.DarkGray
                        LBtxtAdjust1.Text = "-------"
                    End If
                    If Adjust2 > 0 Then
                        LBtxtAdjust2.ForeColor = Color.DarkGreen
                        LBtxtAdjust2.Text = "+" & Adjust2
                    ElseIf Adjust2 < 0 Then
                        LBtxtAdjust2.ForeColor = Color.DarkRed
                        LBtxtAdjust2.Text = Adjust2
                    ElseIf Adjust2 = 0 Then
                        LBtxtAdjust2.ForeColor = Color.DarkGray
                        LBtxtAdjust2.Text = "-------"
                    End If
                    PanRate1.Visible = True
                    PanRate2.Visible = True
                End If
            End If
            Exit Function
        Else
            ' Nothing re-splits the record on this path, so TrueStrSplit must already hold a split
            ' match record with the field layout described above.
            sc1 = Val(TrueStrSplit(3)) : sc2 = Val(TrueStrSplit(4))
            If sc1 > 0 Or sc2 > 0 Then
                ' Same K rule as the display path: with a high enough strIPVersionShort it is 7
                ' plus 4 per game up to 30, otherwise KeyFactorConstant.
                If strIPVersionShort >= 4008 Then
                    KFactor1 = 7 + ((sc1 + sc2) * 4)
                    If KFactor1 > 30 Then KFactor1 = 30
                    KFactor2 = KFactor1
                Else
                    KFactor1 = KeyFactorConstant
                    KFactor2 = KeyFactorConstant
                End If
                User1Rating = Val(TrueStrSplit(6))
                User2Rating = Val(TrueStrSplit(7))
                R1 = 10 ^ (User1Rating / Diff)
                R2 = 10 ^ (User2Rating / Diff)
                E1 = R1 / (R1 + R2)
                E2 = R2 / (R1 + R2)
                ' The text forms are rounded to three places before scaling to a percentage. When
                ' neither player has games, they become dashes and both adjustments are 0.
                XPerf1 = (Math.Round(E1, 3) * 100) & "%"
                XPerf2 = (Math.Round(E2, 3) * 100) & "%"
                Perf1 = sc1 / (sc1 + sc2)
                Perf2 = sc2 / (sc1 + sc2)
                APerf1 = (Math.Round(Perf1, 3) * 100) & "%"
                APerf2 = (Math.Round(Perf2, 3) * 100) & "%"
                NewUser1Rating = Convert.ToInt32(User1Rating + (KFactor1 * (Perf1 - E1)))
                NewUser2Rating = Convert.ToInt32(User2Rating + (KFactor2 * (Perf2 - E2)))
                Adjust1 = NewUser1Rating - User1Rating
                Adjust2 = NewUser2Rating - User2Rating
            Else
                XPerf1 = "----"
                XPerf2 = "----"
                APerf1 = "----"
                APerf2 = "----"
                Adjust1 = 0
                Adjust2 = 0
            End If
            ' With no alias in field 1, both adjustments are stored in AdjustElo1 and AdjustElo2
            ' and 0 is returned. Otherwise the result is Adjust1 for the player named in field 1,
            ' and Adjust2 for any other name, even one not in the record.
            If TrueStrSplit(1) = "" Then
                AdjustElo1 = Adjust1
                AdjustElo2 = Adjust2
                Return 0
            ElseIf GetAdjustFor = TrueStrSplit(1) Then ' Return only adjustement
                Return Adjust1
            Else
                Return Adjust2
            End If
        End If

' Reports the error number with this method's name, then resumes after the failing statement.
' Normal flow never reaches here, because every branch above ends in Return or Exit Function.
localerr:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Function

#End Region

End Class
