' Scorecard form logic for printing the card, taking points and forfeits from the grid, starting
' member drags, setting ratings, and editing the paid flags, the lineup state, the number boxes
' and the manager comment. Most edit handlers end by calling LoadCardVariable and then CompileALL,
' so the card variables are refilled before totals are worked out again. LoadingLG and SkipCode
' are shared flags: handlers that check them ignore changes the code makes itself, such as
' reloading the grid or undoing a click. EditAllowed gates every change. Printing must call
' FormatForPRT(True) before the print and FormatForPRT(False) after it, because the restore pass
' reads colours that the first pass saved in each cell's Style.Tag.
Option Strict Off
Option Explicit On

Partial Public Class frmLGscore
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' DoIt True gives the card a plain look for paper: match panels go white, command labels are
    ''' hidden and, when blankMe is set, grid text is turned white. DoIt False puts the screen look
    ''' back. Saved colours pass through Style.Tag from the True pass to the False pass, so the
    ''' False pass must not run first or the cells get back whatever their Tag held before.
    ''' </summary>
    Private Sub FormatForPRT(ByVal DoIt As Boolean)
        On Error GoTo HErr
        Dim Blank As Boolean
        ' Blank is true when SomeEntry(False) returns False. Only then are the round total and
        ' cumulative labels hidden. The restore pass shows them in every case.
        Blank = Not SomeEntry(False)
        Dim I As Short, Q As Integer, PP As Integer, TN As Short
        If DoIt Then
            ' blankMe alone decides whether the grid itself is changed. Without it, only the
            ' panels and labels below are touched.
            If blankMe Then
                For Q = 1 To TourRR.TRRMatchPerRnd(1)
                    LabHcpH(Q).ForeColor = Color.White
                    LabHcpV(Q).ForeColor = Color.White
                Next Q
                ' The loop covers starters and substitutes. For example, TeamNum 4 and Substitutes
                ' 2 visit members 1 to 6, but the forfeit and total columns change only for
                ' members 1 to 4.
                TN = TeamNum + Substitutes
                I = 1
                Do Until I > TN
                    If I <= TeamNum Then
                        ' The forfeit cell's BackColor goes into Tag so the restore pass can bring
                        ' back a ForfeitCol marking.
                        DGH.Rows(RowH(I)).Cells(ColForfeit).Style.Tag = DGH.Rows(RowH(I)).Cells(ColForfeit).Style.BackColor
                        DGH.Rows(RowH(I)).Cells(ColForfeit).Style.BackColor = Color.White
                        DGH.Rows(RowH(I)).Cells(ColForfeit).Style.ForeColor = Color.DimGray
                        DGH.Rows(RowV(I)).Cells(ColForfeit).Style.Tag = DGH.Rows(RowV(I)).Cells(ColForfeit).Style.BackColor
                        DGH.Rows(RowV(I)).Cells(ColForfeit).Style.BackColor = Color.White
                        DGH.Rows(RowV(I)).Cells(ColForfeit).Style.ForeColor = Color.DimGray
                        DGH.Rows(RowH(I)).Cells(colwinsTTL).Style.ForeColor = Color.White
                        DGH.Rows(RowV(I)).Cells(colwinsTTL).Style.ForeColor = Color.White
                        DGH.Rows(RowH(I)).Cells(colptsTTL).Style.ForeColor = Color.White
                        DGH.Rows(RowV(I)).Cells(colptsTTL).Style.ForeColor = Color.White
                    End If
                    ' For the average and team columns, Tag keeps the ForeColor, not the
                    ' BackColor, because only the text colour is changed here.
                    DGH.Rows(RowH(I)).Cells(ColHVAVG).Style.Tag = DGH.Rows(RowH(I)).Cells(ColHVAVG).Style.ForeColor
                    DGH.Rows(RowH(I)).Cells(ColHVAVG).Style.ForeColor = Color.White
                    DGH.Rows(RowV(I)).Cells(ColHVAVG).Style.Tag = DGH.Rows(RowV(I)).Cells(ColHVAVG).Style.ForeColor
                    DGH.Rows(RowV(I)).Cells(ColHVAVG).Style.ForeColor = Color.White
                    DGH.Rows(RowH(I)).Cells(ColHVTeam).Style.Tag = DGH.Rows(RowH(I)).Cells(ColHVTeam).Style.ForeColor
                    DGH.Rows(RowH(I)).Cells(ColHVTeam).Style.ForeColor = Color.White
                    ' The ID colour is not saved; the restore pass simply sets it to Black.
                    DGH.Rows(RowH(I)).Cells(ColHVID).Style.ForeColor = Color.White
                    DGH.Rows(RowV(I)).Cells(ColHVID).Style.ForeColor = Color.White
                    DGH.Rows(RowV(I)).Cells(ColHVTeam).Style.Tag = DGH.Rows(RowV(I)).Cells(ColHVTeam).Style.ForeColor
                    DGH.Rows(RowV(I)).Cells(ColHVTeam).Style.ForeColor = Color.White
                    For PP = 1 To TourRR.TRRMatchPerRnd(1)
                        ' Points cells save their BackColor, which the restore pass writes back,
                        ' and are then made white on white.
                        DGH(ColPoints(PP), RowH(I)).Style.Tag = DGH(ColPoints(PP), RowH(I)).Style.BackColor
                        DGH(ColPoints(PP), RowH(I)).Style.BackColor = Color.White
                        DGH(ColPoints(PP), RowH(I)).Style.ForeColor = Color.White
                        DGH(ColPoints(PP), RowV(I)).Style.Tag = DGH(ColPoints(PP), RowV(I)).Style.BackColor
                        DGH(ColPoints(PP), RowV(I)).Style.BackColor = Color.White
                        DGH(ColPoints(PP), RowV(I)).Style.ForeColor = Color.White
                    Next PP
                    I = I + 1
                Loop
                ' The total rows and sub-header averages print in the side colours HomeCol and
                ' VisiCol. The restore pass sets them to Black and DarkGreen.
                DGH.Rows(RowHTotal).Cells(colwinsTTL).Style.ForeColor = HomeCol
                DGH.Rows(RowVTotal).Cells(colwinsTTL).Style.ForeColor = VisiCol
                DGH.Rows(RowHTotal).Cells(colptsTTL).Style.ForeColor = HomeCol
                DGH.Rows(RowVTotal).Cells(colptsTTL).Style.ForeColor = VisiCol
                DGH.Rows(RowHSUBheader).Cells(ColHVAVG).Style.ForeColor = HomeCol
                DGH.Rows(RowVSUBheader).Cells(ColHVAVG).Style.ForeColor = VisiCol
            End If
            ' All six match panels lose their background image so they print as plain white with
            ' black text.
            I = 1
            Do
                PanMatch(I).BackgroundImage = Nothing
                PanMatch(I).BackColor = Color.White
                LabMatch(I).BackColor = Color.White
                LabMatch(I).ForeColor = Color.Black
                LabBreak(I).BackColor = Color.White
                LabBreak(I).ForeColor = Color.Black
                I = I + 1
            Loop Until I > 6
            If Blank = True Then
                I = 1
                Do
                    LabRTTLH(I).Visible = False
                    LabTotalRowH(I).Visible = False
                    LabTotalRowV(I).Visible = False
                    LabRTTLV(I).Visible = False
                    LabCumulH(I).Visible = False
                    LabCumulV(I).Visible = False
                    I = I + 1
                Loop Until I > 5
                LabCumulH(6).Visible = False
                LabCumulV(6).Visible = False
            End If
            ' Command and status labels are hidden so they do not appear on the printed sheet.
            labPBL.Visible = False
            lblToHtml.Visible = False
            lblSaveJPG.Visible = False
            lblPrintBlank.Visible = False
            labDual.Visible = False
            LabTotalRowH(0).Visible = False
            LabTotalRowV(0).Visible = False
            labSessionInfo.BackColor = Color.White
            labTourRound.BackColor = Color.White
            lblHID0.BackColor = Color.White
            labRosterSection.Visible = False
            Label4.Visible = False
            labTeam.Visible = False
            labCall.Visible = False
            labPrinter.Visible = False
            lblChar.Visible = False
        Else
            If blankMe Then
                For Q = 1 To TourRR.TRRMatchPerRnd(1)
                    LabHcpH(Q).ForeColor = Color.Black
                    LabHcpV(Q).ForeColor = Color.Black
                Next Q
                TN = TeamNum + Substitutes
                I = 1
                Do Until I > TN
                    If I <= TeamNum Then
                        ' Tag is an Object, and with Option Strict Off it is converted back to a
                        ' Color when assigned. The forfeit text is then Black on a ForfeitCol cell
                        ' and DimGray on any other cell.
                        DGH.Rows(RowH(I)).Cells(ColForfeit).Style.BackColor = DGH.Rows(RowH(I)).Cells(ColForfeit).Style.Tag
                        If DGH.Rows(RowH(I)).Cells(ColForfeit).Style.BackColor = ForfeitCol Then
                            DGH.Rows(RowH(I)).Cells(ColForfeit).Style.ForeColor = Color.Black
                        Else
                            DGH.Rows(RowH(I)).Cells(ColForfeit).Style.ForeColor = Color.DimGray
                        End If
                        DGH.Rows(RowV(I)).Cells(ColForfeit).Style.BackColor = DGH.Rows(RowV(I)).Cells(ColForfeit).Style.Tag
                        If DGH.Rows(RowV(I)).Cells(ColForfeit).Style.BackColor = ForfeitCol Then
                            DGH.Rows(RowV(I)).Cells(ColForfeit).Style.ForeColor = Color.Black
                        Else
                            DGH.Rows(RowV(I)).Cells(ColForfeit).Style.ForeColor = Color.DimGray
                        End If

                        DGH.Rows(RowH(I)).Cells(colwinsTTL).Style.ForeColor = Color.Black
                        DGH.Rows(RowV(I)).Cells(colwinsTTL).Style.ForeColor = Color.Black
                        DGH.Rows(RowH(I)).Cells(colptsTTL).Style.ForeColor = Color.Black
                        DGH.Rows(RowV(I)).Cells(colptsTTL).Style.ForeColor = Color.Black
                    End If
                    ' The average and team text colours come back from Tag, as saved in the True
                    ' pass.
                    DGH.Rows(RowH(I)).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowH(I)).Cells(ColHVAVG).Style.Tag
                    DGH.Rows(RowV(I)).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowV(I)).Cells(ColHVAVG).Style.Tag
                    DGH.Rows(RowH(I)).Cells(ColHVTeam).Style.ForeColor = DGH.Rows(RowH(I)).Cells(ColHVTeam).Style.Tag
                    DGH.Rows(RowH(I)).Cells(ColHVID).Style.ForeColor = Color.Black
                    DGH.Rows(RowV(I)).Cells(ColHVID).Style.ForeColor = Color.Black
                    DGH.Rows(RowV(I)).Cells(ColHVTeam).Style.ForeColor = DGH.Rows(RowV(I)).Cells(ColHVTeam).Style.Tag
                    DGH.Rows(RowV(I)).Cells(ColHVID).Style.ForeColor = Color.Black
                    For PP = 1 To TourRR.TRRMatchPerRnd(1)
                        DGH(ColPoints(PP), RowH(I)).Style.BackColor = DGH(ColPoints(PP), RowH(I)).Style.Tag
                        DGH(ColPoints(PP), RowH(I)).Style.ForeColor = Color.Black
                        DGH(ColPoints(PP), RowV(I)).Style.BackColor = DGH(ColPoints(PP), RowV(I)).Style.Tag
                        DGH(ColPoints(PP), RowV(I)).Style.ForeColor = Color.Black
                    Next PP
                    I = I + 1
                Loop
                DGH.Rows(RowHTotal).Cells(colwinsTTL).Style.ForeColor = Color.Black
                DGH.Rows(RowVTotal).Cells(colwinsTTL).Style.ForeColor = Color.Black
                DGH.Rows(RowHTotal).Cells(colptsTTL).Style.ForeColor = Color.Black
                DGH.Rows(RowVTotal).Cells(colptsTTL).Style.ForeColor = Color.Black
                DGH.Rows(RowHSUBheader).Cells(ColHVAVG).Style.ForeColor = Color.DarkGreen
                DGH.Rows(RowVSUBheader).Cells(ColHVAVG).Style.ForeColor = Color.DarkGreen
            End If
            ' The loop runs to 6 for the match panels, but the total label arrays are handled only
            ' for 1 to 5. Cumulative label 6 is shown after the loop.
            I = 1
            Do
                PanMatch(I).BackgroundImage = picMatch.Image
                PanMatch(I).BackColor = Color.Transparent
                LabMatch(I).BackColor = Color.Transparent
                LabMatch(I).ForeColor = Color.White
                LabBreak(I).BackColor = Color.Transparent
                LabBreak(I).ForeColor = Color.White
                If I < 6 Then
                    LabRTTLH(I).Visible = True
                    LabTotalRowH(I).Visible = True
                    LabTotalRowV(I).Visible = True
                    LabRTTLV(I).Visible = True
                    LabCumulH(I).Visible = True
                    LabCumulV(I).Visible = True
                End If
                I = I + 1
            Loop Until I > 6
            LabCumulH(6).Visible = True
            LabCumulV(6).Visible = True
            ' Unlike the other labels, these come back on conditions: LabTotalRowH(0) only while
            ' the lineup is unconfirmed, LabTotalRowV(0) following SystemValueUsed, and labTeam
            ' only when PTS1 is False.
            If chkRosterConfirmed.Checked = False Then LabTotalRowH(0).Visible = True
            labPBL.Visible = True
            lblToHtml.Visible = True
            lblSaveJPG.Visible = True
            lblPrintBlank.Visible = True
            labDual.Visible = True
            LabTotalRowV(0).Visible = SystemValueUsed
            labSessionInfo.BackColor = Color.Silver
            labTourRound.BackColor = Color.Silver
            lblHID0.BackColor = Color.Silver
            labRosterSection.Visible = True
            Label4.Visible = True
            If PTS1 = False Then labTeam.Visible = True
            labCall.Visible = True
            labPrinter.Visible = True
            lblChar.Visible = True
        End If
        ' Pending messages are processed and the form repainted, so the new colours are drawn
        ' before the form is printed or shown again.
        Application.DoEvents()
        Me.Refresh()
        Exit Sub
' Resume Next goes on with the following statement, so one failing cell does not stop the rest of
' the formatting pass.
HErr:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Formats, prints and restores. The error path also calls FormatForPRT(False), so a failed
    ''' print does not leave the screen in its print look.
    ''' </summary>
    Private Sub PrintSheet(ByVal PreviewIt As Boolean)
        On Error GoTo HErr
        FormatForPRT(True)
        PrintFormBLT(Me, False, PreviewIt)
        FormatForPRT(False)
        Exit Sub
HErr:
        RC = MsgBox("An error occurred during printing.", , GameName)
        FormatForPRT(False)
        Exit Sub
        Resume Next
    End Sub
    ''' <summary>
    ''' Enter or Escape moves focus to panFocus, which fires txtTBHV_Leave, where the value is
    ''' capped and the card compiled again. Digits and Backspace pass; any other key is rejected
    ''' with a message. The 999 cap itself is applied only on Leave.
    ''' </summary>
    Private Sub txtTBHV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVTB.KeyPress, txtHTB.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Or KeyAscii = 27 Then
            e.KeyChar = Chr(0)
            panFocus.Focus()
        ElseIf ((KeyAscii > 47) And (KeyAscii < 58)) Or KeyAscii = 8 Or KeyAscii = 13 Then
        Else
            RC = MsgBox("Only Digits are accepted in this field.  (Maximum value: 999)", , GameName)
            e.KeyChar = Chr(0)
        End If
    End Sub


    ''' <summary>
    ''' Selecting the whole text lets a new number replace the old one instead of being added to it.
    ''' </summary>
    Private Sub txtHTB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHTB.Click
        txtHTB.SelectAll()
    End Sub

    Private Sub txtVTB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVTB.Click
        txtVTB.SelectAll()
    End Sub
    ''' <summary>
    ''' A left click prints straight away, and any other button prints with a preview. Learning tip
    ''' 13 is prepared only while LearnFlag(13) is not set.
    ''' </summary>
    Private Sub labPrinter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labPrinter.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PrintSheet(False)
        Else
            PrintSheet(True)
        End If
        If Setting.LearnFlag(13) = False Then
            DidYou.PrepMe(13, False, False, False)
        End If
    End Sub
    Private Sub labTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labTeam.Click
        frmLineUp.ShowDialog()
        ' The grid is reloaded only when the lineup dialog reports a change. LoadingLG is held
        ' during the reload so grid-driven handlers ignore it.
        If frmLineUp.Changed Then LoadingLG = True : LoadDGH() : LoadingLG = False
    End Sub

    Private Sub labSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labSS1.Click, LabSS2.Click, lab1Sport.Click, lab2Sport.Click
        If Not EditAllowed Then Exit Sub
        ' The rating box lies over its label and opens on the rating shown, index 0 being the
        ' blank "______".
        Dim CB As ComboBox = If(sender Is labSS1 OrElse sender Is lab1Sport, CBSS1, CBSS2)
        ' Each rating box is paired with one label, which holds the shown value.
        Dim LB As Label = If(CB Is CBSS1, labSS1, LabSS2)
        ' SkipCode is set around the index change so CBSS_SelectedIndexChanged does not treat it
        ' as a user pick. Val("3") opens on index 3, and Val("______") gives 0.
        SkipCode = True : CB.SelectedIndex = Val(LB.Text) : SkipCode = False
        CB.Visible = True
        CB.BringToFront()
        CB.Focus()
        ' The list opens at once, so one more click picks a rating.
        CB.DroppedDown = True
    End Sub

    Private Sub CBSS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBSS1.SelectedIndexChanged, CBSS2.SelectedIndexChanged
        If LoadingLG Or SkipCode Then Exit Sub
        Dim CB As ComboBox = sender
        Dim LB As Label = If(CB Is CBSS1, labSS1, LabSS2)
        ' The pick maps back to label text: index 0, or -1 with nothing chosen, shows "______",
        ' and index 4 shows "4". The box is then hidden and the card compiled again.
        LB.Text = IIf(CB.SelectedIndex < 1, "______", CStr(CB.SelectedIndex))
        CB.Visible = False
        LoadCardVariable()
        CompileALL()
    End Sub

    Private Sub CBSS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBSS1.LostFocus, CBSS2.LostFocus
        ' A box that loses focus without a pick is just hidden, and its label keeps the old value.
        CType(sender, ComboBox).Visible = False
    End Sub

    Private Sub DGH_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGH.MouseDown
        On Error GoTo ErrHandler
        Dim info As DataGridView.HitTestInfo = DGH.HitTest(e.X, e.Y)
        Dim k, f As Short
        ' A score still open in the cell editor is written back before anything else.
        RegisterAction()
        ' The red number header of a card that cannot be edited tells why.
        If info.RowIndex = -1 And info.ColumnIndex = ColHVNumber And Not EditAllowed Then IsPreviousCompleted(True)
        ' Clicks on headers or outside the cells stop here, after the header check above.
        If info.RowIndex < 0 Or info.ColumnIndex < 0 Then Exit Sub
        ' PR and PC keep the origin that DGH_DragDrop reads.
        PR = info.RowIndex
        PC = info.ColumnIndex
        ' LegalDrag(PR) of 0 marks a row that takes no edits or drags. Below, a value of 1 is read
        ' as the home side.
        If Not EditAllowed Or LegalDrag(PR) = 0 Then Exit Sub
        ' Rows with no member, or marked FORFEIT, take no points, forfeits or drags.
        If DGH(ColHVTeam, PR).Value.ToString = "" Or DGH(ColHVTeam, PR).Value.ToString = "FORFEIT" Then Exit Sub
        For k = 1 To TourRR.TRRMatchPerRnd(1)
            If PC = ColPoints(k) Then
                ' Points are entered only where the player meets an opponent, as the arrow keys
                ' do in txtLocation_KeyDown.
                If DGH(PC - VStoPointsOffset, PR).Value.ToString = "" Or DGH(PC - VStoPointsOffset, PR).Style.ForeColor = Color.DimGray Then Exit Sub
                ' A points cell goes to TakeAction with its row and column.
                TakeAction(PR, PC)
                Exit Sub
            End If
            For f = 1 To 4
                ' Each match has four ColExploit columns. The column's number f goes to TakeAction
                ' with the True flag.
                If PC = ColExploit(k, f) Then TakeAction(PR, PC, True, f) : Exit Sub
            Next f
            ' The VS column and the team column both start a member drag.
            If PC = ColVS(k) Then GoTo DragIt
        Next k
        If PC = ColHVTeam Then GoTo DragIt
        ' A forfeit is allowed only on a row at or above the last starter row of the member's
        ' side: RowH(TeamNum) when LegalDrag is 1, otherwise RowV(TeamNum). Substitute rows below
        ' it are ignored.
        If PC = ColForfeit And PR <= IIf(LegalDrag(PR) = 1, RowH(TeamNum), RowV(TeamNum)) Then
            ' Only a starter forfeits. LogForfeit then marks the games against the member.
            If DGH(PC, PR).Style.BackColor = ForfeitCol Then
                DGH(PC, PR).Style.BackColor = Color.White
                DGH(PC, PR).Style.ForeColor = Color.DarkGray
            Else
                DGH(PC, PR).Style.BackColor = ForfeitCol
                DGH(PC, PR).Style.ForeColor = Color.Black
            End If
            LogForfeit()
            LoadCardVariable()
            CompileALL()
        End If
        Exit Sub
DragIt:
        ' Nothing is dragged from an empty cell. DD, DID and DAV keep the value, ID and average
        ' for the drop handler, and the drag is a Move.
        If DGH(PC, PR).Value.ToString = "" Then Exit Sub
        DD = DGH(PC, PR).Value
        DID = DGH(ColHVID, PR).Value
        DAV = DGH(ColHVAVG, PR).Value
        DGH.DoDragDrop(DD, DragDropEffects.Move)
        Exit Sub
ErrHandler:
        ' The error is reported and the handler goes on with the next statement.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub DGH_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGH.SelectionChanged
        ' Every selection is cleared at once, so grid cells never show a highlight.
        DGH.ClearSelection()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The message of TellPeople stays up for one interval.
        Timer1.Enabled = False
        TellPeople("")
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The error icon flashes ten times and then stays shown.
        Timer2Flash += 1
        LabRTTLH(6).Visible = Not LabRTTLH(6).Visible
        If Timer2Flash >= 10 Then
            Timer2.Stop()
            LabRTTLH(6).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' On a card that cannot be edited, the click is undone with SkipCode set, so the
    ''' CheckedChanged event this raises again exits at once. sender is late-bound under Option
    ''' Strict Off.
    ''' </summary>
    Private Sub chkPaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHomePaid.CheckedChanged, chkVisiPaid.CheckedChanged
        If LoadingLG Or SkipCode Then Exit Sub
        If Not EditAllowed Then
            SkipCode = True : sender.Checked = Not sender.Checked : SkipCode = False
            Exit Sub
        End If
        LoadCardVariable()
        CompileALL()
    End Sub

    Private Sub chkRosterConfirmed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRosterConfirmed.CheckedChanged
        If LoadingLG Or SkipCode Then Exit Sub
        If Not EditAllowed Then
            ' Same undo rule as the paid boxes: the box goes back to its state and the event this
            ' raises is skipped.
            SkipCode = True : chkRosterConfirmed.Checked = Not chkRosterConfirmed.Checked : SkipCode = False
            Exit Sub
        End If
        ' 888 is a lineup confirmed by hand. Unconfirmed, CompileALL freezes it again (999) as
        ' soon as the card holds a game played.
        If chkRosterConfirmed.Checked Then
            RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = 888
            FreezeTeam(True, True)
        Else
            ' -1 marks the card unconfirmed, and FreezeTeam(False) lets the lineup follow the
            ' database again.
            RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = -1
            FreezeTeam(False)
        End If
        LoadCardVariable()
        CompileALL()
        ' The caption and colour are set after the compile. Tour.Tteam adds "TEAM " to the
        ' caption.
        If chkRosterConfirmed.Checked Then
            chkRosterConfirmed.Text = IIf(Tour.Tteam, "TEAM ", "") & "LINEUP CONFIRMED"
            chkRosterConfirmed.BackColor = Color.DodgerBlue
        Else
            chkRosterConfirmed.Text = IIf(Tour.Tteam, "TEAM ", "") & "LINEUP UNCONFIRMED"
            chkRosterConfirmed.BackColor = Color.DarkOrange
        End If
    End Sub

    Private Sub labCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labCall.Click
        ' FromMNUcall is set only for the length of the DoCallNEW call and cleared right after.
        FromMNUcall = True
        Pool.DoCallNEW(CardData.Alias1, CardData.Alias2, -1, Pool.HornTime, 0, False, False)
        FromMNUcall = False
    End Sub

    Private Sub panAssociation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAssociation.Click
        ' The panel shows the logo of the association edition in use (Tag "CCS"); the regular edition ("BUD") shows none.
        If panAssociation.Tag = "CCS" Then RC = MsgBox("CCS Member Limited Edition", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub labData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labData1.Click, labData2.Click
        ' The "Rolodex" icon of a team header opens the team's database record, where its lineup
        ' is changed. An unconfirmed card is then built again from it.
        Dim TheLine As Short = IIf(sender Is labData1, CardDataRR.Line1, CardDataRR.Line2)
        ' The record is searched by alias with the trimmed team name. If no row comes back, a
        ' message is shown and the dialog is not opened.
        SQLbase.radAlias.Checked = True
        SQLbase.TextBoxName.Text = Trim(Tour.TPlayName(TheLine))
        SQLbase.SearchData()
        If SQLbase.SDGV.RowCount = 0 Then
            RC = MsgBox("Not able to retrieve " & Trim(Tour.TPlayName(TheLine)) & " record.", , GameName)
            Exit Sub
        End If
        SQLbase.ShowDialog()
        ' A confirmed card stays frozen: it is rebuilt only when it can be edited and its lineup
        ' is not confirmed.
        If EditAllowed And Not chkRosterConfirmed.Checked Then LoadingLG = True : LoadDGH() : LoadingLG = False
    End Sub

    Private Sub labFlakeInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labFlakeInfo.Click
        ' Help text only; nothing on the card is changed.
        RC = MsgBox("Drag & drop members to fine-tune lineup, then check the ""LINEUP SECTION"" to confirm it.  Scorecards with the ""LINE-UP SECTION"" at status ""CONFIRMED"" are frozen in time, and not affected by any database updates." & vbCrLf & vbCrLf &
            "Editing a scorecard from Round #2 on confirms its ""LINEUP SECTION"" and will remove the Late-Entry option for the Round-Robin.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub txtTBHV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHTB.Leave, txtVTB.Leave
        If LoadingLG Then Exit Sub
        ' Val reads leading digits, so "1200" becomes "999", and an empty box counts as 0 and is
        ' left as it is.
        If Val(sender.Text) > 999 Then sender.Text = "999"
        LoadCardVariable()
        CompileALL()
    End Sub

    Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocation.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter and Escape are registered by txtLocation_KeyDown. Only digits and Backspace reach
        ' the box.
        If KeyAscii = 13 Or KeyAscii = 27 Or Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 8) Then e.Handled = True
    End Sub

    Private Sub txtMgrCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMgrCom.Click
        ' An editable card returns at once. A read-only card shows a notice and moves focus away
        ' from the box.
        If EditAllowed Then Exit Sub
        RC = MsgBox("The card can be viewed only, edit disabled.", , GameName)
        panFocus.Focus()
    End Sub

    Private Sub txtMgrCom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMgrCom.KeyPress
        ' On a read-only card every key is swallowed. Enter or Escape ends editing by moving focus
        ' away, which fires txtMgrCom_LostFocus and saves the text.
        If Not EditAllowed Then e.Handled = True : Exit Sub
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 27 Then
            e.Handled = True
            panFocus.Focus()
        End If
    End Sub

    Private Sub txtMgrCom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMgrCom.LostFocus
        If LoadingLG Or Not EditAllowed Then Exit Sub
        ' GameComment keeps the comment in its first 125 characters, padded with spaces, and keeps
        ' everything from character 126 on. "Late start" is stored as those 10 characters, then
        ' 115 spaces, then the old tail. Only LoadCardVariable follows; no compile is needed.
        Tour.GameComment(RoundMatchNUmber) = Trim(txtMgrCom.Text).PadRight(125, " "c) & Mid(Tour.GameComment(RoundMatchNUmber), 126)
        LoadCardVariable()
    End Sub

    Private Sub txtMgrCom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMgrCom.TextChanged
        ' The counter counts the trimmed text, the same text the save pass pads to 125.
        lblChar.Text = "(" & Len(Trim(txtMgrCom.Text)) & "/125)"
    End Sub

End Class
