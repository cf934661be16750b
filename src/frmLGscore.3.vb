' Rebuilds the DGH scorecard grid for the current round and match, then lays overlay panels and
' labels over it. LoadDGH first decides whether to show the lineup already stored on RCard or a
' default lineup built from the tournament entry and the player records in random-access file
' number 6. It then creates every column and row and stores each column and row position in
' variables outside the method, which later code uses to address cells. Next it fills names, IDs,
' averages, forfeits, paid flags, pairings, exploit marks and points, and raises SystemValueUsed
' whenever a substituted average is shown. Finally it sizes the panels from the grid's displayed
' cell rectangles, and only after all of that runs LoadCardVariable and CompileALL.
Imports System.Text.RegularExpressions


Imports System.Data.Common
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Net.Mail

Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ' ################################################ DETAILS DISPLAY GRID ROLL-DOWN DISPLAY HANDLING
    Private Sub LoadDGH()
        ' Any runtime error jumps to Error_Handler at the foot of the method, which reports it and
        ' resumes, so a failing step does not stop the rest of the grid being built.
        On Error GoTo Error_Handler
        ' SystemValueUsed starts False on every rebuild. It is raised wherever an average carrying
        ' SystemValue is placed in the grid, and at the end it alone decides whether the "*
        ' Min/Max settings Applied" notice is visible.
        SystemValueUsed = False
        ' LoadFiledTeam picks the data source for names, IDs and averages. True shows the lineup
        ' stored on RCard for this round and match; False builds a default lineup from the
        ' tournament entry and player records. An IsFrozen result of 888 forces the stored lineup;
        ' otherwise SomeEntry(True) decides.
        If RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) = 888 Then
            LoadFiledTeam = True
        Else
            LoadFiledTeam = SomeEntry(True)
        End If


        ' Loop counters. A walks matches, columns or player slots depending on the loop, B walks
        ' player slots or columns, and CX and C walk the four exploit columns of one match.
        Dim A As Short
        Dim B As Short
        Dim CX As Short
        Dim C As Short

        ' Bu keeps the main record's Street text. Its character at position A decides whether
        ' player slot A is loaded in the default-lineup branch.
        Dim Bu As String

        Dim col As DataGridViewColumn
        ' Bounds of the substitute loops in the default-lineup branch; the upper bound is capped
        ' at MaxSizeTeam.
        Dim cThisTeam As Short
        Dim cThatTeam As Short

        ' ThisT is the rival number being written for the current player. thatT carries the
        ' visitor rotation start from one generated match to the next.
        Dim ThisT As Short
        Dim thatT As Short

        ' Record number returned by SearchDatabaseID when a stored player ID has to be found again
        ' from the player's name.
        Dim vOid As Integer

        ' NEW SCORE GRID CODE HERE
        ' Clear the existing grid contents
        DGH.Rows.Clear()
        ' Rows and columns are both cleared because the column layout depends on TRRMatchPerRnd(1)
        ' and is rebuilt from nothing each time. Every Col... and Row... position variable is
        ' reassigned below, so code reading them is only valid after this method has run.
        DGH.Columns.Clear()
        DGH.Refresh()
        ' The grid stays hidden while it is rebuilt and is shown again just before the overlays
        ' are measured. DoEvents lets the form process pending messages, including the repaint,
        ' before the long rebuild starts.
        DGH.Visible = False
        Application.DoEvents()


        ' The roster checkbox has a fixed spot, and labFlakeInfo is aligned to its top and placed
        ' 15 pixels further left.
        chkRosterConfirmed.Left = 45
        chkRosterConfirmed.Top = 20

        ' Needs to be above picture but below buttons
        chkRosterConfirmed.BringToFront()
        labFlakeInfo.Top = chkRosterConfirmed.Top
        labFlakeInfo.Left = chkRosterConfirmed.Left - 15
        labFlakeInfo.BringToFront()

        ' Set Grid display options
        ' # Wrapping on cells, left/bottom aligned
        DGH.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGH.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Set CELLS height so 3 boxes square
        Dim thisSIZE As Short = 15     ' row Step delta Y
        ' Setting ROW styles for grid
        Dim rowStyle As DataGridViewCellStyle

        ' Apply a style to the DataGridView.
        With DGH.RowTemplate
            ' rowStyle refers to the RowTemplate's own DefaultCellStyle object. Setting its
            ' colours below therefore changes the template that every row added afterwards is
            ' created from.
            rowStyle = .DefaultCellStyle
        End With

        rowStyle.BackColor = Color.White
        rowStyle.ForeColor = Color.Black

        ' set row HEIGHT
        DGH.RowTemplate.MinimumHeight = thisSIZE
        ' thisSIZE (15 pixels) is both the row height and the unit for every overlay height later.
        ' A panel n rows tall is thisSIZE * n - 1, so two rows give 29 and four rows give 59.
        DGH.RowTemplate.Height = thisSIZE

        ' txtLocation uses the grid's cell font, and panCell copies txtLocation's light blue
        ' background.
        txtLocation.Font = DGH.DefaultCellStyle.Font
        txtLocation.BackColor = Color.LightBlue
        panCell.BackColor = txtLocation.BackColor

        ' All six match panels are hidden here. The loop near the end shows
        ' PanMatch(1..TRRMatchPerRnd(1)) again once each is positioned, and PanMatch(6) is shown
        ' once the totals area is measured.
        For A = 1 To 6
            PanMatch(A).Visible = False
        Next

        ' Define the grid structure
        Dim EXCL As Short
        ' col1 is the running position of the next column. After each Add, the position just used
        ' is stored in a Col... variable and col1 is incremented, so column positions depend only
        ' on the order of the Add calls.
        Dim col1 As Short
        ' Dont allow the grid to adjust column sizes
        DGH.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' ==========================================================================================
        ' ==========================================================================================
        '
        ' Add columns statement to build the grid layout one column reference at a time
        ' ==========================================================================================
        ' ==========================================================================================


        col1 = 0       ' Position of next column
        ' Columns.Add takes a name and header text; the name here is col1 converted to text, so
        ' each column is named by its own position. The first header shows the round number, and
        ' its colour shows EditAllowed: green when editing is allowed, light coral when not.
        DGH.Columns.Add(col1, Trim(RoundInPlay.ToString))
        ColHVNumber = col1
        col1 += 1
        If EditAllowed Then DGH.Columns(ColHVNumber).HeaderCell.Style.BackColor = Color.Green
        If Not EditAllowed Then DGH.Columns(ColHVNumber).HeaderCell.Style.BackColor = Color.LightCoral
        DGH.Columns(ColHVNumber).HeaderCell.Style.ForeColor = Color.White

        DGH.Columns(ColHVNumber).HeaderCell.Style.Font = FontA8B
        DGH.Columns(ColHVNumber).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' PTS1 switches the team column heading here and, further down, several labels and the way
        ' pairings are generated. The number of columns is the same either way.
        If PTS1 Then    ' PowerPool1 use
            DGH.Columns.Add(col1, "COMPETITORS")
            ColHVTeam = col1
            col1 += 1
        Else    ' TL Use
            DGH.Columns.Add(col1, "TEAM NAME / MEMBERS")
            ColHVTeam = col1
            col1 += 1
        End If
        DGH.Columns(ColHVTeam).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft
        ' The fixed columns take positions 0 to 5: number, team/name, forfeit, ID, average and a
        ' grey spacer.
        DGH.Columns.Add(col1, "Forfeit")
        ColForfeit = col1
        col1 += 1

        DGH.Columns.Add(col1, "ID #")
        ColHVID = col1
        col1 += 1
        DGH.Columns.Add(col1, "AVG.")
        ColHVAVG = col1
        col1 += 1

        DGH.Columns.Add(col1, "")
        ColBlank = col1
        col1 += 1

        ' Each match gets a block of seven columns: RIVAL, POINTS, four exploit columns and a
        ' narrow spacer, plus a BREAK column in front when it is the last of an odd count. With
        ' three matches the blocks start at 6, 13 and 20, BREAK takes 20 so match 3's RIVAL is 21,
        ' its spacer is 27, WINS is 28, the totals POINTS is 29 and the exploit totals are 30 to
        ' 33, giving 34 columns.
        For A = 1 To TourRR.TRRMatchPerRnd(1)
            ' This test is true only for the last match when the count is odd, e.g. match 3 of 3.
            ' With an even count no BREAK column is added and ColBreak is not assigned here. The
            ' same test guards every later use of ColBreak.
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then
                DGH.Columns.Add(col1, "BREAK")
                ColBreak = col1
                col1 += 1
                DGH.Columns(ColBreak).Width = 12
            End If

            DGH.Columns.Add(col1, "RIVAL")
            ColVS(A) = col1
            col1 += 1
            DGH.Columns(ColVS(A)).Width = 20
            ' VStoPointsOffset records that POINTS sits one column after RIVAL in every match
            ' block.
            VStoPointsOffset = 1

            DGH.Columns.Add(col1, "POINTS")
            ColPoints(A) = col1
            col1 += 1
            DGH.Columns(ColPoints(A)).Width = 30
            DGH.Columns(ColPoints(A)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Exploit column headers come from Xdesc(1..4), and ColExploit(A, EXCL) keeps each
            ' column's position for match A.
            For EXCL = 1 To 4
                DGH.Columns.Add(col1, Xdesc(EXCL))
                ColExploit(A, EXCL) = col1
                col1 += 1
                DGH.Columns(ColExploit(A, EXCL)).Width = 13
            Next EXCL

            'now give some whitespace between groups

            DGH.Columns.Add(col1, "")
            ColBlankE(A) = col1
            col1 += 1
            DGH.Columns(ColBlankE(A)).Width = 5
        Next A

        ' The round totals follow the last match block: WINS, POINTS and one total per exploit.
        ' Their short headers are written again on the player header rows further down.
        DGH.Columns.Add(col1, "WINS")
        colwinsTTL = col1
        col1 += 1
        DGH.Columns(colwinsTTL).Width = 30
        DGH.Columns(colwinsTTL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGH.Columns.Add(col1, "POINTS")
        colptsTTL = col1
        col1 += 1
        DGH.Columns(colptsTTL).Width = 35
        DGH.Columns(colptsTTL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For EXCL = 1 To 4
            DGH.Columns.Add(col1, Xdesc(EXCL))
            colXploitTTL(EXCL) = col1
            col1 += 1
            DGH.Columns(colXploitTTL(EXCL)).Width = 25
            DGH.Columns(colXploitTTL(EXCL)).DefaultCellStyle.Alignment =
                DataGridViewContentAlignment.MiddleCenter
        Next

        ' Reset widths to those we require
        DGH.Columns(ColBlank).Width = 5
        ' Widths of the fixed columns are set only after all columns exist. AutoSizeColumnsMode
        ' None keeps these pixel widths, which the overlay panels are later measured from.
        DGH.Columns(ColHVNumber).Width = 20
        DGH.Columns(ColHVTeam).Width = 200
        DGH.Columns(ColForfeit).Width = 14
        DGH.Columns(ColForfeit).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGH.Columns(ColHVID).Width = 30
        DGH.Columns(ColHVAVG).Width = 35

        ' Columns are not sortable
        For Each col In DGH.Columns
            ' Sorting would reorder rows, but every row is addressed through the fixed Row...
            ' positions stored below.
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        ' ==========================================================================================
        ' ==========================================================================================
        '
        ' Add ROWS statement to build the grid layout one ROW reference at a time
        ' ==========================================================================================
        ' ==========================================================================================


        ' Then add HOME "STUFF" FIRST
        DGH.Rows.Add()
        ' Each row position is taken as Rows.Count - 1 right after its Add, so the Row...
        ' variables hold positions in the order rows are added. With TeamNum 5 and Substitutes 2
        ' the home block is rows 0 to 12: team header 0, team 1, player header 2, players 3 to 7,
        ' subs header 8, subs 9 and 10, totals 11 and 12. The visitor block repeats the layout
        ' from row 13.
        RowHTheader = DGH.Rows.Count - 1

        ' TopTeamHeader labels the home block, with " TEAM" appended except in PTS1 mode.
        DGH.Rows(RowHTheader).Cells(ColHVTeam).Value = TopTeamHeader & IIf(PTS1, "", " TEAM")

        ' add home row
        DGH.Rows.Add()
        RowHTeam = DGH.Rows.Count - 1

        'add home header row
        DGH.Rows.Add()
        RowHMheader = DGH.Rows.Count - 1

        DGH.Rows(RowHMheader).Cells(ColHVTeam).Value = IIf(PTS1, "", TopTeamHeader & " TEAM PLAYERS")

        If PTS1 Then
            DGH.Rows(RowHMheader).Cells(ColHVAVG).Value = ""
        Else
            DGH.Rows(RowHMheader).Cells(ColHVAVG).Value = "AVG"
            DGH.Item(ColHVAVG, RowHMheader).Style.ForeColor = Color.DarkGreen
        End If

        ' add home ROWS
        For A = 1 To TeamNum

            DGH.Rows.Add()

            ' RowH(A) maps player slot A to its grid row. Slots 1..TeamNum are starters and
            ' TeamNum+1..TeamNum+Substitutes are substitutes, so RowH needs room for TeamNum +
            ' Substitutes entries.
            RowH(A) = DGH.Rows.Count - 1
            DGH.Item(ColHVNumber, RowH(A)).Style.BackColor = HomeCol

        Next A

        ' Add home subs header row
        DGH.Rows.Add()
        RowHSUBheader = DGH.Rows.Count - 1

        ' In PTS1 mode the substitutes header stays blank; otherwise it shows "TTL" in the ID
        ' column and the home header name in the team column.
        If PTS1 Then
            DGH.Rows(RowHSUBheader).Cells(ColHVID).Value = ""
            DGH.Rows(RowHSUBheader).Cells(ColHVTeam).Value = ""
        Else
            DGH.Rows(RowHSUBheader).Cells(ColHVID).Value = "TTL"
            DGH.Item(ColHVID, RowHSUBheader).Style.ForeColor = Color.DarkGreen
            DGH.Item(ColHVAVG, RowHSUBheader).Style.ForeColor = Color.DarkGreen

            DGH.Rows(RowHSUBheader).Cells(ColHVTeam).Value = TopTeamHeader
        End If

        ' add home subs
        For A = TeamNum + 1 To TeamNum + Substitutes
            DGH.Rows.Add()

            RowH(A) = DGH.Rows.Count - 1
            DGH.Item(ColHVNumber, RowH(A)).Style.BackColor = HomeCol

        Next A

        ' Home total line after subs
        DGH.Rows.Add()
        ' Two rows close each block. The first total row gets the side colour across every column,
        ' and the PanTotalH overlays are anchored to it.
        RowHTotal = DGH.Rows.Count - 1
        DGH.Rows.Add()
        RowH2Total = DGH.Rows.Count - 1
        '############ BLANK BELOW

        ' background colors

        For A = 0 To DGH.ColumnCount - 1
            ' The player header and total rows are coloured across every column. The team header
            ' and subs header rows are coloured only over the fixed columns from ColHVNumber to
            ' ColHVAVG.
            DGH.Item(A, RowHMheader).Style.BackColor = HomeCol
            DGH.Item(A, RowHTotal).Style.BackColor = HomeCol
        Next

        For A = ColHVNumber To ColHVAVG
            DGH.Item(A, RowHSUBheader).Style.BackColor = HomeCol
            DGH.Item(A, RowHTheader).Style.BackColor = HomeCol
        Next

        '#################################
        ' Add VISITOR header rows
        DGH.Rows.Add()
        ' The visitor block is built the same way as the home block, using BotTeamHeader, RowV and
        ' VisiCol.
        RowVTheader = DGH.Rows.Count - 1

        DGH.Rows(RowVTheader).Cells(ColHVTeam).Value = BotTeamHeader & IIf(PTS1, "", " TEAM")

        ' add visitor row
        DGH.Rows.Add()
        RowVTeam = DGH.Rows.Count - 1

        'add visitor header row
        DGH.Rows.Add()
        RowVMheader = DGH.Rows.Count - 1

        DGH.Rows(RowVMheader).Cells(ColHVTeam).Value = IIf(PTS1, "", BotTeamHeader & " TEAM PLAYERS")

        If PTS1 Then
            DGH.Rows(RowVMheader).Cells(ColHVAVG).Value = ""
        Else
            DGH.Rows(RowVMheader).Cells(ColHVAVG).Value = "AVG"
            DGH.Item(ColHVAVG, RowVMheader).Style.ForeColor = Color.DarkGreen
        End If

        ' add visitor ROWS
        For A = 1 To TeamNum

            DGH.Rows.Add()

            RowV(A) = DGH.Rows.Count - 1
            DGH.Item(ColHVNumber, RowV(A)).Style.BackColor = VisiCol
        Next A

        ' Add visitor subs header row
        DGH.Rows.Add()
        RowVSUBheader = DGH.Rows.Count - 1
        If PTS1 Then
            DGH.Rows(RowVSUBheader).Cells(ColHVID).Value = ""
            DGH.Rows(RowVSUBheader).Cells(ColHVTeam).Value = ""
        Else
            DGH.Rows(RowVSUBheader).Cells(ColHVID).Value = "TTL"
            DGH.Item(ColHVID, RowVSUBheader).Style.ForeColor = Color.DarkGreen
            DGH.Item(ColHVAVG, RowVSUBheader).Style.ForeColor = Color.DarkGreen
            ' Unlike the home side, the visitor subs header names the side with " SUBSTITUTIONS"
            ' appended.
            DGH.Rows(RowVSUBheader).Cells(ColHVTeam).Value = BotTeamHeader & " SUBSTITUTIONS"
        End If

        ' add VISI subs
        For A = TeamNum + 1 To TeamNum + Substitutes

            DGH.Rows.Add()

            RowV(A) = DGH.Rows.Count - 1
            DGH.Item(ColHVNumber, RowV(A)).Style.BackColor = VisiCol

        Next A

        DGH.Rows.Add()
        RowVTotal = DGH.Rows.Count - 1
        DGH.Rows.Add()
        RowV2Total = DGH.Rows.Count - 1
        ' background colors

        For A = 0 To DGH.ColumnCount - 1
            DGH.Item(A, RowVMheader).Style.BackColor = VisiCol
            DGH.Item(A, RowVTotal).Style.BackColor = VisiCol
        Next

        For A = ColHVNumber To ColHVAVG
            DGH.Item(A, RowVSUBheader).Style.BackColor = VisiCol
            DGH.Item(A, RowVTheader).Style.BackColor = VisiCol
        Next
        '##################################
        ' insert match col and row details
        For A = 1 To TourRR.TRRMatchPerRnd(1)

            ' Both player header rows carry the per-match sub-headings "vs", E, F, Z, N and "PTS",
            ' plus "B" over the BREAK column for the last match of an odd count.
            DGH.Rows(RowHMheader).Cells(ColVS(A)).Value = "vs"
            DGH.Rows(RowHMheader).Cells(ColExploit(A, 1)).Value = "E"
            DGH.Rows(RowHMheader).Cells(ColExploit(A, 2)).Value = "F"
            DGH.Rows(RowHMheader).Cells(ColExploit(A, 3)).Value = "Z"
            DGH.Rows(RowHMheader).Cells(ColExploit(A, 4)).Value = "N"
            ' Mark the break column if odd number of matches and this is the last match
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then DGH.Rows(RowHMheader).Cells(ColBreak).Value = "B"
            DGH.Rows(RowHMheader).Cells(ColPoints(A)).Value = "PTS"
            DGH.Rows(RowVMheader).Cells(ColVS(A)).Value = "vs"
            DGH.Rows(RowVMheader).Cells(ColExploit(A, 1)).Value = "E"
            DGH.Rows(RowVMheader).Cells(ColExploit(A, 2)).Value = "F"
            DGH.Rows(RowVMheader).Cells(ColExploit(A, 3)).Value = "Z"
            DGH.Rows(RowVMheader).Cells(ColExploit(A, 4)).Value = "N"
            ' Mark the break column if odd number of matches and this is the last match
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then DGH.Rows(RowVMheader).Cells(ColBreak).Value = "B"
            DGH.Rows(RowVMheader).Cells(ColPoints(A)).Value = "PTS"
        Next A


        ' LOAD HV VALUES HERE

        ' Put any tie break values here
        txtHTB.Text = Trim(RCard.HVTieBreakPts(RoundInPlay, RoundMatchNUmber, 1))
        ' Tie-break points are shown trimmed, with index 1 for home and index 2 for visitor,
        ' whatever the lineup source.
        txtVTB.Text = Trim(RCard.HVTieBreakPts(RoundInPlay, RoundMatchNUmber, 2))

        ' Commence filing details

        If LoadFiledTeam Then    ' if values are loaded

            ' load HOME TEAM NAME
            DGH.Rows(RowHTeam).Cells(ColHVTeam).Value = RCard.HomeTeamAlias(RoundInPlay, RoundMatchNUmber)
            ' The stored home team ID is overwritten with CardDataRR.FileID1 before it is
            ' displayed. The team ID shown therefore comes from CardDataRR even in the
            ' stored-lineup branch.
            RCard.HomeTeamID(RoundInPlay, RoundMatchNUmber) = CardDataRR.FileID1     ' Need this value again - so refile it

            ' Display the TEAM ID value as well.
            DGH.Rows(RowHTeam).Cells(ColHVID).Value = RCard.HomeTeamID(RoundInPlay, RoundMatchNUmber)

            ' Reset Paid flags
            If RoundInPlay = 1 Then
                ' In round 1 the paid box follows the entry's fee, where any value above 0 counts
                ' as paid. In later rounds it follows the RCard flag for side 1.
                chkHomePaid.Checked = IIf(Tour.TPlayFeePaid(CardDataRR.Line1) > 0, True, False)
            Else
                chkHomePaid.Checked = RCard.HasPaid(RoundInPlay, RoundMatchNUmber, 1)
            End If

            ' load ROWS into HOME

            For A = 1 To TeamNum + Substitutes        ' This loads ALL HOME details, man SUBS etc, one LINE at a time 

                ' All TeamNum + Substitutes slots are filled from RCard, so substitutes get
                ' number, name, ID and average exactly like starters.
                DGH.Rows(RowH(A)).Cells(ColHVNumber).Value = "H" & A
                DGH.Rows(RowH(A)).Cells(ColHVTeam).Value = RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, A)
                ' Check for no record
                If DGH.Rows(RowH(A)).Cells(ColHVTeam).Value = "FORFEIT" Then DGH.Item(ColHVTeam, RowH(A)).Style.ForeColor = Color.Red
                ' Only named, non-forfeit slots have their ID checked. A stored ID of 0 or above
                ' HowManyRecordInDatabase is replaced by a search on the first 12 characters of
                ' the alias, trimmed, e.g. "ABCDEFGHIJKLMN" is searched as "ABCDEFGHIJKL". An ID
                ' in range is read from file 6 and kept only if that record's trimmed NickName
                ' equals those 12 characters. Any replacement is written back into RCard.HomeID.
                If DGH.Rows(RowH(A)).Cells(ColHVTeam).Value <> "" And DGH.Rows(RowH(A)).Cells(ColHVTeam).Value _
                <> "FORFEIT" Then


                    If RCard.HomeID(RoundInPlay, RoundMatchNUmber, A) = 0 Or RCard.HomeID(RoundInPlay, RoundMatchNUmber,
                        A) > HowManyRecordInDatabase Then
                        vOid = SearchDatabaseID(Trim(Mid(RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)))
                        RCard.HomeID(RoundInPlay, RoundMatchNUmber, A) = vOid
                    Else

                        FileGet(6, PlayM, RCard.HomeID(RoundInPlay, RoundMatchNUmber, A))
                        If Trim(PlayM.NickName) <> Trim(Mid(RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)) Then
                            vOid = SearchDatabaseID(Trim(Mid(RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)))
                            RCard.HomeID(RoundInPlay, RoundMatchNUmber, A) = vOid
                        End If
                    End If
                    ' An ID still 0 after the search turns the ID cell red; the 0 itself is still
                    ' written into the cell below.
                    If RCard.HomeID(RoundInPlay, RoundMatchNUmber, A) = 0 Then DGH.Item(ColHVID, RowH(A)).Style.BackColor =
                        Color.Red
                End If

                ' force redraw for non-captured

                DGH.Rows(RowH(A)).Cells(ColHVID).Value = RCard.HomeID(RoundInPlay, RoundMatchNUmber, A)

                ' Load AVERAGE or NEW PLAYER
                DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = RCard.HomeAVG(RoundInPlay, RoundMatchNUmber, A)

                ' DO check for system value showing - mark entry if so - reset ROW 1 value depending on SYSTEM value
                If InStr(RCard.HomeAVG(RoundInPlay, RoundMatchNUmber, A), SystemValue) Then
                    ' In the default-lineup branch below, SystemValue is appended only to averages
                    ' taken from TPointsSysFFNEWAVG or TPointsSysMinPlayerAVG. A stored average
                    ' containing it is shown red and raises SystemValueUsed; any other average is
                    ' reset to black.
                    SystemValueUsed = True
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If

                ' Display number BLANK for start
                DGH(ColHVNumber, RowH(A)).Style.BackColor = HomeCol
            Next A
            ' In PTS1 mode the team row repeats the first player's average and its colour.
            If PTS1 Then DGH.Rows(RowHTeam).Cells(ColHVAVG).Value = RCard.HomeAVG(RoundInPlay, RoundMatchNUmber, 1)
            If PTS1 Then DGH.Rows(RowHTeam).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowH(1)).Cells(ColHVAVG).Style.ForeColor


            ' load VISITOR TEAM NAME
            DGH.Rows(RowVTeam).Cells(ColHVTeam).Value = RCard.VisiTeamAlias(RoundInPlay, RoundMatchNUmber)
            ' As on the home side, the visitor team ID is refiled from CardDataRR.FileID2 before
            ' display.
            RCard.VisiTeamID(RoundInPlay, RoundMatchNUmber) = CardDataRR.FileID2     ' Need this value again - so refile it

            ' Display the TEAM ID value as well.
            DGH.Rows(RowVTeam).Cells(ColHVID).Value = RCard.VisiTeamID(RoundInPlay, RoundMatchNUmber)


            If RoundInPlay = 1 Then
                chkVisiPaid.Checked = IIf(Tour.TPlayFeePaid(CardDataRR.Line2) > 0, True, False)
            Else
                chkVisiPaid.Checked = RCard.HasPaid(RoundInPlay, RoundMatchNUmber, 2)
            End If
            ' load ROWS into VISITOR
            For A = 1 To TeamNum + Substitutes        ' This loads ALL VISITOR details, man SUBS etc, one LINE at a time 

                ' The visitor slots load the same way as the home slots, with the "V" prefix, the
                ' RCard Visi... arrays and the same 12-character name check for IDs.
                DGH.Rows(RowV(A)).Cells(ColHVNumber).Value = "V" & A
                DGH.Rows(RowV(A)).Cells(ColHVTeam).Value = RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, A)
                ' Check for forfeit
                If DGH.Rows(RowV(A)).Cells(ColHVTeam).Value = "FORFEIT" Then DGH.Item(ColHVTeam, RowV(A)).Style.ForeColor =
                    Color.Red

                If DGH.Rows(RowV(A)).Cells(ColHVTeam).Value <> "" And DGH.Rows(RowV(A)).Cells(ColHVTeam).Value _
                <> "FORFEIT" Then

                    If RCard.VisiID(RoundInPlay, RoundMatchNUmber, A) = 0 Or RCard.VisiID(RoundInPlay, RoundMatchNUmber,
                        A) > HowManyRecordInDatabase Then
                        vOid = SearchDatabaseID(Trim(Mid(RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)))
                        RCard.VisiID(RoundInPlay, RoundMatchNUmber, A) = vOid
                    Else

                        FileGet(6, PlayM, RCard.VisiID(RoundInPlay, RoundMatchNUmber, A))
                        If Trim(PlayM.NickName) <> Trim(Mid(RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)) Then
                            vOid = SearchDatabaseID(Trim(Mid(RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, A), 1, 12)))
                            RCard.VisiID(RoundInPlay, RoundMatchNUmber, A) = vOid
                        End If
                    End If

                    If RCard.VisiID(RoundInPlay, RoundMatchNUmber, A) = 0 Then DGH.Item(ColHVID, RowV(A)).Style.BackColor =
                        Color.Red
                End If

                ' force redraw for non-captured

                DGH.Rows(RowV(A)).Cells(ColHVID).Value = RCard.VisiID(RoundInPlay, RoundMatchNUmber, A)

                ' LOAD IN NEW PLAYER / AVERAGE VALUE HERE 
                DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = RCard.VisiAVG(RoundInPlay, RoundMatchNUmber, A)

                ' DO check for system value showing - mark entry if so - reset ROW 1 value depending on SYSTEM value
                If InStr(RCard.VisiAVG(RoundInPlay, RoundMatchNUmber, A), SystemValue) Then
                    SystemValueUsed = True
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If

                ' Display number BLANK for start
                DGH(ColHVNumber, RowV(A)).Style.BackColor = VisiCol
            Next A

            If PTS1 Then DGH.Rows(RowVTeam).Cells(ColHVAVG).Value = RCard.VisiAVG(RoundInPlay, RoundMatchNUmber, 1)
            If PTS1 Then DGH.Rows(RowVTeam).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowV(1)).Cells(ColHVAVG).Style.ForeColor

'#######################################################################################################################################

            ' NOT LoadFiledTeam

            ' load home details

        Else
            'LOADING ORIGINAL DETAILS with default team members

            ' Home team
            DGH.Rows(RowHTeam).Cells(ColHVTeam).Value = CardDataRR.Alias1
            ' In the default-lineup branch, names, IDs and averages come from the entry at
            ' CardDataRR.Line1 and its player records, and FORFEIT slots are recorded in
            ' RCard.HomeFF.
            DGH.Rows(RowHTeam).Cells(ColHVID).Value = CardDataRR.FileID1

            ' This loads the Captain values
            FileGet(6, PlayM, Tour.TPlayNameMainID(CardDataRR.Line1))

            ' Reset Paid flags
            If RoundInPlay = 1 Then
                chkHomePaid.Checked = IIf(Tour.TPlayFeePaid(CardDataRR.Line1) > 0, True, False)
            Else
                chkHomePaid.Checked = RCard.HasPaid(RoundInPlay, RoundMatchNUmber, 1)
            End If
            ' load HP 1 ROW of defaults

            If PlayM.IsAteam = False Then  'only bother with first 10
                ' When the main record is not flagged IsAteam, all ten TL fields are zeroed before
                ' LoadTLM is called. PlayMTL(A) is read after LoadTLM, and a zero there sends slot
                ' A down the forfeit path below.
                PlayM.TL1 = 0
                PlayM.TL2 = 0
                PlayM.TL3 = 0
                PlayM.TL4 = 0
                PlayM.TL5 = 0
                PlayM.TL6 = 0
                PlayM.TL7 = 0
                PlayM.TL8 = 0
                PlayM.TL9 = 0
                PlayM.TL10 = 0
            End If
            ' Bu must be copied from the main record now, because the loop below reloads PlayM
            ' with each member's record and would replace this Street value.
            Bu = PlayM.Street

            LoadTLM()

            For A = 1 To TeamNum

                ' A zero member ID marks a forfeited slot. In PTS1 mode the slot is not marked
                ' forfeit; it jumps to PlayersVH and is shown from whatever record PlayM holds at
                ' that moment, which for slot 1 is the main record loaded above.
                If PlayMTL(A) = 0 Then  'record shows forfeit

                    If PTS1 Then GoTo PlayersVH


                    DGH.Rows(RowH(A)).Cells(ColHVNumber).Value = "H" & A
                    DGH.Rows(RowH(A)).Cells(ColHVTeam).Value = "FORFEIT"
                    RCard.HomeFF(RoundInPlay, RoundMatchNUmber, A) = True
                    DGH.Item(ColHVTeam, RowH(A)).Style.ForeColor = Color.Red

                    ' A forfeited slot's average is "F" in round 1 when TPointsSysNoAVGonFirst is
                    ' set. Otherwise it is TPointsSysFFNEWAVG followed by SystemValue, which also
                    ' raises SystemValueUsed.
                    If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                        DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = "F"
                    Else
                        DGH.Rows(RowH(A)).Cells(ColHVAVG).Value =
                            TourRR.TPointsSysFFNEWAVG &
                            SystemValue
                        SystemValueUsed = True
                    End If

                    DGH.Item(ColForfeit, RowH(A)).Style.BackColor = ForfeitCol
                    DGH.Item(ColForfeit, RowH(A)).Style.ForeColor = Color.Black

                    DGH.Item(ColHVAVG, RowH(A)).Style.ForeColor = Color.Red

                    ' The jump to SkipTLM bypasses name, ID and average loading, but the slot
                    ' still gets its number colour and "X" marker there.
                    GoTo SkipTLM
                End If
                ' Load virtual card value for each team
                If (Mid(Bu, A, 1) = "/") Or (Mid(Bu, A, 1) = "\") Then

                    ' Slot A is loaded only when the A-th character of Bu is "/" or "\". For
                    ' example, Bu starting "//x/" loads slots 1, 2 and 4, while slot 3 gets only
                    ' its colour and forfeit marker, with no number, name, ID or average. Mid past
                    ' the end of Bu gives an empty string, so slots beyond its length are skipped
                    ' the same way.
                    FileGet(6, PlayM, PlayMTL(A))
                Else
                    GoTo SkipTLM
                End If

                ' Just a message here to ensure knowing when TEAM or PLAYERS in use

PlayersVH:
                DGH.Rows(RowH(A)).Cells(ColHVNumber).Value = "H" & A
                ' The display name joins the member's NickName, "/" and RTFName(1, False) passed
                ' through Make25Max with 18. The ID column shows the entry's main ID when
                ' Tour.Tteam is False, otherwise the member's own ID.
                DGH.Rows(RowH(A)).Cells(ColHVTeam).Value = PlayM.NickName & "/" & Make25Max(RTFName(1, False), 18, False)
                ' Reset the team member IDs here
                If Tour.Tteam = False Then
                    DGH.Rows(RowH(A)).Cells(ColHVID).Value = Tour.TPlayNameMainID(CardDataRR.Line1)
                Else
                    DGH.Rows(RowH(A)).Cells(ColHVID).Value = PlayMTL(A)
                End If


                ' The average rules are tried in order. "F" for round 1 when
                ' TPointsSysNoAVGonFirst is set. TPointsSysFFNEWAVG plus SystemValue when
                ' LastHandiFactor is 0. TPointsSysMinPlayerAVG plus SystemValue when the factor is
                ' below that minimum. Otherwise LastHandiFactor itself. With a minimum of 20, a
                ' factor of 15 shows as 20 with the SystemValue mark in red, while 25 shows as 25
                ' in black.
                If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = "F"
                ElseIf PlayM.LastHandiFactor = 0 Then ' if team is new SYSTEM values adjust here
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysFFNEWAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                ElseIf PlayM.LastHandiFactor < TourRR.TPointsSysMinPlayerAVG Then
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysMinPlayerAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = PlayM.LastHandiFactor
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If

                DGH.Item(ColForfeit, RowH(A)).Style.BackColor = Color.White
                DGH.Item(ColForfeit, RowH(A)).Style.ForeColor = Color.DarkGray

                ' In PTS1 mode the first slot's average and its colour are copied up to the team
                ' row.
                If PTS1 And A = 1 Then
                    DGH.Rows(RowHTeam).Cells(ColHVAVG).Value = DGH.Rows(RowH(A)).Cells(ColHVAVG).Value
                    DGH.Rows(RowHTeam).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.
                        ForeColor
                End If

' Every starter slot reaches this label, whether it was loaded, forfeited or skipped.
SkipTLM:
                DGH.Item(ColHVNumber, RowH(A)).Style.BackColor = HomeCol
                ' Every starter's forfeit cell holds "X"; only its colours show whether it counts.
                ' Those colours are set again from RCard.HomeFF once both sides are loaded.
                DGH.Rows(RowH(A)).Cells(ColForfeit).Value = "X"

                ' Load the other best ranked players
            Next A
            cThisTeam = TeamNum + 1
            ' Substitute slots run from TeamNum + 1 to TeamNum + Substitutes but never past
            ' MaxSizeTeam. With TeamNum 5, Substitutes 4 and MaxSizeTeam 8, slots 6 to 8 are
            ' loaded and slot 9 keeps an empty row.
            cThatTeam = If(TeamNum + Substitutes > MaxSizeTeam, MaxSizeTeam, TeamNum + Substitutes)
            For A = cThisTeam To cThatTeam


                ' A substitute with member ID 0 gets only its number label and colour. No FORFEIT
                ' text is written, and RCard.HomeFF is not touched for substitutes.
                If PlayMTL(A) = 0 Then  'record shows forfeit
                    DGH.Rows(RowH(A)).Cells(ColHVNumber).Value = "H" & A
                    DGH.Item(ColHVNumber, RowH(A)).Style.BackColor = HomeCol
                    GoTo LoadSubs1
                End If

                ' Load virtual card value for each team
                If (Mid(Bu, A, 1) = "/") Or (Mid(Bu, A, 1) = "\") Then
                    ' Substitutes use the same Bu character test as starters, but a substitute
                    ' skipped by it gets no number label at all.
                    FileGet(6, PlayM, PlayMTL(A))
                Else
                    GoTo LoadSubs1
                End If
                DGH.Rows(RowH(A)).Cells(ColHVNumber).Value = "H" & A
                DGH.Item(ColHVNumber, RowH(A)).Style.BackColor = HomeCol
                DGH.Rows(RowH(A)).Cells(ColHVTeam).Value = PlayM.NickName & "/" & Make25Max(RTFName(1, False), 18, False)
                ' Substitutes always show their own member ID, whatever Tour.Tteam says, and their
                ' averages follow the same rules as starters.
                DGH.Rows(RowH(A)).Cells(ColHVID).Value = PlayMTL(A)

                If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = "F"
                ElseIf PlayM.LastHandiFactor = 0 Then ' if team is new SYSTEM values adjust here
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysFFNEWAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                ElseIf PlayM.LastHandiFactor < TourRR.TPointsSysMinPlayerAVG Then
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysMinPlayerAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Value = PlayM.LastHandiFactor
                    DGH.Rows(RowH(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If
LoadSubs1:
            Next A

            ' Visitor team
            DGH.Rows(RowVTeam).Cells(ColHVTeam).Value = CardDataRR.Alias2
            ' The visitor side of the default lineup mirrors the home side, using
            ' CardDataRR.Line2, Alias2 and FileID2, with forfeits recorded in RCard.VisiFF.
            DGH.Rows(RowVTeam).Cells(ColHVID).Value = CardDataRR.FileID2

            ' This loads the Captain values
            FileGet(6, PlayM, Tour.TPlayNameMainID(CardDataRR.Line2))

            ' Reset Paid flags
            If RoundInPlay = 1 Then
                chkVisiPaid.Checked = IIf(Tour.TPlayFeePaid(CardDataRR.Line2) > 0, True, False)
            Else
                chkVisiPaid.Checked = RCard.HasPaid(RoundInPlay, RoundMatchNUmber, 2)
            End If

            ' load HP 1 ROW of defaults

            If PlayM.IsAteam = False Then  'only bother with first 10
                PlayM.TL1 = 0
                PlayM.TL2 = 0
                PlayM.TL3 = 0
                PlayM.TL4 = 0
                PlayM.TL5 = 0
                PlayM.TL6 = 0
                PlayM.TL7 = 0
                PlayM.TL8 = 0
                PlayM.TL9 = 0
                PlayM.TL10 = 0
            End If
            Bu = PlayM.Street
            ' Bu is taken afresh from the visitor's main record here, so the visitor loops test
            ' the visitor's own Street text.
            LoadTLM()

            For A = 1 To TeamNum
                If PlayMTL(A) = 0 Then  'record shows forfeit

                    ' As on the home side, PTS1 mode shows a zero-ID slot from the record PlayM
                    ' currently holds instead of marking it FORFEIT.
                    If PTS1 Then GoTo PlayersV


                    DGH.Rows(RowV(A)).Cells(ColHVNumber).Value = "V" & A
                    DGH.Rows(RowV(A)).Cells(ColHVTeam).Value = "FORFEIT"
                    RCard.VisiFF(RoundInPlay, RoundMatchNUmber, A) = True
                    DGH.Item(ColHVTeam, RowV(A)).Style.ForeColor = Color.Red

                    If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                        DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = "F"
                    Else
                        DGH.Rows(RowV(A)).Cells(ColHVAVG).Value =
                            TourRR.TPointsSysFFNEWAVG &
                            SystemValue
                        SystemValueUsed = True
                    End If

                    DGH.Item(ColForfeit, RowV(A)).Style.BackColor = ForfeitCol
                    DGH.Item(ColForfeit, RowV(A)).Style.ForeColor = Color.Black

                    DGH.Item(ColHVAVG, RowV(A)).Style.ForeColor = Color.Red

                    GoTo SkipTLM1

                End If
                ' Load virtual card value for each team
                If (Mid(Bu, A, 1) = "/") Or (Mid(Bu, A, 1) = "\") Then
                    FileGet(6, PlayM, PlayMTL(A))
                Else
                    GoTo SkipTLM1
                End If

' The visitor display code mirrors PlayersVH, taking the main ID from CardDataRR.Line2 when
' Tour.Tteam is False.
PlayersV:

                DGH.Rows(RowV(A)).Cells(ColHVNumber).Value = "V" & A
                DGH.Rows(RowV(A)).Cells(ColHVTeam).Value = PlayM.NickName & "/" & Make25Max(RTFName(1, False), 18, False)
                ' Reset the team member IDs here
                If Tour.Tteam = False Then
                    DGH.Rows(RowV(A)).Cells(ColHVID).Value = Tour.TPlayNameMainID(CardDataRR.Line2)
                Else
                    DGH.Rows(RowV(A)).Cells(ColHVID).Value = PlayMTL(A)
                End If


                If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = "F"
                ElseIf PlayM.LastHandiFactor = 0 Then ' if team is new SYSTEM values adjust here
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysFFNEWAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                ElseIf PlayM.LastHandiFactor < TourRR.TPointsSysMinPlayerAVG Then
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysMinPlayerAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = PlayM.LastHandiFactor
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If

                If PTS1 And A = 1 Then
                    DGH.Rows(RowVTeam).Cells(ColHVAVG).Value = DGH.Rows(RowV(A)).Cells(ColHVAVG).Value
                    DGH.Rows(RowVTeam).Cells(ColHVAVG).Style.ForeColor = DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.
                        ForeColor
                End If

                DGH.Item(ColForfeit, RowV(A)).Style.BackColor = Color.White
                DGH.Item(ColForfeit, RowV(A)).Style.ForeColor = Color.DarkGray

SkipTLM1:
                DGH.Item(ColHVNumber, RowV(A)).Style.BackColor = VisiCol
                DGH.Rows(RowV(A)).Cells(ColForfeit).Value = "X"

                ' Load the other best ranked players

            Next A
            ' The visitor substitute bounds are the same as the home bounds, capped at
            ' MaxSizeTeam.
            cThisTeam = TeamNum + 1
            cThatTeam = If(TeamNum + Substitutes > MaxSizeTeam, MaxSizeTeam, TeamNum + Substitutes)
            For A = cThisTeam To cThatTeam
                If PlayMTL(A) = 0 Then  'record shows forfeit
                    DGH.Rows(RowV(A)).Cells(ColHVNumber).Value = "V" & A
                    DGH.Item(ColHVNumber, RowV(A)).Style.BackColor = VisiCol
                    GoTo LoadSubs2
                End If
                ' Load virtual card value for each team
                If (Mid(Bu, A, 1) = "/") Or (Mid(Bu, A, 1) = "\") Then
                    FileGet(6, PlayM, PlayMTL(A))
                Else
                    GoTo LoadSubs2
                End If
                DGH.Rows(RowV(A)).Cells(ColHVNumber).Value = "V" & A
                DGH.Item(ColHVNumber, RowV(A)).Style.BackColor = VisiCol
                DGH.Rows(RowV(A)).Cells(ColHVTeam).Value = PlayM.NickName & "/" & Make25Max(RTFName(1, False), 18, False)
                DGH.Rows(RowV(A)).Cells(ColHVID).Value = PlayMTL(A)

                If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst Then
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = "F"
                ElseIf PlayM.LastHandiFactor = 0 Then ' if team is new SYSTEM values adjust here
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysFFNEWAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                ElseIf PlayM.LastHandiFactor < TourRR.TPointsSysMinPlayerAVG Then
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value =
                        TourRR.TPointsSysMinPlayerAVG &
                        SystemValue
                    SystemValueUsed = True
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Red
                Else
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Value = PlayM.LastHandiFactor
                    DGH.Rows(RowV(A)).Cells(ColHVAVG).Style.ForeColor = Color.Black
                End If
LoadSubs2:
            Next A


            ' Player variables at start
        End If

        ' This pass runs after either branch, over starter slots only. In PTS1 mode it whitens the
        ' ID text and greys the averages. It also resets every starter's forfeit colours from
        ' RCard.HomeFF and RCard.VisiFF, so those flags decide what is shown as forfeited.
        For A = 1 To TeamNum
            If PTS1 Then     ' do not show AVG or ID when loaded

                DGH.Item(ColHVID, RowH(A)).Style.ForeColor = Color.White
                DGH.Item(ColHVAVG, RowH(A)).Style.ForeColor = Color.DarkGray

                DGH.Item(ColHVID, RowV(A)).Style.ForeColor = Color.White
                DGH.Item(ColHVAVG, RowV(A)).Style.ForeColor = Color.DarkGray
            End If

            ' THIS sets any forfeit
            DGH.Rows(RowH(A)).Cells(ColForfeit).Value = "X"

            If RCard.HomeFF(RoundInPlay, RoundMatchNUmber, A) = True Then
                DGH.Item(ColForfeit, RowH(A)).Style.BackColor = ForfeitCol
                DGH.Item(ColForfeit, RowH(A)).Style.ForeColor = Color.Black
            Else
                DGH.Item(ColForfeit, RowH(A)).Style.BackColor = Color.White
                DGH.Item(ColForfeit, RowH(A)).Style.ForeColor = Color.DarkGray
            End If

            DGH.Rows(RowV(A)).Cells(ColForfeit).Value = "X"

            If RCard.VisiFF(RoundInPlay, RoundMatchNUmber, A) = True Then
                DGH.Item(ColForfeit, RowV(A)).Style.BackColor = ForfeitCol
                DGH.Item(ColForfeit, RowV(A)).Style.ForeColor = Color.Black
            Else
                DGH.Item(ColForfeit, RowV(A)).Style.BackColor = Color.White
                DGH.Item(ColForfeit, RowV(A)).Style.ForeColor = Color.DarkGray
            End If


        Next A

        ' Now set the row/col scoreboard up
        ' First write in vs
        ThisT = 0
        ' Both rotation counters start at 0, so the first generated match pairs visitor B with
        ' home B.
        thatT = 0

        For A = 1 To TourRR.TRRMatchPerRnd(1)

            ' Any WasSaved result other than 888 generates a rotating set of pairings. A result of
            ' 888 shows the stored HomeVS and VisiVS values instead.
            If RCard.WasSaved(RoundInPlay, RoundMatchNUmber) <> 888 Then       ' 888 = default to random script generation
                ' build a set of match ups to simulate a RR play 

                ThisT = A
                ' Home rotation: in match A, home player B faces visitor ((A + B - 2) mod TeamNum)
                ' + 1. With TeamNum 5, match 2 gives H1-V2, H2-V3, H3-V4, H4-V5, H5-V1. Only
                ' starter rows get pairings in this branch.
                If ThisT > TeamNum Then ThisT = 1
                For B = 1 To TeamNum

                    ' In PTS1 mode every match pairs H B with V B directly.
                    If PTS1 Then
                        DGH.Rows(RowH(B)).Cells(ColVS(A)).Value = "V" & B
                        GoTo TeamHselected
                    End If
                    DGH.Rows(RowH(B)).Cells(ColVS(A)).Value = "V" & ThisT

TeamHselected:
                    DGH.Item(ColVS(A), RowH(B)).Style.BackColor = VisiCol

                    ThisT += 1 'point to next VS player

                    If ThisT > TeamNum Then ThisT = 1

                    ' If playing 5*5 then enter each player VS at this point

                    For CX = 1 To 4

                        ' Each generated pairing also gets the CXdesc placeholders in its exploit
                        ' cells, in grey.
                        DGH.Rows(RowH(B)).Cells(ColExploit(A, CX)).Value = CXdesc(CX)
                        DGH.Item(ColExploit(A, CX), RowH(B)).Style.ForeColor = Color.DarkGray
                    Next CX
                Next B

                ' The visitor rotation starts one past thatT and wraps, mirroring the home
                ' rotation. Match 1 gives V1-H1 through V5-H5 and leaves thatT at 4. Match 2 then
                ' gives V1-H5, V2-H1, V3-H2, V4-H3, V5-H4, which matches H5-V1 and H1-V2 on the
                ' home side. ThisT advances even in PTS1 mode.
                ThisT = thatT

                For B = 1 To TeamNum
                    ThisT += 1

                    If ThisT > TeamNum Then ThisT = 1
                    If PTS1 Then
                        DGH.Rows(RowV(B)).Cells(ColVS(A)).Value = "H" & B
                        GoTo SkiPPlayer1Play
                    End If
                    DGH.Rows(RowV(B)).Cells(ColVS(A)).Value = "H" & ThisT
SkiPPlayer1Play:
                    DGH.Item(ColVS(A), RowV(B)).Style.BackColor = HomeCol

                    For C = 1 To 4

                        DGH.Rows(RowV(B)).Cells(ColExploit(A, C)).Value = CXdesc(C)
                        DGH.Item(ColExploit(A, C), RowV(B)).Style.ForeColor = Color.DarkGray
                    Next C
                Next B
                ' thatT ends one below the last home number written, so each match shifts the
                ' visitor rotation back by one.
                thatT = ThisT - 1      ' SET THE NEXT GAME START. WILL PICK UP FROM LAST VS ABOVE
            Else

                ' Stored pairings cover substitutes too. A HomeVS or VisiVS value of 0 leaves the
                ' rival cell untouched. From 1 to 10 the rival is shown normally on the other
                ' side's colour. Above 10 the rival is the value minus 10, shown dim grey on
                ' white, so 3 shows "V3" on VisiCol and 13 shows "V3" dimmed.
                For B = 1 To TeamNum + Substitutes
                    If RCard.HomeVS(RoundInPlay, RoundMatchNUmber, A, B) > 0 Then
                        For C = 1 To 4

                            DGH.Rows(RowH(B)).Cells(ColExploit(A, C)).Value = CXdesc(C)

                            DGH.Item(ColExploit(A, C), RowH(B)).Style.ForeColor = Color.DarkGray

                        Next C

                        If RCard.HomeVS(RoundInPlay, RoundMatchNUmber, A, B) > 10 Then
                            DGH.Rows(RowH(B)).Cells(ColVS(A)).Style.ForeColor = Color.DimGray
                            DGH.Rows(
                                RowH(B)).Cells(ColVS(A)).
                                Style.BackColor = Color.White


                            ' VB ranks subtraction above "&" concatenation, so the 10 is removed
                            ' before "V" is joined on and 13 yields "V3".
                            DGH.Rows(RowH(B)).Cells(ColVS(A)).Value = "V" & RCard.HomeVS(RoundInPlay, RoundMatchNUmber, A, B) - 10
                        Else
                            DGH.Rows(RowH(B)).Cells(ColVS(A)).Style.ForeColor = Color.Black
                            DGH.Rows(
                                RowH(B)).Cells(ColVS(A)).
                                Style.BackColor = VisiCol


                            DGH.Rows(RowH(B)).Cells(ColVS(A)).Value = "V" & RCard.HomeVS(RoundInPlay, RoundMatchNUmber, A, B)
                        End If

                    End If

                    If RCard.VisiVS(RoundInPlay, RoundMatchNUmber, A, B) > 0 Then
                        For C = 1 To 4
                            DGH.Rows(RowV(B)).Cells(ColExploit(A, C)).Value = CXdesc(C)

                            DGH.Item(ColExploit(A, C), RowV(B)).Style.ForeColor = Color.DarkGray
                        Next C


                        If RCard.VisiVS(RoundInPlay, RoundMatchNUmber, A, B) > 10 Then
                            DGH.Rows(RowV(B)).Cells(ColVS(A)).Style.ForeColor = Color.DimGray
                            DGH.Rows(
                                RowV(B)).Cells(ColVS(A)).Style.BackColor =
                                Color.White

                            DGH.Rows(RowV(B)).Cells(ColVS(A)).Value = "H" & RCard.VisiVS(RoundInPlay, RoundMatchNUmber, A, B) - 10
                        Else
                            DGH.Rows(RowV(B)).Cells(ColVS(A)).Style.ForeColor = Color.Black
                            DGH.Rows(
                                RowV(B)).Cells(ColVS(A)).Style.BackColor =
                                HomeCol
                            DGH.Rows(RowV(B)).Cells(ColVS(A)).Value = "H" & RCard.VisiVS(RoundInPlay, RoundMatchNUmber, A, B)
                        End If

                    End If

                    ' COLOR UP EXPLOITS
                    For C = 1 To 4
                        ' The exploit cells of every stored slot are coloured from HomeFeat and
                        ' VisiFeat, whether or not the slot has a rival: pink with black text when
                        ' set, white with grey text when not.
                        If RCard.HomeFeat(RoundInPlay, RoundMatchNUmber, A, B, C) = True Then

                            DGH.Item(ColExploit(A, C), RowH(B)).Style.BackColor = Color.Pink
                            DGH.Item(ColExploit(A, C), RowH(B)).Style.ForeColor = Color.Black

                        Else
                            DGH.Item(ColExploit(A, C), RowH(B)).Style.BackColor = Color.White
                            DGH.Item(ColExploit(A, C), RowH(B)).Style.ForeColor = Color.DimGray

                        End If

                        If RCard.VisiFeat(RoundInPlay, RoundMatchNUmber, A, B, C) = True Then

                            DGH.Item(ColExploit(A, C), RowV(B)).Style.BackColor = Color.Pink
                            DGH.Item(ColExploit(A, C), RowV(B)).Style.ForeColor = Color.Black

                        Else
                            DGH.Item(ColExploit(A, C), RowV(B)).Style.BackColor = Color.White
                            DGH.Item(ColExploit(A, C), RowV(B)).Style.ForeColor = Color.DimGray

                        End If

                    Next C
                Next B

            End If
        Next A

        ' LogForfeit is called here, after pairings are written and before points are loaded, and
        ' again after the break marks near the end.
        LogForfeit()

        ' Points for every match and every slot, substitutes included, are copied from RCard
        ' whatever the lineup source.
        For A = 1 To TourRR.TRRMatchPerRnd(1)
            For B = 1 To TeamNum + Substitutes


                DGH.Rows(RowH(B)).Cells(ColPoints(A)).Value = RCard.HomePoints(RoundInPlay, RoundMatchNUmber, A, B)

                DGH.Rows(RowV(B)).Cells(ColPoints(A)).Value = RCard.VisiPoints(RoundInPlay, RoundMatchNUmber, A, B)
            Next B
        Next A

        ' Setting header colours

        For A = ColHVNumber To ColHVAVG
            ' Header colours over the fixed columns are applied again after loading, this time
            ' including the player header rows.
            DGH.Item(A, RowHSUBheader).Style.BackColor = HomeCol
            DGH.Item(A, RowHTheader).Style.BackColor = HomeCol
            DGH.Item(A, RowHMheader).Style.BackColor = HomeCol
        Next

        For A = ColHVNumber To ColHVAVG
            DGH.Item(A, RowVSUBheader).Style.BackColor = VisiCol
            DGH.Item(A, RowVTheader).Style.BackColor = VisiCol
            DGH.Item(A, RowVMheader).Style.BackColor = VisiCol
        Next


        ' Fill in TOP headers
        DGH.Rows(RowHMheader).Cells(colwinsTTL).Value = "WINS"
        DGH.Rows(RowHMheader).Cells(colptsTTL).Value = "PTS"

        DGH.Rows(RowHMheader).Cells(colXploitTTL(1)).Value = "E"
        DGH.Rows(RowHMheader).Cells(colXploitTTL(2)).Value = "F"
        DGH.Rows(RowHMheader).Cells(colXploitTTL(3)).Value = "Z"
        DGH.Rows(RowHMheader).Cells(colXploitTTL(4)).Value = "N"

        ' Fill in Bottom headers
        DGH.Rows(RowVMheader).Cells(colwinsTTL).Value = "WINS"
        DGH.Rows(RowVMheader).Cells(colptsTTL).Value = "PTS"

        DGH.Rows(RowVMheader).Cells(colXploitTTL(1)).Value = "E"
        DGH.Rows(RowVMheader).Cells(colXploitTTL(2)).Value = "F"
        DGH.Rows(RowVMheader).Cells(colXploitTTL(3)).Value = "Z"
        DGH.Rows(RowVMheader).Cells(colXploitTTL(4)).Value = "N"
        ' The spacer after the fixed columns and the spacer after each match block are painted dim
        ' grey on every row, forming vertical dividers.
        For A = 0 To DGH.RowCount - 1
            DGH.Item(ColBlank, A).Style.BackColor = Color.DimGray
            For B = 1 To TourRR.TRRMatchPerRnd(1)

                DGH.Item(ColBlankE(B), A).Style.BackColor = Color.DimGray

            Next B
        Next A

        ' load in SS
        labSS1.Text = IIf(RCard.HVsportsRating(RoundInPlay, RoundMatchNUmber, 1) = 0, "______",
            RCard.HVsportsRating(RoundInPlay, RoundMatchNUmber, 1))

        ' Like labSS1 above, this label shows "______" when its side's stored HVsportsRating is 0,
        ' otherwise the rating itself.
        LabSS2.Text = IIf(RCard.HVsportsRating(RoundInPlay, RoundMatchNUmber, 2) = 0, "______",
            RCard.HVsportsRating(RoundInPlay, RoundMatchNUmber, 2))

        ' make grid visible but wallpapered
        DGH.Visible = True
        ' end of main grig

        ' POSITION PICTURE BOX & BUTTONS

        ' Horizontal
        labData1.Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVID, RowHTheader, True).Location.X + 5,
            DGH.GetCellDisplayRectangle(ColForfeit, RowHTheader, True).Location.Y + 1)

        ' The grid is made visible before any measuring because GetCellDisplayRectangle returns an
        ' empty rectangle for cells that are not displayed. A hidden grid, or cells scrolled out
        ' of view, would give wrong overlay positions. The team-name labels sit 5 pixels into the
        ' ID column and 1 pixel below the team header row's top.
        labData2.Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVID, RowVTheader, True).Location.X + 5,
            DGH.GetCellDisplayRectangle(ColForfeit, RowVTheader, True).Location.Y + 1)


        ' show TEAM name values
        labData1.Visible = True
        ' The team-name labels are brought in front of the grid so the cells do not hide them.
        labData1.BringToFront()
        labData2.Visible = True
        labData2.BringToFront()

        ' PAID check boxes

        chkHomePaid.Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVTeam, RowHTheader, True).Location.X + 96,
            DGH.GetCellDisplayRectangle(ColForfeit, RowHTheader, True).Location.Y + 1)
        ' Each paid checkbox sits 96 pixels right of the team column's left edge, in its side's
        ' team header row.
        chkVisiPaid.Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVTeam, RowVTheader, True).Location.X + 96,
            DGH.GetCellDisplayRectangle(ColForfeit, RowVTheader, True).Location.Y + 1)

        ' PUT IN THE CORRECT DETAILS FOR PANEL COVER

        PanMatch(6).Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(colwinsTTL, RowHTheader, True).Location.X,
            DGH.GetCellDisplayRectangle(colwinsTTL, RowHTheader, True).Location.Y)
        ' PanMatch(6) spans the totals area from WINS to the last exploit total: the last column's
        ' left plus its width minus the WINS left. If WINS starts at 700 and the last total starts
        ' at 830 with width 25, the panel is 155 wide, and two rows make it 29 high.
        PanMatch(6).Width = DGH.GetCellDisplayRectangle(colXploitTTL(4), RowHTotal, False).Location.X +
                            DGH.GetCellDisplayRectangle(colXploitTTL(4), RowHTotal, True).Width -
                            DGH.GetCellDisplayRectangle(colwinsTTL, RowHTotal, True).Location.X
        PanMatch(6).Height = thisSIZE * 2 - 1
        PanMatch(6).BackgroundImage = picMatch.Image
        LabMatch(6).Width = PanMatch(6).Width
        LabBreak(6).Width = PanMatch(6).Width
        LabMatch(6).Text = "OUT-AND-OUT"
        PanMatch(6).Visible = True
        PanMatch(6).BringToFront()


        PanTotalH(0).Location =
            New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVNumber, RowHTotal, True).Location.X,
                DGH.GetCellDisplayRectangle(ColHVNumber, RowHTotal, True).Location.Y)
        ' PanTotalH(0) starts at the number column in the home total row. Its width is the AVG
        ' column's left plus AVG's width less 2, so it covers the fixed columns up to the grey
        ' spacer.
        PanTotalH(0).Width = DGH.GetCellDisplayRectangle(ColHVAVG, RowHTotal, True).Location.X +
                             DGH.GetCellDisplayRectangle(ColHVAVG, RowHTotal, False).Width - 2
        PanTotalH(0).Height = thisSIZE * 2 - 1
        PanTotalH(0).BackgroundImage = picTotal.Image
        PanTotalH(0).BackgroundImageLayout = ImageLayout.Stretch
        PanTotalH(0).Visible = True
        PanTotalH(0).BringToFront()

        PanTotalH(6).Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(colwinsTTL, RowHTotal, True).Location.X,
            DGH.GetCellDisplayRectangle(colwinsTTL, RowHTotal, True).Location.Y + 15)
        ' PanTotalH(6) starts 15 pixels, one row, below the home total row and spans the same
        ' width as PanMatch(6), less 1. It is three rows tall.
        PanTotalH(6).Width = DGH.GetCellDisplayRectangle(colXploitTTL(4), RowHTotal, False).Location.X +
                             DGH.GetCellDisplayRectangle(colXploitTTL(4), RowHTotal, True).
                             Width -
                             DGH.GetCellDisplayRectangle(colwinsTTL, RowHTotal, True).Location.X - 1

        PanTotalH(6).Height = thisSIZE * 3 - 1

        ' background image calculator
        PanTotalH(6).BackgroundImage = picHOMEttl.Image
        PanTotalH(6).Visible = True
        PanTotalH(6).BringToFront()

        ' Constant HDCPstatement
        LabWinXH(6).Top = 3
        ' Positions inside the totals panels are fixed pixel offsets, not measured from grid
        ' cells.
        LabWinXV(6).Top = 2

        LabWinXH(6).Left = 142
        LabWinXV(6).Left = 142
        LabWinXH(6).Width = 15
        LabWinXV(6).Width = 15

        LabWinXH(6).Visible = True
        LabWinXV(6).Visible = True
        LabCumulH(6).ForeColor = Color.MidnightBlue

        LabCumulH(6).Text = ""
        LabCumulH(6).Left = 73
        LabCumulH(6).Top = 2
        LabCumulH(6).Width = 39
        LabCumulH(6).Height = 12

        LabCumulH(6).Visible = True

        ' The drag hint fills PanTotalH(0) from the label's left edge, with the swap image aligned
        ' left.
        LabTotalRowH(0).Text = "     Drag & drop members to fine-tune lineup."
        LabTotalRowH(0).Top = 6
        LabTotalRowH(0).Width = PanTotalH(0).Width - LabTotalRowH(0).Left


        LabTotalRowH(0).Image = labSwap.Image
        LabTotalRowH(0).ImageAlign = ContentAlignment.MiddleLeft

        LabTotalRowH(0).Visible = True

        ' Average INFO
        LabCumulH(0).ForeColor = Color.Black

        ' LabCumulH(0) is gold, two rows tall, as wide as PanTotalH(0), and starts with empty
        ' text.
        LabCumulH(0).BackColor = Color.Gold
        LabCumulH(0).Text = ""
        LabCumulH(0).TextAlign = ContentAlignment.MiddleCenter
        LabCumulH(0).Left = 0
        LabCumulH(0).Top = 0
        LabCumulH(0).Width = PanTotalH(0).Width
        LabCumulH(0).Height = thisSIZE * 2
        LabCumulH(0).BringToFront()


        ' vertical
        PanTotalV(0).Location =
            New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColHVNumber, RowVTotal, True).Location.X,
                DGH.GetCellDisplayRectangle(ColHVNumber, RowVTotal, True).Location.Y)
        ' The visitor fixed-column panel mirrors PanTotalH(0) on the visitor total row.
        PanTotalV(0).Width = DGH.GetCellDisplayRectangle(ColHVAVG, RowVTotal, True).Location.X +
                             DGH.GetCellDisplayRectangle(ColHVAVG, RowVTotal, False).Width - 2
        PanTotalV(0).Height = thisSIZE * 2 - 1
        PanTotalV(0).BackgroundImage = picTotal.Image
        PanTotalV(0).BackgroundImageLayout = ImageLayout.Stretch
        PanTotalV(0).Visible = True
        PanTotalV(0).BringToFront()

        PanTotalV(6).Location = New System.Drawing.Point(DGH.GetCellDisplayRectangle(colwinsTTL, RowVTotal, True).Location.X,
            DGH.GetCellDisplayRectangle(colwinsTTL, RowVTotal, True).Location.Y + 15)

        PanTotalV(6).Width = DGH.GetCellDisplayRectangle(colXploitTTL(4), RowVTotal, False).Location.X +
                             DGH.GetCellDisplayRectangle(colXploitTTL(4), RowVTotal, True).
                             Width -
                             DGH.GetCellDisplayRectangle(colwinsTTL, RowVTotal, True).Location.X
        ' Unlike the three-row home totals panel, the visitor totals panel is one row tall.
        PanTotalV(6).Height = thisSIZE - 1
        PanTotalV(6).BackgroundImage = picVISITttl.Image
        PanTotalV(6).Visible = True
        PanTotalV(6).BringToFront()

        LabCumulV(6).ForeColor = Color.MidnightBlue

        LabCumulV(6).Text = ""
        LabCumulV(6).Left = 73
        LabCumulV(6).Top = 1
        LabCumulV(6).Width = 39
        LabCumulV(6).Height = 12

        LabCumulV(6).Visible = True

        LabMidInfo(6).Text = ""
        LabMidInfo(6).Left = -1

        LabMidInfo(6).Image = labComplete.Image
        LabMidInfo(6).ImageAlign = ContentAlignment.MiddleLeft

        LabMidInfo(6).Top = thisSIZE - 1

        LabMidInfo(6).Width = labComplete.Width

        LabMidInfo(6).Visible = False

        ' panTB is placed relative to LabMidInfo(6), so it must be positioned after that label.
        ' Both stay hidden here, as does the error label LabRTTLH(6).
        panTB.Top = LabMidInfo(6).Top + 2

        panTB.Left = LabMidInfo(6).Width + 2
        panTB.Visible = False

        LabRTTLH(6).Height = labError.Height
        LabRTTLH(6).Width = labError.Width
        LabRTTLH(6).Top = LabMidInfo(6).Top + 2
        LabRTTLH(6).Left = 3
        LabRTTLH(6).Cursor = Cursors.Hand
        LabRTTLH(6).Image = labError.Image
        LabRTTLH(6).Visible = False

        ' Pts SYSTEM notice here as well


        LabTotalRowV(0).ForeColor = Color.Red

        LabTotalRowV(0).Text = "* Min/Max settings Applied"
        LabTotalRowV(0).TextAlign = ContentAlignment.MiddleLeft
        LabTotalRowV(0).Top = 15
        LabTotalRowV(0).Width = PanTotalH(0).Width - LabTotalRowH(0).Left
        ' The notice is visible only when SystemValueUsed was raised while the averages were
        ' loaded.
        LabTotalRowV(0).Visible = SystemValueUsed


        ' Other boxes


        For A = 1 To TourRR.TRRMatchPerRnd(1)
            ' For the last match of an odd count, the per-match totals panels start at the BREAK
            ' column so that column is covered too. Otherwise they start at RIVAL. Either way they
            ' end 1 pixel short of exploit column 4's right edge.
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then    ' do you want ALTERNATE COL

                PanTotalH(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColBreak, RowHTotal, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColBreak, RowHTotal, True).Location.Y)
                PanTotalH(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, False).Location.X +
                                     DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, True).Width -
                                     DGH.GetCellDisplayRectangle(ColBreak, RowHTotal, True).
                                     Location.X - 1

            Else
                PanTotalH(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColVS(A), RowHTotal, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColVS(A), RowHTotal, True).Location.Y)
                PanTotalH(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, False).Location.X +
                                     DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, True).Width -
                                     DGH.GetCellDisplayRectangle(ColVS(A), RowHTotal, True).
                                     Location.X - 1
            End If
            ' Home match panels are four rows tall and visitor match panels two rows tall.
            PanTotalH(A).Height = thisSIZE * 4 - 1

            PanTotalH(A).BackgroundImage = picTTLnew.Image    ' New box with 3 inserts
            LabMidInfo(A).Text = ""

            LabMidInfo(A).Width = PanTotalH(A).Width
            LabMidInfo(A).Height = thisSIZE * 2
            LabMidInfo(A).Left = 1
            ' LabMidInfo(A) sits 32 pixels down inside its panel, just past two rows, and spans
            ' the panel's width.
            LabMidInfo(A).Top = 32

            LabMidInfo(A).Visible = True


            ' WIns statement
            LabHcpH(A).Text = ""
            LabHcpH(A).Width = 30
            LabHcpH(A).Height = 12
            LabHcpH(A).Left = 19
            LabHcpH(A).Top = 2
            LabHcpH(A).Visible = True

            LabTotalRowH(A).Text = ""
            LabTotalRowH(A).Width = 30
            LabTotalRowH(A).Height = 12
            LabTotalRowH(A).Left = 19
            LabTotalRowH(A).Top = 16
            LabTotalRowH(A).Visible = True


            LabRTTLH(A).Text = ""
            LabRTTLH(A).Visible = True

            LabWinXH(A).Text = ""
            LabWinXH(A).Visible = True
            LabWinXV(A).Text = ""
            LabWinXV(A).Visible = True

            LabCumulH(A).Text = ""
            LabCumulH(A).Width = 30
            LabCumulH(A).Height = 12
            LabCumulH(A).Left = 67
            LabCumulH(A).Top = 16
            LabCumulH(A).Visible = True



            PanTotalH(A).Visible = True
            PanTotalH(A).BringToFront()

            '==============================

            ' vertical

            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then

                PanTotalV(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColBreak, RowVTotal, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColBreak, RowVTotal, True).Location.Y)
                PanTotalV(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowVTotal, False).Location.X +
                                     DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowVTotal, True).Width -
                                     DGH.GetCellDisplayRectangle(ColBreak, RowVTotal, True).
                                     Location.X - 1
            Else
                PanTotalV(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColVS(A), RowVTotal, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColVS(A), RowVTotal, True).Location.Y)
                PanTotalV(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowVTotal, False).Location.X +
                                     DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowVTotal, True).Width -
                                     DGH.GetCellDisplayRectangle(ColVS(A), RowVTotal, True).
                                     Location.X - 1
            End If
            PanTotalV(A).Height = thisSIZE * 2 - 1


            PanTotalV(A).BackgroundImage = picTTLnew.Image    ' New box with 3 inserts

            ' WIns statement
            LabHcpV(A).Text = ""
            LabHcpV(A).Width = 30
            LabHcpV(A).Height = 12
            LabHcpV(A).Left = 19
            LabHcpV(A).Top = 2
            LabHcpV(A).Visible = True

            LabTotalRowV(A).Text = ""
            LabTotalRowV(A).Width = 30
            LabTotalRowV(A).Height = 12
            LabTotalRowV(A).Left = 19
            LabTotalRowV(A).Top = 16
            LabTotalRowV(A).Visible = True

            LabRTTLV(A).Text = ""
            LabRTTLV(A).Visible = True

            LabCumulV(A).Text = ""
            LabCumulV(A).Width = 30
            LabCumulV(A).Height = 12
            LabCumulV(A).Left = 67
            LabCumulV(A).Top = 16
            LabCumulV(A).Visible = True


            PanTotalV(A).Visible = True
            PanTotalV(A).BringToFront()


            ' PAD out MATCH log boxes

            ' from column breaks to final below
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then

                ' PanMatch(A) heads each match block from the top row 0, while its width is
                ' measured on the home total row.
                PanMatch(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColBreak, 0, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColBreak, 0, True).Location.Y)
                PanMatch(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, False).Location.X +
                                    DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, True).Width -
                                    DGH.GetCellDisplayRectangle(ColBreak, RowHTotal, True).Location.X - 1
            Else
                PanMatch(A).Location =
                    New System.Drawing.Point(DGH.GetCellDisplayRectangle(ColVS(A), 0, True).Location.X,
                        DGH.GetCellDisplayRectangle(ColVS(A), 0, True).Location.Y)
                PanMatch(A).Width = DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, False).Location.X +
                                    DGH.GetCellDisplayRectangle(ColExploit(A, 4), RowHTotal, True).Width -
                                    DGH.GetCellDisplayRectangle(ColVS(A), RowHTotal, True).Location.X - 1
            End If

            PanMatch(A).Height = thisSIZE * 2 - 1
            PanMatch(A).BackgroundImage = picMatch.Image
            LabMatch(A).Width = PanMatch(A).Width
            LabBreak(A).Width = PanMatch(A).Width
            LabMatch(A).Text = "ROUND " & A

            PanMatch(A).Visible = True
            PanMatch(A).BringToFront()

            ' Break labels follow the match number: odd matches say HOME BREAKS, even matches
            ' VISITOR BREAKS, and the last match of an odd count ALTERNATE BREAK. With three
            ' matches that gives HOME, VISITOR, ALTERNATE.
            If A Mod 2 = 1 Then ' ODD - home breaks
                If A = TourRR.TRRMatchPerRnd(1) Then
                    LabBreak(A).Text = "ALTERNATE BREAK"
                Else
                    LabBreak(A).Text = "HOME BREAKS"
                End If

            Else ' EVEN - visitor breaks
                LabBreak(A).Text = "VISITOR BREAKS"
            End If

        Next A


        ' Blank out empty cells
        For A = 0 To DGH.RowCount - 1
            For B = 0 To DGH.ColumnCount - 1
                ' Any cell still holding Nothing after loading is given an empty string. This pass
                ' runs before the break marks are written.
                If DGH.Rows(A).Cells(B).Value = Nothing Then DGH.Rows(A).Cells(B).Value = ""


            Next
        Next

        ' Alternate-break marks are written only for the last match of an odd count, and only from
        ' starter rows.
        For A = 1 To TourRR.TRRMatchPerRnd(1)
            If A Mod 2 = 1 And A = TourRR.TRRMatchPerRnd(1) Then
                For B = 1 To TeamNum


                    ' The mark alternates by grid row position, not by slot number. With home
                    ' players on rows 3 to 7, rows 3, 5 and 7 get "H" on HomeCol, and rows 4 and 6
                    ' get "V" on VisiCol.
                    DGH.Rows(RowH(B)).Cells(ColBreak).Value = IIf(RowH(B) Mod 2 <> 0, "H", "V")
                    DGH.Item(ColBreak, RowH(B)).Style.BackColor = IIf(RowH(B) Mod 2 <> 0, HomeCol, VisiCol)
                    ' Paint out the attached Vs if playing alternate break.
                    Dim BreakCol As Short = ReturnOpponentRow(RowH(B), ColVS(A))    ' Row where attached Opponent vs is set from home row perceive.
                    ' The same mark and colour are copied to the row that ReturnOpponentRow gives
                    ' for this home row and the match's rival column. This has to run after the
                    ' rival cells are written.
                    DGH.Rows(BreakCol).Cells(ColBreak).Value = DGH.Rows(RowH(B)).Cells(ColBreak).Value
                    DGH.Item(ColBreak, BreakCol).Style.BackColor = DGH.Item(ColBreak, RowH(B)).Style.BackColor
                Next
            End If
        Next


        ' Check to see if there are any forfeit rows
        LogForfeit()

        ' End of newgrid

        ' Load in any existing scores
        LoadCardVariable()

        ' CompileALL runs last, once LoadCardVariable has run and every grid cell and overlay
        ' above is in place.
        CompileALL()

        ' Exit Sub keeps a normal finish from falling through into the error handler.
        Exit Sub

Error_Handler:
        ' ErrorNotice receives the error number and this method's name, taken by reflection.
        ' Resume Next then returns to the statement after the one that failed, so after an error
        ' some cells or panels may stay unset while the rest still load.
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        Resume Next
    End Sub

    '--------------------------------------------------------------------------------------
End Class
