' Handles the round-robin sheet's scoring-option controls: switching between ordinary scoring and
' the 10/17 points system, presetting defaults for the 10 or 17 variant, showing help text,
' copying control values into TourRR, and starting upload, statistics and printing. Choosing the
' points system runs a chain of checks: not in simulation, the master database copy when
' Setting.LearnFlag(30) is set, the correct database, and 8-Ball only. Each failure reverts the
' choice to chkChoice0 while SkipCode is raised. State is shared through module-level objects such
' as TourRR, Tour and RCard. The flags LoadingRRsheet and SkipCode mute these handlers while the
' sheet loads or while code sets controls itself. LogSettings is where control values become
' stored settings, and it enforces a minimum of 2 on both average boxes.
Imports System.IO

Partial Public Class RRsheet
    Inherits System.Windows.Forms.Form

#Region "Temperary Variables"

#End Region

#Region "Option #1"

    ''' <summary>
    ''' Serves both scoring-choice radio buttons. A radio group raises CheckedChanged on the button
    ''' that loses its check as well as on the one that gains it. The Checked = False guard below
    ''' makes the body run once per switch, for the newly checked button only.
    ''' </summary>
    Private Sub chkChoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles chkChoice1.CheckedChanged, chkChoice0.CheckedChanged

        ' LoadingRRsheet stops the checks from running while the form is being filled. SkipCode is
        ' set around each programmatic revert to chkChoice0 below. Both CheckedChanged events that
        ' the revert raises therefore leave here and do not start the sequence again.
        If LoadingRRsheet Or SkipCode Then Exit Sub
        If CType(sender, RadioButton).Checked = False Then Exit Sub

        'Reset Statistic Dilaog Lock
        CurStat = -1
        ' Any statistic lock is released on every scoring change: CurStat and StatLock go to -1
        ' and Pool's lock icon takes its OFF image.
        StatLock = -1
        Pool.labLockStat.Image = Pool.labLockStatOFF.Image

        'Check-for proper Set-up and Avertise upon 10/17 Points-System get turned-on. 
        If chkChoice0.Checked Then
            ' Option 0 stores scoring system 0 and refreshes skill data through UpdateTourSkill,
            ' then falls through to the reload steps below.
            TourRR.TScoringSystem = 0
            UpdateTourSkill()
        ElseIf chkChoice1.Checked Then
            ' Simulated tournaments cannot use the points system. The user is told and the radio
            ' choice is put back on option 0.
            If IsTourSim Then
                RC = MsgBox("The 10/17 points-scoring system is not available in " _
                            & "simulation." & vbNewLine & vbNewLine _
                            & "Create an actual " _
                            & "dummy-tournament to experiment with the format, and check-out " _
                            & "our video section at " & Chr(34) & "www." & PubWebName & Chr(34) & " " _
                            & "for a complete tutorial.", MsgBoxStyle.OkOnly, GameName)
                ' SkipCode brackets the revert so the nested CheckedChanged calls exit at once.
                ' GoTo ExitSub still restores the cursor and hides the wait panel.
                SkipCode = True
                chkChoice0.Checked = True
                SkipCode = False
                GoTo ExitSub
            End If

            ' The wait panel is shown and DoEvents lets it paint before the database checks below
            ' run on the UI thread.
            Cursor = Cursors.WaitCursor
            labWait.Text = "Checking Database" & vbNewLine & "Please Wait..."
            panWait.Visible = True
            Application.DoEvents()

            ' When this flag is set, GetUserDataStatus refreshes IHaveMasterDatabaseCopy, and the
            ' points system is refused unless that copy is held. The panel is hidden before each
            ' message box so it does not stay behind the dialog.
            If Setting.LearnFlag(30) = True Then
                SQLbase.GetUserDataStatus(False)
                If IHaveMasterDatabaseCopy = False Then
                    panWait.Visible = False
                    RC = MsgBox("Since you are sharing the database, the Master-copy must be in your possession " _
                                & "while managing a Round-Robin using the points-system. Open your " _
                                & "Database, acquire the Master-copy, and retry." & vbNewLine & vbNewLine _
                                & "(If you are no longer sharing the database, remove the option from settings.)", MsgBoxStyle.OkOnly, GameName)
                    SkipCode = True
                    chkChoice0.Checked = True
                    SkipCode = False
                    GoTo ExitSub
                End If
            End If

            ' CorrectDatabase = False means this round-robin's registration records are not in the
            ' open database, so points scoring is refused.
            If CorrectDatabase = False Then
                panWait.Visible = False
                RC = MsgBox("This Round-Robin was not created with the current database.  Seldato cannot " _
                            & "manage the points-system for this event without the proper registration records.", MsgBoxStyle.OkOnly, GameName)
                SkipCode = True
                chkChoice0.Checked = True
                SkipCode = False
                GoTo ExitSub
            End If

            panWait.Visible = False
            Application.DoEvents()

            ' Points scoring is accepted only when Tour.TGameType is 8-Ball. Pool.ReturnGame
            ' supplies the game name shown in the refusal.
            If Tour.TGameType <> GType._8Ball Then
                RC = MsgBox("The 10/17 points-scoring system applies only to 8-Ball. As per your settings, the " _
                            & "selected game is  " & Pool.ReturnGame() & ".", MsgBoxStyle.OkOnly, GameName)
                SkipCode = True
                chkChoice0.Checked = True
                SkipCode = False
                GoTo ExitSub
            End If

            ' This is set only after every check has passed, so any failure leaves TScoringSystem
            ' at its previous value.
            TourRR.TScoringSystem = 1

            ' Per-game and per-score recording are turned off. The scorecard file (tour path plus
            ' ".rrc") is initialized and saved only when it does not exist yet, so an existing
            ' card is kept. OPenCard then loads it in both cases.
            Tour.TRecordGame = False
            Tour.TRecordScore = False
            If File.Exists(Trim(Tour.TourFullPath) & ".rrc") = False Then
                Pool.InitializeRcard()
                SaveCard()
            End If
            OPenCard()
        Else
            ' Neither button is checked, so nothing has changed and even the ExitSub cleanup is
            ' skipped.
            Exit Sub
        End If

        'Show points codes if option turned on
        panOption1.Visible = (TourRR.TScoringSystem = 1)

        ' After a successful switch the settings grid and race data are reloaded, and Fargo status
        ' too when FarGOenabled. Failed checks jump past these steps to ExitSub.
        DGLoadSettings()
        Pool.LoadRace(False, False)
        If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
ExitSub:
        ' Every path except the Else exit ends here. The ELO icon is refreshed, and the wait panel
        ' and default cursor are always restored, even after an early refusal.
        Pool.UpdateELOicon()
        panWait.Visible = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking either caption label checks its radio button, which in turn raises
    ''' chkChoice_CheckedChanged. The label is chosen by the sender's Name.
    ''' </summary>
    Private Sub labChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labChoice1.Click, labChoice0.Click

        Dim labName As Label = CType(sender, Label)
        Select Case sender.name

            Case "labChoice0" : chkChoice0.Checked = True

            Case "labChoice1" : chkChoice1.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Selecting the 10-point variant presets the related criteria and reports them in one message
    ''' built up in s. The maximum handicap depends on team size: 8 when TteamOf is 4 or less,
    ''' otherwise 10. For example, TteamOf = 5 gives 10.
    ''' </summary>
    Private Sub RB10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles RB10.CheckedChanged

        ' Skipped during loading so that stored settings are not replaced by these presets while
        ' the sheet is filled.
        If RB10.Checked = False Or LoadingRRsheet Then Exit Sub
        Dim s As String = ""

        TourRR.TPointsSys1017Points = 10
        s = s & vbNewLine & vbNewLine
        s = s & "Forfeit or first-time Player receive an average of: 8."
        TourRR.TPointsSysFFNEWAVG = 8
        s = s & vbNewLine & vbNewLine
        s = s & "Maximum Handicap that is to be given in any one Round: "
        s = s & IIf(Tour.TteamOf <= 4, 8, 10) & "."
        ' The same IIf expression feeds both the message and TPointsSysMaxHCPgiven, so the value
        ' shown matches the value stored.
        TourRR.TPointsSysMaxHCPgiven = IIf(Tour.TteamOf <= 4, 8, 10)

        ' Team events also mention the team size in the notice.
        If Tour.Tteam = True Then
            RC = MsgBox("The following criteria adjustments will now occur to comply " _
                        & "with the 10 Points system and teams of " & Tour.TteamOf & " (you " _
                        & "may override afterward);" & s, MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox("The following criteria adjustments will now occur to comply " _
                        & "with the 10 Points system (you may override afterward);" & s, _
                        MsgBoxStyle.OkOnly, GameName)
        End If

        'Upper adjustments
        txtNewAVG.Text = TourRR.TPointsSysFFNEWAVG
        ' Each preset is written both to TourRR and to its text box. A later LogSettings reads the
        ' boxes, so the presets survive unless the user edits them.
        txtMaxHCP.Text = TourRR.TPointsSysMaxHCPgiven

        'Lower adjustments
        TourRR.TPointsSysMinPlayerAVG = 5
        ' Both variants apply the same lower settings: a minimum player average of 5 and handicap
        ' rounding on.
        TourRR.TPointsSysRoundHCP = True
        txtMinCAVG.Text = TourRR.TPointsSysMinPlayerAVG
        chkRoundHCP.Checked = TourRR.TPointsSysRoundHCP

        ' DGLoadSettings redisplays the grid with the new values.
        DGLoadSettings()
    End Sub

    ''' <summary>
    ''' Mirrors RB10_CheckedChanged for the 17-point variant. The forfeit/new average becomes 10,
    ''' and the maximum handicap is 14 when TteamOf is 4 or less, otherwise 17. For example, TteamOf
    ''' = 4 gives 14.
    ''' </summary>
    Private Sub RB17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles RB17.CheckedChanged

        If RB17.Checked = False Or LoadingRRsheet Then Exit Sub
        Dim s As String = ""

        TourRR.TPointsSys1017Points = 17
        s = s & vbNewLine & vbNewLine
        s = s & "Forfeit or first-time Player receive an average of: 10."
        TourRR.TPointsSysFFNEWAVG = 10
        s = s & vbNewLine & vbNewLine
        s = s & "Maximum Handicap that is to be given in any one Round: "
        s = s & IIf(Tour.TteamOf <= 4, 14, 17) & "."
        TourRR.TPointsSysMaxHCPgiven = IIf(Tour.TteamOf <= 4, 14, 17)

        If Tour.Tteam = True Then
            RC = MsgBox("The following criteria adjustments will now occur to comply " _
                        & "with the 17 Points-system and teams of " & Tour.TteamOf _
                        & " (you may override afterward);" & s, _
                        MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox("The following criteria adjustments will now occur to comply " _
                        & "with the 17 Points-system (you may override afterward);" & s, _
                        MsgBoxStyle.OkOnly, GameName)
        End If

        'Upper adjustments
        txtNewAVG.Text = TourRR.TPointsSysFFNEWAVG
        txtMaxHCP.Text = TourRR.TPointsSysMaxHCPgiven

        'Lower adjustments
        TourRR.TPointsSysMinPlayerAVG = 5
        TourRR.TPointsSysRoundHCP = True
        txtMinCAVG.Text = TourRR.TPointsSysMinPlayerAVG
        chkRoundHCP.Checked = TourRR.TPointsSysRoundHCP

        DGLoadSettings()
    End Sub

    ''' <summary>
    ''' One digit filter serves all three numeric boxes. Codes 48 to 57 ('0' to '9') and 8
    ''' (Backspace) pass unchanged. Enter (13) moves focus to panFocus, which raises the Leave
    ''' handler of boxes that have one. Any other key shows a notice and is swallowed by clearing
    ''' KeyChar.
    ''' </summary>
    Private Sub txtOptions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                    Handles txtMaxHCP.KeyPress, txtMinCAVG.KeyPress, txtNewAVG.KeyPress

        Dim iKey As Short = Asc(e.KeyChar)
        ' The empty Then branch accepts the key. And binds tighter than Or, so the test reads (48
        ' to 57) Or 8.
        If iKey > 47 And iKey < 58 Or iKey = 8 Then
        ElseIf iKey = 13 Then
            panFocus.Focus()
        Else
            RC = MsgBox("Only Digits are accepted in this field.  (Maximum value: 9999)", _
                        MsgBoxStyle.OkOnly, GameName)
            e.KeyChar = Nothing
        End If
    End Sub

#End Region

#Region "Option #2 to #12 (Help Screen)"

    ''' <summary>
    ''' One handler serves all fourteen help labels. The sender's Name selects the notice, and
    ''' labOptHelp12 and labOptHelp13 share one text.
    ''' </summary>
    Private Sub labOptHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles labOptHelp6.Click, labOptHelp5.Click, labOptHelp4.Click, labOptHelp3.Click, labOptHelp2.Click, labOptHelp1.Click, labOptHelp7.Click, labOptHelp8.Click, labOptHelp10.Click, labOptHelp9.Click, labOptHelp11.Click, labOptHelp12.Click, labOptHelp13.Click, labOptHelp14.Click

        Dim lab As Label = CType(sender, Label)
        ' sender is typed Object, so .name is resolved by late binding at run time.
        Select Case sender.name
        'Reminder: Use dbl-quote for quotes in notice

            Case "labOptHelp1"
                RC = MsgBox("The 10 points-system is the most commonly used system. Each player receives (1) point for each of his/her group of balls (solids or stripes) plus (3) points if they legally pocket the 8-ball.  A win is always worth (10) points and the loser receives a point-count for all of his/her group of balls not on the Table at the end of the game, to a maximum of (7) Points." _
                    & vbNewLine & vbNewLine _
                    & "The 17 points-system is rapidly gaining in popularity because it yields " _
                    & "truer player's averages, and truer team handicaps.  The loser receives (1) " _
                    & "point for each of his/her group of balls (solids or stripes) not on the table " _
                    & "at the end of the game.  The winner receives the difference between 17 and the " _
                    & "loser's point total. The point total of the loser and winner must always add up " _
                    & "to 17 (Seldato keeps an eye on this for you and will advise of any typo).", _
                        MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp2"
                RC = MsgBox("The maximum handicap allowed for any one round is normally as follow:" _
                    & vbNewLine & vbNewLine _
                    & "-Teams of 4 players or less (or 4 games or less per round): Maximum 8 " _
                    & "points in a 10 points-system, or 14 points in a 17 points-system." & vbNewLine _
                    & "-Teams of 5 players (or 5 games per round): Maximum 10 points in a 10 " _
                    & "points-system, or 17 points in a 17 points-system." & vbNewLine & vbNewLine _
                    & "Those are only suggested values, you can override as needed.  " _
                    & "Seldato will limit the granted handicap as per this setting, and will " _
                    & "highlight the handicap in red with a " & Chr(34) & "*" & Chr(34) & " when applied.", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp3"
                RC = MsgBox("A minimum player's average (defaults 4) is used for all handicap " _
                    & "computing.  You can override this value here if needed.  When the minimum is " _
                    & "applied, Seldato will highlight the AVG value in red with a " & Chr(34) & "*" _
                    & Chr(34) & "." & _
                    vbNewLine & vbNewLine _
                    & "The minimum AVG is only applied when a player " & Chr(34) & "DOES" & Chr(34) _
                    & " have an AVG, but it is lower than the minimum.  When a player has " _
                    & Chr(34) & "NO" & Chr(34) & " AVG on file (a value of 0), the default for " _
                    & Chr(34) & "Forfeit & New" & Chr(34) & " player applies (next option).  The " _
                    & "minimum you can set for " & Chr(34) & "Minimum AVG" & Chr(34) & " is " _
                    & Chr(34) & "2" & Chr(34) & ".", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp4"
                RC = MsgBox("At the beginning of each match, Seldato enters the current " _
                    & "players average (to the nearest tenth) in the " & Chr(34) & "LINE-UP " _
                    & "SECTION" & Chr(34) & ".  In the case of a " & Chr(34) & "Forfeit" & Chr(34) _
                    & " (absent member) or a " & Chr(34) & "First-time player" & Chr(34) _
                    & " (AVG on file at 0), the value set here is entered (default 8)." & vbNewLine _
                    & vbNewLine _
                    & "When this value is applied, Seldato will highlight the AVG value in red " _
                    & "with a " & Chr(34) & "*" & Chr(34) & ".   The minimum you can set for " _
                    & Chr(34) & "FF & New AVG" & Chr(34) & " is " _
                    & Chr(34) & "2" & Chr(34) & ".", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp5"
                RC = MsgBox("Select this option to have the teams (or players in single event) " _
                    & "rate each other for sportsmanship (1 to 10).  When selected, the proper " _
                    & "fields are added near the signature, and the scorecard won't be flagged " _
                    & "as " & Chr(34) & "complete" & Chr(34) & " unless the ratings are entered.", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp6"
                RC = MsgBox("Select this option to round the granted-handicap to the nearest " _
                    & "whole number, otherwise 1 decimal will apply.", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp7"
                RC = MsgBox("Most organization start the very 1st match/round of the event " _
                    & "with a clean AVG slate for all players (an " & Chr(34) & "F" & Chr(34) _
                    & " is displayed), and compute and apply AVG only as of the 2nd match/round. " _
                    & " When this is the case, ensure this option is check-marked (default).  " _
                    & "It's also the way to go if you are switching your events-scoring from a " _
                    & "10 points system to a 17 , and vice versa." & vbNewLine & vbNewLine _
                    & "Another popular approach, when most players are returning-players, is to " _
                    & "start the very 1st match using the players AVG on file (compiled from " _
                    & "previous seasons/events performance), and grant handicaps right from the " _
                    & "start, in which case the " & Chr(34) & "Minimum AVG" & Chr(34) & " and " _
                    & Chr(34) & "Forfeit & New AVG" & Chr(34) & " settings above applies." _
                    & vbNewLine & vbNewLine _
                    & "In both cases, the 1st updated AVG compilation (points/games) kicks in at " _
                    & "the end of the 1st match, but the second approach also includes the " _
                    & "starting AVG X FORMAT = POINTS.  An easy way to review a players average " _
                    & "compilation in detail at any time is to click his/her AVG in the grid.", _
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp8"
                RC = MsgBox("Select this option to control match Payment-Reception from the " _
                    & "scorecard.  When this option is selected, Payment-Reception checkmarks are " _
                    & "added near both team's name in the " & Chr(34) & "TEAMS LINE-UP SECTION" _
                    & Chr(34) & ", and the scorecard won't be flagged as " & Chr(34) & "Complete" _
                    & Chr(34) & " unless payment from both teams is marked has " & Chr(34) _
                    & "Received" & Chr(34) & ".",
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp9"
                RC = MsgBox("An ERO or " & Chr(34) & "Run-Out" & Chr(34) & " is defined as follows:" _
                    & vbNewLine & vbNewLine _
                    & "• It must be your First turn at the table." & vbNewLine _
                    & "• There must be 15 balls on the table at the start of your inning." _
                    & vbNewLine _
                    & "• You must pocket all of the balls in your group, then the 8-ball." _
                    & vbNewLine _
                    & "• The points granted for a successful ERO are specified here.",
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp10"
                RC = MsgBox("A " & Chr(34) & "1st Approach" & Chr(34) & " is defined as follows:" _
                    & vbNewLine & vbNewLine _
                    & "• Must be your FIRST turn at the table." & vbNewLine _
                    & "• There can be ANY number of balls on the table." & vbNewLine _
                    & "• You must pocket all of the balls in your group, then the 8-ball." _
                    & vbNewLine _
                    & "• The points granted for a successful " & Chr(34) & "1st Attempt" & Chr(34) _
                    & " are specified here.",
                    MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp11"
                RC = MsgBox("When your opponent did not sink any ball of his group.  No bonus is " _
                    & "normally granted for this feat, but you can specify one here.",
                    MsgBoxStyle.OkOnly, GameName)

            ' Both labels describe the single-player settings, so they share this message.
            Case "labOptHelp12", "labOptHelp13"
                RC = MsgBox("THESE FIRST 2 SETTINGS APPLIES TO SINGLE-PLAYER EVENT ONLY" & _
                    vbNewLine & vbNewLine _
                    & "When managing single-players Round-Robin using the points-system, you can " _
                    & "specify the # of Round-per-Match (defaults to 2), and Games-per-Round " _
                    & "(defaults to 5), being played each week." & vbNewLine & vbNewLine _
                    & "This gives you the opportunity to decide how many games are played, from " _
                    & "1 to 25, and how many round-points can be earned, which equals the # of " _
                    & "Round-per-Match + 1 overall point." & vbNewLine & vbNewLine _
                    & "Create a dummy Single-Round-Robin event to experiment and understand how " _
                    & "the scorecard reacts to these settings.", MsgBoxStyle.OkOnly, GameName)

            Case "labOptHelp14"
                RC = MsgBox("Scorecards are printed on 8 1/2 x 11 (letter-size) by default.  " _
                    & "Check this option to print on 8 1/2 x 14 (legal-size) at 125% zoom for " _
                    & "this event.",
                    MsgBoxStyle.OkOnly, GameName)
        End Select
    End Sub

#End Region

#Region "Other Statistic fields and Results"

    ''' <summary>
    ''' The wait cursor is shown and allowed to paint before Pool.CallSet runs, then restored.
    ''' </summary>
    Private Sub labStatIm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labStatIm.Click

        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Pool.CallSet()
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Save and Load Settings"

    ''' <summary>
    ''' Copies every option control into TourRR. RB10 checked stores 10 and anything else stores 17.
    ''' Text boxes are read with Val, so an empty box reads as 0. Only the two average boxes are
    ''' clamped, and the clamp is skipped while LoadingRRsheet is set.
    ''' </summary>
    Private Sub LogSettings()
        TourRR.TPointsSys1017Points = IIf(RB10.Checked, 10, 17)
        TourRR.TPointsSysNoAVGonFirst = chkFirstRoundAVG.Checked
        TourRR.TPointsSysRoundHCP = chkRoundHCP.Checked
        TourRR.TPointsSysRateSPHP = chkSportsmanship.Checked
        TourRR.TPointsSysMaxHCPgiven = Val(txtMaxHCP.Text)

        ' The clamp runs before the boxes are read at the end of this method, so the corrected "2"
        ' is what gets stored. An empty box counts as below the minimum here.
        If LoadingRRsheet = False And (Trim(txtMinCAVG.Text) = "" _
                                       Or Val(txtMinCAVG.Text) < 2) Then
            RC = MsgBox("The lowest setting allowed for " & Chr(34) & "Minimum AVG" & Chr(34) _
                        & " is 2.  Setting to 2...",
                        MsgBoxStyle.OkOnly, GameName)
            ' Setting the box to "2" does not raise txtMinCAVG_Leave, which runs only when
            ' the box loses focus, so no second message appears.
            txtMinCAVG.Text = "2"
        End If

        If LoadingRRsheet = False And (Trim(txtNewAVG.Text) = "" _
                                       Or Val(txtNewAVG.Text) < 2) Then
            RC = MsgBox("The lowest setting allowed for " & Chr(34) & "FF & New AVG" & Chr(34) _
                        & " is 2.  Setting to 2...",
                        MsgBoxStyle.OkOnly, GameName)
            txtNewAVG.Text = "2"
        End If

        ' These three values come from NumericUpDown controls, whose own minimum and maximum bound
        ' them.
        TourRR.TPointsSysFIRSTpoints = NUDfirst.Value
        TourRR.TPointsSysEROpoints = NUDero.Value
        TourRR.TPointsSys10ZIPpoints = NUDzip.Value

        ' Only index 1 of TRRMatchPerRnd and TRRSGLGamesPerRound is written from the sheet.
        TourRR.TRRMatchPerRnd(1) = NUrPm.Value
        TourRR.TRRSGLGamesPerRound(1) = NUDgpr.Value

        TourRR.TPointsSysMinPlayerAVG = Val(txtMinCAVG.Text)
        TourRR.TPointsSysFFNEWAVG = Val(txtNewAVG.Text)
        TourRR.TPointsSysCtrlPayment = chkPaymentReceipt.Checked
        ' Slot 2 of TRobinName stores the print-size choice as the text "ZOOM" or "REG".
        TourRR.TRobinName(2) = IIf(ckZOOM.Checked, "ZOOM", "REG")

        'Reset Session Print Check is stats change
        If TourRR.TScoringSystem = 1 Then
            ' Under points scoring, the WasSaved flags are kept only when Label2 is DarkRed.
            ' Otherwise every RCard.WasSaved entry for indices 1 to 64 by 1 to 32 is reset to 0.
            If Not Label2.ForeColor = Color.DarkRed Then
                Dim r, s As Int16
                For r = 1 To 64
                    For s = 1 To 32
                        RCard.WasSaved(r, s) = 0
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub txtNewAVG_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles txtNewAVG.Leave

        ' Unlike LogSettings, this lets an empty box through so the user can clear it and retype.
        ' The empty case is caught when LogSettings runs. This runs when the box loses focus, so
        ' a partly typed value is not checked.
        If LoadingRRsheet = False AndAlso (Trim(txtNewAVG.Text) <> "" _
                                       And Val(txtNewAVG.Text) < 2) Then
            RC = MsgBox("The lowest setting allowed for " & Chr(34) & "FF & New AVG" & Chr(34) _
                        & " is 2.  Setting to 2...",
                        MsgBoxStyle.OkOnly, GameName)
            ' Writing the text from inside Leave does not raise Leave again, so the notice appears
            ' once.
            txtNewAVG.Text = "2"
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as txtNewAVG_Leave to the minimum-average box: a non-empty value below
    ''' 2 is replaced with "2".
    ''' </summary>
    Private Sub txtMinCAVG_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles txtMinCAVG.Leave

        If LoadingRRsheet = False AndAlso (Trim(txtMinCAVG.Text) <> "" _
                                       And Val(txtMinCAVG.Text) < 2) Then
            RC = MsgBox("The lowest setting allowed for " & Chr(34) & "Minimum AVG" & Chr(34) _
                        & " is 2.  Setting to 2...",
                        MsgBoxStyle.OkOnly, GameName)
            txtMinCAVG.Text = "2"
        End If
    End Sub

#End Region

#Region "Left hand Column - EXTRA options"

    ''' <summary>
    ''' Checks session locations before uploading RoundInPlay. Slot 1 must always be filled. Slots 2
    ''' up to NumSession are checked only when NeedSessions is set for the round. For example,
    ''' NumSession = 3 with slot 3 blank triggers the warning. A gap only warns; the user can still
    ''' continue, and a second confirmation follows.
    ''' </summary>
    Private Sub labUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labUpload.Click

        Dim Sessioninfo As Boolean = False
        If Trim(TourRR.SessionLocation(RoundInPlay, 1)) = "" Then
            Sessioninfo = True
        ElseIf TourRR.NeedSessions(RoundInPlay) Then
            If NumSession(RoundInPlay) > 1 Then
                Dim ss As Int16
                For ss = 2 To NumSession(RoundInPlay)
                    If Trim(TourRR.SessionLocation(RoundInPlay, ss)) = "" Then
                        Sessioninfo = True
                        Exit For
                    End If
                Next

            End If
        End If

        If Sessioninfo = True Then
            RC = MsgBox("Missing Session Info for Round # " & RoundInPlay & ", continue " _
                        & "with upload?",
                        MsgBoxStyle.YesNo, GameName)
            If RC = MsgBoxResult.No Then GoTo ExitSub
        End If

        RC = MsgBox("Upload Round #" & RoundInPlay & "?", _
                    MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.No Then GoTo ExitSub

        ' Moving focus first raises LostFocus on the field being edited. If that is txtLocation,
        ' RegisterAction runs before Pool.UptourClick.
        panFocus.Focus()
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Pool.UptourClick(False)
        Cursor = Cursors.Default
ExitSub:
    End Sub

    ''' <summary>
    ''' Enter, Escape or a character whose code equals Keys.ControlKey registers the location at
    ''' once. e.Handled keeps the key out of the box.
    ''' </summary>
    Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                    Handles txtLocation.KeyPress
        On Error GoTo ErrorHandler

        Dim ikey As Short = Asc(e.KeyChar)
        If ikey = System.Windows.Forms.Keys.ControlKey Or ikey = System.Windows.Forms.Keys.Escape _
            Or ikey = System.Windows.Forms.Keys.Enter Then
            RegisterAction()
            e.Handled = True
        End If
        Exit Sub

ErrorHandler:
        ' Errors are passed to ErrorNotice with this method's name, and Resume Next continues
        ' after the failing line.
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub txtLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles txtLocation.LostFocus
        ' Leaving the box also registers the location, so an entry is recorded whether or not a
        ' key ended it. A handled key followed by a focus change calls RegisterAction twice.
        RegisterAction()
    End Sub

    Private Sub labStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labStat.Click
        ' The report exists only under points scoring (TScoringSystem = 1). When the round sheet
        ' is the one open, RegisterAction runs before DGLoadStatus loads the status view.
        If TourRR.TScoringSystem <> 1 Then
            RC = MsgBox("This report is only available for Team/League-play using the 10/17 " _
                        & "points scoring systems.", _
                        MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        labHeaderInfo.Visible = False
        If LastSheetOpen = "ROUND" Then Call RegisterAction()
        DGLoadStatus()
    End Sub

    Private Sub labDollar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labDollar.Click
        RC = MsgBox("Round-Robin League Financials in development.", MsgBoxStyle.OkOnly, GameName)
    End Sub

#End Region

#Region "Printing"

    Private Sub labPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles labPrinter.Click

        ' Printing is delegated to Pool's hard-copy menu handler, passing on the same sender and
        ' event arguments.
        Pool.HardCopyReportToolStripMenuItem_Click(sender, e)
    End Sub

#End Region

End Class
