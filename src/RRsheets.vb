' A form that shows and edits a round robin's scoring settings beside a grid, DG1, that holds the
' rounds, roster or statistics sheet. On load it restores the saved window position and counts
' entered players. It then copies the TourRR values into the controls and calls FreezeCriteria to
' lock scoring once results exist. After that LoadMyLastGrid fills DG1 for the sheet named by
' LastSheetOpen, and LoadingRRsheet is cleared. The Move handler keeps RRGX/RRGY current; closing
' stores them again, clears RRSheetIsUp and saves the tour. DG1 cell clicks show header help, open
' a sort dialog or run TakeAction.
Partial Public Class RRsheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RegisterAction and LogSettings run before SaveTour, so their effects are included in the
    ''' save. The position is stored so the next load reopens the form in the same place.
    ''' </summary>
    Private Sub RRsheet_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RegisterAction()
        RRGX = Me.Left
        RRGY = Me.Top
        RRSheetIsUp = False
        LogSettings()
        Pool.SaveTour(False, False, False)

        ' DidYou is disposed only when TipOn is set.
        If TipOn Then
            DidYou.Dispose()
        End If
        Me.Dispose()

    End Sub

    Private Sub RRsheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim A As Short
        ' Any failing line is reported through ErrorNotice and then skipped by Resume Next, so one
        ' bad setting does not stop the rest of the form from loading.
        On Error GoTo OnErrorResumeNext
        RRSheetIsUp = True
        DG1.Font = SheetFont
        txtLocation.Font = SheetFont
        ND1.Font = SheetFont
        Me.Icon = Pool.Icon

        Me.Text = MeText() & " / " & Single5Name & " Settings"

        ' TRaceArr(3, 1) = 1 is the case the header help calls open competition; there the second
        ' scoring choice is disabled.
        If Tour.TRaceArr(3, 1) = 1 Then
            labChoice1.Enabled = False
            chkChoice1.Enabled = False
        End If

        ' Counts the occupied slots among 1 to 64, where Tsex is above 0. For example, 12 such
        ' slots leave Player at 12.
        For B As Integer = 1 To 64
            If Tour.Tsex(B) > 0 Then A += 1
        Next B
        Player = A

        ' An RRGX of 0 means no position has been saved, so the form is centred horizontally and
        ' placed a third of the way down. With Lwidth 1920 and a form width 800, RRGX becomes 560.
        If RRGX = 0 Then
            RRGX = (Lwidth - Me.Width) / 2
            RRGY = (Lheight - Me.Height) / 3
        End If
        ' Keeps the title bar on screen if a saved or computed top is negative.
        If RRGY < 0 Then RRGY = 0

        DG1.ColumnHeadersHeight = 25

        Dim X As New Point
        X.X = RRGX
        X.Y = RRGY
        Me.Location = X
        labWOline.Visible = False

        ' Team tournaments lock rounds-per-match and games-per-round before FreezeCriteria runs,
        ' so these controls stay off whatever the scoring state.
        If Tour.Tteam = True Then
            labRndPerMatch.Enabled = False
            labGamesPerRND.Enabled = False
            NUrPm.Enabled = False
            NUDgpr.Enabled = False
        End If

        ' Only the values 0 and 1 tick a choice; any other value leaves both boxes unticked.
        Select Case TourRR.TScoringSystem
            'Seldato Scoring
            Case 0 : chkChoice0.Checked = True
            'Standard 17/10 base scoring format
            Case 1 : chkChoice1.Checked = True
        End Select

        panOption1.Visible = (TourRR.TScoringSystem = 1)


        ' Any value other than 10, including 0, selects the 17-point option.
        If TourRR.TPointsSys1017Points = 10 Then
            RB10.Checked = True
        Else
            RB17.Checked = True
        End If
        chkRoundHCP.Checked = TourRR.TPointsSysRoundHCP
        txtMaxHCP.Text = TourRR.TPointsSysMaxHCPgiven
        ' 0 is never a setting (the lowest allowed is 2): a round robin never set here starts at the
        ' help's minimum AVG of 4 and the 17-point system's forfeit and new AVG of 10.
        txtMinCAVG.Text = IIf(TourRR.TPointsSysMinPlayerAVG = 0, 4, TourRR.TPointsSysMinPlayerAVG)
        txtNewAVG.Text = IIf(TourRR.TPointsSysFFNEWAVG = 0, 10, TourRR.TPointsSysFFNEWAVG)

        chkSportsmanship.Checked = TourRR.TPointsSysRateSPHP
        chkFirstRoundAVG.Checked = TourRR.TPointsSysNoAVGonFirst
        chkPaymentReceipt.Checked = TourRR.TPointsSysCtrlPayment
        ' The ZOOM box reflects whether the second robin name, trimmed, is exactly ZOOM.
        ckZOOM.Checked = (Trim(TourRR.TRobinName(2)) = "ZOOM")
        NUDfirst.Value = TourRR.TPointsSysFIRSTpoints
        NUDero.Value = TourRR.TPointsSysEROpoints
        NUDzip.Value = TourRR.TPointsSys10ZIPpoints

        ' A round robin never set here holds 0, below the controls' minimum of 1; it starts at the
        ' defaults the help gives (2 rounds per match, 5 games per round).
        NUrPm.Value = CShort(IIf(TourRR.TRRMatchPerRnd(1) = 0, 2, TourRR.TRRMatchPerRnd(1)))
        NUDgpr.Value = CShort(IIf(TourRR.TRRSGLGamesPerRound(1) = 0, 5, TourRR.TRRSGLGamesPerRound(1)))

        'if the user already decided the scoring system then freeze criteria no matters which scoring
        'system is in play.  For a points scoring, you first need to make sure no scorecard has been filled and confirmed for round #1.
        'for any other scoring, if any round of the round-robin is completed, then there will already be a registered result that has
        'implication and thereof the user can't change scoring-system anymore and the criteria should be frozen.
        FreezeCriteria()
        ' Runs after FreezeCriteria, so the grid is filled while the criteria controls already
        ' show their final enabled state.
        LoadMyLastGrid()

        ' Cleared only once the controls and the grid have been filled.
        LoadingRRsheet = False

        ' SeekingRace is consumed once here; tip 15 is shown only if LearnFlag(15) is not yet set.
        If Pool.SeekingRace Then
            Pool.SeekingRace = False
            If Setting.LearnFlag(15) = False Then DidYou.PrepMe(15, False, False, False)
        End If

        Exit Sub
OnErrorResumeNext:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name())
        Resume Next

    End Sub
    'disables all the scoring system parameters and
    'replaces them with the "locks" logo
    Private Sub FreezeCriteria(Optional TellWhy As Boolean = False)
        ' Called with no argument at load, so it freezes silently; TellWhy adds a message box
        ' explaining the lock.
        Dim A As Short, B As Short
        Dim X As Short

        'Special Case at init doesn't tell why, but rather disabled without telling.
        'Case after init is loaded...tells you why the criteria is freezed.

        On Error GoTo OnErrorResumeNext

        ' For the points system, only round 1 matters. A steps over the odd values up to
        ' PassUboundWheel, and each is mapped through GameID. The first game whose IsFrozen value
        ' is 888, 899 or 999 freezes the criteria and exits. Any other value, below or above 899,
        ' lets the loop continue.
        If TourRR.TScoringSystem = 1 Then

            For A = 1 To PassUboundWheel Step 2
                B = Pool.GameID(A, False)

                Select Case RCard.IsFrozen(1, B)

                    Case Is < 899
                        If RCard.IsFrozen(1, B) = 888 Then
                            If TellWhy Then
                                RC = MsgBox("You can no longer change the scoring-system since one or more scorecards are already confirmed in Round #1." & vbNewLine & vbNewLine & "(A blue exclamation-mark appears to the left of the session-info on the bracket when a scorecard is confirmed)", , GameName)
                            End If
                            FreezePtsScoring()
                            Exit Sub
                        End If

                    Case 899, 999
                        If TellWhy Then
                            RC = MsgBox("You can no longer change the scoring-system since one or more scorecards are already confirmed in Round #1." & vbNewLine & vbNewLine & "(A blue exclamation-mark appears to the left of the session-info on the bracket when a scorecard is confirmed)", , GameName)
                        End If
                        FreezePtsScoring()
                        Exit Sub
                End Select
            Next

        Else
            ' For other scoring systems, freezing depends on whether any round has completed
            ' matches. If the last such round is 3, the message names Round #3.
            X = Pool.LastRobinRoundWithSomeCompleted()
            If X > 0 Then
                If TellWhy Then RC = MsgBox("You can no longer change the scoring-system since one or more matches are already completed in Round #" & X & ".", , GameName)
                FreezePtsScoring()
            End If
        End If
        Exit Sub
OnErrorResumeNext:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name())
        Resume Next

    End Sub
    ''' <summary>
    ''' Disables every scoring-criteria control and puts the lock image on Label2, whose Help cursor
    ''' marks it as clickable for an explanation. Nothing in this class re-enables them, so a freeze
    ''' lasts for the life of the form. ForScore0 additionally locks the sportsmanship and payment
    ''' boxes; the calls shown here never pass it.
    ''' </summary>
    Private Sub FreezePtsScoring(Optional ForScore0 As Boolean = False)
        Label2.ForeColor = Color.DarkRed
        Label2.Image = lblLockIm.Image
        Label2.Cursor = Cursors.Help
        RB10.Enabled = False
        RB17.Enabled = False
        txtMaxHCP.Enabled = False
        NUDero.Enabled = False
        NUDfirst.Enabled = False
        NUDzip.Enabled = False
        labRndPerMatch.Enabled = False
        labGamesPerRND.Enabled = False
        NUDgpr.Enabled = False
        NUrPm.Enabled = False

        labEROpoints.Enabled = False
        labFIRSTpoints.Enabled = False
        labZIPpoints.Enabled = False

        txtMinCAVG.Enabled = False
        txtNewAVG.Enabled = False
        chkRoundHCP.Enabled = False
        chkFirstRoundAVG.Enabled = False
        labMaxHCP.Enabled = False
        labMinAVG.Enabled = False
        labNewAVG.Enabled = False
        labChoice0.Enabled = False
        chkChoice0.Enabled = False
        labChoice1.Enabled = False
        chkChoice1.Enabled = False

        If ForScore0 Then
            chkSportsmanship.Enabled = False
            chkPaymentReceipt.Enabled = False
        End If

    End Sub
    Public Sub LoadMyLastGrid()

        ' Picks the loader for DG1 from LastSheetOpen. The header info label is shown only for the
        ' ROUND sheet.
        Select Case LastSheetOpen
            Case "ROUND"
                DGLoadSettings()
                labHeaderInfo.Visible = True
            Case "ROSTER"
                DGLoadPlayer()
                labHeaderInfo.Visible = False
            Case "STAT"
                DGLoadStatus()
                labHeaderInfo.Visible = False
            ' An empty or unknown value is rewritten to ROUND, so later calls and header clicks
            ' treat the grid as the rounds sheet.
            Case Else
                LastSheetOpen = "ROUND"
                DGLoadSettings()
                labHeaderInfo.Visible = True
        End Select

    End Sub
    Private Sub RRsheet_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        'just avoid it to be removed from the designed since is possible that some recursivity is causing a bit of lag if everything is tirggered from here instead of the move event itself   
    End Sub

    ''' <summary>
    ''' Keeps the shared position current while the form is dragged, so closing and the next load
    ''' use the last spot.
    ''' </summary>
    Private Sub RRsheet_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        RRGX = Me.Location.X
        RRGY = Me.Location.Y
    End Sub
    ''' <summary>
    ''' Moves the form to the next monitor.
    ''' </summary>
    Private Sub labDual_Click(sender As Object, e As EventArgs) Handles labDual.Click
        MoveToNextMonitor(Me, False, False, False)
    End Sub
    Private Sub DG1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.SelectionChanged
        ' Clears every selection as soon as it happens, so no row or cell stays highlighted.
        DG1.ClearSelection()
    End Sub
    Private Sub DG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellClick
        On Error GoTo OnErrorResumeNext

        ' A RowIndex of -1 is a header click. On ROUND it shows help for the clicked column, and
        ' column indexes that match no Col constant do nothing. A click on a data cell instead
        ' runs TakeAction under a wait cursor.
        If e.RowIndex = -1 Then
            ' Only the ROUND sheet has header help; a header click on ROSTER or STAT opens the sort.
            Select Case LastSheetOpen

                Case "ROUND"
                    Select Case e.ColumnIndex
                        ' In open competition, splitting, locking and the open count do not apply,
                        ' so those headers give a short notice instead of the full help.
                        Case Is = ColSSplit
                            If Tour.TRaceArr(3, 1) = 1 Then
                                RC = MsgBox("DOES NOT APPLY TO OPEN COMPETITION", , GameName)
                            Else
                                RC = MsgBox("SPLITTING A ROUND IN MULTIPLE SESSIONS:" & vbNewLine & vbNewLine &
                                            "If you don't dispose of enough " & GameApparatus & " to accommodate all matches simultaneously,  you may split a round in  multiple sessions.  When ""SPLIT"", the number of sessions required to complete the round will be inserted based on the number of " & GameApparatus & "s (field) available.  To open a " & GameApparatus & ", click on it to turn the light ""ON""." & vbNewLine & vbNewLine &
                                            "You can then specified the location/time of each session in the ""GAME TIME"" column.  All this information is instantly reflected on the bracket.  if you need to make any adjustments ""by match"", right-click the info-strip at the left of a match to edit manually.  When the info-strip is edited manually, the text is yellow, highlighting the fact that the ""GAME TIME"" has been edited manually for this match.  If you don't specify any location/time for a session, the session # will shown on the bracket by default.", , GameName)
                            End If

                        Case Is = ColSHand
                            ' Under the points system, the handicap column only explains that
                            ' handicap is set for all rounds by the options on the right.
                            If TourRR.TScoringSystem = 1 Then
                                RC = MsgBox("Only the ""Seldato Std Handicap Tables"" can be customized on a ""per round"" basis.  All other League's Points Scoring-Systems applies to all rounds.  Use the options on the right to change the scoring-system in use for this Round-Robin.", , GameName)
                            ElseIf Tour.TRaceArr(3, 1) = 1 Then
                                RC = MsgBox("SELECTING ACTIVE HANDICAP & SKILL-RATING:" & vbNewLine & vbNewLine &
                                            "Select the handicap and skill-rating currently in use by clicking-down on this column.", , GameName)
                            Else
                                RC = MsgBox("SELECTING EACH SESSION'S HANDICAP & SKILL-RATING:" & vbNewLine & vbNewLine &
                                            "Select the handicap and skill-rating in use for each round by clicking-down on this column." & vbNewLine & vbNewLine & "(The first left-click loads the Round if not already loaded)", , GameName)
                            End If

                        Case Is = ColSRace
                            RC = MsgBox("SELECT THE RACE WHEN REQUIRED:" & vbNewLine & vbNewLine &
                                        "When a race needs to be specified, the race shown in this column is in black and can be edited (otherwise it will be dimmed)." & vbNewLine & vbNewLine &
                                        "You must specify the race when using one the following handicap system;" & vbNewLine & vbNewLine &
                                        "-No Handicap" & vbNewLine &
                                        "-Seldato Spot Handicap" & vbNewLine &
                                        "-Custom Format" & vbNewLine & vbNewLine &
                                        "All other handicap systems are dictating the race in play based on their own criteria/table.  Seldato defaults to a race to 7 for the initial setup.", , GameName)

                        Case Is = ColSLock
                            If Tour.TRaceArr(3, 1) = 1 Then
                                RC = MsgBox("DOES NOT APPLY TO OPEN COMPETITION", , GameName)
                            Else
                                RC = MsgBox("LOCKING " & UCase(GameApparatus) & "S :" & vbNewLine & vbNewLine &
                                            "When using the ""SPLIT ROUND"" feature, a " & GameApparatus & " locking mechanism is available to ensure you don't inadvertently close or open " & GameApparatus & "s and modified the final schedule by mistake." & vbNewLine & vbNewLine &
                                            "You can lock/unlock the " & GameApparatus & "s by clicking this column, or use the icon below the round # in the bracket.", , GameName)
                            End If

                        ' The 35-character limit is stated only in this help text; it is not
                        ' checked here.
                        Case Is = ColSGameTime
                            RC = MsgBox("SPECIFY SESSION TIME & LOCATION:" & vbNewLine & vbNewLine &
                                        "Use this column to specify the location date & time for the session #.  The bracket will update instantly with the information.  You dispose of 35 characters.  Example of a proper format ""Bob's Pool Hall 23/12 6:30PM"".", , GameName)

                        Case Is = ColSOPen
                            If Tour.TRaceArr(3, 1) = 1 Then
                                RC = MsgBox("IRRELEVANT FOR OPEN COMPETITION FORMAT", , GameName)
                            Else
                                RC = MsgBox("CURRENT # OF " & UCase(GameApparatus) & " ""ON"":" & vbNewLine & vbNewLine &
                                            "This column displays how many " & GameApparatus & " are currently ""ON"" (open) for this round.", , GameName)
                            End If

                        Case Is = ColSSessionNum
                            If Tour.TRaceArr(3, 1) = 1 Then
                                RC = MsgBox("SESSION #1.  In Open format, only 1 session is in use at the time.", , GameName)
                            Else
                                RC = MsgBox("SESSION #:" & vbNewLine & vbNewLine &
                                            "If all matches for the round are played simultaneously at the same location, you've left the ""SPLIT ROUND"" at ""N""O, and only the main session #1 is listed.  Otherwise, mutiple sessions are listed due to the playing fields limitation (click the ""SPLIT ROUND"" header for more info).  This column identifies each sessions.", , GameName)
                            End If
                    End Select

                Case Else
                    ' The roster and statistics sheets sort by the columns picked in SortColumnsForm.
                    Using SortForm As New SortColumnsForm(Me, DG1.Columns.Cast(Of DataGridViewColumn)().ToList())
                        ' The sort runs only when the dialog returns OK with at least one column
                        ' chosen. The Using block disposes the dialog either way.
                        If SortForm.ShowDialog(Me) = DialogResult.OK AndAlso SortForm.SortOrderList.Count > 0 Then PerformSort(SortForm.SortOrderList)
                    End Using

            End Select
        Else
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before TakeAction runs and lets the default
            ' cursor paint after it.
            Application.DoEvents()
            TakeAction()
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If


        Exit Sub
OnErrorResumeNext:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name())
        Resume Next

    End Sub

End Class
