' Builds the handicap views of the race form from a shared 10×10 array of text cells, HT, and its
' row labels, PYT. The Show procedures set which HT cells are white or gray for each handicap
' layout. LoadNAPA reads the white upper-triangle cells of HT into the DGH grid as labelled rows,
' and collects validation messages in NAPAerror, which labError shows. HandToHTML writes the same
' HT array out as an HTML table and opens it. SetTourData copies one round's stored race and
' handicap settings from TourRR into Tour, mirroring the packed triangle into a symmetric matrix.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.File
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DGH from the HT cells: a header row for each group of cells that share a score
    ''' threshold, then one row per cell giving its score range, skill range, race and spot.
    ''' </summary>
    Private Sub LoadNAPA()
        On Error GoTo errTrap

        'CLEAR THE PANEL CONTAINING THE ROWS AND COLUMNS
        With DGH
            ' Columns and rows are cleared first so that a second call does not add four more
            ' columns to the old ones.
            .Rows.Clear()
            .Columns.Clear()
            .Refresh()
        End With
        ' Messages from an earlier load are dropped, so labError reflects only this pass.
        NAPAerror = ""
        labError.Visible = False
        With DGH
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The row template applies only to rows added after this point, so it must be set
            ' before any Rows.Add call.
            Dim RowSize As Short = 15
            With .RowTemplate
                .DefaultCellStyle.BackColor = Color.White
                .DefaultCellStyle.ForeColor = Color.Black
                .MinimumHeight = RowSize
                .Height = RowSize
            End With

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            Dim i As Short, j As Short
            Dim NumColsEvents As Short
            Dim S As String
            Dim EventCol As Short = 0
            ' Each Add uses the running EventCol as its name, and the index is kept in a named
            ' local, so later code refers to columns by role (score, percent, race, description)
            ' and not by number.
            .Columns.Add(EventCol, "")
            Dim LcolScore As Short = EventCol
            EventCol += 1
            .Columns.Add(EventCol, "")
            Dim LcolPercent As Short = EventCol
            EventCol += 1
            .Columns.Add(EventCol, "")
            Dim LcolRace As Short = EventCol
            EventCol += 1
            .Columns.Add(EventCol, "")
            Dim LcolRaceDesc As Short = EventCol
            EventCol += 1

            With .Columns(LcolScore)
                .HeaderCell.Style.ForeColor = Color.Brown
                .HeaderCell.Style.Font = FontA8B
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft   ' Justify in drop down
                .HeaderCell.Value = RaceDesc(14)
            End With
            With .Columns(LcolRaceDesc)
                .HeaderCell.Style.ForeColor = Color.Gray
                .HeaderCell.Style.Font = FontSM6
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The trademark note goes into the description header only when the title in
                ' RaceDesc(14) contains the tested substring.
                If InStr(RaceDesc(14), "NAPA") Then
                    .HeaderCell.Value = "NAPA™ trade mark of ""North American Poolshooters Association"""
                End If
            End With

            .Columns(LcolScore).Width = 150
            ' Places labError inside the score column's header, flush with its right edge, 1 pixel
            ' in.
            labError.Left = .Columns(LcolScore).Width - labError.Width - 1
            labError.Top = 4
            .Columns(LcolPercent).Width = 150
            .Columns(LcolRace).Width = 150
            .Columns(LcolRaceDesc).Width = 150

            ' Sorting is disabled because the row order carries meaning: header, data and blank
            ' separator rows must stay in sequence.
            For Each C As DataGridViewColumn In .Columns
                C.SortMode = DataGridViewColumnSortMode.NotSortable
            Next C

            Dim NumRows = 0
            ' "ZZ" is a sentinel that can never equal a three-character score field, so the first
            ' cell always starts a group and no blank row is put before it.
            Dim HPercent As String = "ZZ"
            Dim LowScore As Short = 0
            Dim LowPercent As Short = 0
            For i = 1 To 10
                ' Walks only the upper triangle (j ≥ i), 55 cells, row by row. The first cell with
                ' fewer than 8 characters jumps to ShowErrors and ends both loops, so any cells
                ' after it are not shown.
                For j = i To 10
                    'Note the NO SLASH check has already been done in the validation check, but it's helpful to re-check here
                    'as it catches and ignores the code for an empty slider
                    If Len(Trim(HT(i, j).Text)) < 8 Then GoTo ShowErrors
                    'DIvide HT line up and add header once
                    If HPercent <> Trim(Mid$(HT(i, j).Text, 1, 3)) Then
                        ' A blank separator row is added between groups, but only once a previous
                        ' group exists.
                        If HPercent <> "ZZ" Then
                            .Rows.Add()
                            Dim BlankRow As Short = .Rows.Count - 1
                            'Puts in the bare rows for the advantage display screen
                            .Rows(BlankRow).Cells(LcolScore).Value = ""
                            .Rows(BlankRow).Cells(LcolPercent).Value = ""
                            .Rows(BlankRow).Cells(LcolRace).Value = ""
                            .Rows(BlankRow).Cells(LcolRaceDesc).Value = ""
                        End If
                        'Puts in the bare rows for the advantage display screen
                        HPercent = Trim(Mid$(HT(i, j).Text, 1, 3))
                        ' The header row is added whenever the first three characters change, so
                        ' cells with equal score thresholds share one header.
                        .Rows.Add()
                        Dim B As Short = .Rows.Count - 1
                        For k As Short = 0 To 4
                            'Put in the header
                            .Rows(B).Cells(LcolScore).Value = "STRONGER PLAYER"
                            .Rows(B).Cells(LcolPercent).Value = "SKILL DIFFERENCE"
                            .Rows(B).Cells(LcolRace).Value = "RACE"
                            .Rows(B).Cells(LcolRaceDesc).Value = "EQUIVALENT"
                            For l As Short = 0 To 3
                                ' Only indexes 0 to 3 are coloured, which matches the four columns
                                ' created above.
                                .Item(l, B).Style.BackColor = Color.Orange
                            Next l
                        Next k

                    End If 'If HPercent <> Trim(Mid$(HT(i, j).text, 1, 3))

                    .Rows.Add()
                    Dim A As Short = .Rows.Count - 1

                    .Item(LcolScore, A).Style.BackColor = Color.LightGray
                    'Put a nice lable in the Score column
                    If Val(Trim(Mid$(HT(i, j).Text, 1, 3))) = 0 Then
                        ' A zero threshold means "above the last threshold seen". For example,
                        ' cells with thresholds 5, 10 and 0 give "Less or Equal to 5", "Less or
                        ' Equal to 10" and "Greater than 10". LowScore is not reset between
                        ' groups.
                        .Rows(A).Cells(LcolScore).Value = "Greater than " & LowScore
                    Else
                        .Rows(A).Cells(LcolScore).Value = "Less or Equal to " &
                        Val(Mid$(HT(i, j).Text, 1, 3))
                        LowScore = Val(Mid$(HT(i, j).Text, 1, 3))
                    End If

                    ' Put a nice lable in the skill difference field
                    If Val(Trim(Mid$(HT(i, j).Text, 4, 3))) = 0 Then
                        ' The skill-difference field in characters 4 to 6 uses the same
                        ' zero-means-above rule, with LowPercent.
                        .Rows(A).Cells(LcolPercent).Value = "Greater than " & LowPercent
                    Else
                        .Rows(A).Cells(LcolPercent).Value = "Less or Equal to " &
                        Val(Mid$(HT(i, j).Text, 4, 3))
                        LowPercent = Val(Mid$(HT(i, j).Text, 4, 3))
                    End If

                    ' the race: NOTE: if the race is less than the spot, it's an error assumed to be "Player Choice")
                    S = Mid$(HT(i, j).Text, 7)
                    ' From character 7 on, the text reads spot/race. For example, "  5 10 2/7"
                    ' gives score 5, percent 10, spot 2 and race 7. If there is no slash, the
                    ' length passed to Mid$ is -1 and the error path records "Bad Structure".
                    NumColsEvents = Val(Mid$(S, InStr(S, "/") + 1))
                    Dim RaceSpot As Short = Val(Mid$(S, 1, InStr(S, "/") - 1))

                    ' The race is clamped to the range 1 to 99, and the spot is capped at 99. The
                    ' InStr test adds each message to NAPAerror only once, however many cells
                    ' fail.
                    If NumColsEvents > 99 Then
                        If InStr(NAPAerror, "Maximum Race (99) Exceeded") = 0 Then
                            NAPAerror &= "Maximum Race (99) Exceeded" & vbCrLf
                        End If
                        NumColsEvents = 99
                    End If
                    If NumColsEvents < 1 Then
                        If InStr(NAPAerror, "Minimum Race of 1") = 0 Then
                            NAPAerror &= "Minimum Race of 1" & vbCrLf
                        End If
                        NumColsEvents = 1
                    End If

                    If RaceSpot > 99 Then
                        If InStr(NAPAerror, "Maximum Spot Exceeded") = 0 Then
                            NAPAerror &= "Maximum Spot Exceeded" & vbCrLf
                        End If
                        RaceSpot = 99
                    End If
                    ' Unlike the range checks, these spot checks only record the problem; the
                    ' values are shown unchanged.
                    If RaceSpot = NumColsEvents Then
                        If InStr(NAPAerror, "Spot equals Race") = 0 Then
                            NAPAerror &= "Spot equals Race" & vbCrLf
                        End If
                    End If
                    If RaceSpot > NumColsEvents Then
                        If InStr(NAPAerror, "Spot Higher than Race") = 0 Then
                            NAPAerror &= "Spot Higher than Race" & vbCrLf
                        End If
                    End If
                    If RaceSpot < 0 Then
                        If InStr(NAPAerror, "Spot cannot be negative") = 0 Then
                            NAPAerror &= "Spot cannot be negative" & vbCrLf
                        End If
                    End If

                    ' The race column shows race/(race − spot). For the example above this is
                    ' "7/5", and the description reads "Race to 7 / Spot of 2".
                    .Rows(A).Cells(LcolRace).Value = NumColsEvents & "/" & NumColsEvents - RaceSpot
                    .Rows(A).Cells(LcolRaceDesc).Value = "Race to " &
                    NumColsEvents & " / " &
                    IIf(RaceSpot > 0, "Spot of " & RaceSpot, "No Spot")

                    NumRows += 1
                Next j
            Next i
        End With

ShowErrors:
        ' The label is shown only when at least one message was collected, including after an
        ' early jump out of the loops.
        If NAPAerror <> "" Then labError.Visible = True

        Exit Sub
' Each runtime error is reported, "Bad Structure" is added once, and Resume Next continues with
' the statement after the one that failed.
errTrap:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        If InStr(NAPAerror, "Bad Structure") = 0 Then
            NAPAerror &= "Bad Structure" & vbCrLf
        End If
        Resume Next
    End Sub

    Private Sub DGH_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DGH.SelectionChanged
        ' **************************************************************************
        ' DESCRIPTION:
        '       Turns off the highlighting (blue) imposed by the data grid when
        '       selecting a single cell.
        ' **************************************************************************
        DGH.ClearSelection()
    End Sub

    ''' <summary>
    ''' Hides the row labels, then clears and grays columns 2 to 10, leaving column 1 as the only
    ''' white column. The text in column 1 is kept.
    ''' </summary>
    Private Sub ShowScore()
        Dim i, j As Short

        For i = 1 To 10
            PYT(i).Visible = False
        Next i

        For i = 1 To 10
            For j = 2 To 10
                HT(i, j).BackColor = Color.Gray
                HT(i, j).Text = ""
            Next j
        Next i

        ' Every row's first cell turns white, including rows whose other cells were just grayed.
        For j = 1 To 10
            HT(j, 1).BackColor = Color.White
        Next j

    End Sub

    ''' <summary>
    ''' Resets the layout to all 100 cells visible, empty and gray, with the row labels shown.
    ''' </summary>
    Private Sub ShowNone()
        Dim i, j As Short
        For i = 1 To 10
            PYT(i).Visible = True
        Next i

        For i = 1 To 10
            For j = 1 To 10
                HT(i, j).Text = ""
                HT(i, j).BackColor = Color.Gray
                HT(i, j).Visible = True
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Starts from the same cleared all-gray state as ShowNone, then whitens the cells that
    ''' LoadNAPA and SetTourData use.
    ''' </summary>
    Private Sub ShowCustom()
        Dim i, j As Short

        For i = 1 To 10
            PYT(i).Visible = True
        Next i

        For i = 1 To 10
            For j = 1 To 10
                HT(i, j).Text = ""
                HT(i, j).BackColor = Color.Gray
                HT(i, j).Visible = True
            Next j
        Next i

        ' The white cells are the upper triangle including the diagonal (j ≥ i), 55 cells in all.
        For i = 1 To 10
            For j = i To 10
                HT(i, j).BackColor = Color.White
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Colours cells without clearing their text, unlike ShowNone and ShowCustom.
    ''' </summary>
    Private Sub ShowAPA()
        Dim i, j As Short

        For i = 1 To 10
            PYT(i).Visible = True
        Next i

        For i = 1 To 10
            For j = 1 To 10
                ' Only the 6×6 block of rows and columns 2 to 7 stays white; every cell outside it
                ' is gray.
                If j < 2 Or j > 7 Or i < 2 Or i > 7 Then
                    HT(i, j).BackColor = Color.Gray
                Else
                    HT(i, j).BackColor = Color.White
                End If
                HT(i, j).Visible = True
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Writes HT as an 11-column HTML table: one column of row numbers plus 10 data columns, under
    ''' a title row. It then opens the file.
    ''' </summary>
    Private Sub HandToHTML()
        On Error GoTo errTrap

        Dim i, j As Short
        Const Blank As String = "&nbsp"

        Dim FH As StreamWriter
        Dim HTML As String = ""
        Dim addon As String = ""
        Dim FileName As String

        FileName = "handi.html"

        ' CreateText replaces any earlier handi.html at this path, which is why the message asks
        ' the user to save a copy under another name.
        FH = File.CreateText(GamePath & HTMLPath & FileName)

        RC = MsgBox("This report will output as " & FileName &
        vbCrLf & vbCrLf & "Select ""File""-""Save as"" to save permanently with a meaningful name)", vbOKOnly, GameName)

        ' *** OUTPUT THE HEADER ***
        HTML = "<HTML>" & "<HEAD></HEAD>" & "<BODY>"
        FH.WriteLine(HTML)

        HTML = ""
        HTML = "<TABLE BORDER=1 FONTSIZE=-1 BGCOLOR=#ffffff CELLPADDING=2>"
        FH.WriteLine(HTML)

        HTML = ""
        HTML = "<TR>"
        HTML &= "<TD align='center' colspan='11' bgcolor='#FFFFFF'><font size='3'>"
        Dim r As String
        ' Adds the race-specific setting to the title for selections 1 and 4; other selections use
        ' the combo text alone.
        Select Case cmbRace.SelectedIndex
            Case 1
                addon = " / Minimum Race: " & numDown1.Text
            Case 4
                ' TB1.Value is shown one higher, so a value of 4 prints as "5/10".
                addon = " / Race to: " & NumericUpDown1.Text & " - Slider: " & TB1.Value + 1 & "/10"
        End Select
        HTML &= cmbRace.Text & addon
        HTML &= "</FONT></TD>"
        HTML &= "</TR>"
        FH.WriteLine(HTML)

        HTML = ""
        HTML = "<TR>"
        'GREEN - A QUESTIONABLE COLOR 
        HTML &= "<TD align='center' bgcolor='#008000'>" & "<font size='3'>" & Blank & "</FONT></TD>"
        ' The numbered header row also starts with a blank corner cell, so that its 11 cells line
        ' up with the data rows.
        For j = 1 To 10
            'GREEN - A QUESTIONABLE COLOR
            HTML &= "<TD align='center' bgcolor='#008000'>" & "<font size='3'>" & j & "</FONT></TD>"
        Next j
        HTML &= "</TR>"
        FH.WriteLine(HTML)

        HTML = ""

        For i = 1 To 10
            HTML = "<TR>"
            ' Put the row number in
            HTML &= "<TD align='center' bgcolor='#008000'>" & "<font size='3'>" & i & "</FONT></TD>"
            For j = 1 To 10
                ' Each cell is white when its on-screen cell is white and silver otherwise,
                ' copying the layout chosen by the Show procedures.
                r = IIf(HT(i, j).BackColor = Color.White, "#FFFFFF", "#C0C0C0")
                ' Empty cells get a non-breaking space so the table cell still renders with its
                ' border and colour.
                HTML &= "<TD align='center' bgcolor='" & r & "'>" &
                "<font size='3'>" & "&nbsp&nbsp&nbsp&nbsp" &
                IIf(Trim(HT(i, j).Text) = "", Blank, Trim(HT(i, j).Text)) & "&nbsp&nbsp&nbsp&nbsp" &
                "</FONT></TD>"
            Next j
            HTML &= "</TR>"
            FH.WriteLine(HTML)
            HTML = ""
        Next i

        ' *** FINISH OFF THE DOCUMENT ***
        HTML = "</TABLE>"
        HTML &= "</BODY></HTML>"
        FH.WriteLine(HTML)
        ' The writer is closed before the file is opened, so all the text is flushed to disk
        ' first.
        FH.Close()

        ' *** DISPLAY IN BROWSER ***
        RunShellExecute("open", GamePath & HTMLPath & FileName, 0, 0, 1)

        Exit Sub
errTrap:
        ' If an error occurs, it is reported under a fixed name, and the procedure ends without
        ' opening the browser.
        ErrorNotice(Err.Number, "HandiToHtml")
    End Sub
    ''' <summary>
    ''' TheRound is untyped and is converted to Short when assigned to TR, and TR indexes every
    ''' per-round array in TourRR.
    ''' </summary>
    Private Sub SetTourData(TheRound)
        Dim TR As Short
        TR = TheRound

        Dim q As Short = 1

        PassRace = TourRR.RoundRace(TR)
        Tour.TPassTable = TourRR.TPassTable(TR)

        Tour.TPassTune1 = TourRR.TPassTune1(TR)
        Tour.TPassMinRace1 = TourRR.TPassMinRace1(TR)
        Tour.TcalcRando = TourRR.TRoundSkillinUse(TR)
        ' A table-15 round whose level slot (index 3) still holds 0 is treated as created by the
        ' older format, and only when the flag tested first is also set.
        If ShaylaFR And Tour.TPassTable = 15 _
        And TourRR.TPointsSysSPAREpointsValue(TR, 3) = 0 _
        Then
            RC = MsgBox("This tournament was created with an earlier version.  The current version sets the Fairmatch races automatically, and requires the specification of the Fairmatch level (HOT, MEDIUM, or MILD) in the race selection window." &
            vbCrLf & vbCrLf &
            "Seldato will now set the level for this round to ""Medium"".  Click the ""Handicap"" column to make changes if necessary." &
            vbCrLf & vbCrLf &
            "Note that any changes to the ""HOT, MEDIUM, MILD"" only affects this round's uncompleted matches.", vbOKOnly, GameName & " / Fairmatch")
            ' The value written back to TourRR is 2, which the message calls "Medium", so the
            ' prompt does not appear again for this round.
            TourRR.TPointsSysSPAREpointsValue(TR, 3) = 2
        End If
        ' set the optional fairmatch level selection
        Tour.TRaceArr(3, 21) = TourRR.TPointsSysSPAREpointsValue(TR, 3)
        ' TourRR stores the triangle packed in one index q, row by row: j=1 fills q=1 to 10, and
        ' j=2, i=2 is q=11, up to q=55. Each value is also written to the mirrored cell, so
        ' Tour.TCustHand(a, b) equals Tour.TCustHand(b, a).
        For j As Integer = 1 To 10
            For i As Integer = j To 10 'lower left diagonal
                Tour.TCustHand(j, i) = TourRR.TCustHand(TR, q)
                Tour.TCustHand(i, j) = Tour.TCustHand(j, i)
                q = q + 1
            Next i
        Next j
        ' Copies the round's 10 per-row scores one-to-one.
        For i As Integer = 1 To 10
            Tour.TCustScore(i) = TourRR.TCustScore(TR, i)
        Next i
    End Sub

End Class
