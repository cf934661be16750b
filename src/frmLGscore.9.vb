' Implements part of the league scorecard form, whose grid DGH holds home and visitor player rows
' with per-round points cells and feat cells that are switched on by painting them pink.
' TakeAction handles a click: it toggles a feat cell or opens a small text editor
' (panCell/txtLocation) over a points cell, and records the cell in
' LastActionColIndex/LastActionRowIndex. RegisterAction later writes the edited text back to that
' recorded cell, so it must follow a TakeAction that opened the editor. Both paths call CompileALL
' to recompute the card. SheetError scans the whole grid and returns a text list of rule
' violations, which LabError_click shows in a message box.
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the error list by walking every round and every player slot twice, first the home
    ''' rows (RowH) and then the visitor rows (RowV), appending one line per broken rule to ErrTxt;
    ''' an empty string means no problem was found.
    ''' </summary>
    Private Function SheetError() As String

        ' With Resume Next in the handler, a failing grid read is reported through ErrorNotice and
        ' the scan carries on at the next statement, so the caller still gets whatever messages
        ' were built.
        On Error GoTo ErrHandler


        Dim A As Short

        Dim I As Short
        Dim OppRow As Short
        Dim ErrMsg As String
        Dim J As Short
        Dim Cap5 As String
        Dim ErrTxt As String = ""
        Dim H As Short
        Dim K As Short
        Dim Cap52 As String
        Dim pE1 As Short
        Dim pE2 As Short
        Dim pP1 As Short
        Dim pP2 As Short


        ' Only the match count of round 1, TourRR.TRRMatchPerRnd(1), sets how many rounds are
        ' checked, and each round covers TeamNum + Substitutes player slots.
        For A = 1 To TourRR.TRRMatchPerRnd(1)
            For I = 1 To (TeamNum + Substitutes)
                ' A slot is checked only when its VS cell has text and that text is not greyed out
                ' in DimGray; empty or greyed slots produce no messages.
                If DGH.Item(ColVS(A), RowH(I)).Value <> "" And DGH.Item(ColVS(A), RowH(I)).Style.ForeColor <> Color.DimGray Then
                    ErrMsg = ", game # " & Trim(Str(I))
                    OppRow = ReturnOpponentRow(RowH(I), ColVS(A))
                    ' Names in the messages use at most the first 12 characters of the team
                    ' column, trimmed and passed through Pool.CapIt.
                    Cap5 = Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, RowH(I)).Value.ToString, 1, 12)))
                    Cap52 = Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, OppRow).Value.ToString, 1, 12)))

                    H = 0
                    pE1 = 0
                    pE2 = 0
                    ' Three counters come out of the four feat cells: H counts every pink cell,
                    ' pE2 counts pink cells among the first three only, and pE1 counts pink cells
                    ' while this player's points contain "F".
                    For K = 1 To 4  'MAX 6 EXPLOITS AVAILABLE PER ROUND (NOT EACH) BUT ONLY 1 CAN BE EXPLOITED, 4 MAX FOR EACH GAME
                        If DGH.Item(ColExploit(A, K), RowH(I)).Style.BackColor = Color.Pink And InStr(DGH.Item(ColPoints(A), RowH(I)).Value.ToString, "F") Then
                            pE1 = pE1 + 1
                        End If
                        If DGH.Item(ColExploit(A, K), RowH(I)).Style.BackColor = Color.Pink Then
                            H = H + 1
                            If K < 4 Then
                                pE2 = pE2 + 1
                            End If
                        End If
                    Next
                    ' Feat 1 (ERO) and feat 4 (NO-SHOT) must come in pairs: an ERO on this row
                    ' needs a NO-SHOT on the opponent's row in the same round, and a NO-SHOT here
                    ' needs an ERO there.
                    If DGH.Item(ColExploit(A, 1), RowH(I)).Style.BackColor = Color.Pink And DGH.Item(ColExploit(A, 4), OppRow).Style.BackColor <> Color.Pink Then
                        ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & "'s ERO has no corresponding NO-SHOT for " & Cap52 & " on round " & CStr(A) & ErrMsg & "."
                    End If
                    If DGH.Item(ColExploit(A, 4), RowH(I)).Style.BackColor = Color.Pink And DGH.Item(ColExploit(A, 1), OppRow).Style.BackColor <> Color.Pink Then
                        ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & "'s NO-SHOT has no corresponding ERO for " & Cap52 & " on round " & CStr(A) & ErrMsg & "."
                    End If
                    If pE1 > 0 Then
                        ErrTxt = ErrTxt & vbNewLine & "-Feat exist on a forfeited game in the HOME section in round " & CStr(A) & ErrMsg & "."
                    End If
                    If H > 1 Then
                        ErrTxt = ErrTxt & vbNewLine & "-Only 1 feat can be selected per game for " & Cap5 & " in round " & CStr(A) & ErrMsg & "."
                    End If
                    'checks score---------------------------------------------------------------------------------------------------------------------------------------------------*-*
                    If InStr(DGH.Item(ColPoints(A), RowH(I)).Value.ToString, "F") Or InStr(DGH.Item(ColPoints(A), OppRow).Value.ToString, "F") Then
                    Else
                        ' Reached only when neither score contains "F", so forfeited games skip
                        ' every score check; Val turns an empty or non-numeric cell into 0.
                        pP1 = Val(DGH.Item(ColPoints(A), RowH(I)).Value.ToString)
                        pP2 = Val(DGH.Item(ColPoints(A), OppRow).Value.ToString)
                        If DGH.Item(ColPoints(A), RowH(I)).Value.ToString <> "" And DGH.Item(ColPoints(A), OppRow).Value.ToString <> "" Then
                            ' Comparison binds tighter than And, so this is pE2 And (pP1 < 10);
                            ' since True is -1, the result is nonzero whenever at least one of
                            ' feats 1 to 3 is set and the player scored under 10.
                            If pE2 And pP1 < 10 Then
                                ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & " lost in round " & CStr(A) & ErrMsg & ".  No Feat should exist."
                            End If

                            ' An opponent score of 0 with no feat on this row is flagged; for
                            ' example 10 against 0 with all four feat cells white produces this
                            ' message.
                            If H = 0 And pP2 = 0 Then
                                ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & " must show a Feat in round " & CStr(A) & ErrMsg & ".  " & Cap52 & " scored a 0"
                            End If

                        End If
                        ' The score cap follows TourRR.TPointsSys1017Points, which is only tested
                        ' for 10 or 17; ElseIf means that when both scores are too high only this
                        ' player's is reported.
                        If TourRR.TPointsSys1017Points = 10 Then
                            If pP1 > 10 Then
                                ErrTxt = ErrTxt & vbNewLine & "-This is a 10-points scoring system, " & Cap5 & " cannot have a score of more than 10 on round " & CStr(A) & ErrMsg & "." & vbNewLine & vbNewLine & "Seldato automatically adds the points for special feats (ERO, FIRST, etc)."
                            ElseIf pP2 > 10 Then
                                ErrTxt = ErrTxt & vbNewLine & "-This is a 10-points scoring system, " & Cap52 & " cannot have a score of more than 10 on round " & CStr(A) & ErrMsg & "." & vbNewLine & vbNewLine & "Seldato automatically adds the points for special feats (ERO, FIRST, etc)."
                            End If
                        ElseIf TourRR.TPointsSys1017Points = 17 Then
                            If pP1 > 17 Then
                                ErrTxt = ErrTxt & vbNewLine & "-This is a 17-points scoring system, " & Cap5 & " cannot have a score of more than 17 on round " & CStr(A) & ErrMsg & "." & vbNewLine & vbNewLine & "Seldato automatically adds the points for special feats (ERO, FIRST, etc)."
                            ElseIf pP2 > 17 Then
                                ErrTxt = ErrTxt & vbNewLine & "-This is a 17-points scoring system, " & Cap52 & " cannot have a score of more than 17 on round " & CStr(A) & ErrMsg & "." & vbNewLine & vbNewLine & "Seldato automatically adds the points for special feats (ERO, FIRST, etc)."
                            End If
                        End If
                        ' A losing score may not be 8 or 9; for example 9 against 10 gives "cannot
                        ' exceed 7", and again only the first offending player is named.
                        If pP1 < 10 And pP1 > 7 Then
                            ErrTxt = ErrTxt & vbNewLine & "-If " & Cap5 & " lost round " & CStr(A) & ErrMsg & ", game points cannot exceed 7."

                        ElseIf pP2 < 10 And pP2 > 7 Then
                            ErrTxt = ErrTxt & vbNewLine & "-If " & Cap52 & " lost round " & CStr(A) & ErrMsg & ", game points cannot exceed 7."

                        End If


                        ' Totals are checked only when both scores are filled in: under 10 points
                        ' exactly one side must have 10, and under 17 points the two must sum to
                        ' 17 with one side at 10 or more, so 9 plus 8 sums to 17 but is still
                        ' flagged.
                        If DGH.Item(ColPoints(A), RowH(I)).Value.ToString <> "" And DGH.Item(ColPoints(A), OppRow).Value.ToString <> "" Then
                            If TourRR.TPointsSys1017Points = 10 Then
                                If pP1 < 10 And pP2 < 10 Then
                                    ErrTxt = ErrTxt & vbNewLine & "-Either " & Cap5 & " or " & Cap52 & " must have a score of 10 on round " & CStr(A) & ErrMsg & "."
                                ElseIf pP1 = 10 And pP2 = 10 Then
                                    ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & " and " & Cap52 & " cannot both have a score of 10 on round " & CStr(A) & ErrMsg & "."
                                End If
                            ElseIf TourRR.TPointsSys1017Points = 17 Then
                                If pP1 + pP2 <> 17 Then
                                    ErrTxt = ErrTxt & vbNewLine & "- " & Cap5 & " and " & Cap52 & "'s points must add up to 17 on round " & CStr(A) & ErrMsg & "."
                                ElseIf pP1 < 10 And pP2 < 10 Then
                                    ErrTxt = ErrTxt & vbNewLine & "-Either " & Cap5 & " or " & Cap52 & "'s points must show a minimum of 10 points on round " & CStr(A) & ErrMsg & "."
                                End If

                            End If
                        End If
                    End If
                End If
            Next
        Next
        'Visitor check
        For A = 1 To TourRR.TRRMatchPerRnd(1)
            For I = 1 To (TeamNum + Substitutes)
                ' The visitor pass repeats the same slot filter and feat checks for the RowV rows;
                ' cap, losing-score and total checks run only in the home pass, where both scores
                ' of a game are already read.
                If DGH.Item(ColVS(A), RowV(I)).Value <> "" And DGH.Item(ColVS(A), RowV(I)).Style.ForeColor <> Color.DimGray Then
                    ErrMsg = ", game # " & Trim(Str(I))
                    OppRow = ReturnOpponentRow(RowV(I), ColVS(A))

                    Cap5 = Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, RowV(I)).Value.ToString, 1, 12)))
                    Cap52 = Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, OppRow).Value.ToString, 1, 12)))
                    'checks score---------------------------------------------------------------------------------------------------------------------------------------------------*-*
                        ' In the visitor section pP2 is this player's own score and pP1 is the
                        ' opponent's, the reverse of the home section.
                        pP2 = Val(DGH.Item(ColPoints(A), RowV(I)).Value.ToString)
                        pP1 = Val(DGH.Item(ColPoints(A), OppRow).Value.ToString)

                        H = 0
                        pE1 = 0
                        pE2 = 0
                        For K = 1 To 4  'MAXIMUM OF 6 FEATS (NOT EXPLOITS) PER ROUND FROM HOME OR VISITORS, BUT ONLY 1 CAN BE EXPLOITED AND FOR EACH GAME, MAX 4 ALLOWED PER GAME
                            If DGH.Item(ColExploit(A, K), RowV(I)).Style.BackColor = Color.Pink And InStr(DGH.Item(ColPoints(A), RowV(I)).Value.ToString, "F") Then
                                pE1 = pE1 + 1
                            End If
                            If DGH.Item(ColExploit(A, K), RowV(I)).Style.BackColor = Color.Pink Then
                                H = H + 1
                                If K < 4 Then
                                    pE2 = pE2 + 1
                                End If
                            End If
                        Next
                        ' As in the home pass, these feat checks run before the forfeit test, so
                        ' they also apply to games whose points contain "F".
                        If DGH.Item(ColExploit(A, 1), RowV(I)).Style.BackColor = Color.Pink And DGH.Item(ColExploit(A, 4), OppRow).Style.BackColor <> Color.Pink Then
                            ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & "'s ERO has no corresponding NO-SHOT for " & Cap52 & " on round " & CStr(A) & ErrMsg & "."
                        End If
                        If DGH.Item(ColExploit(A, 4), RowV(I)).Style.BackColor = Color.Pink And DGH.Item(ColExploit(A, 1), OppRow).Style.BackColor <> Color.Pink Then
                            ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & "'s NO-SHOT has no corresponding ERO for " & Cap52 & " on round " & CStr(A) & ErrMsg & "."
                        End If
                        If pE1 > 0 Then
                            ErrTxt = ErrTxt & vbNewLine & "-Feat exist on a forfeited game in the VISITOR section in round " & CStr(A) & ErrMsg & "."
                        End If
                        If H > 1 Then
                            ErrTxt = ErrTxt & vbNewLine & "-Only 1 feat can be selected per game for " & Cap5 & " in round " & CStr(A) & ErrMsg & "."
                        End If
                    ' Because pP1 here is the opponent, the zero-score test uses pP1 and the
                    ' lost-with-feat test uses pP2, mirroring the home pass.
                    If InStr(DGH.Item(ColPoints(A), RowV(I)).Value.ToString, "F") Or InStr(DGH.Item(ColPoints(A), OppRow).Value.ToString, "F") Then
                    Else
                        If DGH.Item(ColPoints(A), RowV(I)).Value.ToString <> "" And DGH.Item(ColPoints(A), OppRow).Value.ToString <> "" Then

                            If H = 0 And pP1 = 0 Then
                                ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & " must show a Feat in round " & CStr(A) & ErrMsg & ".  " & Cap52 & " scored a 0"
                            End If
                            If pE2 And pP2 < 10 Then
                                ErrTxt = ErrTxt & vbNewLine & "-" & Cap5 & " lost in round " & CStr(A) & ErrMsg & ".  No Feat should exist."
                            End If

                        End If
                    End If
                End If
            Next
        Next

        ' Assigning to the function name sets the return value before leaving.
        SheetError = ErrTxt

        Exit Function
ErrHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Function

    Private Sub LabError_click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Prefixes the SheetError text with a heading and shows it with an OK button only; RC
        ' holds the button result.
        RC = MsgBox("Seldato noted the following error(s) in this scorecard;" & vbCrLf & SheetError(), MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub frmLGscore_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    Private Sub frmLGscore_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Keeps the form's current screen position in LGX and LGY after every move.
        LGX = Me.Location.X
        LGY = Me.Location.Y
    End Sub

    Private Sub labDual_Click(sender As Object, e As EventArgs) Handles labDual.Click
        ' Passes this form and three False flags to MoveToNextMonitor.
        MoveToNextMonitor(Me, False, False, False)

    End Sub
    ''' <summary>
    ''' PR and PC are the clicked grid row and column; IsFeat chooses between toggling a feat cell
    ''' and opening the points editor, and FeatType is not read in this method.
    ''' </summary>
    Private Sub TakeAction(PR As Short, PC As Short, Optional IsFeat As Boolean = False, Optional FeatType As Short = 0)

        On Error GoTo ErrHandler

        ' The wait cursor is shown and DoEvents lets it paint before the grid work; LastLine
        ' restores the default cursor on every path.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' RegisterAction later writes the edited value back to this row and column.
        LastActionColIndex = PC
        LastActionRowIndex = PR


        Dim CRR As Rectangle
        Dim CL As Short
        Dim CT As Short
        Dim CW As Short
        Dim CH As Short
        Dim SubRow As Short
        Dim SubRowTeam As String


        If IsFeat = True Then

            ' Feats can be toggled only on player rows: not one of the four header rows, with a
            ' non-empty team name that is not "FORFEIT"; any other click plays pop.wav instead.
            If PR <> RowHMheader And PR <> RowVMheader And PR <> RowHSUBheader And PR <> RowVSUBheader And DGH.Item(ColHVTeam, PR).Value.ToString <> "" And DGH.Item(ColHVTeam, PR).Value <> "FORFEIT" Then
                ' A pink cell is set back to white with DimGray text, which SheetError reads as
                ' "off"; other cells become pink with black text, which counts as "on".
                If DGH.Item(PC, PR).Style.BackColor = Color.Pink Then
                    DGH.Item(PC, PR).Style.BackColor = Color.White
                    DGH.Item(PC, PR).Style.ForeColor = Color.DimGray
                Else
                    DGH.Item(PC, PR).Style.BackColor = Color.Pink
                    DGH.Item(PC, PR).Style.ForeColor = Color.Black
                    ' Switching on a cell whose text is "E" also offers to set the matching "N" on
                    ' the opponent row, found from the column two to the left, and that partner
                    ' cell is three columns to the right; switching the E off leaves the partner
                    ' unchanged.
                    If DGH.Item(PC, PR).Value.ToString = "E" Then
                        SubRow = ReturnOpponentRow(PR, PC - 2)  'column for substitution!
                        If SubRow > 0 Then
                            If DGH.Item(PC + 3, SubRow).Style.BackColor <> Color.Pink Then     'column for substitution + 3!

                                If PTS1 = True Then
                                    RC = MsgBox("Seldato will enter a corresponding ""N"" on " & Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, SubRow).Value.ToString, 1, 12))) & "'s record for this game, OK?", vbOKCancel, GameName)
                                Else
                                    RC = MsgBox("Seldato will enter a corresponding ""N"" at " & Pool.CapIt(Trim(Mid(DGH.Item(ColHVTeam, SubRow).Value.ToString, 1, 12))) & " for this round, OK?", vbOKCancel, GameName)
                                End If

                                ' RC = 2 is Cancel, and the jump to LastLine skips setting the
                                ' partner cell, RefreshScrollingStatOnExit and CompileALL.
                                If RC = 2 Then GoTo LastLine
                                DGH.Item(PC + 3, SubRow).Style.BackColor = Color.Pink
                                DGH.Item(PC + 3, SubRow).Style.ForeColor = Color.Black

                            End If
                        End If
                    End If
                End If
                RefreshScrollingStatOnExit = True
            Else
                PlaySound("pop.wav", False)
            End If
            ' CompileALL runs after both a successful toggle and a rejected click.
            CompileALL()


        Else
            ' The editor panel is hidden first and then placed over the clicked cell's display
            ' rectangle, one pixel smaller than the cell, so a click on a non-points column just
            ' closes any open editor.
            CRR = DGH.GetCellDisplayRectangle(PC, PR, False)
            CL = CRR.Left
            CT = CRR.Top
            CW = DGH.Columns(PC).Width
            CH = DGH.Rows(PR).Height
            panCell.Visible = False
            ' Only the points columns of rounds 1 to 5 open the editor.
            Select Case PC

                Case ColPoints(1), ColPoints(2), ColPoints(3), ColPoints(4), ColPoints(5)
                    panCell.Top = CT
                    panCell.Left = CL
                    panCell.Width = CW - 1
                    panCell.Height = CH - 1
                    txtLocation.Left = 3
                    txtLocation.Top = 1
                    txtLocation.Width = panCell.Width - 3
                    txtLocation.Height = panCell.Height - 1
                    ND1.Visible = False
                    txtLocation.Visible = True
                    TxtLocationHasBeenOpen = True
                    ' The editor starts with the cell's current value, and TxtLocationHasBeenOpen
                    ' records that it was opened.
                    txtLocation.Text = DGH.Item(PC, PR).Value
                    panCell.Visible = True
                    txtLocation.Focus()
            End Select
        End If
LastLine:
        Cursor = Cursors.Default
        Application.DoEvents()

        Exit Sub

ErrHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub


    ''' <summary>
    ''' Commits the text typed into txtLocation to the cell stored by TakeAction, then refreshes the
    ''' card.
    ''' </summary>
    Private Sub RegisterAction()

        On Error GoTo ErrHandler

        ' A row index of -1 means no cell has been chosen yet, so there is nothing to write.
        If LastActionRowIndex = -1 Then Exit Sub

        If panCell.Visible = True Then
            If txtLocation.Visible = True Then
                ' Leading zeros are removed only when the trimmed text has more than one
                ' character, so "007" becomes "7" and a lone "0" is kept.
                If Len(Trim(txtLocation.Text)) > 1 Then
                    txtLocation.Text = txtLocation.Text.TrimStart(CChar("0"))
                End If

                ' Values above 9999 are clamped to 9999 after the user is told.
                If Val(txtLocation.Text) > 9999 Then
                    RC = MsgBox("Maximum value: 9999.  Adjustment will follow...", vbOKOnly, GameName)
                    txtLocation.Text = "9999"
                End If
                ' A cell coloured ForfeitCol gets its numeric value plus "F", for example "7"
                ' becomes "7F"; SheetError treats that "F" as a forfeit and skips the score checks
                ' for the game.
                If DGH.Item(LastActionColIndex, LastActionRowIndex).Style.BackColor = ForfeitCol Then    'FORFEIT
                    DGH.Item(LastActionColIndex, LastActionRowIndex).Value = CStr(Val(Trim(txtLocation.Text))) & "F"
                Else
                    DGH.Item(LastActionColIndex, LastActionRowIndex).Value = txtLocation.Text
                End If
                txtLocation.Visible = False
                panCell.Visible = False
                Application.DoEvents()

                ' LoadCardVariable runs before CompileALL, and TxtLocKeyDown is True only while
                ' CompileALL runs for this edit.
                LoadCardVariable()

                TxtLocKeyDown = True
                CompileALL()
                TxtLocKeyDown = False


            End If

        End If
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub
End Class
