' Handles player-2 rating switching, help pop-ups and the built-in Fair-Match race selection on
' the race card form. FargoPullRace takes both players' skills from FargoCSV, tries candidate race
' pairs around the chosen range, and writes the pick to LBtxtRaceto1/LBtxtRaceto2. It appends
' every option it tries to the shared MyODDS text, which the panHMM and probability-label handlers
' show later. GetFRace drives it in one of two ways: it either only captions the HOT/MED/MILD
' labels, or it copies the pick into txtFM1/txtFM2 and applies it through SetFairMatch and
' UpdateRaceField. SkipCode is raised around programmatic control changes, and
' chkNew2_CheckedChanged exits while it is set, which keeps its own reversals from re-running it.
Imports System.Math
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    '############# v4
    Private Sub chkNew2_CheckedChanged(sender As Object, e As EventArgs) Handles chkNew2.CheckedChanged
        ' A failing statement is reported through ErrorNotice and execution continues with the
        ' next statement, so later steps can still run after a partial update.
        On Error GoTo ErrorHandler
        If LoadingCard Then Exit Sub
        If SkipCode Then Exit Sub
        ' When WrapMatch() is False the toggle is undone. SkipCode is held True meanwhile because
        ' setting Checked again fires this same handler.
        If WrapMatch() = False Then
            SkipCode = True
            chkNew2.Checked = Not (chkNew2.Checked)
            SkipCode = False
            Exit Sub
        End If

        If chkNew2.Checked = True And lblSkill2.Text <> "N/A" Then
            RC = MsgBox("A value of " & lblSkill2.Text & " already exist in the Fargo-Rating field for " & Trim(CardData.Alias2) & ", are you sure you wish to override it with the Elo-Rating value?", vbYesNo, GameName)
            ' 7 is the No result of a Yes/No MsgBox. Answering No unchecks the box, again under
            ' SkipCode so the resulting event is ignored.
            If RC = 7 Then
                SkipCode = True
                chkNew2.Checked = False
                SkipCode = False
                Exit Sub
            End If
        End If

        If chkNew2.Checked = True Then
            ' The Elo value is read as up to four characters starting at position 131 of the
            ' player's GameComment record, and Val yields 0 if they are not numeric.
            ' txtSkill2_Leave is then called directly to apply the new text as if the user had
            ' left the box.
            txtSkill2.Text = Val(Mid$(Tour.GameComment(CardData.Line2), 131, 4))
            txtSkill2_Leave(sender, e)
            ' Positions 129-130 are replaced by the flag "N " when checked, or by "F " below. The
            ' rebuilt string keeps characters 1-128 and the five characters from 131, so nothing
            ' after position 135 is carried over.
            Tour.GameComment(CardData.Line2) = Mid$(Tour.GameComment(CardData.Line2), 1, 128) + "N " + Mid$(Tour.GameComment(CardData.Line2), 131, 5)
        Else
            txtSkill2.Text = "N/A"
            txtSkill2_Leave(sender, e)
            Tour.GameComment(CardData.Line2) = Mid$(Tour.GameComment(CardData.Line2), 1, 128) + "F " + Mid$(Tour.GameComment(CardData.Line2), 131, 5)
        End If
        ' After the record changes, the pool screen's rank/skill display is refreshed. The photo
        ' caption and league label are rebuilt only when the entry selected in Pool.PlayRoot is
        ' this player 2.
        Pool.UpdateRankSkillDisplay(True, True)

        If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias2 Then
            Pool.lblPicPerson.Text = Trim$(Tour.TPlayName(CardData.Line2)) & Chr(13) & Chr(10) & Pool.RTskillRankToShow(CardData.Line2, "", False, False, False, False)
            Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line2))
        End If
        LoadPlayerCard(False, False)

        Exit Sub
ErrorHandler:
        Dim Hold As ErrObject = Err()
        ErrorNotice(Hold.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' The warning appears only when WrapMatch() is True and the CSV city for this player is the
    ''' "?" placeholder.
    ''' </summary>
    Private Sub lblCity1_Click(sender As Object, e As EventArgs) Handles lblCity1.Click
        If WrapMatch() = True Then
            If FargoCSV.Player1City = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City"" must ALWAYS be specified to ensure positive identification in the FargoRate database.  Click the blue card-icon at the top-left of the photo to access the player's database record and make the proper correction.", vbOKOnly, GameName)
        End If
    End Sub
    Private Sub lblCity2_Click(sender As Object, e As EventArgs) Handles lblCity2.Click
        If WrapMatch() = True Then
            If FargoCSV.Player2City = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City"" must ALWAYS be specified to ensure positive identification in the FargoRate database.  Click the blue card-icon at the top-left of the photo to access the player's database record and make the proper correction.", vbOKOnly, GameName)
        End If
    End Sub

    Private Sub labAllElo_Click(sender As Object, e As EventArgs) Handles labAllElo.Click
        Pool.RunThroughLog("", 8, 0, False, False, False, 0, False) 'ELO ONLY
    End Sub
    ''' <summary>
    ''' One of three help texts is shown: the SollevelFR one first, then one chosen by whether
    ''' FargoLink is "N/A".
    ''' </summary>
    Private Sub labPic3_Click(sender As Object, e As EventArgs) Handles labPic3.Click
        If SollevelFR Then
            RC = MsgBox("When the win probability of a straight race exceeds the selected odds (HOT 50/50, MED 60/40, MILD 70/30), the Fargo™ Fair-Match handicap brings the win-probability as close as possible to the required odds (without going under), and this by selecting an alternate race-combo within the specified Range as selected at the top of the bracket." & vbCrLf & vbCrLf & "Seldato has the Fair-Match tables built-in.  During a live event, you can click the lower section of the pool table below, to view the detailled selection process and evaluation results of each race combo.", vbOKOnly, GameName)
        ElseIf FargoLink = "N/A" Then
            RC = MsgBox("During a live event, when the win probability of a straight (R)ace exceeds the selected odds (HOT 50/50, MED 60/40, MILD 70/30), the Fair-Match handicap will bring the win-probability as close as possible to the required odds by selecting an alternate race-combo within the specified (R)ange, which defaults to the value set at the top of the bracket (you may select a different (R)ange using the double-arrows.)" & vbCrLf & vbCrLf & "The Seldato's built-in Fair-Match table yields the same race-selection as the Fargorate APP (as of April 2019).  If you prefer to select from the Fargorate APP, you may also enter the races manually.", vbOKOnly, GameName)
        Else
            RC = MsgBox("During a live event, when the win probability of a straight (R)ace exceeds the selected odds (HOT 50/50, MED 60/40, MILD 70/30), the Fair-Match handicap brings the win-probability as close as possible to the required odds by selecting an alternate race-combo within the specified (R)ange, which defaults to the value set at the top of the bracket." & vbCrLf & vbCrLf & "The Seldato's built-in Fair-Match table yields the same race-selection as the online Fargorate match-chart.  If you prefer to select from the online Fargo Fair-match table, you must navigate to Fargorate.com using the provided link, select and enter the races manually.", vbOKOnly, GameName)
        End If
    End Sub
    Private Sub panHMM_Click(sender As Object, e As EventArgs) Handles panHMM.Click, labODDSgate.Click
        ' Selection details exist only when Tour.TPassTable is 16. Even then an empty MyODDS gets
        ' a fixed notice instead of the trace.
        If Tour.TPassTable = 16 Then
            If MyODDS = "" Then
                RC = MsgBox("The Race-Selection details are no longer available once a match is completed." & vbCrLf & vbCrLf & "(See menu ""Setup""-""Settings and Defaults"" to edit Equal-Match handicap odds settings)", vbOKOnly, GameName)
            Else
                RC = MsgBox(MyODDS & vbCrLf & vbCrLf & "(See menu ""Setup""-""Settings and Defaults"" to edit Equal-Match handicap odds settings)", vbOKOnly, GameName & " / Equal-Match Selection Process")
            End If
        Else
            RC = MsgBox("This is the current Elo ""Equal-Match"" odds setting as set in menu ""Setup""-""Settings and Defaults.  The Equal-Match is not currently in use.", vbOKOnly, GameName & " / Equal-Match Selection Process")
        End If

    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        frmFennerenRating.ShowDialog()
    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click
        frmEloTable.ShowDialog()
    End Sub

    Private Sub labProbBottom_Click(sender As Object, e As EventArgs) Handles labProbBottom.Click, labProbTop.Click
        ' Works like panHMM_Click but without the settings hint, and shows nothing at all when
        ' TPassTable is not 16.
        If Tour.TPassTable = 16 Then
            If MyODDS = "" Then
                RC = MsgBox("The Race-Selection details are no longer available once a match is completed.", vbOKOnly, GameName & " / Equal-Match Selection Process")
            Else
                RC = MsgBox(MyODDS, vbOKOnly, GameName & " / Equal-Match Selection Process")
            End If
        End If
    End Sub
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        RC = MsgBox("Elo-Rating graph is not available when the skills in use during match were reversed (high-low low-high) compare to their current Elo-Rates.", vbOKOnly, GameName)
    End Sub

    Private Sub labCancelFM_Click(sender As Object, e As EventArgs) Handles labCancelFM.Click
        RevertRace()
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        RC = MsgBox("Don't worry about which race goes in which box, Seldato will assign the races logically according to skills.", vbOKOnly, GameName)
    End Sub
    ''' <summary>
    ''' Finds the race pair whose ProbTop from Prob is nearest to FargoOdds (a percentage such as
    ''' 60) without going below it. The straight race PacingRange|PacingRange is the fallback. The
    ''' result lands in TopRace/BotRace and the two LBtxtRaceto labels. FOddsName is not read here.
    ''' </summary>
    Private Sub FargoPullRace(FargoOdds As Double, FOddsName As String, Optional ByVal UseRange As Int16 = 0)
        ' #######################  FARGO TABLE BUILT-IN  ######################################
        On Error GoTo ErrorHandler
        Dim PX As Int16
        Dim myRace As Boolean = False
        Dim DropNotOK As Boolean = True
        Dim AVGcode As Int16 = 0
        Dim j As Int16 = 0
        Dim LH As Double = 999

        ' A UseRange of 0 or less means the card's own CardData.RaceRange is used; GetFRace passes
        ' NDRange.Value.
        If UseRange > 0 Then
            PacingRange = UseRange
        Else
            PacingRange = CardData.RaceRange
        End If
        TopRace = PacingRange
        BotRace = PacingRange

        '############### PULL FIGURES FROM Fargo Table Built-In ###############
        Prob(TopRace, BotRace, Val(FargoCSV.Player1Skill), Val(FargoCSV.Player2Skill))

        'HERE COMES THE "GUSTO"

        Dim HLDcode As Double
        Dim Buf, HoldDist As Int16
        Dim FairOdds As Double = FargoOdds

        ' DropNotOK stays False from here on, so each IIf(DropNotOK, 2.5, 0) below gives 0 and the
        ' threshold is FairOdds itself.
        DropNotOK = False
        ' Prob has just set ProbTop for the straight race. If that is already at or below the
        ' odds, myRace is set: the loop below still logs every option but selects none.
        If CDec(ProbTop) < FairOdds Then
            MyODDS = "(Straight race win-probability already below odds, no other options considered)" & vbCrLf & vbCrLf
            myRace = True
        ElseIf CDec(ProbTop) = FairOdds Then
            MyODDS = "(Straight race win-probability equal to odds, no other options considered)" & vbCrLf & vbCrLf
            myRace = True
        Else
            myRace = False
        End If

        MyODDS = MyODDS & "ALL OPTIONS WIN-PROBABILITY:" & vbCrLf
        ' HLDcode is the largest offset tried. Range 1 gives 1, ranges 2 to 4 give 2, and above
        ' that it is half the range rounded away from zero, so range 5 gives 3 and range 7 gives
        ' 4.
        Select Case PacingRange
            Case 1
                HLDcode = 1
            Case 2 To 4
                HLDcode = 2
            Case Else
                HLDcode = Round(PacingRange / 2, 0, MidpointRounding.AwayFromZero)
        End Select

        ' AVGcode is the total games of the straight race, e.g. 10 for range 5. Each pass below
        ' keeps a fixed total j and only shifts games between the two players.
        AVGcode = PacingRange * 2

        ' Pass 1 uses the straight total; pass 2 (ranges 3-11) one game less; pass 3 (ranges 1-3
        ' and 5) one more; pass 4 (ranges 1-2) two more. A pass that does not apply jumps to Day,
        ' which is just the Next.
        For PX = 1 To 4
            If PX = 1 Then j = AVGcode

            If PX = 2 Then
                Select Case PacingRange
                    Case 3 To 11
                        j = AVGcode - 1
                    Case Else
                        GoTo Day
                End Select
            End If

            If PX = 3 Then
                Select Case PacingRange
                    Case 1 To 3, 5
                        j = AVGcode + 1
                    Case Else : GoTo Day
                End Select
            End If

            If PX = 4 Then ' No need for -1, Allow Extra Long Race
                Select Case PacingRange
                    Case 1, 2 : j = AVGcode + 2
                    Case Else : GoTo Day
                End Select
            End If

            '################ CALCULATE AVERAGE RANGE AROUND AVERAGE PACING NUMBER ########
            ' Set Race to "AveRage" race number, the average of the Pacing number
            Buf = j - HLDcode
            ' HoldDist equals HLDcode, so the first pair is the most lopsided, and each step moves
            ' one game across until the lower race would exceed the upper. For range 5 with j=10
            ' the pairs are 7|3, 6|4, 5|5; with j=9 they are 6|3, 5|4.
            HoldDist = j - Buf
            Do Until Buf < HoldDist
                ' TopWin and BotWin are shared values recomputed for each pair from E1/E2, swapped
                ' according to TopDog, before Prob runs.
                TopWin = Buf * IIf(TopDog = 1, E1, E2)
                BotWin = HoldDist * IIf(TopDog = 1, E2, E1)

                Prob(Buf, HoldDist, Val(FargoCSV.Player1Skill), Val(FargoCSV.Player2Skill))
                ' Every pair is logged, including pairs that are not eligible for selection.
                MyODDS = MyODDS & "Race: " & Buf & "|" & HoldDist & " Win Probability: " & ProbTop & "%" & vbCrLf

                If Not myRace Then
                    '#################### LAST LOOP, FIND BEST FIT LOWEST LOOP
                    If CDec(ProbTop) >= FairOdds - IIf(DropNotOK, 2.5, 0) Then '### DROP BY 2.5% IF THERE IS NO OTHER VIABLE OPTION AT ALL
                        If (Abs(CDec(ProbTop) - (FairOdds - IIf(DropNotOK, 2.5, 0))) < LH) Then
                            LH = Abs(CDec(ProbTop) - (FairOdds - IIf(DropNotOK, 2.5, 0)))
                            TopRace = Buf
                            BotRace = HoldDist
                        End If
                    End If
                End If

NextCombo:
                Buf -= 1
                HoldDist += 1
                ' Specific pairs are skipped: 3|3 for range 2, 4|3 for range 3, and 7|4 and 6|5
                ' for range 5. Jumping back repeats the shift, so skips chain: for range 5 with
                ' j=11, 8|3 is tried, then 7|4 and 6|5 are skipped and 5|6 ends the loop.
                Select Case PacingRange
                    Case 2
                        If Buf = 3 And HoldDist = 3 Then GoTo NextCombo '2--2
                    Case 3
                        If Buf = 4 And HoldDist = 3 Then GoTo NextCombo '3--2
                    Case 5
                        If Buf = 7 And HoldDist = 4 Then GoTo NextCombo
                        If Buf = 6 And HoldDist = 5 Then GoTo NextCombo
                End Select
            Loop
Day:
        Next

        ' Prob is rerun for the chosen pair because ProbTop still holds the last pair tried. The
        ' probability text written afterward, here and in GetFRace, depends on this.
        Prob(TopRace, BotRace, Val(FargoCSV.Player1Skill), Val(FargoCSV.Player2Skill))
        If myRace Then
        Else
            ' The note is added only when alternatives were eligible and the straight pair either
            ' won or was left because nothing qualified.
            If TopRace = PacingRange And BotRace = PacingRange Then
                MyODDS = MyODDS & vbCrLf & "Straight Race Selected: " & TopRace & "|" & BotRace & " Win-Probability: " & ProbTop & "%"
            End If
        End If

        LBtxtRaceto1.Text = TopRace
        LBtxtRaceto2.Text = BotRace

        Exit Sub
ErrorHandler:
        ' After an error, execution resumes at the next statement, so the race labels may still
        ' receive TopRace/BotRace as they stood.
        Dim Hold As ErrObject = Err()
        ErrorNotice(Hold.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub Flavour_Click(sender As Object, e As EventArgs) Handles lblMild.Click, lblMed.Click, lblHot.Click
        ' # ODDS FOR ELO RACE PULL, ALWAYS BASE ON THE ORIGINAL ODDS ESTABLISHED AT THE TOP OF THE BRACKET
        panGuard.Focus()
        System.Windows.Forms.Application.DoEvents()

        Dim FlavourLabel As Label = DirectCast(sender, Label)
        ' A caption containing "ERR" is left by GetFRace's error handler, and clicking such a
        ' label only beeps.
        If InStr(FlavourLabel.Text, "ERR") Then Beep() : Exit Sub
        ' Under SollevelFR the level is not changed here; an explanation is shown instead, chosen
        ' by whether HoldSTR is empty.
        If SollevelFR Then
            If HoldSTR <> "" Then
                RC = MsgBox("When both player's skills are properly entered, the race will be set automatically.", vbOKOnly, GameName)
            Else
                RC = MsgBox("The Fairmatch level (HOT/MED/MILD) is set by the tournament director during the initial handicap selection process, and should not be modified once the event is in progress to avoid confusion." & vbCrLf & vbCrLf & "Seldato still allows you change the level mid-tournament using the blue handicap icon at the bottom-left of your screen.  If you do so, be aware that this action will update the races for all uncompleted matches, so ensure all players agree to the changes.", vbOKOnly, GameName)
            End If
        Else
            ' Tour.TRaceArr(3, 21) records the level as 1, 2 or 3 before GetFRace applies odds of
            ' 50, 60 or 70 percent.
            Select Case FlavourLabel.Name
                Case "lblHot"
                    Tour.TRaceArr(3, 21) = 1
                    GetFRace(50, "HOT", False)
                Case "lblMed"
                    Tour.TRaceArr(3, 21) = 2
                    GetFRace(60, "MED", False)
                Case "lblMild"
                    Tour.TRaceArr(3, 21) = 3
                    GetFRace(70, "MILD", False)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Goes through every call window from 1 to MaxCallWindow that is not free. When Tour.Tsingle
    ''' is 5 and TRaceArr(3, 1) is 1, a window closes only if its CP1 and CP2 tags equal Alias1 and
    ''' Alias2 in that order. Otherwise a window closes if either tag equals Alias1.
    ''' </summary>
    Private Sub CloseOpenDispatch()
        Dim GCC As Int16
        For GCC = 1 To MaxCallWindow
            If FDC(GCC).IsFree = False Then
                If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                    If (FDC(GCC).lblCP1.Tag = CardData.Alias1) And (FDC(GCC).lblCP2.Tag = CardData.Alias2) Then
                        For x As Integer = 1 To 20
                            For j As Integer = 1 To 20
                                ' Only the first SCgang entry under GangX that holds this window
                                ' number is set to -1, and the GoTo leaves both loops. If no entry
                                ' matches, the loops end and Pool.GangClose runs anyway.
                                If SCgang(GangX, x, j) = GCC Then
                                    SCgang(GangX, x, j) = -1 : GoTo SkipTFG
                                End If
                            Next j
                        Next x
SkipTFG:                Pool.GangClose(GCC, False)
                    End If
                ElseIf FDC(GCC).lblCP1.Tag = CardData.Alias1 Or FDC(GCC).lblCP2.Tag = CardData.Alias1 Then
                    For x As Integer = 1 To 20
                        For j As Integer = 1 To 20
                            If SCgang(GangX, x, j) = GCC Then
                                SCgang(GangX, x, j) = -1 : GoTo SkipTFG2
                            End If
                        Next j
                    Next x
SkipTFG2:           Pool.GangClose(GCC, False)
                End If
            End If
        Next GCC
    End Sub

    ''' <summary>
    ''' With RaceOnly True, it computes the race for FOdds and writes it into the matching level
    ''' caption; an FOdds other than 50, 60 or 70 changes no caption. With RaceOnly False, it
    ''' computes the race and applies it to the card, asking for confirmation unless SollevelFR is
    ''' set.
    ''' </summary>
    Public Sub GetFRace(FOdds As Double, FOddsName As String, RaceOnly As Boolean)
        On Error GoTo ErrorHandler

        ' MyODDS is cleared first because FargoPullRace only appends to it.
        MyODDS = ""
        If RaceOnly = False Then

            ' A non-empty HoldSTR stops the apply path with an explanation before any calculation;
            ' the RaceOnly path does not check it.
            If HoldSTR <> "" Then
                If SollevelFR Then
                    RC = MsgBox("When both player's skills are properly entered, the race will set based on """ & FOddsName & """, as per the range specified at the top of the bracket.", vbOKOnly, GameName)
                Else
                    RC = MsgBox("When both player's skills are properly entered, click here to auto-select the races based on """ & FOddsName & """, as per the range specified at the top of the bracket.   You may also use the link to the Fargo APP and select the ""Fair-Match"" race manually.", vbOKOnly, GameName)
                End If
                lblRaceIsSet.Visible = False
                Exit Sub
            End If

            ' The CSV skills are copied into CardData so the card and the calculation use the same
            ' values; Val gives 0 for non-numeric text.
            CardData.Skill1 = Val(FargoCSV.Player1Skill)
            CardData.Skill2 = Val(FargoCSV.Player2Skill)

            ' An NDRange.Value of 0 makes FargoPullRace fall back to CardData.RaceRange.
            FargoPullRace(FOdds, FOddsName, NDRange.Value)

            If SollevelFR Then
                lblRaceIsSet.Visible = True
                ' The odds text shows both sides, e.g. FOdds 60 gives "60/40", and the full MyODDS
                ' trace is appended.
                lblSelDetail.Text = lblSkill1.Text & " vs " & lblSkill2.Text & ", ""R" & NDRange.Value & """, Odds: " & FOdds & "/" & 100 - FOdds & " (" & FOddsName & ")" & vbCrLf & "Race: " & LBtxtRaceto1.Text & "|" & LBtxtRaceto2.Text & ", Win Probability: " & ProbTop & "%" & vbCrLf & vbCrLf & MyODDS

                ' Only the applied level is shown in green; the other two are grey.
                Select Case FOddsName
                    Case "HOT"
                        lblHot.ForeColor = Color.LimeGreen
                        lblMed.ForeColor = Color.LightGray
                        lblMild.ForeColor = Color.LightGray
                    Case "MED"
                        lblMed.ForeColor = Color.LimeGreen
                        lblHot.ForeColor = Color.LightGray
                        lblMild.ForeColor = Color.LightGray
                    Case "MILD"
                        lblMild.ForeColor = Color.LimeGreen
                        lblMed.ForeColor = Color.LightGray
                        lblHot.ForeColor = Color.LightGray
                End Select
            Else
                lblMild.ForeColor = Color.LightGray
                lblMed.ForeColor = Color.LightGray
                lblHot.ForeColor = Color.LightGray


                lblRaceIsSet.Visible = False
                RC = MsgBox("SKILL: " & lblSkill1.Text & " vs " & lblSkill2.Text & ", ""R" & NDRange.Value & """, ODDS: " & FOdds & "/" & 100 - FOdds & " (" & FOddsName & ")" & vbCrLf & "RACE SELECTED: " & LBtxtRaceto1.Text & "|" & LBtxtRaceto2.Text & ", WIN PROBABILITY: " & ProbTop & "%" & vbCrLf & vbCrLf & MyODDS & vbCrLf & vbCrLf & "Would you like Seldato to fill the boxes and set the Fair-Match?", vbYesNo, GameName & " / Fair-Match Selection")
                ' Answering No (7) exits before anything is applied or any call window is closed.
                If RC = 7 Then Exit Sub
            End If

            ' Open call windows for these players are closed before the races change, but only
            ' when SollevelFR is off.
            If SollevelFR = False Then CloseOpenDispatch()
            ' SkipCode is raised while the two race boxes are filled. SetFairMatch and
            ' UpdateRaceField then apply the pair, in that order.
            SkipCode = True
            txtFM1.Text = LBtxtRaceto1.Text
            txtFM2.Text = LBtxtRaceto2.Text
            SkipCode = False


            SetFairMatch(False)

            '##### FIX LPOS, TARGET AND REVERSED
            UpdateRaceField()
            panGuard.Focus()


        Else


            CardData.Skill1 = Val(FargoCSV.Player1Skill)
            CardData.Skill2 = Val(FargoCSV.Player2Skill)

            FargoPullRace(FOdds, FOddsName, NDRange.Value)

            ' The caption gets the pair as "top/bottom" on a second line, e.g. "MED" over "7/5".
            Dim Linging As String = LBtxtRaceto1.Text & "/" & LBtxtRaceto2.Text
            Select Case FOdds
                Case 50
                    lblHot.Text = "HOT" & Chr(13) & Chr(10) & Linging
                Case 60
                    lblMed.Text = "MED" & Chr(13) & Chr(10) & Linging
                Case 70
                    lblMild.Text = "MILD" & Chr(13) & Chr(10) & Linging
            End Select
        End If
        Exit Sub
ErrorHandler:
        ' On any error, all three level captions become "ERR", which makes Flavour_Click beep
        ' instead of acting. Execution then resumes after the failing statement.
        Dim Hold As ErrObject = Err()
        ErrorNotice(Hold.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        lblHot.Text = "HOT" & Chr(13) & Chr(10) & "ERR"
        lblMed.Text = "MED" & Chr(13) & Chr(10) & "ERR"
        lblMild.Text = "MILD" & Chr(13) & Chr(10) & "ERR"
        If SollevelFR Then lblRaceIsSet.Visible = False
        Resume Next
    End Sub

    Private Sub lblPrtScreen_Click(sender As Object, e As EventArgs) Handles lblPrtScreen.Click
        On Error GoTo ErrorHandler
        ' For one specific session user name, the click runs Stop, which breaks into an attached
        ' debugger, and then exits.
        If UCase(SessionUser) = "DEVSTATION" Then Stop : Exit Sub
        ' The label is disabled while TakeAShot runs so repeat clicks are refused, and DoEvents
        ' lets the disabled state paint first. The error handler only re-enables it and reports
        ' nothing.
        lblPrtScreen.Enabled = False
        Application.DoEvents()
        TakeAShot("")
        lblPrtScreen.Enabled = True
        Exit Sub

ErrorHandler:
        lblPrtScreen.Enabled = True
    End Sub
    Private Sub lblAuto_DoubleClick(sender As Object, e As EventArgs) Handles lblAuto.DoubleClick
        If SollevelFR Then
            'nothing here
        Else
            ' Hiding picHideArrows is refused while HoldSTR is non-empty, but making it visible
            ' again is always allowed.
            If picHideArrows.Visible = True And HoldSTR <> "" Then
                RC = MsgBox("Both players must first have a valid Fargo-Rating prior to overriding the selected (R)ange.", vbOKOnly, GameName) : Exit Sub
            End If
            picHideArrows.Visible = Not (picHideArrows.Visible)
        End If
    End Sub
End Class
