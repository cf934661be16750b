' Manages the tournament form's lineup list, the per-player PRO extra charge, the optional
' scorecard choice and three side panels. The list is owner-drawn in colour bands of two rows, and
' its items are dragged to swap lineup positions. List2_MouseDown records the dragged row in
' DraggedLineUp and DraggedIndex, DragOver permits a move, and DragDrop reads those fields,
' confirms, calls Pool.switchPlace, swaps the row texts and resets the fields. ScoreSheetChoice
' enables only the scorecard boxes that suit the team and handicap setup and clears Tour.Thandicap
' when the stored choice no longer fits. Blank-scorecard printing needs a saved tournament and the
' matching box checked.
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scorecard boxes 2 to 4. ScoreSheetChoice enables at most one of these three at a time, and a
    ''' checked box's number is stored in Tour.Thandicap.
    ''' </summary>
    Public WithEvents ckSSchoice2 As System.Windows.Forms.CheckBox
    Public WithEvents ckSSchoice3 As System.Windows.Forms.CheckBox
    Public WithEvents ckSSchoice4 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Tab label for the spare-option panel; SwitchPanel colours it Navy when that panel is shown
    ''' and Gray otherwise.
    ''' </summary>
    Public WithEvents lblSpareOption As System.Windows.Forms.Label

    ''' <summary>
    ''' A left click only shows a hint, and only when a PRO fee exists. A right click flips
    ''' Tour.IsSQLplayer for the selected record after confirmation, then refreshes the amount, the
    ''' total and the list.
    ''' </summary>
    Private Sub lblPro_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblPro.MouseDown
        If e.Button = MouseButtons.Left Then
            If Tour.TProFee > 0 Then
                RC = MsgBox(("Right-click to manually remove/insert the Extra Charge for " & Trim(lblED0.Text) & "."), MsgBoxStyle.OkOnly, GameName)
            End If
        ElseIf e.Button = MouseButtons.Right Then
            If Tour.TProFee = 0 Then
                Exit Sub
            End If
            If Tour.IsSQLplayer(SelectedRecord) Then
                RC = MsgBox(("Remove the PRO Extra-Charge for " & Trim(lblED0.Text) & "?"), MsgBoxStyle.OkCancel, GameName)
            Else
                RC = MsgBox(("Charge the PRO Extra-Charge to " & Trim(lblED0.Text) & "?"), MsgBoxStyle.OkCancel, GameName)
            End If
            ' 2 is MsgBoxResult.Cancel from the OkCancel dialog, so the flag is left unchanged.
            If RC = 2 Then
                Exit Sub
            End If
            Tour.IsSQLplayer(SelectedRecord) = Not Tour.IsSQLplayer(SelectedRecord)
            ' The shown amount is the fee once when Ispro is true, plus the fee again when Tsex is
            ' 1 and TlastUpload is 1. With a fee of 5.00 and both true it shows 10.00; with
            ' neither it shows 0.00.
            lblPro.Text = Format(IIf(Ispro(SelectedRecord, 0, 0), Tour.TProFee, 0) + IIf(Tour.Tsex(SelectedRecord) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0), "###0.00")
            TotalDue()
            UpList2(False)
        End If
        picGuard.Focus()
    End Sub

    ''' <summary>
    ''' Completes a drag started in List2_MouseDown by swapping two lineup positions, in the data
    ''' and in the list text. Every exit except an error goes through NoChange, so the drag state is
    ''' reset however the drop ends.
    ''' </summary>
    Private Sub List2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles List2.DragDrop
        On Error GoTo PROC_ERR
        Dim Target As Short
        Dim OverIndex As Short
        Dim HoldLineUp As String
        Dim SaveCaption As String
        Dim Warn1 As String
        Dim Warn2 As String

        ' Positions can only be rearranged while Tour.Tstatus is 0; once it is above 0 a drop does
        ' nothing.
        If Tour.Tstatus > 0 Then Exit Sub

        ' e.X and e.Y are screen coordinates, so they are converted to list coordinates before the
        ' row is looked up. Dropping below the last row gives -1.
        Target = List2.IndexFromPoint(List2.PointToClient(New Point(e.X, e.Y)))

        ' -1 means the drop was not on a row or no drag was recorded; dropping a row on itself is
        ' also ignored.
        If Target = -1 Or DraggedIndex = -1 Or Target = DraggedIndex Then GoTo NoChange

        ' The first three characters of each row hold its lineup number, read with Val, so "12
        ' ..." gives 12.
        OverIndex = Val(Mid(List2.Items.Item(Target), 1, 3))

        ' The swap is refused when either side is seeded.
        If Tour.Tseeded(DraggedLineUp) Or Tour.Tseeded(OverIndex) Then
            RC = MsgBox("Cannot change the position of ""seeded"" players.", MsgBoxStyle.OkOnly, GameName)
            GoTo NoChange
        End If

        Warn1 = "" : Warn2 = ""
        ' With TRanMan 4, consecutive lineups pair up (1 with 2, 3 with 4). The four checks that
        ' follow detect a swap between the two members of one pair, say 3 and 4; that changes no
        ' pairing, so it jumps straight to the swap without asking.
        If Tour.TRanMan = 4 Then
            'flashing lineups awareness dialog
            If OverIndex Mod 2 = 0 And DraggedLineUp = OverIndex - 1 Then GoTo SkipChange
            If OverIndex Mod 2 = 1 And DraggedLineUp = OverIndex + 1 Then GoTo SkipChange
            If DraggedLineUp Mod 2 = 0 And OverIndex = DraggedLineUp - 1 Then GoTo SkipChange
            If DraggedLineUp Mod 2 = 1 And OverIndex = DraggedLineUp + 1 Then GoTo SkipChange
            ' Warn1 names the dragged player's new partner, read from the row next to the target.
            ' An even target pairs with the row above it. An odd target pairs with the row below,
            ' which the bound check skips on the last row, leaving Warn1 empty.
            If OverIndex Mod 2 = 0 Then
                Warn1 = Trim(Mid(List2.Items.Item(DraggedIndex), 5, 12)) & " will pair-up with " & Trim(Mid(List2.Items.Item(Target - 1), 5, 12))
            ElseIf Target + 1 <= List2.Items.Count - 1 Then
                Warn1 = Trim(Mid(List2.Items.Item(DraggedIndex), 5, 12)) & " will pair-up with " & Trim(Mid(List2.Items.Item(Target + 1), 5, 12))
            End If
            ' Warn2 does the same for the target player moving into the dragged slot, using the
            ' row beside DraggedIndex.
            If DraggedLineUp Mod 2 = 0 Then
                Warn2 = Trim(Mid(List2.Items.Item(Target), 5, 12)) & " will pair-up with " & Trim(Mid(List2.Items.Item(DraggedIndex - 1), 5, 12))
            ElseIf DraggedIndex + 1 <= List2.Items.Count - 1 Then
                Warn2 = Trim(Mid(List2.Items.Item(Target), 5, 12)) & " will pair-up with " & Trim(Mid(List2.Items.Item(DraggedIndex + 1), 5, 12))
            End If
            RC = MsgBox("Switch position between " & Trim(Mid(List2.Items.Item(DraggedIndex), 5, 12)) & " and " & Trim(Mid(List2.Items.Item(Target), 5, 12)) & "?" & vbCrLf & vbCrLf & Warn1 & vbCrLf & Warn2, MsgBoxStyle.YesNo, GameName)
            If RC = MsgBoxResult.No Then GoTo NoChange
        Else
            RC = MsgBox("Switch position between " & Trim(Mid(List2.Items.Item(DraggedIndex), 5, 12)) & " and " & Trim(Mid(List2.Items.Item(Target), 5, 12)) & "?", MsgBoxStyle.YesNo, GameName)

            If RC = MsgBoxResult.No Then GoTo NoChange
        End If
' Reached after the user confirms, or directly for a swap inside one pair.
SkipChange:
        ' The selected player's name is kept only while Frame8 is shown, so the selection can be
        ' restored after the rows change.
        If Frame8.Visible Then
            HoldPlay = Trim(Tour.TPlayName(SelectedRecord)) ' saves the name of player in approriate array number for reselecting after changes.
        Else
            HoldPlay = ""
        End If
        ' The data swap comes first; the list text below is then made to match it.
        Pool.switchPlace(DraggedLineUp, OverIndex, True)

        ' Only the text after the first three characters is swapped, so each row keeps its lineup
        ' number. "003 Ann" and "007 Bob" become "003 Bob" and "007 Ann".
        HoldLineUp = Me.List2.Items.Item(DraggedIndex).ToString
        SaveCaption = Me.List2.Items.Item(Target).ToString
        Me.List2.Items.Item(Target) = Mid(SaveCaption, 1, 3) & Mid(HoldLineUp, 4)
        Me.List2.Items.Item(DraggedIndex) = Mid(HoldLineUp, 1, 3) & Mid(SaveCaption, 4)

        If HoldPlay <> "" Then
            ' Finds the remembered player by the 12-character name field starting at column 5 and
            ' reselects that row. List2Select then refreshes the details for the player's new
            ' position.
            For ctr As Integer = 1 To List2.Items.Count
                If Trim(Mid(List2.Items.Item(ctr - 1).ToString, 5, 12)) = HoldPlay Then
                    List2.SelectedIndex = ctr - 1
                    List2Select()
                    Exit For

                End If
            Next
        End If
' Resetting DraggedIndex to -1 makes a later drop without a fresh MouseDown fail the check above.
NoChange:
        DraggedLineUp = 0
        DraggedIndex = -1
        e.Effect = DragDropEffects.None
        Exit Sub
' Errors are reported, then execution resumes at the next statement, so the remaining steps,
' including the reset, still run.
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' WinForms raises DragDrop only when the effect is not None, so this allows every drop over
    ''' the list.
    ''' </summary>
    Private Sub List2_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles List2.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' MyTag records how far the handler got, and it is added to any error report to show the
    ''' failing step.
    ''' </summary>
    Private Sub List2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List2.MouseDown
        On Error GoTo PROC_ERR
        Dim MyTag As String
        ' Clicks are ignored while panWait is visible.
        If panWait.Visible Then Exit Sub
        MyTag = "0/" & List2.SelectedIndex.ToString
        If e.Button <> MouseButtons.Left Then Exit Sub

        If List2.Items.Count = 0 Then Exit Sub

        ' Any left click selects the row first; DoEvents lets that repaint before a drag starts.
        List2Select()
        MyTag = "1/" & List2.SelectedIndex.ToString
        System.Windows.Forms.Application.DoEvents()

        If Tour.Tstatus = 0 Then
            ' A drag needs a selected row and at least two rows to swap with.
            If List2.SelectedIndex > -1 And List2.Items.Count > 1 Then
                MyTag = "2/" & List2.SelectedIndex.ToString
                DraggedLineUp = Val(Mid(List2.Items.Item(List2.SelectedIndex), 1, 3))

                MyTag = "3/" & List2.SelectedIndex.ToString
                DraggedIndex = List2.SelectedIndex

                MyTag = "4/" & List2.SelectedIndex.ToString
                ' DoDragDrop returns only after the drag ends, so List2_DragDrop has already run
                ' by then.
                List2.DoDragDrop(List2.SelectedItem.ToString, DragDropEffects.All)
            End If
        End If
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name & "(Tag:" & MyTag & ")")

        Resume Next
    End Sub

    ''' <summary>
    ''' Paints rows in bands of two: rows 1-2 white, 3-4 BurlyWood, 5-6 white, 7-8 BurlyWood,
    ''' matching consecutive pairs. The selected row turns Gainsboro on white bands and SandyBrown
    ''' on BurlyWood bands.
    ''' </summary>
    Private Sub List2_DDrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles List2.DrawItem
        On Error GoTo PROC_ERR
        ' Index -1 is passed when there is no item to draw.
        If e.Index = -1 Then Exit Sub
        e.DrawBackground()
        List2Col = e.Index + 1
        ' Using the 1-based row number: for even rows, row/2 decides the band (4 gives 2, so
        ' BurlyWood); for odd rows, (row+1)/2 does (3 gives 2, so BurlyWood).
        If List2Col Mod 2 = 0 Then
            If (List2Col / 2) Mod 2 = 0 Then
                If List2.SelectedIndex = e.Index Then
                    e.Graphics.FillRectangle(Brushes.SandyBrown, e.Bounds)
                Else
                    e.Graphics.FillRectangle(Brushes.BurlyWood, e.Bounds)
                End If
            Else
                If List2.SelectedIndex = e.Index Then
                    e.Graphics.FillRectangle(Brushes.Gainsboro, e.Bounds)
                Else
                    e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                End If
            End If
        Else
            If ((List2Col + 1) / 2) Mod 2 = 0 Then
                If List2.SelectedIndex = e.Index Then
                    e.Graphics.FillRectangle(Brushes.SandyBrown, e.Bounds)
                Else
                    e.Graphics.FillRectangle(Brushes.BurlyWood, e.Bounds)
                End If
            Else
                If List2.SelectedIndex = e.Index Then
                    e.Graphics.FillRectangle(Brushes.Gainsboro, e.Bounds)
                Else
                    e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                End If
            End If
        End If
        ' Text is drawn black at the row's top-left, over the band colour.
        e.Graphics.DrawString(List2.Items(e.Index).ToString, e.Font, Brushes.Black, New PointF(e.Bounds.X, e.Bounds.Y))

        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Clicking the label toggles the seed box, but only while that box is enabled.
    ''' </summary>
    Private Sub lblED4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblED4.Click
        If chkSeed.Enabled Then
            chkSeed.Checked = Not chkSeed.Checked

        End If

    End Sub

    Private Sub chkBP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBP.CheckedChanged
        ' Changes made while the tournament is loading do not redraw the break screen.
        If LoadingTour Then Exit Sub
        BreakScreen()
    End Sub

    Private Sub lblBPmanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBPmanager.Click
        ' The box may be turned on only when Tour.Tlock is set; turning it off is always allowed.
        If Not Tour.Tlock And Not chkBP.Checked Then
            RC = MsgBox("You must hit the ""Padlock"" in section 10 and lock the option-panel in order to display the " & Tour.Tweb & " status on the main screen.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        chkBP.Checked = Not chkBP.Checked
    End Sub

    Private Sub lblED5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblED5.Click
        ' The ticket-cost call runs only when NewBP is True.
        If NewBP = True Then
            Pool.RTticketCost(0, True, True, True, False)
        End If
    End Sub

    ''' <summary>
    ''' This handler is wired to ckSSchoice1 and picks its branch by the sender's Name. Checking a
    ''' box clears the other three, stores its number in Tour.Thandicap, and sets TRecordScore to
    ''' True and TRecordGame to 0. Unchecking sets Thandicap to 0.
    ''' </summary>
    Private Sub ckSSchoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSSchoice1.CheckedChanged
        Dim s As CheckBox
        s = sender

        If s.Checked Then
            Select Case s.Name
                Case "ckSSchoice1"
                    ckSSchoice2.Checked = 0
                    ckSSchoice3.Checked = 0
                    ckSSchoice4.Checked = 0
                    Tour.Thandicap = 1
                    Tour.TRecordScore = True
                    Tour.TRecordGame = 0
                Case "ckSSchoice2"
                    ckSSchoice1.Checked = 0
                    ckSSchoice3.Checked = 0
                    ckSSchoice4.Checked = 0
                    Tour.Thandicap = 2
                    Tour.TRecordScore = True
                    Tour.TRecordGame = 0
                Case "ckSSchoice3"
                    ckSSchoice1.Checked = 0
                    ckSSchoice2.Checked = 0
                    ckSSchoice4.Checked = 0
                    Tour.Thandicap = 3
                    Tour.TRecordScore = True
                    Tour.TRecordGame = 0
                Case "ckSSchoice4"
                    ckSSchoice1.Checked = 0
                    ckSSchoice2.Checked = 0
                    ckSSchoice3.Checked = 0
                    Tour.Thandicap = 4
                    Tour.TRecordScore = True
                    Tour.TRecordGame = 0
            End Select
        Else
            Tour.Thandicap = 0
        End If
    End Sub

    ''' <summary>
    ''' Chooses which scorecard boxes are usable from the team size and handicap setup. Disabled
    ''' boxes get FontA7S, and a stored Thandicap that a branch does not allow is reset to 0 before
    ''' the boxes are synced. When Tsingle is 5, the three enabling branches need TScoringSystem 0
    ''' and Tstatus not 0, except that the singles branch also accepts TRaceArr(3, 1) = 1.
    ''' </summary>
    Sub ScoreSheetChoice()
        ' Team of 4: boxes 1 and 2 and their print labels are usable.
        If Tour.Tteam And Tour.TteamOf = 4 And (Tour.Tsingle <> 5 Or (Tour.Tsingle = 5 And TourRR.TScoringSystem = 0 And Tour.Tstatus <> 0)) Then
            ckSSchoice1.Enabled = True
            ckSSchoice1.Font = FontA7
            lblSS1print.Enabled = True
            ckSSchoice2.Enabled = True
            ckSSchoice2.Font = FontA7
            lblSS2print.Enabled = True
            ckSSchoice3.Enabled = False
            ckSSchoice3.Font = FontA7S
            ckSSchoice4.Enabled = False
            ckSSchoice4.Font = FontA7S

            If Tour.Thandicap = 3 Then Tour.Thandicap = 0
            If Tour.Thandicap = 4 Then Tour.Thandicap = 0

            ' The boxes mirror Thandicap, so at most one ends up checked. When ckSSchoice1's value
            ' changes, its CheckedChanged handler runs and rewrites TRecordScore and TRecordGame.
            ckSSchoice1.Checked = Tour.Thandicap = 1
            ckSSchoice2.Checked = Tour.Thandicap = 2
            ckSSchoice3.Checked = Tour.Thandicap = 3
            ckSSchoice4.Checked = Tour.Thandicap = 4
        ElseIf Tour.Tteam And Tour.TteamOf = 2 And (Pool.RaceDrivenHandicap() Or Tour.TPassTable = -1) And (Tour.Tsingle <> 5 Or (Tour.Tsingle = 5 And TourRR.TScoringSystem = 0 And Tour.Tstatus <> 0)) Then
            ckSSchoice1.Enabled = False
            ckSSchoice1.Font = FontA7S
            lblSS1print.Enabled = False
            ckSSchoice2.Enabled = False
            ckSSchoice2.Font = FontA7S
            lblSS2print.Enabled = False
            ckSSchoice3.Enabled = True
            ckSSchoice3.Font = FontA7
            ckSSchoice4.Enabled = False
            ckSSchoice4.Font = FontA7S

            If Tour.Thandicap = 1 Then Tour.Thandicap = 0
            If Tour.Thandicap = 2 Then Tour.Thandicap = 0
            If Tour.Thandicap = 4 Then Tour.Thandicap = 0

            ckSSchoice1.Checked = Tour.Thandicap = 1
            ckSSchoice2.Checked = Tour.Thandicap = 2
            ckSSchoice3.Checked = Tour.Thandicap = 3
            ckSSchoice4.Checked = Tour.Thandicap = 4
        ElseIf Not Tour.Tteam And (Pool.RaceDrivenHandicap() Or Tour.TPassTable = -1) And (Tour.TMen Or Tour.Twomen) And (Tour.Tsingle <> 5 Or (Tour.Tsingle = 5 And TourRR.TScoringSystem = 0 And Tour.Tstatus <> 0) Or (Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1)) Then
            ckSSchoice1.Enabled = False
            ckSSchoice1.Font = FontA7S
            lblSS1print.Enabled = False
            ckSSchoice2.Enabled = False
            ckSSchoice2.Font = FontA7S
            lblSS2print.Enabled = False
            ckSSchoice3.Enabled = False
            ckSSchoice3.Font = FontA7S
            ckSSchoice4.Enabled = True
            ckSSchoice4.Font = FontA7

            If Tour.Thandicap = 1 Then Tour.Thandicap = 0
            If Tour.Thandicap = 2 Then Tour.Thandicap = 0
            If Tour.Thandicap = 3 Then Tour.Thandicap = 0

            ckSSchoice1.Checked = Tour.Thandicap = 1
            ckSSchoice2.Checked = Tour.Thandicap = 2
            ckSSchoice3.Checked = Tour.Thandicap = 3
            ckSSchoice4.Checked = Tour.Thandicap = 4
        Else
            ' No scorecard option applies, so every box is disabled and cleared, and Thandicap
            ' goes to 0.
            ckSSchoice1.Enabled = False
            ckSSchoice1.Font = FontA7S
            lblSS1print.Enabled = False
            ckSSchoice2.Enabled = False
            ckSSchoice2.Font = FontA7S
            lblSS2print.Enabled = False
            ckSSchoice3.Enabled = False
            ckSSchoice3.Font = FontA7S
            ckSSchoice4.Enabled = False
            ckSSchoice4.Font = FontA7S

            ckSSchoice1.Checked = 0
            ckSSchoice2.Checked = 0
            ckSSchoice3.Checked = 0
            ckSSchoice4.Checked = 0
            Tour.Thandicap = 0
        End If
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        RC = MsgBox("If an optional scorecard is available for the competitor selection in section 4), the option will be available for selection.  Available for all bracket type, including the Round-Robin using the standard handicap table (as selected AFTER the draw)." & vbCrLf & vbCrLf & _
        "-TEAM DOUBLE: Team of 4 (team members 1 & 2 and 3 & 4 will be paired)." & vbCrLf & vbCrLf & _
        "-TEAM DOUBLE/SINGLE: Team of 4 in single and double play." & vbCrLf & vbCrLf & _
        "-DOUBLE TEAM and SINGLES: Team of 2, or single player, facing each other in a race (cannot be selected with an handicap based on score).  The scorecard accommodates a maximum race of 10 (19 lines/entries)." & vbCrLf & vbCrLf & _
        "(To print blank scorecards, use the printer icon to the right of the option (when available).", MsgBoxStyle.OkOnly, GameName)
    End Sub

    ''' <summary>
    ''' Shows one of the three panels and colours its tab label Navy, the others Gray. "SCORE" and
    ''' "FLYER" also hide lblUpWarning, "OPTION" leaves it as it is, and any other value changes
    ''' nothing.
    ''' </summary>
    Private Sub SwitchPanel(ByVal ThePan As String)
        Select Case ThePan
            Case "SCORE"
                lblSSchoice.ForeColor = Color.Navy
                lblFlyerInfo.ForeColor = Color.Gray
                lblSpareOption.ForeColor = Color.Gray
                panSSchoice.Visible = True
                panFlyerInfo.Visible = False
                panSpareOption.Visible = False
                lblUpWarning.Visible = False

            Case "OPTION"
                lblSpareOption.ForeColor = Color.Navy
                lblSSchoice.ForeColor = Color.Gray
                lblFlyerInfo.ForeColor = Color.Gray
                panSpareOption.Visible = True
                panSSchoice.Visible = False
                panFlyerInfo.Visible = False

            Case "FLYER"
                lblFlyerInfo.ForeColor = Color.Navy
                lblSSchoice.ForeColor = Color.Gray
                lblSpareOption.ForeColor = Color.Gray
                panFlyerInfo.Visible = True
                panSSchoice.Visible = False
                panSpareOption.Visible = False
                lblUpWarning.Visible = False
        End Select
    End Sub

    Private Sub lblFlyerInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFlyerInfo.Click
        ' CheckPin runs only when leaving the spare-option panel, before the switch.
        If panSpareOption.Visible Then
            CheckPin()
        End If
        SwitchPanel("FLYER")
    End Sub

    Private Sub lblSSchoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSSchoice.Click
        ' Same CheckPin step as for the flyer tab, when leaving the spare-option panel.
        If panSpareOption.Visible Then
            CheckPin()
        End If
        SwitchPanel("SCORE")
    End Sub

    Private Sub lblSpareOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpareOption.Click
        SwitchPanel("OPTION")
    End Sub

    Private Sub lblSS1print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSS1print.Click
        ' A name containing "UNTITLED" in any case means the tournament has not been saved;
        ' printing stops if the save does not succeed.
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
            ' The credits note is added only when SetStringVal is False.
            RC = MsgBox("Please save this new tournament setup before continuing..." & IIf(Not SetStringVal, vbCrLf & vbCrLf & "(Note: Credits are only deducted when the draw takes place.  You may create, save and/or delete unlimited number of tournaments without affecting your credits.)", ""), MsgBoxStyle.OkOnly, GameName)
            If Not Pool.SaveTour(False, False, False) Then Exit Sub
        End If

        If Not ckSSchoice1.Checked Then
            RC = MsgBox("The optional scorecard must be selected in order to printing blanks.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Both flags are raised only for the PrintCard call and lowered right after it.
        PrintingBlankSS = True
        PreviewOnly = True

        Pool.PrintCard("", "")

        PreviewOnly = False
        PrintingBlankSS = False
    End Sub

    Private Sub lblSS2print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSS2print.Click
        ' Same steps as lblSS1print_Click, but tied to ckSSchoice2.
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
            RC = MsgBox("Please save this new tournament setup before continuing..." & IIf(Not SetStringVal, vbCrLf & vbCrLf & "(Note: Credits are only deducted when the draw takes place.  You may create, save and/or delete unlimited number of tournaments without affecting your credits.)", ""), MsgBoxStyle.OkOnly, GameName)
            If Not Pool.SaveTour(False, False, False) Then Exit Sub
        End If

        If Not ckSSchoice2.Checked Then
            RC = MsgBox("The optional scorecard must be selected in order to printing blanks.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        PrintingBlankSS = True
        PreviewOnly = True
        Pool.PrintCard("", "")
        PreviewOnly = False
        PrintingBlankSS = False
    End Sub

    Private Sub lblPAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPAL.Click
        ' Runs only when the leading flag is set; cancelling the dialog (2) stops here.
        If Shayla Then
            RC = MsgBox("You are opening the  Point-Compiler to issue complimentary " & Tour.Tweb & " tickets based on previous participation (optional).  Continue?" & vbCrLf & vbCrLf & "(NOTE: To delete previously issued participation tickets, click OK and hit the Eraser icon at the top-right of the Point-Compiler.)", MsgBoxStyle.OkCancel, GameName)
            If RC = 2 Then Exit Sub
            picGuard.Focus()
            ' Focus moves off the label and pending messages are processed before the tournament
            ' is validated and saved.
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()
            If Not ValidTour(False) Then Exit Sub
            Pool.SaveTour(False, False, False)
            If Pool.TourON Then
                ' The point compiler opens only when Pool.TourON is set and Tour.Tstatus is still
                ' 0.
                If Tour.Tstatus > 0 Then
                    RC = MsgBox("You cannot access the point-compiler while a tournament is open and past the setup stage.", MsgBoxStyle.OkOnly, GameName)
                    Exit Sub
                End If
                ' Participation is True only while LoadHistory runs. Afterwards the selected
                ' player is refreshed and the tournament is saved again to keep any tickets
                ' issued.
                Participation = True
                frmPoints.LoadHistory()
                Participation = False
                List2Select()
                Pool.SaveTour(False, False, False)
            End If
        End If
    End Sub

    Private Sub lblBNR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBNR.Click
        ' The message appears only when the same flag is set and the label shows something.
        If Shayla And lblBNR.Text <> "" Then
            RC = MsgBox("Any " & Tour.Tweb & " participation tickets issued from the Point-Compiler are displayed here.  Click the ticket-icon in section 8) to manage participation tickets.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub
End Class
