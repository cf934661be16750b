' Checks whether the current tournament, round-robin round or session can be submitted to
' FargoRate, shows the result, and carries out the submission. QuickCheckStatus is the hub. It
' walks a fixed chain of checks and sets the shared state flags (idle, already submitted, bad
' format, stopper, in progress), the checklist images and the CheckMess text. It then calls
' SetPoolLight, which turns those flags into the status bullet on the Pool window and enables or
' disables Review and Submit. The Submit handler first reads the flags left by the last pass. It
' then applies the delay and age rules, prepares the bracket, and makes a final online upload with
' the submission date set before sending the results file. When the results upload or a later step
' fails, it clears the date and uploads a non-submitted status again.
Option Explicit On
Imports System.Windows.Forms

Public Class frmFargo
    ''' <summary>
    ''' Bullet character put in front of every message appended to CheckMess, so each reported issue
    ''' starts its own bulleted line in txtInfo.
    ''' </summary>
    Dim Para As Char = "●"
    ''' <summary>
    ''' Set when a session's only outstanding issue is that it has reached status 2 but is not
    ''' closed. SetPoolLight then decides TourIsReadyToSubmit from RecordedMatchCount alone. Cleared
    ''' at the start of every QuickCheckStatus pass.
    ''' </summary>
    Dim OpenClosingIssueOnly As Boolean = False
    ''' <summary>
    ''' True only while ReviewReady loops over rounds. While it is set, PostCheck records each
    ''' round's verdict in IsRobinRoundReady.
    ''' </summary>
    Dim CheckingRobinRoundReady As Boolean = False
    ''' <summary>
    ''' Per-round verdict that ReviewReady reads after each QuickCheckStatus call. It is True when
    ''' neither CheckStopper nor CheckBadFormat was raised for the round shown on the bracket.
    ''' </summary>
    Dim IsRobinRoundReady As Boolean = False
    ''' <summary>
    ''' Tells Timer1_Tick which button to move back after its one-pixel press offset: 1 for Review,
    ''' 2 for Submit.
    ''' </summary>
    Dim NeedUp As Short = 0
    Dim OtherText As String = ""
    ''' <summary>
    ''' Bulleted messages gathered during one check pass. QuickCheckStatus resets it at its start
    ''' and shows it in txtInfo when Show is set. SetPoolLight appends it below the ready text.
    ''' </summary>
    Dim CheckMess As String = ""
    ''' <summary>
    ''' Raised when the event's type, game, handicap, publishing status or recording options rule
    ''' out submission. In SetPoolLight it ranks just after idle and already submitted. The Submit
    ''' handler refuses while it is set, and QuickCheckStatus called with IfAlreadyBad returns
    ''' early.
    ''' </summary>
    Public CheckBadFormat As Boolean = False
    ''' <summary>
    ''' A blocking data problem the user can correct, such as the creation value, the database, the
    ''' results or the player records. It gives the red bullet and makes the Submit handler refuse.
    ''' </summary>
    Dim CheckStopper As Boolean = False
    ''' <summary>
    ''' Set by any condition that is still in progress (gray check). It is the lowest-ranked flag:
    ''' Review stays enabled and Submit stays disabled.
    ''' </summary>
    Dim CheckToGo As Boolean = False
    Dim CheckWarning As Boolean = False
    ''' <summary>
    ''' SetPoolLight tests this flag first, so it overrides every other flag, gives the gray bullet
    ''' and disables both buttons.
    ''' </summary>
    Dim CheckIdling As Boolean = False 'not running a tournament
    ''' <summary>
    ''' Set when TDefinition(1) holds a submission date. It drives the purple bullet and the
    ''' submitted stamp on Pool.
    ''' </summary>
    Dim CheckAlreadySubmitted As Boolean = False
    ''' <summary>
    ''' Set by CheckTableData and by ResultsMissing. It only adds an optional note and never changes
    ''' the submission state.
    ''' </summary>
    Dim MissingTableData As Boolean = False
    'MainVersion number for display
    Private Sub frmFargo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Rebuilt on every activation, so the label follows the current version strings and the
        ' text of Pool.lblMessExp.
        labVersion.Text = "(ID# " & MAINPOSTFIX & MAINVERSION & SOFTIDV3 & " / Version: " & strIPVersion & " / " & Pool.lblMessExp.Text & ")"
    End Sub

    Private Sub frmFargo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only hidden: the one Fargo instance stays for the status bullet and the checks of other screens.
        e.Cancel = True
        Me.Hide()
        ' Hands focus back to the Pool window, which stays open while this form is hidden.
        Pool.Focus()
    End Sub

    Private Sub frmFargo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form horizontally over Pool. With Pool.Left 100, Pool.Width 1200 and
        ' Me.Width 600, Left becomes 100 + 300 = 400.
        Me.Left = Pool.Left + ((Pool.Width - Me.Width) / 2)
        ' Places the form at a third of the free height in Lheight, e.g. (900 - 600) / 3 = 100. A
        ' form taller than Lheight gives a negative value, which the next line clamps to 0.
        Me.Top = (Lheight - Me.Height) / 3
        If Me.Top < 0 Then Me.Top = 0
        ' The app link is hidden when FargoLink holds the literal N/A.
        If FargoLink = "N/A" Then lblApp.Visible = False
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / FargoRate™ Submit"
        OtherText = "Round-Robin using 10/17 point systems cannot be uploaded at this time."
        lblActiveSubscription.Text = "Active " & PubWebName & " subscription"
        Me.Visible = True
        ' Lets the newly shown form paint before the caller continues.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Blanks all seven checklist images and resets the state flags and txtInfo before a visible
    ''' pass. CheckBadFormat is not touched here; it is set again at Check6 when a pass reaches that
    ''' step.
    ''' </summary>
    Private Sub ClearCheck()
        lblOIcheck.Image = Nothing
        lblVIcheck.Image = Nothing
        lblAScheck.Image = Nothing
        lblICcheck.Image = Nothing
        lblCCcheck.Image = Nothing
        lblMRcheck.Image = Nothing
        lblPIcheck.Image = Nothing
        CheckToGo = False
        CheckStopper = False
        CheckWarning = False
        CheckIdling = False
        CheckAlreadySubmitted = False
        txtInfo.Text = ""
    End Sub

    ''' <summary>
    ''' Gives the status the checks work with. A session with TRaceArr(3, 1) = 1 and a nonzero
    ''' TRaceArr(3, 2) always gets 2, whatever its progress. Other Tsingle = 5 events take
    ''' Pool.RTroundStatus for RoundInPlay, raised from 0 to 1 while Tour.Tstatus is 1. All other
    ''' events use Tour.Tstatus. Callers treat 0 as not started and require 2 before completion
    ''' checks can pass.
    ''' </summary>
    Private Function RTStatus() As Short
        If Tour.Tsingle = 5 Then
            If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                RTStatus = 2
            Else
                RTStatus = Pool.RTroundStatus(RoundInPlay, False)
                If RTStatus = 0 And Tour.Tstatus = 1 Then RTStatus = 1
            End If
        Else
            RTStatus = Tour.Tstatus
        End If
    End Function

    ''' <summary>
    ''' Show repaints the checklist images and the message text. Advise allows pop-up warnings about
    ''' recording options. RunT3 first runs Pool.RunThroughLog again in mode 3. IfAlreadyBad returns
    ''' early when CheckBadFormat is already set. The steps Check1 to Check16 only jump forward by
    ''' GoTo, and every path ends at PostCheck except the LoadingTour exit in Check13.
    ''' </summary>
    Public Sub QuickCheckStatus(Optional ByVal Show As Boolean = False, Optional ByVal Advise As Boolean = False, Optional ByVal RunT3 As Boolean = False, Optional ByVal IfAlreadyBad As Boolean = False)
        ' An error is reported with the current step tag I, and execution resumes at the next
        ' statement, so one failing check does not end the pass.
        On Error GoTo L7
        Dim I As Short = 0
        If RunT3 Then
            'CRITICAL TO PROCEED with T3 one more time for update purposes
            'With different variables to reflect "ready-to submit"
            If Tour.Tstatus > 0 Then
                If Tour.Tsingle = 5 Then
                    ' For these sessions, the last RunThroughLog argument is False when Pool.OptAR
                    ' is checked and True otherwise. Pool.BattleUpdate then runs only when OptStat
                    ' is checked.
                    If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) > 0 Then
                        If Pool.OptAR.Checked Then
                            Pool.RunThroughLog("", 3, 0, True, False, False, 0, False)
                        Else
                            Pool.RunThroughLog("", 3, 0, True, False, False, 0, True)
                        End If
                        If Pool.OptStat.Checked Then Pool.BattleUpdate()
                    ElseIf Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
                        Pool.RunThroughLog("", 3, 0, True, False, False, 0, True)
                    ElseIf Tour.TRaceArr(3, 1) = 0 Then
                    End If
                ElseIf Tour.Tsingle < 5 Then
                    Pool.RunThroughLog("", 3, 0, True, False, False, 0, True)
                End If
            End If
        End If
        ' Nothing below runs unless FarGOenabled is set, so in that case neither the flags nor the
        ' bullet change.
        If Not FarGOenabled Then Exit Sub
        If FarGOenabled And (IfAlreadyBad And CheckBadFormat) Then Exit Sub
        ' Both links stay hidden unless a step below shows them again. labFBullet is shown by the
        ' already-submitted steps. lblExportCSV is shown only in the already-submitted case with
        ' VersionForSubmit "2222".
        labFBullet.Visible = False
        lblExportCSV.Visible = False
        OpenClosingIssueOnly = False
        CheckMess = ""
Check1:
        I = 1
        ' With no tournament on Pool the pass is idle, except when IsTourSim is set. In that case
        ' the Check2 tests (creation value, submission date, database) are skipped and checking
        ' starts at Check3.
        If Pool.TourON = False Then
            If IsTourSim = False Then
                CheckIdling = True
                GoTo PostCheck
            Else
                GoTo Check3
            End If
        End If
Check2:
        I = 2
        CheckToGo = False
        CheckStopper = False
        CheckWarning = False
        CheckIdling = False
        CheckAlreadySubmitted = False
        ' A TDefinition(3) below 4006 raises the stopper and ends the pass before any other test.
        If Tour.TDefinition(3) < 4006 Then
            CheckStopper = True
            GoTo PostCheck
        End If

        I = 3
        ' A nonzero TDefinition(1) is the submission date stamp. The purple label shows it through
        ' MakeDate and the pass ends, so an event that is already submitted is not checked again.
        If Tour.TDefinition(1) > 0 Then
            labFBullet.Text = "        Submitted to FargoRate on " & MakeDate(Tour.TDefinition(1), True, False, False)
            labFBullet.ForeColor = Color.White
            labFBullet.Image = lblFBpurple.Image
            labFBullet.Tag = 0
            labFBullet.Visible = True
            CheckAlreadySubmitted = True
            ' Both branches go to PostCheck; the value "2222" only adds the Export CSV link.
            If VersionForSubmit = "2222" Then
                lblExportCSV.Visible = True
                GoTo PostCheck
            Else
                GoTo PostCheck
            End If
        End If

        I = 4
        ' A wrong database raises the stopper and lights the bullet at once. PostCheck then calls
        ' SetPoolLight again, which plays no second sound because the bullet Tag is already 1.
        If CorrectDatabase = False Then
            CheckStopper = True
            SetPoolLight()
            GoTo PostCheck
        End If

Check3:
        I = 5
        ' A silent pass resets only the flags, CheckBadFormat included. The checklist images and
        ' txtInfo keep what the last visible pass showed.
        If Show Then
            ClearCheck()
        Else
            CheckToGo = False
            CheckStopper = False
            CheckWarning = False
            CheckIdling = False
            CheckAlreadySubmitted = False
            CheckBadFormat = False
        End If
Check3a:
        I = 6
        Dim ST As Short = RTStatus()
        ' An event that is not started and not locked counts as idle, and its format is not judged
        ' yet.
        If (ST = 0) And Tour.Tlock = False Then
            CheckIdling = True
            If Show Then CheckMess += Para & "This event is still being setup.  Format will be verified when ""Locked"" in section 10 of setup." & vbCrLf
        Else
            ' Repeated here because the simulation path enters at Check3 and never runs the Check2
            ' submission-date test.
            If Tour.TDefinition(1) > 0 Then
                labFBullet.Text = "        Submitted to FargoRate on " & MakeDate(Tour.TDefinition(1), True, False, False)
                labFBullet.ForeColor = Color.White
                labFBullet.Image = lblFBpurple.Image
                labFBullet.Tag = 0
                labFBullet.Visible = True
                CheckAlreadySubmitted = True
                GoTo PostCheck
            End If
Check4:
            ' CHIPopen collects every format problem found from here through Check5. Any one of
            ' them makes the format bad at Check6.
            Dim CHIPopen As Boolean = False
            I = 7
            ' Tsingle = 5 covers sessions (TRaceArr(3, 1) = 1) and round-robin rounds. A session
            ' with a nonzero TRaceArr(3, 2) skips these acceptance tests, and one with 0 there is
            ' refused while OpenFargoReady is False. Every other Tsingle = 5 event must then pass
            ' RobinFargoReady and have a TDefinition(3) at or above FargoRoundRobinReadyVersion.
            If Tour.Tsingle = 5 Then
                If Tour.TRaceArr(3, 1) = 1 Then
                    If Tour.TRaceArr(3, 2) > 0 Then
                        'skip, CHIP SESSION
                        GoTo Postcheck4
                    Else
                        If OpenFargoReady = False Then
                            CHIPopen = True
                            If Show Then
                                CheckMess += Para & "Results from Open-Session are not currently accepted at FargoRate." & vbCrLf
                                GoTo Check6
                            Else
                                GoTo Check6
                            End If
                        End If
                    End If
                End If
                If RobinFargoReady = False Then
                    CHIPopen = True
                    If Show Then
                        CheckMess += Para & "Results from a Round-Robin are not currently accepted at FargoRate." & vbCrLf
                        GoTo Check6
                    Else
                        GoTo Check6
                    End If
                End If
                If RobinFargoReady Then
                    If Tour.TDefinition(3) < FargoRoundRobinReadyVersion Then
                        CHIPopen = True
                        If Show Then
                            CheckMess += Para & "This Round-Robin was created with an early version of Seldato (" & CInt(Tour.TDefinition(3)) & ") not supporting FargoRate for Round-Robin. (" & CInt(FargoRoundRobinReadyVersion) & " or higher required)" & vbCrLf
                            GoTo Check6
                        Else
                            GoTo Check6
                        End If
                    End If
                End If
            End If
Postcheck4:
            I = 8
            ' Tsingle = 5 events test the cancelled (1) and deleted (2) marks of RoundInPlay, then
            ' jump to Check5 and skip the event-level marks in TDefinition(4). Other events test
            ' only TDefinition(4).
            If Tour.Tsingle = 5 Then
                If TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 1 Then
                    CHIPopen = True
                    If Show Then
                        CheckMess += Para & "This Round was previously uploaded as ""Cancelled"", use ""Publishing Tool"" in menu ""Tool"" and upload with a valid status prior to submitting." & vbCrLf
                        GoTo Check6
                    Else
                        GoTo Check6
                    End If
                ElseIf TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 2 Then
                    CHIPopen = True
                    If Show Then
                        CheckMess += Para & "This Round was previously uploaded as ""Deleted"", use ""Publishing Tool"" in menu ""Tool"" and upload with a valid status prior to submitting." & vbCrLf
                        GoTo Check6
                    Else
                        GoTo Check6
                    End If
                Else
                    GoTo Check5
                End If
            End If
            If Tour.TDefinition(4) = 1 Then
                CHIPopen = True
                If Show Then
                    CheckMess += Para & "This Tournament was previously uploaded as ""Cancelled"", use ""Publishing Tool"" in menu ""Tool"" and upload with a valid status prior to submitting." & vbCrLf
                    GoTo Check6
                Else
                    GoTo Check6
                End If
            ElseIf Tour.TDefinition(4) = 2 Then
                CHIPopen = True
                If Show Then
                    CheckMess += Para & "This Tournament was previously uploaded as ""Deleted"", use ""Publishing Tool"" in menu ""Tool"" and upload with a valid status prior to submitting." & vbCrLf
                    GoTo Check6
                Else
                    GoTo Check6
                End If
            End If
Check5:
            I = 9
            ' These tests do not jump, so every reason that fails is listed in one message.
            ' Example: a team event with too few players reports both.
            CountReg = SignUpCount()
            If CountReg < MinPlayerForSubmission Then
                CHIPopen = True
                If Show Then CheckMess += Para & "Fargorate does not accept submissions for events having less than " & CInt(MinPlayerForSubmission) & " participants." & vbCrLf
            End If
            If Tour.Tteam Then
                CHIPopen = True
                If Show Then CheckMess += Para & "Only individual competition can be submitted To FargoRate.  This Is a Team Event." & vbCrLf
            End If
            If Tour.TRanMan = 4 Then
                CHIPopen = True
                If Show Then CheckMess += Para & "Only individual competition can be submitted To FargoRate.  This Is a Twosome Event." & vbCrLf
            End If
            ' Any TGameType above 3 is refused; the message takes the game's name from
            ' Pool.ReturnGame.
            If Tour.TGameType > 3 Then
                CHIPopen = True
                If Show Then CheckMess += Para & "Fargo ratings are based On the results Of 8-ball, 9-ball And 10-ball games.  This Is a " & Pool.ReturnGame & " competition." & vbCrLf
            End If
            I = 10
            'IMPORTANT, must revise for support of any new handicap (race) type and unchecked "Record Game Only".
            Select Case Tour.TPassTable
                ' TPassTable values 3, 8, 9 and 10 are refused with the score-based handicap
                ' message. Values 11 to 13 are refused as rule-altering. RaceDesc supplies the
                ' handicap name for both.
                Case 3, 8, 9, 10
                    CHIPopen = True
                    If Show Then CheckMess &= Para & "Fargo ratings are based on games Won & Loss in predetermined races.  " _
                         & IIf(Tour.Tsingle = 5, "This Round #" & RoundInPlay, "This Tournament") & " uses handicap """ & RaceDesc(Tour.TPassTable) & """ which is based on score." & vbCrLf
                Case 11, 12, 13
                    CHIPopen = True
                    If Show Then CheckMess &= Para & "Fargo ratings are based on games Won & Loss where both players are competing under the same rules.  " _
                         & "Rule altering handicaps are not eligible for submission." & IIf(Tour.Tsingle = 5, "This Round #" & RoundInPlay, "This Tournament") & " uses a condition text-based handicap """ & RaceDesc(Tour.TPassTable) & """." & vbCrLf
                Case Else
                    ' Round-robin rounds with TScoringSystem 1 skip the recording tests. Once
                    ' Tstatus is above 0, any other event is refused if TRecordGame is off, or
                    ' else if TRecordScore is on.
                    If Tour.Tsingle = 5 And TourRR.TScoringSystem = 1 Then
                        'Game irrelevant, race verified earlier, multiple handicaps and "winner based score only" allowed if FargoRate ready
                    Else
                        If Not Tour.TRecordGame And Tour.Tstatus > 0 Then
                            ' The pop-up appears only when Advise is set and no earlier format
                            ' problem was found in this pass, so no recording warning is given for
                            ' an event refused for another reason.
                            If Advise And CHIPopen = False Then
                                If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                                    RC = MsgBox("FARGORATE WARNING" & vbCrLf & vbCrLf & "If you intend to submit this CHIP event to Fargorate, you ""MUST"" record the race results.  Any match committed with no recorded results will not be submitted.  (FARGORATE Red status triggered)", MsgBoxStyle.OkOnly, GameName)
                                Else
                                    RC = MsgBox("FARGORATE WARNING" & vbCrLf & vbCrLf & "If you intend to submit this event to Fargorate, you ""MUST"" record the race results.  (FARGORATE Red status triggered)", MsgBoxStyle.OkOnly, GameName)
                                End If
                            End If
                            CHIPopen = True
                            If Show Then
                                ' The advice depends on Setting.Confirm: when it is off, the user
                                ' is first told to turn on Confirm Winner.
                                If Setting.Confirm = False Then
                                    CheckMess &= Para & "Match results must be recorded In order To submit.  Ensure ""Confirm Winner"" Is checked In ""Setup""-""Settings And Defaults"", along With ""Record Games Won"" In the Win/Lost confirmation window." & vbCrLf
                                Else
                                    CheckMess &= Para & """Record Games Won"" Is currently unchecked For this tournament.  You must record Win/Lost games To submit.  Open any Win/Lost confirmation windows And checkmark ""Record Games Won""." & vbCrLf
                                End If
                            End If
                        ElseIf Tour.TRecordScore And Tour.Tstatus > 0 Then
                            If Advise And CHIPopen = False Then
                                RC = MsgBox("FARGORATE WARNING" & vbCrLf & vbCrLf & "If you intend to submit this event to Fargorate, you ""MUST"" only ""Record Games Won"".  The option ""Record Score"" is irrelevant.  (FARGORATE Red status triggered.)" & vbCrLf & vbCrLf & "Furthermore, when both the Games AND Scores are recorded, the time spent at the table cannot be displayed on the bracket.", MsgBoxStyle.OkOnly, GameName)
                            End If
                            CHIPopen = True
                            If Show Then CheckMess &= Para & """Record Score"" is currently checked. You must only ""Record Games Won"" when submitting to Fargorate.  Open any Win/Lost confirmation windows And uncheck ""Record Score""." & vbCrLf
                        End If
                    End If
            End Select
Check6:
            I = 11
            ' Format verdict. A bad format unchecks chkPrompt and, on a visible pass, hides it.
            ' Check7 to Check16 run only for a good format, so a bad-format pass reports no
            ' organisation, connection, result or player issue.
            If CHIPopen Then
                CheckBadFormat = True
                chkPrompt.Checked = False
                If Show Then
                    chkPrompt.Visible = False
                    lblInfoFG.Visible = False
                    lblICcheck.Image = lblBad.Image
                End If
            Else
                CheckBadFormat = False
                If Show Then
                    chkPrompt.Visible = True
                    lblInfoFG.Visible = True
                    lblICcheck.Image = lblCheckGreen.Image
                End If
Check7:
                I = 12
                Dim OrgIssuePrevent As Boolean = False
                ' Problems in the organisation info (an invalid email here, or any required field
                ' left blank at Check8) only mark the step as in progress; they never raise the
                ' stopper.
                If Not ValidateEmail(Trim(MyHall.Hemail)) Then
                    OrgIssuePrevent = True
                    If Show Then CheckMess &= Para & "You must have a valid email In ""Organization Info""." & vbCrLf
                End If
Check8:
                I = 13
                If Trim(MyHall.Hall) = "" Or Trim(MyHall.HStreet) = "" Or Trim(MyHall.HCity) = "" Or Trim(MyHall.HState) = "" Or Trim(MyHall.Hcountry) = "" _
            Or Trim(MyHall.HAreaCode) = "" Or Trim(MyHall.Hnumber) = "" Then
                    OrgIssuePrevent = True
                    If Show Then CheckMess &= Para & "Some required fields are missing In ""Organization Info"" (See menu ""Setup"")." & vbCrLf
                End If
Check9:
                If OrgIssuePrevent Then
                    CheckToGo = True
                    lblOIcheck.Image = lblCheckGray.Image
                Else
                    If Show Then lblOIcheck.Image = lblCheckGreen.Image
                End If

Check10:
                ' The connection test runs only on a visible pass, so a silent pass never calls
                ' IsConnectionAvailable and sets no flag for it. When ConnTypeOnline is True the
                ' step shows green without a test.
                If Show Then
                    If ConnTypeOnline = False Then
                        If Not IsConnectionAvailable() Then
                            CheckToGo = True
                            If Show Then
                                CheckMess &= Para & "Active Internet connection required To submit FargoRate results data." & vbCrLf
                                lblVIcheck.Image = lblCheckGray.Image
                            End If
                        Else
                            If Show Then lblVIcheck.Image = lblCheckGreen.Image
                        End If
                    Else
                        If Show Then lblVIcheck.Image = lblCheckGreen.Image
                    End If
                End If
Check11:
                I = 14
                ' Submission needs a logged subscription. A SessionUser starting with TRIAL does
                ' not count. Either case only sets CheckToGo.
                If Not UserFileLogged Then
                    CheckToGo = True
                    If Show Then
                        CheckMess &= Para & "All tournaments submitted To FargoRate must be posted online For transparency.  A valid " & PubWebName & " subscription Is required." & vbCrLf
                        lblAScheck.Image = lblCheckGray.Image
                    End If
                Else
                    If Mid(SessionUser, 1, 5) = "TRIAL" Then
                        CheckToGo = True
                        If Show Then
                            CheckMess &= Para & "You cannot submit tournament result's to FargoRate on a TRIAL logon, a valid yearly " & PubWebName & " subscription is required." & vbCrLf
                            lblAScheck.Image = lblCheckGray.Image
                        End If
                    Else
                        If Show Then lblAScheck.Image = lblCheckGreen.Image
                    End If
                End If
Check12:
                I = 15
                ' Completion rules by kind of event. A normal tournament must be closed (Tclose).
                ' A session must reach ST = 2 and be closed; reaching 2 without closing sets
                ' OpenClosingIssueOnly. A round-robin round needs ST = 2. Only the closed session
                ' sets TourIsReadyToSubmit here.
                If Tour.Tsingle <> 5 And Not Tour.Tclose Then
                    CheckToGo = True
                    If Show Then
                        lblCCcheck.Image = lblCheckGray.Image
                        If Tour.Tstatus = 2 Then CheckMess &= Para & "Prior to submitting, you must confirm the winner of the event and close it." & vbCrLf
                    End If
                ElseIf Tour.Tsingle = 5 Then
                    If Tour.TRaceArr(3, 1) = 1 Then
                        If ST = 2 Then
                            If Not Tour.Tclose Then
                                CheckToGo = True
                                OpenClosingIssueOnly = True
                                If Show Then
                                    lblCCcheck.Image = lblCheckGray.Image
                                    ' The hint about closing depends on TRaceArr(3, 9): above 0,
                                    ' the session closes after a last Commit & Shuffle; otherwise
                                    ' it closes when the last match is committed.
                                    If Tour.TRaceArr(3, 9) > 0 Then
                                        CheckMess &= Para & "The session will close automatically after clicking ""Commit & Shuffle"" one last time when only 1 player is left standing. To close prematurely, hit ""Close Session"" from the clipboard." & vbCrLf
                                    Else
                                        CheckMess &= Para & "The session will close automatically when the last match is ""committed"" and 1 player is left standing. To close prematurely, hit ""Close Session"" from the clipboard." & vbCrLf
                                    End If
                                End If
                            Else
                                TourIsReadyToSubmit = True
                                If Show Then lblCCcheck.Image = lblCheckGreen.Image
                            End If
                        Else
                            CheckToGo = True
                            If Show Then lblCCcheck.Image = lblCheckGray.Image
                        End If
                    Else
                        If ST = 2 Then
                            If Show Then lblCCcheck.Image = lblCheckGreen.Image
                        Else
                            CheckToGo = True
                            If Show Then lblCCcheck.Image = lblCheckGray.Image
                        End If
                    End If
                ElseIf Tour.Tclose Then
                    If Show Then lblCCcheck.Image = lblCheckGreen.Image
                End If
Check13:
                I = 16
                ' For sessions with a nonzero TRaceArr(3, 2), a result of 1 from
                ' Pool.CHIPthrough(False, True) only adds a note. While LoadingTour is set the sub
                ' ends here before PostCheck, so that pass updates neither txtInfo nor the bullet.
                If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                    If LoadingTour Then Exit Sub
                    If Pool.CHIPthrough(False, True) = 1 Then
                        CheckMess &= Para & "Some results cannot be submitted, always double-check before ""Committing"".  Hit ""Review"" for detail." & vbCrLf
                    End If
                End If
Check14:
                I = 17
                ' Besides its verdict, ResultsMissing recounts RecordedMatchCount for events other
                ' than these sessions, and the branch below reads that count. Missing results
                ' raise the stopper; on a silent pass the remaining checks are skipped.
                If ResultsMissing() Then
                    CheckStopper = True
                    Dim r As String = " (You must turn ""Confirm Winner"" ON in ""Settings and Defaults"" to properly record Win & Lost games.)"
                    If Show Then
                        CheckMess &= Para & "Some results were not properly recorded (click ""Review"" below). To enter results, right-click the faulty match and select the 1st menu item." & IIf(Setting.Confirm = False, r, "") & vbCrLf
                        lblMRcheck.Image = lblBad.Image
                    Else
                        GoTo PostCheck
                    End If
                Else
                    ' Even with all results present, the step stays in progress until ST reaches
                    ' 2.
                    If ST < 2 Then
                        CheckToGo = True
                        If Show Then lblMRcheck.Image = lblCheckGray.Image
                    Else
                        ' Sessions need at least 6 counted matches. Those with a nonzero
                        ' TRaceArr(3, 2) take the count from RecordedCHIPMatchCount; the others
                        ' use the count from ResultsMissing. Example: with 5 matches, CheckToGo is
                        ' set, the results check shows green, the completion check turns gray and
                        ' the minimum message is added.
                        If Tour.TRaceArr(3, 1) = 1 Then
                            I = 18
                            If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                                RecordedMatchCount = RecordedCHIPMatchCount
                                If RecordedMatchCount >= 6 Then
                                    CheckMess &= Para & "Currently " & CInt(RecordedMatchCount) & IIf(RecordedMatchCount > 1, " matches", " match") & " qualify for submission." & vbCrLf
                                End If
                                I = 19
                                If Pool.OptStat.Checked Then Pool.BattleUpdate()
                            End If
                            If RecordedMatchCount < 6 Then
                                CheckToGo = True
                                If Show Then
                                    lblMRcheck.Image = lblCheckGreen.Image
                                    lblCCcheck.Image = lblCheckGray.Image
                                    CheckMess &= Para & "A session requires minimum 6 ""played"" and properly recorded matches to qualify for submission." & vbCrLf
                                End If
                            Else
                                If Show Then lblMRcheck.Image = lblCheckGreen.Image
                            End If
                        Else
                            'verify if less than 6 match
                            If RecordedMatchCount < 6 Then
                                ' For events that are not sessions, fewer than 6 matches only adds
                                ' a warning. No flag is set and the results check still shows
                                ' green.
                                If Show Then
                                    CheckMess &= Para & "WARNING; As per guidelines, an event must have a minimum 6 ""played"" and properly recorded matches to qualify for submission." & vbCrLf
                                End If
                            End If
                            If Show Then lblMRcheck.Image = lblCheckGreen.Image
                        End If
                    End If
                End If
Check15:
                I = 20
                ' Results 0 to 2 raise the stopper and add a message for each kind; on a silent
                ' pass they also end the checks. A result of 3 shows green for sessions with a
                ' nonzero TRaceArr(3, 2), and for other events only once ST reaches 2.
                Select Case CheckContactInfo()
                    Case 0
                        CheckStopper = True
                        If Show Then
                            CheckMess &= Para & "Seldato is not able to retrieve the database record of one or more players." & vbCrLf
                            lblPIcheck.Image = lblBad.Image
                        Else
                            GoTo PostCheck
                        End If
                    Case 1
                        CheckStopper = True
                        If Show Then
                            CheckMess &= Para & "You must always provide the ""State/Province"" and ""City"" of a player to ensure positive ID.  (Review, then right-click the player on the bracket, and select ""Edit Fargorate info"")" & vbCrLf
                            lblPIcheck.Image = lblBad.Image
                        Else
                            GoTo PostCheck
                        End If
                    Case 2
                        CheckStopper = True
                        If Show Then
                            If IsTourSim Then
                                CheckMess &= Para & "Some players full names are incomplete, or contain invalid characters.  Fargo requires accurate first & last names, but this is a SIMULATION.  In a real event, you hit ""Review Data"" to review matches triggering this issue, and update your database records accordingly to clear the block)." & vbCrLf
                            Else
                                CheckMess &= Para & "Some players full names are incomplete, or contain invalid characters.  Fargo requires accurate first & last names. Hit ""Review Data"" to review matches triggering this issue, and update your database records accordingly to clear the block)." & vbCrLf
                            End If
                            lblPIcheck.Image = lblBad.Image
                        Else
                            GoTo PostCheck
                        End If
                    Case 3
                        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                            If Show Then lblPIcheck.Image = lblCheckGreen.Image
                        Else
                            If ST < 2 Then
                                CheckToGo = True
                                If Show Then lblPIcheck.Image = lblCheckGray.Image
                            Else
                                If Show Then lblPIcheck.Image = lblCheckGreen.Image
                            End If
                        End If
                End Select
Check16:
                I = 21
                ' Table-size data is optional. CheckTableData only sets MissingTableData, which
                ' adds a note without changing any state flag.
                If TableSizeSelectionON Then
                    CheckTableData()
                    If MissingTableData Then
                        If Show Then CheckMess &= Para & "Some (optional) Table-Size information missing." & vbCrLf
                    End If
                End If
            End If
        End If

PostCheck:
        ' Readiness for ReviewReady: a round counts as ready when neither the stopper nor the bad
        ' format was raised, even if some steps are still in progress.
        If RobinFargoReady And Tour.Tsingle = 5 Then
            If CheckingRobinRoundReady Then
                If CheckStopper Or CheckBadFormat Then
                    IsRobinRoundReady = False
                Else
                    IsRobinRoundReady = True
                End If
            End If
        End If
        If Show Then txtInfo.Text = CheckMess
        I = 22
        ' Every path that reaches PostCheck ends here, turning the flags of this pass into the
        ' bullet and the button states.
        SetPoolLight()
        Exit Sub

L7:
        ' ErrorLocation names the method and the step tag, e.g. QuickCheckStatus(Tag:9) for an
        ' error in Check5. Resume Next then carries on with the following statement.
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name _
            & "(Tag:" & I & ")"
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Sub

    ''' <summary>
    ''' Checks the contact record of each player highlighted on the bracket with SchemeCol(4).
    ''' Sessions with a nonzero TRaceArr(3, 2) are handed to Pool.CHIPthrough(True, False) instead.
    ''' </summary>
    Private Function CheckContactInfo() As Short 'return 0 = DB, 1=Address, 2=Name, 3 = OK
        On Error GoTo L2

        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
            If LoadingTour Then Exit Function
            CheckContactInfo = Pool.CHIPthrough(True, False)
            Exit Function
        End If
        ' The result starts at 3 and is only ever lowered. A lookup that returns XXX ends the scan
        ' at once with 0.
        CheckContactInfo = 3
        Dim I As Short = 1
        ' Open sessions (TRaceArr(3, 2) = 0) scan bracket slots 1 to 64 directly. A city or state
        ' of ? lowers the result to 1, and an invalid name sets 2. Both are read from FargoCSV
        ' after each lookup.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            If LoadingTour Then Exit Function
            For I = 1 To 64 'first half
                If Pool.PlayRoot(I).BackColor = SchemeCol(4) Then
                    If GetContact(Tour.TPlayName(I), False, False, True, False, False, False, False) = "XXX" Then
                        CheckContactInfo = 0
                        Exit Function
                    End If
                    If FargoCSV.Player1State = "?" Or FargoCSV.Player1City = "?" Then
                        If CheckContactInfo > 1 Then CheckContactInfo = 1
                    End If
                    If Not ValidateFullName(FargoCSV.Player1Name) Then CheckContactInfo = 2
                End If
            Next I
            Exit Function
        End If

        Dim I2 As Short
        ' Other events walk the registered players in order until TPlayNameMainID is 0 or 128
        ' players are done. For each, the first highlighted slot showing that name is checked.
        ' Slots 1 to 254 are searched and then 257: at 255, I2 becomes 257, that slot is checked,
        ' and Next ends the loop. Here a 1 from one player is kept even if another player fails
        ' the name test.
        Do While Tour.TPlayNameMainID(I) <> 0
            For I2 = 1 To 255
                If I2 = 255 Then I2 = 257
                If Pool.PlayRoot(I2).Text = Tour.TPlayName(I) And Pool.PlayRoot(I2).BackColor = SchemeCol(4) Then
                    If GetContact(Tour.TPlayName(I), False, False, True, False, False, False, False) = "XXX" Then
                        CheckContactInfo = 0
                        Exit Function
                    End If
                    If FargoCSV.Player1State = "?" Or FargoCSV.Player1City = "?" Then
                        If CheckContactInfo > 1 Then CheckContactInfo = 1
                    End If
                    If Not ValidateFullName(FargoCSV.Player1Name) Then
                        If CheckContactInfo > 2 Then CheckContactInfo = 2
                    End If
                    Exit For
                End If
            Next I2
            I += 1
            If I = 129 Then Exit Do
        Loop
        Exit Function

L2:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Function

    ''' <summary>
    ''' Turns the state flags into Pool's status bullet, its tooltip, the Review and Submit buttons
    ''' and, when ready, the final txtInfo text. Flags are tested in this order: idle, already
    ''' submitted, bad format, stopper, in progress, then ready. FargoSubmissionProblem stays 0
    ''' unless a bad-format or stopper state is shown.
    ''' </summary>
    Private Sub SetPoolLight()

        On Error GoTo L1
        FargoSubmissionProblem = 0
        ' The version warning label: VersionForSubmit 0 shows the not-confirmed text, "1111" hides
        ' the label, and a strIPVersionShort below VersionForSubmit shows VersionNote.
        If VersionForSubmit = 0 Then
            labVersionWarning.Text = "Proper version for submission not yet confirmed (Connection required)"
            labVersionWarning.Visible = True
        ElseIf VersionForSubmit = "1111" Then 'submitting shut off
            labVersionWarning.Text = ""
            labVersionWarning.Visible = False
        ElseIf strIPVersionShort < VersionForSubmit Then
            labVersionWarning.Text = VersionNote
            labVersionWarning.Visible = True
        Else
            labVersionWarning.Text = ""
            labVersionWarning.Visible = False
        End If
        If CheckIdling Then
            Pool.labFBullet.Image = Pool.lblFBgray.Image
            Pool.labFBullet.Tag = 0
            lblReview.Enabled = False
            lblSubmit.Enabled = False
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "No Tournament open for monitoring")
        ElseIf CheckAlreadySubmitted Then
            Pool.labFBullet.Image = Pool.lblFBpurple.Image
            Pool.labFBullet.Tag = 0
            txtInfo.Text = "Successfully submitted to FargoRate on " & MakeDate(Tour.TDefinition(1), True, False, False)
            Pool.LabFstamp.Visible = True
            Pool.lblSubmitted.Text = "SUBMITTED TO FARGORATE ON " & MakeDate(Tour.TDefinition(1), True, False, False)
            Pool.lblSubmitted.Visible = True
            If IsTourSim Then txtInfo.Text &= vbCrLf & vbCrLf & "THIS IS A SIMULATION, NOT TO WORRY NOTHING WAS SUBMITTED!"
            lblReview.Enabled = True
            lblSubmit.Enabled = False
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "Already Submitted to FargoRate")
        ElseIf CheckBadFormat Then
            Pool.labFBullet.Image = Pool.lblFBbad.Image
            ' A Tag of 1 on Pool.labFBullet means the pop sound has already played for the current
            ' problem. The first problem pass plays it and sets FargoSubmissionProblem to 2; later
            ' passes set 1 and stay silent. Idle, submitted and ready reset the Tag, but in
            ' progress keeps a 1, so moving from in progress back to a problem stays silent.
            If Pool.labFBullet.Tag <> 1 Then
                PlaySound("pop.wav", True)
                FargoSubmissionProblem = 2
            Else
                FargoSubmissionProblem = 1
            End If
            Pool.labFBullet.Tag = 1
            lblReview.Enabled = False
            lblSubmit.Enabled = False
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "Some issues with submission data!")
        ElseIf CheckStopper Then
            Pool.labFBullet.Image = Pool.lblFBred.Image
            If Pool.labFBullet.Tag <> 1 Then
                PlaySound("pop.wav", True)
                FargoSubmissionProblem = 2
            Else
                FargoSubmissionProblem = 1
            End If
            Pool.labFBullet.Tag = 1
            ' Unlike a bad format, a stopper leaves Review enabled so the data behind the failure
            ' can be inspected.
            lblReview.Enabled = True
            lblSubmit.Enabled = False
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "Some issues with submission data!")
        ElseIf CheckToGo Then
            ' A session held back only by closing gets TourIsReadyToSubmit from its match count: 7
            ' gives True, 5 gives False.
            If OpenClosingIssueOnly Then
                If RecordedMatchCount < 6 Then
                    TourIsReadyToSubmit = False
                Else
                    TourIsReadyToSubmit = True
                End If
            End If
            Pool.labFBullet.Image = Pool.lblFBGG.Image
            If Pool.labFBullet.Tag <> 1 Then Pool.labFBullet.Tag = 0
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "Gathering submission data, no issues")
            lblReview.Enabled = True
            lblSubmit.Enabled = False
        Else
            Pool.labFBullet.Image = Pool.lblFBgreen.Image
            Pool.labFBullet.Tag = 0
            Pool.ToolTip1.SetToolTip(Pool.labFBullet, "Ready to submit to FargoRate!")
            lblReview.Enabled = True
            ' Access carried over from an earlier log must be confirmed online before Submit is
            ' offered. If confirmation fails, Submit is disabled and the version tests below are
            ' skipped.
            If FargoAccessedFromPreviousLog = True Then
                If ConfirmAccess() = False Then
                    lblSubmit.Enabled = False
                    If ServerUnderMaintenance Then
                        txtInfo.Text = "Server " & PubWebName & " is currently under maintenance.  Seldato is unable to confirm your access to Fargo Submission. Please try again later."
                    Else
                        txtInfo.Text = "Seldato is unable to confirm your access to Fargo Submission.  Please ensure you have a valid internet connection and hit the WIFI icon at the 3rd condition ""Active Internet Connection"" to retry."
                    End If
                    GoTo Postcheck
                End If
            End If
            ' Version gates, in order: strIPVersion listed in VersionStop, VersionForSubmit 0, the
            ' values "2222" and "1111", then the comparison of strIPVersionShort with
            ' VersionForSubmit. With "2222" or "1111" Submit stays enabled and VersionNote is
            ' shown; the click handler refuses "1111".
            If InStr(VersionStop, strIPVersion) <> 0 Then
                lblSubmit.Enabled = False
                labVersionWarning.Text = "Current version " & strIPVersion & " requires upgrade prior to submission."
                labVersionWarning.Visible = True
                txtInfo.Text = "The current version " & strIPVersion & " must be upgraded prior to submission.  Visit " & PubWebName & " ""Updates"" to download and install the latest release."
            ElseIf VersionForSubmit = 0 Then
                lblSubmit.Enabled = False
                txtInfo.Text = "Seldato was unable to confirm the Fargo submit-functions for this version on startup.  Please hit the WIFI icon at the 3rd condition ""Active Internet Connection"" to reconfirm."
            ElseIf VersionForSubmit = "2222" Then
                labVersionWarning.Text = "Results submission to FargoRate is currently unavailable"
                labVersionWarning.Visible = True
                lblSubmit.Enabled = True
                txtInfo.Text = VersionNote
            ElseIf VersionForSubmit = "1111" Then
                labVersionWarning.Text = "Results submission to FargoRate is currently unavailable"
                labVersionWarning.Visible = True
                lblSubmit.Enabled = True
                txtInfo.Text = VersionNote
            ElseIf strIPVersionShort >= VersionForSubmit Then
                lblSubmit.Enabled = True
                If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                    If Tour.TRaceArr(3, 2) <> 0 Then
                        txtInfo.Text = Para & "Congratulations, all conditions are met, and you are ready to submit the results of this CHIP Session competition to FargoRate!" _
                         & vbCrLf & vbCrLf & Para & "Please double-check that all results and players full name are accurate.  Once submitted, you no longer have access to edit."
                    Else
                        txtInfo.Text = Para & "Congratulations, all conditions are met, and you are ready to submit the results of this Open Session competition to FargoRate!" _
                         & vbCrLf & vbCrLf & Para & "Please double-check that all results and players full name are accurate.  Once submitted, you no longer have access to edit."
                    End If
                Else
                    txtInfo.Text = Para & "Congratulations, all conditions are met, and you are ready to submit the results of " & IIf(Tour.Tsingle = 5, "Round #" & RoundInPlay, "this Tournament") & " to FargoRate!" _
                     & vbCrLf & vbCrLf & Para & "Please double-check that all results and players full name are accurate.  Once submitted, you no longer have access to edit."
                End If
                ' Any notes from the pass, such as the table-size note, follow the ready text.
                txtInfo.Text &= IIf(CheckMess <> "", vbCrLf & vbCrLf & CheckMess, "")
            ElseIf strIPVersionShort < VersionForSubmit Then
                lblSubmit.Enabled = False
                txtInfo.Text = VersionNote & " Please visit " & PubWebsite & " and select the ""Updates"" tab."
            End If
            If IsTourSim Then txtInfo.Text &= vbCrLf & vbCrLf & "THIS IS A SIMULATION, NOT TO WORRY NOTHING WILL BE SUBMITTED!"
        End If
Postcheck:
        ' The Review button image matches what it opens: the submitted file when TDefinition(1) is
        ' set, the current data otherwise.
        If Tour.TDefinition(1) > 0 Then
            lblReview.Image = lblSubImage.Image
        Else
            lblReview.Image = lblCurImage.Image
        End If
        Application.DoEvents()
        Exit Sub
L1:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Sub
    ''' <summary>
    ''' Looks at each of the 255 match positions whose two players (TopPlayID and its Partner) are
    ''' both highlighted with SchemeCol(4). The match record in MachStartAt from character 43 on is
    ''' split at commas. An empty tail, or field 5 still holding the text Table Size, sets
    ''' MissingTableData and ends the scan at that match.
    ''' </summary>
    Private Sub CheckTableData()
        On Error GoTo L1
        MissingTableData = False
        Dim I3 As Short
        For I3 = 1 To 255 'first half
            If Pool.PlayRoot(Pool.TopPlayID(I3)).BackColor = SchemeCol(4) And Pool.PlayRoot(Pool.Partner(Pool.TopPlayID(I3))).BackColor = SchemeCol(4) Then
                If Trim(Mid(Tour.MachStartAt(I3), 43)) = "" Then
                    MissingTableData = True
                    Exit Sub
                Else
                    TrueStrSplit = Split(Mid(Tour.MachStartAt(I3), 43), ",")
                    If TrueStrSplit(5) = "Table Size" Then
                        MissingTableData = True
                        Exit Sub
                    End If
                End If
            End If
        Next I3
        Exit Sub
L1:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Sub
    ''' <summary>
    ''' Checks every played match on the bracket for recorded results and counts the recorded ones
    ''' into RecordedMatchCount. Sessions with a nonzero TRaceArr(3, 2) return False without a scan;
    ''' QuickCheckStatus checks them through CHIPthrough.
    ''' </summary>
    Private Function ResultsMissing() As Boolean
        On Error GoTo L2
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
            ResultsMissing = False
            Exit Function
        Else
            RecordedMatchCount = 0
            ResultsMissing = False
            Dim NotMentionedWins As Boolean = True
            Dim NotMentionedLosses As Boolean = True
            Dim I As Short
            Dim MatchTriggerResult As Short
            Dim ST As Short
            ' Same status rule as RTStatus for the events that get this far.
            If Tour.Tsingle = 5 Then
                ST = Pool.RTroundStatus(RoundInPlay, False)
                If ST = 0 And Tour.Tstatus = 1 Then ST = 1
            Else
                ST = Tour.Tstatus
            End If
            For I = 1 To 255 'first half
                MatchTriggerResult = Pool.TopPlayID(I)
                If Pool.PlayRoot(MatchTriggerResult).BackColor = SchemeCol(4) And Pool.PlayRoot(Pool.Partner(MatchTriggerResult)).BackColor = SchemeCol(4) Then
                    ' A match with nothing after character 43 counts as missing and also marks
                    ' table data missing. The scan stops at the first problem, so
                    ' RecordedMatchCount then holds only the matches seen before it.
                    If Trim(Mid(Tour.MachStartAt(I), 43)) = "" Then
                        MissingTableData = True
                        ResultsMissing = True
                        GoTo fixExit
                    Else
                        TrueStrSplit = Split(Mid(Tour.MachStartAt(I), 43), ",")
                        ' A single field means no results were entered. The message and
                        ' BringtoView run only when Pool.Flash1 is not already that match, so a
                        ' match that is already flashing is not announced again.
                        If TrueStrSplit.Length = 1 Then
                            ResultsMissing = True
                            If Pool.Flash1 <> MatchTriggerResult Then
                                RC = MsgBox("A match between " & Pool.PlayRoot(MatchTriggerResult).Text & " and " & Pool.PlayRoot(Pool.Partner(MatchTriggerResult)).Text & " has not been properly recorded.  Right-click the match and select the 1st menu item to correct.", MsgBoxStyle.OkOnly, GameName)
                                Pool.BringtoView(MatchTriggerResult)
                                GoTo fixExit
                            Else
                                GoTo fixExit
                            End If
                        Else
                            If TrueStrSplit(0) = "RACE NOT SET" Then
                                ' RACE NOT SET in field 0 always counts as missing, but the
                                ' message appears only when the check came from a click on the
                                ' Pool bullet (FromPoolBulletClick).
                                If FromPoolBulletClick Then
                                    RC = MsgBox("The match between " & Pool.PlayRoot(MatchTriggerResult).Text & " and " & Pool.PlayRoot(Pool.Partner(MatchTriggerResult)).Text & " has not been properly recorded.  Use the right-click bracket menu to return it to in-progress and restart the recording process.", MsgBoxStyle.OkOnly, GameName)
                                End If
                                ResultsMissing = True
                                GoTo fixExit
                            Else
                                ' Field 3 values -5 and 0 skip the match without counting it. Any
                                ' other value is counted, and a value below 1 (e.g. -1) marks
                                ' results missing. Field 4 above 0 clears NotMentionedLosses, and
                                ' field 3 above 1 clears NotMentionedWins.
                                Select Case Val(TrueStrSplit(3))
                                    Case -5, 0
                                        GoTo MakingGo
                                End Select
                                RecordedMatchCount += 1
                                If Val(TrueStrSplit(3)) < 1 Then
                                    ResultsMissing = True
                                    GoTo fixExit
                                End If
                                If Val(TrueStrSplit(4)) > 0 Then NotMentionedLosses = False
                                If Val(TrueStrSplit(3)) > 1 Then NotMentionedWins = False
                            End If
                        End If
                    End If
                End If
MakingGo:
            Next I
            ' Once status is 2 or more, a bracket where some match has field 3 above 1 but no
            ' match has field 4 above 0 is also treated as missing. Two matches recorded 5,0 and
            ' 3,0 fail; 5,0 and 3,2 pass.
            If ST >= 2 And ResultsMissing = False And (NotMentionedWins = False And NotMentionedLosses = True) Then ResultsMissing = True
        End If
fixExit:
        Exit Function
L2:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Function
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        RC = MsgBox("Select this option to review & have Seldato validate the data to be submitted to FargoRate.  Unlike other Seldato results output, the FargoRate format outputs the actual number of games-won by each player during a match, regardless of any handicaps in use." & vbCrLf _
     & vbCrLf & "Seldato will ensure that the set of data is complete, and complies with the FargoRate criterias prior to submitting.  If the option is not enabled, the minimum requirements consisting of game-type 8, 9 or 10 ball, single-player event, and recording of games-won per match is not met.", MsgBoxStyle.OkOnly, GameName)
    End Sub
    ''' <summary>
    ''' Without a subscription the user is offered the subscription page instead of the review.
    ''' Before the event or round has started there is nothing to review.
    ''' </summary>
    Private Sub lblReview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblReview.MouseDown
        On Error GoTo L1
        If UserFileLogged = False Then
            RC = (MsgBox("The FargoRate system is reliable because it is open and transparent, and the submitted data can be viewed by the public & players on the WEB." & vbCrLf _
        & vbCrLf & "As part of the submission process, Seldato performs a final upload of the event to " & PubWebName & ", which requires a valid annual subscription.  Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.No Then Exit Sub
            ReachMem()
            Exit Sub
        End If
        If RTStatus() = 0 Then
            RC = (MsgBox(IIf(Tour.Tsingle = 5, "Round #" & RoundInPlay, "This Tournament") & " is not yet started, no results to review at this time.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        lblReview.Top += 1
        lblReview.Left += 1
        NeedUp = 1
        Timer1.Enabled = True
        ' For a real submitted event, the saved _Submitted.html is opened, and Pool.FargoOut
        ' regenerates it only when the file is gone. Simulations and unsubmitted events always
        ' show freshly generated current data.
        If Tour.TDefinition(1) > 0 And Not IsTourSim Then
            If Not System.IO.File.Exists(GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted.html") Then
                Pool.FargoOut(True, False, False, False)
            Else
                RunShellExecute("open", GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted.html", 0, 0, 1)
            End If
        Else
            Pool.FargoOut(True, False, False, False)
        End If

        Exit Sub

L1:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Sub
    ''' <summary>
    ''' Decides whether submission may go on, using the close stamp in Tour.Trules(0). Returns True
    ''' to continue, and False when the user declines or the last match is too old. The stamp is a
    ''' date number followed by a four-digit HHmm time.
    ''' </summary>
    Private Function Is24Delay() As Boolean
        On Error GoTo L10
        Is24Delay = True
        ' A stamp of all Chr(0) is replaced by blanks ending in 0, which the length test below
        ' turns into an immediate True.
        If Tour.Trules(0) = StrDup(40, Chr(0)) Then Tour.Trules(0) = StrDup(39, " ") & "0"
        Dim str As String = Trim(Tour.Trules(0))
        ' A stamp shorter than 8 characters, or not positive, skips every rule and allows
        ' submission.
        If Len(str) < 8 Or Val(str) <= 0 Then Exit Function
        ' Example: 120001430 gives CloseTimeStr 1430, CloseTime 1430 and CloseDate 12000,
        ' displayed as MakeDate of 12000 followed by 14:30.
        Dim CloseTimeStr As String = RRight(str, 4)
        Dim CloseTime As Short = Val(CloseTimeStr)
        Dim CloseDate As Short = CShort(Mid(str, 1, Len(str) - 4))
        CloseTimeStr = MakeDate(CloseDate, True, False, False) & " " & Mid(CloseTimeStr, 1, 2) & ":" & Mid(CloseTimeStr, 3, 2)
        Dim TODAYdate As Short = TodayNum
        Dim TODAYtime As Integer = Val(Format(Now, "HHmm"))
        Dim MSG As String = "The last match of this event was recorded as completed on " & CloseTimeStr & ".  We recommend delaying the submission by at least 24 hours in order to give everyone a chance to review the results online, and flag any error." & vbCrLf _
     & vbCrLf & "Once submitted, you can no longer edit the results." & vbCrLf & vbCrLf & "Continue submission to FargoRate?"
        ' Sessions get an extra notice when the close date is more than 7, 15 or 21 days after
        ' Tour.EventDate; e.g. 10 days reports 1 week. The notice never stops the submission.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
            Dim strA As String = "The submitted results must be current to ensure a successful submission.  We strongly recommend keeping a session open for a maximum of 1 week, and submitted within 15 days of the start date."
            Dim strB As String = ""
            If CloseDate > (Tour.EventDate + 21) Then
                strB = "3 weeks"
            ElseIf CloseDate > (Tour.EventDate + 15) Then
                strB = "2 weeks"
            ElseIf CloseDate > (Tour.EventDate + 7) Then
                strB = "1 week"
            End If
            If strB <> "" Then
                RC = MsgBox("Based on the session start-date, and the logged date of the last match,  this session remained open more than " & strB & "." & vbCrLf & vbCrLf & strA, MsgBoxStyle.OkOnly, GameName)
            End If
        End If
        ' More than 15 days after the close, submission is refused unless an override file named
        ' after the tournament ID exists under fargoover on the server. Looking for it needs a
        ' connection and FluentUp. From 2 to 15 days after the close, submission goes on without
        ' asking.
        If TODAYdate > (CloseDate + 15) Then
            MSG = "The last match of this event took place on " & CloseTimeStr & ", more than 2 weeks ago.  Please contact support.  Thank you"
            If IsConnectionAvailable() Then
                If FluentUp Then
                    If FTPSfileexist(ServerRoot & "/fargoover/" & Pool.RTtheTID("") & ".txt", False) Then
                        MSG = "The last match of this event took place on " & CloseTimeStr & ", more than 2 weeks ago.  Please contact support.  Thank you"
                        RC = MsgBox("An override exist allowing this tournament to be submitted to Fargorate, even though the last match took place more than 2 weeks ago (" & CloseTimeStr & ")." & vbCrLf & vbCrLf & "Resuming submission process...", MsgBoxStyle.OkOnly, GameName)
                        GoTo CheckOK
                    End If
                End If
            Else
                MSG = "The last match of this event took place on " & CloseTimeStr & ", more than 2 weeks ago.  Please contact support.  Thank you" & vbCrLf & vbCrLf & "(No internet connection, unable to determine if an override exist.)"
            End If
            RC = MsgBox(MSG, MsgBoxStyle.OkOnly, GameName & " / Non-Current")
            Return False
        ElseIf TODAYdate > (CloseDate + 1) Then
        ElseIf TODAYdate = CloseDate Then
            ' On the close day itself the user must confirm, and No cancels.
            RC = (MsgBox(MSG, MsgBoxStyle.YesNo, GameName & " / FargoRate Submission"))
            If RC = MsgBoxResult.No Then
                'report cancel
                Return False
            End If
        ElseIf TODAYdate = (CloseDate + 1) Then
            ' On the next day the user is asked only before the close time. Example: closed at
            ' 1430, a submit at 1000 the next day asks, one at 1500 does not.
            If TODAYtime < CloseTime Then
                RC = (MsgBox(MSG, MsgBoxStyle.YesNo, GameName & " / FargoRate Submission"))
                If RC = MsgBoxResult.No Then
                    'report cancel
                    Return False
                End If
            End If
        End If
CheckOK:
        Exit Function

L10:
        ' On any error the function returns the value it holds, which is True unless a Return
        ' False already ran.
        Exit Function

    End Function
    ''' <summary>
    ''' Redraws the bracket once into the layout used for the final upload. It returns True at once
    ''' for Tsingle = 5 or when Setting.MiscBool(16) is already set. Otherwise it sets and saves
    ''' that flag before doing the work, so later calls return at once.
    ''' </summary>
    Private Function PrepBracketForFargo() As Boolean
        On Error GoTo L3
        PrepBracketForFargo = False
        If Tour.Tsingle = 5 OrElse Setting.MiscBool(16) Then Return True
        Setting.MiscBool(16) = True
        SaveSettings(False)
        Dim I As Integer
        Dim RestartSqueeze As Boolean = False
        ' Squeeze mode is left before the redraw. RestartSqueeze then forces the full Pool.Bracket
        ' redraw below even when scheduling is enabled.
        If Tour.Tstatus > 0 And InSqueezeMode Then
            Pool.SetCramp(False)
            RestartSqueeze = True
        End If

        ' With MiscBool(9) or MiscBool(13) set, GoJoePic(False) and BracketChange rebuild the
        ' pictures. Otherwise all 128 JoePic controls are hidden and their Tag reset.
        If Setting.MiscBool(9) Or Setting.MiscBool(13) Then
            Pool.GoJoePic(False)
            Pool.BracketChange()
        Else
            For I = 1 To 128  'eraser
                Pool.JoePic(I).Visible = False
                Pool.JoePic(I).Tag = 0
            Next I
            If Tour.Tsingle <> 5 Then Pool.panPic.Visible = False
        End If


        ' The odd-numbered ImaRack controls from 257 (up to 505, or to MODLast2 when Tsingle is 4
        ' or more) are placed left of their PlayRoot. With MiscBool(9) set they clear JoeWidth and
        ' their own width plus 2 pixels; otherwise they sit 22 pixels to the left.
        If Tour.Tsingle < 4 Then
            For I = 257 To 505 Step 2
                If Setting.MiscBool(9) Then
                    Pool.ImaRack(I).Left = Pool.PlayRoot(I).Left - JoeWidth - Pool.ImaRack(I).Width - 2
                Else
                    Pool.ImaRack(I).Left = Pool.PlayRoot(I).Left - 22
                End If
            Next I
        Else
            For I = 257 To MODLast2 Step 2
                If Setting.MiscBool(9) Then
                    Pool.ImaRack(I).Left = Pool.PlayRoot(I).Left - JoeWidth - Pool.ImaRack(I).Width - 2
                Else
                    Pool.ImaRack(I).Left = Pool.PlayRoot(I).Left - 22
                End If
            Next I
        End If
        Me.Cursor = Cursors.WaitCursor
        Pool.lblWAIT.Visible = True
        Application.DoEvents()
        ' The full redraw runs only for a started event, and only when scheduling is off or
        ' squeeze mode was left above.
        If Tour.Tstatus > 0 And (Tour.EnableScheduling = False Or RestartSqueeze) Then Pool.Bracket(True, True)
        RestartSqueeze = False
        Pool.UpTime()
        Me.Cursor = Cursors.Default
        Pool.lblWAIT.Visible = False
        Application.DoEvents()
        PrepBracketForFargo = True
        Exit Function
' After reporting, the handler falls through to End Function, so the result stays False and the
' Submit handler goes to its reset path.
L3:
        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
    End Function


    ''' <summary>
    ''' Submits in stages: refusal checks, the delay rule, confirmation by the user, bracket
    ''' preparation, the final upload with the date set, then the results upload. A failure in
    ''' preparation, in the results upload, or any error goes to PostA, which clears the date and
    ''' uploads a non-submitted status.
    ''' </summary>
    Private Sub lblSubmit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSubmit.MouseDown
        On Error GoTo L2
        ' Pressed look: the button moves 1 pixel down and right, and Timer1 moves it back on its
        ' next tick.
        lblSubmit.Top += 1
        lblSubmit.Left += 1
        NeedUp = 2
        Timer1.Enabled = True
        PlaySound("Nb1.wav", False)
        Application.DoEvents()
        If ServerUnderMaintenance Then
            RC = (MsgBox("Our server is currently under maintenance or experiencing technical issues.  Submission to Fargorate cannot be processed at this time.  Please try again later.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        ' A simulation only stamps today's date and runs the checks again, which then report
        ' already submitted; nothing is uploaded.
        If IsTourSim Then
            Tour.TDefinition(1) = TodayNum
            QuickCheckStatus(False, False, False, False)
            RC = (MsgBox("In a real tournament, this action would perform a final upload to " & PubWebName & ", and send the results of this event to FargoRate.  You can review the submitted data-set by clicking ""Review Submitted Data"".", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        ' A session must be closed before it can be submitted; this is tested here in addition to
        ' the flags.
        If Tour.TRaceArr(3, 1) = 1 AndAlso Not Tour.Tclose Then
            RC = (MsgBox("Please hit ""Close Session"" from the bracket window Clipboard before submitting.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        ' These flags come from the last QuickCheckStatus pass; they are not recomputed here.
        If CheckStopper Then
            RC = (MsgBox("Please correct the ""Failed"" items above and retry.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        If CheckBadFormat Then
            RC = (MsgBox("The current format cannot be submitted.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        If VersionForSubmit = "1111" Then 'submitting shut off
            RC = (MsgBox("Submission to FargoRate is currently unavailable.  See ""Additional Information"" above for more info.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        ' Round-robin rounds (Tsingle = 5 with TRaceArr(3, 1) = 0) skip the delay and age rules.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then GoTo PostF
        If Not Is24Delay() Then Exit Sub
PostF:
        RC = (MsgBox("When you submit to FargoRate, Seldato performs one final upload, with the ""true"" race-results (no spot) displayed on the bracket.  Once submitted, you can no longer modify any match-results or upload again.  This restriction ensures that the FargoRate system remains open, transparent, and naturally resistant to manipulation." & vbCrLf & vbCrLf & "Proceed with FargoRate submission?", MsgBoxStyle.YesNo, GameName & " / FargoRate Submission"))
        If RC = MsgBoxResult.No Then Exit Sub
        ' Submit stays disabled for the whole run and is enabled again only on the failure paths.
        lblSubmit.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        lblStatus.Text = "Preparing Bracket for final upload & submission..."
        If PrepBracketForFargo() = False Then
            RC = (MsgBox("An error occured while preparing the bracket for Fargo upload.  Please contact support.", MsgBoxStyle.OkOnly, GameName))
            GoTo PostA
        End If
        labFBullet.ForeColor = Color.Yellow
        labFBullet.Visible = True
        lblStatus.Text = "Uploading Brackets and Results..."
        labFBullet.Text = "        Uploading Brackets and Results..."
        Application.DoEvents()
        ' The submission date is stamped before the final upload and set back to 0 if that upload
        ' fails. UploadingFinalFargo is True only around that UptourClick call.
        Tour.TDefinition(1) = Pool.makeNum(Format(Date.Now, "ddMMyy"), False)
        UploadingFinalFailed = False
        UploadingFinalFargo = True
        Pool.UptourClick(True)
        UploadingFinalFargo = False
        ' A failed final upload undoes only the local state and returns directly, without the
        ' online reset in PostA.
        If UploadingFinalFailed Then
            RC = (MsgBox("The final upload prior to submission failed.  Unable to submit.", MsgBoxStyle.OkOnly, GameName))
            Tour.TDefinition(1) = 0
            lblStatus.Text = ""
            labFBullet.Text = ""
            labFBullet.Visible = False
            labFBullet.ForeColor = Color.White
            lblSubmit.Enabled = True
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            Exit Sub
        End If
        lblStatus.Text = "Submitting Results to FargoRate..."
        labFBullet.Text = "        Submitting Results to FargoRate..."
        Application.DoEvents()
        SubmitFargoFailed = False
        ' FargoUpload sets SubmitFargoFailed when the file upload fails, and that case goes to
        ' PostA.
        FargoUpload()
        lblStatus.Text = ""
        labFBullet.Text = ""
        labFBullet.Visible = False
        labFBullet.ForeColor = Color.White
        Application.DoEvents()
        If SubmitFargoFailed Then GoTo PostA
L1:
        ' On success, a silent check pass moves the form to the already-submitted state, and Pool
        ' gets the submitted stamp. With VersionForSubmit "2222", the CSV file is opened through
        ' SpitOut instead of showing the success message.
        QuickCheckStatus(False, False, False, False)
        If RobinFargoReady Then Pool.UpdateStatus(False, False, False)
        Pool.LabFstamp.Visible = True
        Pool.lblSubmitted.Text = "SUBMITTED TO FARGORATE ON " & MakeDate(Tour.TDefinition(1), True, False, False)
        Pool.lblSubmitted.Visible = True
        If VersionForSubmit <> "2222" Then
            RC = (MsgBox("Submission successful!" & vbCrLf & vbCrLf _
             & "Your results are being directed to FargoRate to be included in their system.  FargoRate normally does a sweep on Sunday or Monday of the previous week's activity, followed by an optimization process within the next few days which updates the ratings.  The whole process may take between 10 and 20 days.  You will be informed if there's a problem with your submission, otherwise please be patient and allow the procedure to go full circle." & vbCrLf & vbCrLf & "Any questions related to the processing of your results should be directed to FargoRate.  Any questions regarding the Seldato submission process should be directed to support@" & PubWebName & "." & vbCrLf & vbCrLf & "Thank you!", MsgBoxStyle.OkOnly, GameName))
        Else
            SpitOut()
        End If
        Exit Sub
L2:

        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        ' Any error in this handler also ends in the reset path.
        Resume PostA
PostA:
        ' The reset runs with errors ignored, so every step is attempted even if one fails. It
        ' deletes the local _Submitted.html, clears TDefinition(1) and uploads again with
        ' FargoOnlineFRreset set.
        On Error Resume Next
        If System.IO.File.Exists(GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted.html") Then
            Kill(GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted.html")
        End If
        Tour.TDefinition(1) = 0
        labFBullet.Visible = True
        lblStatus.Text = "Resetting Online Status..."
        labFBullet.Text = "        Resetting Online Status..."
        Application.DoEvents()
        RC = (MsgBox("Seldato will now attempt to reset the online status to ""Non-Submitted""...", MsgBoxStyle.OkOnly, GameName))
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FargoOnlineFRreset = True
        Pool.UptourClick(True)
        FargoOnlineFRreset = False

        lblSubmit.Enabled = True
        Me.Cursor = Cursors.Default
        labFBullet.Visible = False
        lblStatus.Text = ""
        labFBullet.Text = ""
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes the submission file through Pool.FargoOut and opens it in Notepad, falling back to
    ''' the shell's open verb when Notepad cannot be started. The path is built from GamePath,
    ''' HTMLPath, the tournament ID and IngX; if no file exists after the write, it stops with a
    ''' message.
    ''' </summary>
    Private Sub SpitOut()

        Pool.FargoOut(False, False, True, False)
        Dim outputfile As String = GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted" & IngX
        If Not System.IO.File.Exists(outputfile) Then
            RC = (MsgBox("Error creating file " & outputfile & ", please try again.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If
        If VersionForSubmit = "2222" Then RC = (MsgBox("To complete the Fargo submission process, you must forward the following " & IngX & " file to Fargorate.", MsgBoxStyle.OkOnly, GameName))

        Try
            Process.Start("notepad.exe", outputfile)
        Catch ex As Exception
            RunShellExecute("open", outputfile, 0, 0, SW_SHOWNORMAL)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the results file and, when FluentUp is set, uploads it with FTPSupload to the
    ''' fargorate folder under ServerRoot. SubmitFargoFailed is set only when that upload returns
    ''' False. With FluentUp False no upload is made and no failure is flagged.
    ''' </summary>
    Private Sub FargoUpload()

        On Error GoTo L3
        Pool.FargoOut(False, False, True, False)
        Dim outputfile As String = GamePath & HTMLPath & Pool.RTtheTID("") & "_Submitted" & IngX
        Dim fileToSend As String = Pool.RTtheTID("") & "_Submitted.csv"
        lblStatus.Text = "Uploading Results Data..."
        labFBullet.Text = "        Uploading Results Data..."
        If QAtested = 0 Or QAtested = 888 Then
        Else
            fileToSend = "XXXX" & fileToSend
        End If
        Application.DoEvents()
        If FluentUp Then
            If Not FTPSupload(outputfile, ServerRoot & "/fargorate/", "", Nothing) Then
                RC = (MsgBox("Uploading Results Data Failed (" & fileToSend & ").  Although your online tournament may show [FR], Seldato was unable to upload the results to our server.  Please retry, and contact support@" & PubWebName & " if the failure persists.  Thank you." & vbCrLf & vbCrLf & "Error: " & UploadFile_FailMessage, MsgBoxStyle.OkOnly, GameName))
                SubmitFargoFailed = True
                Exit Sub
            End If
        End If
        lblStatus.Text = "Forwarding Results to FargoRate..."
        labFBullet.Text = "        Forwarding Results..."
        Application.DoEvents()
        ' Puts back the cursor that the Submit handler set to wait.
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        Exit Sub

L3:

        Dim ErrorToReport As Integer = Err.Number
        Dim ErrorLocation As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ErrorNotice(ErrorToReport, ErrorLocation)
        Err.Number = ErrorToReport
        Resume Next
    End Sub

    ''' <summary>
    ''' One-shot: the timer disables itself and undoes the press offset of the button NeedUp names.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Select Case NeedUp
            Case 1
                lblReview.Top -= 1
                lblReview.Left -= 1
            Case 2
                lblSubmit.Top -= 1
                lblSubmit.Left -= 1
        End Select
    End Sub

    Private Sub txtInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtInfo.MouseDown
        ' A mouse press on txtInfo hands focus to panGuard.
        panGuard.Focus()
    End Sub
    Private Sub lblLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim url As String = "http://fargorate.com/"
        RunShellExecute("open", url, 0, 0, 1)
    End Sub

    ''' <summary>
    ''' The legend images are clickable and explain the gray, green and failed states used on the
    ''' checklist.
    ''' </summary>
    Private Sub lblCheckGray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckGray.Click
        RC = (MsgBox("In Progress; Condition is on it's way to completion." & vbCrLf & vbCrLf _
          & "See additional information on the right panel.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblCheckGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckGreen.Click
        RC = (MsgBox("Validated; Condition is fulfilled and validated.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblBad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBad.Click
        RC = (MsgBox("Failed; Condition has failed, submission to FargoRate is not possible." & vbCrLf & vbCrLf _
          & "See additional information on the right panel.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblInfoFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfoFG.Click
        ' Explains the chkPrompt option that appears once the format check passes.
        RC = (MsgBox("Seldato won't let you submit to FargoRate unless the information on all players is properly completed.  Unless running a Fair-Match handicap event (where the player info is visible on every Fair-Match selection), check-mark this box and Seldato will advise if anything is missing at the time a player starts his first match." & vbCrLf _
          & vbCrLf & "You can review/edit a player's FargoRate info at any time by right-clicking his name on the bracket and selecting ""(Edit FargoRate Info...)"".", MsgBoxStyle.OkOnly, GameName))
    End Sub

    ''' <summary>
    ''' The first restriction line depends on which of RobinFargoReady and OpenFargoReady is False;
    ''' with both True it is left out.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click, lblICcheck.Click

        Dim str As String = ""
        If RobinFargoReady = False And OpenFargoReady = False Then
            str = "-Open-Session and Round-Robin results are not currently accepted by Fargorate." & vbCrLf
        ElseIf RobinFargoReady = False Then
            str = "-Round-Robin results are not currently accepted by Fargorate." & vbCrLf
        ElseIf OpenFargoReady = False Then
            str = "-Open-session results are not currently accepted by Fargorate." & vbCrLf
        Else
            str = "" 'CHIP session welcome
        End If
        RC = (MsgBox("FORMAT RESTRICTIONS:" & vbCrLf _
          & vbCrLf & str & "-Only individual player competition can be submitted." & vbCrLf _
          & "-Only 8-ball, 9-ball and 10-ball game can be submitted to FargoRate." & vbCrLf _
          & "-Handicap based on score cannot be reported.  (Fargo Rate compiles Won/Loss games)" & "", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblorganization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrganization.Click, lblOIcheck.Click
        RC = (MsgBox("ORGANIZATION INFORMATION:" & vbCrLf _
          & vbCrLf & "-You must have a valid email in ""Organization Info""." & vbCrLf _
          & "-All required fields must be properly filled in ""Organization Info""." & vbCrLf _
          & "(See menu ""Setup""-""Organization Info"")", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVIcheck.Click, Label5.Click
        RC = (MsgBox("INTERNET CONNECTION:" & vbCrLf _
          & vbCrLf & "-You must have an active Internet connection to proceed with your submission." & vbCrLf _
          & "-Click the WIFI icon to test your ability to communicate with our server.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblSubs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAScheck.Click, lblActiveSubscription.Click
        If UserFileLogged = False Then
            RC = (MsgBox("-The FargoRate system is reliable because it is open and transparent, and the submitted data can be viewed by the public & players on the WEB." _
      & "  As part of the submission process, Seldato performs a final upload to " & PubWebName & ", which requires a valid annual subscription.  Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName))
            ' Any answer other than No opens the subscription page through ReachMem.
            If RC <> MsgBoxResult.No Then
                ReachMem()
                Exit Sub
            End If
        Else
            RC = (MsgBox("-The FargoRate system is reliable because it is open and transparent, and the submitted data can be viewed by the public & players on the WEB." _
      & "  As part of the submission process, Seldato performs a final upload to " & PubWebName & ", which requires a valid annual subscription.", MsgBoxStyle.OkOnly, GameName))
        End If
    End Sub

    Private Sub lblCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCcheck.Click, lblCompCompleted.Click
        RC = (MsgBox("-In order to submit to FargoRate, the event must be fully completed.  Unless you are submitting a Round-Robin round, the winner of the tournament must also be confirmed." _
          & vbCrLf & vbCrLf & "In the case of a session event, a minimum of 6 matches (Cancel and Forfeit do not count) is required to qualify for submission, and the session must be closed.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRcheck.Click, lblMatchResults.Click
        RC = (MsgBox("""FargoRate rates pool players based on Games Won & Lost against opponents of known rating""" _
          & vbCrLf & vbCrLf & "Every match race-results must be accurately recorded in order to submit to FargoRate.  When an handicap is in  play, you must record the results INCLUDING any head-start (spot) game.  Seldato will strip the head-start and submit only the true results." _
          & vbCrLf & vbCrLf & "You may hit ""Review Current Data"" at any time to see the complete data-set to be submitted to FargoRate for this event.", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblPInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPIcheck.Click, lblPLayerInfo.Click
        RC = (MsgBox("-You must have the player's ""City"" and ""State/Province"" of residence on record in your database to ensure positive ID." _
         & vbCrLf & vbCrLf & "Hit ""Review Current Data"" to spot any issues.  You can review/edit a player's FargoRate info at any time by right-clicking his name on the bracket and selecting ""(Edit FargoRate Info...)"".", MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblApp_Click(sender As System.Object, e As System.EventArgs) Handles lblApp.Click
        ' Errors raised by BringFargo are ignored.
        On Error GoTo L1
        BringFargo()
L1:
    End Sub

    Private Sub LabVid_Click(sender As System.Object, e As System.EventArgs) Handles LabVid.Click
        GoToVideo("32")
    End Sub

    ''' <summary>
    ''' Queries the user's registration again through StartupCheckUser and looks for FARGORATE in
    ''' AddInfoRegis. If found, FargoAccessedFromPreviousLog is cleared and LearnFlag(40) is set; if
    ''' not, LearnFlag(40) is cleared. Settings are saved only when the flag actually changes. A no
    ''' response reply returns False and leaves both untouched.
    ''' </summary>
    Private Function ConfirmAccess() As Boolean
        StartupCheckUser(False, False, True)
        If AddInfoRegis = "no response" Then Return False
        If InStr(AddInfoRegis, "FARGORATE") Then
            FargoAccessedFromPreviousLog = False
            If Setting.LearnFlag(40) = False Then
                Setting.LearnFlag(40) = True
                SaveSettings(False)
            End If
            Return True
        End If
        If Setting.LearnFlag(40) Then
            Setting.LearnFlag(40) = False
            SaveSettings(False)
        End If
        Return False
    End Function
    ''' <summary>
    ''' Tests the connection from the WIFI icon. It confirms access carried over from a previous
    ''' log, fetches the submit parameters when VersionForSubmit is still 0, then tests a secure
    ''' post. Whatever the result, a silent QuickCheckStatus pass refreshes the bullet afterwards.
    ''' </summary>
    Private Sub labCon_Click(sender As Object, e As EventArgs) Handles labCon.Click
        Me.Cursor = Cursors.WaitCursor
        Dim SenAdd As String = ""
        Dim Connected As Boolean = False
        Dim CanConnect As String = ""
        labCon.Enabled = False
        Dim WhyNot As String = ""
        CheckFailMessage = "Unknown" 'preset so that it retains value if networkavail does an earlier action and result to not check at that point
        If IsConnectionAvailable() Then
            If FargoAccessedFromPreviousLog Then
                If ServerUnderMaintenance Then
                    CanConnect = vbCrLf & vbCrLf & "Server " & PubWebName & " is currently under maintenance, submission cannot be processed at this time."
                End If
                ' A failed access check replaces the maintenance note, so only the access message
                ' is shown.
                If ConfirmAccess() = False Then
                    CanConnect = vbCrLf & vbCrLf & "Seldato is unable to confirm your access to Fargorate functions at this time." & vbCrLf & labVersion.Text

                End If
            End If
            If VersionForSubmit = 0 Then
                GetParameters()
                ' SenAdd reports the fetched state: "1111" as unavailable, and a positive value
                ' not above strIPVersionShort as confirmed. Other values add nothing.
                If VersionForSubmit = "1111" Then
                    SenAdd = " (Submit-functions currently unavailable)"

                ElseIf VersionForSubmit > 0 Then
                    If strIPVersionShort >= VersionForSubmit Then SenAdd = " (Fargo submit-functions confirmed)"
                End If
            End If
            WhyNot = "-Internet Connection OK /"
        Else
            WhyNot = "-Internet Connection Timed-out /"
        End If

        Application.DoEvents()
        If TestPostCapability() = False Then
            RC = (MsgBox("Secure connection attempt returned the following error:" & WhyNot & " " & CheckFailMessage & ".  " & GameName & " may be unable to communicate for the following reason;" & vbCrLf _
                        & vbCrLf & "-You do not currently have an active subscription at " & PubWebName & "." & vbCrLf _
                        & "-Some business network may not allow remote software access to the Web.  Check with the IT department." _
                        & vbCrLf & "-If you are currently running a remote-access session, your current Internet connection may be exclusive." & vbCrLf _
                        & "-Your firewall may need to be set to allow outbound for " & GameName & vbCrLf _
                        & "-Your Internet connection may be temporarily unavailable." & vbCrLf & vbCrLf _
                        & "Server= " & PubWebsite, MsgBoxStyle.Information, GameName))
        Else
            Connected = True
            Application.DoEvents()
        End If
        labCon.Enabled = True
        Me.Cursor = Cursors.Default
        QuickCheckStatus(False, False, False, False)
        If Connected Then RC = (MsgBox("Secure connection with " & PubWebName & " successful." & SenAdd & CanConnect, MsgBoxStyle.OkOnly, GameName))
    End Sub

    ''' <summary>
    ''' Explains the warning, testing the cases in the same order SetPoolLight uses to set it.
    ''' </summary>
    Private Sub labVersionWarning_Click(sender As Object, e As EventArgs) Handles labVersionWarning.Click
        If VersionForSubmit = 0 Then
            RC = (MsgBox("Proper version for submission not confirmed.  Please hit the Wifi icon to the right of ""Active Internet Connection"" to retry.", MsgBoxStyle.OkOnly, GameName))
        ElseIf VersionForSubmit = "1111" Then
            RC = (MsgBox("FargoRate results-submission is currently unavailable for reasons out of our control.  Please hit the Wifi icon to the right of ""Active Internet Connection"" to retry, or visit " & PubWebName & " for more detail.", MsgBoxStyle.OkOnly, GameName))
        ElseIf VersionForSubmit = "2222" Then
            RC = (MsgBox("Direct FargoRate results-submission is currently unavailable for reasons out of our control.  Hit the ""Submit"" button to upload the final results, and use the ""Export CSV"" link at the bottom-right to generate the CSV data file to be forwarded to Fargorate.", MsgBoxStyle.OkOnly, GameName))
        ElseIf strIPVersionShort < VersionForSubmit Then
            RC = (MsgBox("The submission format to FargoRate has been updated.  Visit ""www." & PubWebName & """ and select the ""Updates"" tab to update to the latest version prior to submitting.", MsgBoxStyle.OkOnly, GameName))
        End If
    End Sub

    ''' <summary>
    ''' Looks for a reset file named after the tournament ID under fargoreset on the server. If it
    ''' is found, the submission date is cleared and a visible check pass repaints the form as not
    ''' submitted.
    ''' </summary>
    Private Sub lblFBpurple_DoubleClick(sender As Object, e As EventArgs) Handles lblFBpurple.DoubleClick
        If Tour.TDefinition(1) > 0 AndAlso FluentUp Then 'reset check
            If FTPSfileexist(ServerRoot & "/fargoreset/" & Pool.RTtheTID("") & ".txt", False) Then
                Tour.TDefinition(1) = 0
                QuickCheckStatus(True, False, False, False)
                RC = (MsgBox("Submission-reset found online.  FargoRate submission has been reset.", MsgBoxStyle.OkOnly, GameName))
            Else
                RC = (MsgBox("No Submission-reset found online for this event.", MsgBoxStyle.OkOnly, GameName))
            End If
        End If

    End Sub

    Private Sub lblFBgreen_DoubleClick(sender As Object, e As EventArgs) Handles lblFBgreen.DoubleClick

    End Sub

    ''' <summary>
    ''' Saves the tour, then checks each round up to the last completed one whose
    ''' TPointsSysSPAREpointsValue(I, 2) is 0. Each such round is loaded and given a silent pass
    ''' with CheckingRobinRoundReady set. okarray holds verdicts for rounds 1 to 64.
    ''' </summary>
    Private Sub ReviewReady()
        Pool.SaveTour(False, False, False)
        Dim okarray(64) As Boolean
        Dim I As Short = 1
        For I = 1 To 64
            okarray(I) = False
        Next
        Dim LastComplete As Short = Pool.RTlastCompletedRound
        Dim InPlay As Short = RoundInPlay
        CheckingRobinRoundReady = True
        For I = 1 To LastComplete
            If TourRR.TPointsSysSPAREpointsValue(I, 2) = 0 Then
                ' The check reads the round on the bracket: round I is put there first.
                Pool.GoRoundRobin(I)
                QuickCheckStatus(False, False, False, False)
                If IsRobinRoundReady Then okarray(I) = True
            End If
        Next
        CheckingRobinRoundReady = False
        ' Restores the round that was in play and checks it again, so the form and bullet show
        ' that round's state once more.
        If RoundInPlay <> InPlay Then Pool.GoRoundRobin(InPlay) : QuickCheckStatus(False, False, False, False)
        Dim Txt As String = ""
        For I = 1 To 64
            If okarray(I) Then Txt &= ", " & I
        Next
        RC = (MsgBox("The following rounds are ready for submission: " & IIf(Txt = "", "None", Txt), MsgBoxStyle.OkOnly, GameName))
    End Sub

    Private Sub lblPrtScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrtScreen.Click
        On Error GoTo L1
        ' Disabled during TakeAShot so a second click cannot start another capture; the error path
        ' enables it again.
        lblPrtScreen.Enabled = False
        TakeAShot("")
        lblPrtScreen.Enabled = True
        Exit Sub
L1:
        lblPrtScreen.Enabled = True
    End Sub

    Private Sub lblExportCSV_Click(sender As Object, e As EventArgs) Handles lblExportCSV.Click
        ' Produces the same file and display as the post-submission CSV path.
        SpitOut()
    End Sub

    Private Sub labEmail_Click(sender As Object, e As EventArgs) Handles labEmail.Click
        ' Sends the current txtInfo text with FireEmail.
        FireEmail(txtInfo.Text, "Fargo Submit Message")
    End Sub

End Class
