' Fills the form's DG1 grid with one of two sheets: a roster or a per-round statistics table.
' DGLoadPlayer adds one row per player or team, reading contact details from the player file when
' the database matches and the run is not a simulation. DGLoadStatus saves the tour, then walks
' every round and each pairing in the wheel. For each pairing it fills home and visitor columns
' with figures from RCard, Pool and TourRR. Both methods record the open sheet in LastSheetOpen,
' hide the grid while rebuilding it and show it again at the end.
Partial Public Class RRsheet
    Inherits System.Windows.Forms.Form

    Private Sub DGLoadPlayer()
        ' On any error ErrorNotice reports it and Resume Next carries on with the next statement,
        ' so one bad row doesn't stop the grid being built and shown.
        On Error GoTo Err_Renamed
        'This routine put the information into the Form
        Dim a As Short
        Dim TheSkill As String
        Dim TheHContact As String
        Dim TheWNumber As String
        Dim TheWExtension As String
        Dim Daytime As String
        labTitle.Text = "CURRENT ROSTER"
        LastSheetOpen = "ROSTER"
        lblToHtml.Visible = True
        labWOline.Visible = False
        Dim MyImageColumn As DataGridViewImageColumn
        Dim MyImageColumn2 As DataGridViewImageColumn

        TheWExtension = ""
        TheWNumber = ""
        TheHContact = ""
        DG1.Rows.Clear()
        DG1.Columns.Clear()
        DG1.Refresh()
        ' The grid stays hidden while it is rebuilt and is shown again at the end.
        DG1.Visible = 0

        DG1.ColumnHeadersDefaultCellStyle.Font = FontA6
        DG1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DG1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' A 40-pixel row fits the two-line name cell, which holds the full name, a line break and
        ' the alias.
        CellH = 40

        With DG1.RowTemplate
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .DefaultCellStyle.ForeColor = Color.Black
            .MinimumHeight = CellH
            .Height = CellH
        End With

        MyImageColumn = New DataGridViewImageColumn
        MyImageColumn2 = New DataGridViewImageColumn
        If Tour.Tteam = False Then
            DG1.Columns.Add(MyImageColumn)
            DG1.Columns.Add("NAME", "PLAYER NAME")

            If TourRR.TScoringSystem = 0 Then
                DG1.Columns.Add("SKILL", Pool.RTskillVar(False))
            Else
                DG1.Columns.Add("SKILL", "AVG.")
            End If
            DG1.Columns.Add("CONTACT", "CONTACT")
            Dim tw As Int16
            tw = 0
            ' The contact column takes what is left of the fixed total width: 30+120+60 = 210 is
            ' used by the first three columns here.
            DG1.Columns(0).Width = 30
            tw = tw + DG1.Columns(0).Width
            DG1.Columns(1).Width = 120
            tw = tw + DG1.Columns(1).Width
            DG1.Columns(2).Width = 60
            tw = tw + DG1.Columns(2).Width
            DG1.Columns(3).Width = &H307 - tw
        Else
            DG1.Columns.Add(MyImageColumn)
            DG1.Columns.Add("NAME", "TEAM NAME")
            DG1.Columns.Add("CAPTAIN", "CAPTAIN")
            DG1.Columns.Add("CONTACT", "CONTACT")
            Dim tw As Int16
            tw = 0
            ' In team mode the captain column is 120 wide, so the first three columns use
            ' 30+120+120 = 270 of the total.
            DG1.Columns(0).Width = 30
            tw = tw + DG1.Columns(0).Width
            DG1.Columns(1).Width = 120
            tw = tw + DG1.Columns(1).Width
            DG1.Columns(2).Width = 120
            tw = tw + DG1.Columns(2).Width
            DG1.Columns(3).Width = &H307 - tw
        End If

        ' Adds Player empty rows at once; the loop below fills row a-1 for player a.
        DG1.Rows.Add(Player)


        If CorrectDatabase = False Then
            RC = MsgBox("This Round-Robin was not created with the current database." & _
                    "  Roster information will be limited.", MsgBoxStyle.OkOnly, GameName)
        Else
            If IsTourSim = False Then
                ' File 4 is closed before it is reopened for random access, with the record length
                ' taken from PlayM, so that FileGet can read a player by record number.
                FileClose(4)
                FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
            End If
        End If

        For a = 1 To Player
            ' With either MiscBool setting on, real pictures are loaded only from a simulation or
            ' a matching database. Otherwise a dummy picture is put in picRRperson and fitted into
            ' picShow, whose image goes into column 0.
            If (Setting.MiscBool(9) Or Setting.MiscBool(13)) Then
                If IsTourSim = True Then
                    LoadSheetpic(a)
                Else
                    If CorrectDatabase = True Then
                        LoadSheetpic(a)
                    End If
                End If
            Else
                Pool.LoadDumPicPerson(picRRperson, a, False)
                FitMyJoePic(picRRperson, picShow)
            End If

            If IsTourSim = False And CorrectDatabase = True Then
                ' The record number comes from Tour.TPlayNameMainID, so the grid row order follows
                ' the tour's player order, not the file order.
                FileGet(4, PlayM, Tour.TPlayNameMainID(a))
                ' Unused fixed-length fields come back filled with null characters (6 for the
                ' extension, 15 for each phone number); those are shown as empty instead of
                ' trimmed.
                If PlayM.Wextension = StrDup(6, vbNullChar) Then
                    TheWExtension = ""
                Else
                    TheWExtension = Trim(PlayM.Wextension)
                End If
                If PlayM.Wnumber = StrDup(15, vbNullChar) Then
                    TheWNumber = ""
                Else
                    TheWNumber = Trim(PlayM.Wnumber)
                End If
                If PlayM.Hnumber = StrDup(15, vbNullChar) Then
                    TheHContact = ""
                Else
                    TheHContact = Trim(PlayM.Hnumber)
                End If
                If TheWExtension = "" Then
                    ' Padding the daytime number to 26 and the cell number to 15 lines up the
                    ' columns of the text. For example, a 12-character number gets 14 trailing
                    ' spaces. With an extension, the padding covers the number and " Ext:" part
                    ' together.
                    Daytime = "Daytime: " & TheWNumber.PadRight(26, CChar(" ")) & " Cell: " & TheHContact.PadRight(15, CChar(" ")) & " " & Trim(PlayM.Email)
                Else
                    Daytime = "Daytime: " & (TheWNumber & " Ext:" & TheWExtension).PadRight(26, CChar(" ")) & " Cell: " & _
                                                    TheHContact.PadRight(15, CChar(" ")) & " " & Trim(PlayM.Email)
                End If
            Else
                If IsTourSim = True Then
                    Daytime = "Simulation / Database Record N/A"
                Else
                    Daytime = "Database Record N/A"
                End If
            End If

            DG1.Rows(a - 1).Cells(0).Value = picShow.Image
            DG1.Rows(a - 1).Cells(1).Value = (Make25Max(Tour.TPlayFullName(a), 16, False) & vbCrLf & "Alias: " & Tour.TPlayName(a))
            If Tour.Tteam = True Then
                ' In team mode the third column shows up to the first 70 characters of
                ' PlayM.AddInfo.
                DG1.Rows(a - 1).Cells(2).Value = Trim(Mid(PlayM.AddInfo, 1, 70))
            Else
                If TourRR.TScoringSystem = 0 Then
                    ' Scoring system 0 shows the rank text from Pool. Otherwise a simulation shows
                    ' a random value from SimrandObj, and a real run shows LastHandiFactor, or N/A
                    ' when it is zero.
                    TheSkill = Pool.RTskillRankToShow(a, "", False, False, False, False)
                ElseIf IsTourSim = True Then
                    TheSkill = "AVG:" & SimrandObj.Next(10, 90)
                Else
                    TheSkill = "AVG:" & IIf(PlayM.LastHandiFactor = 0, "N/A", PlayM.LastHandiFactor)
                End If
                DG1.Rows(a - 1).Cells(2).Value = TheSkill
            End If
            DG1.Rows(a - 1).Cells(3).Value = Daytime
        Next a
        Dim r As Int16, c As Int16

        For r = 0 To DG1.RowCount - 1
            ' Every text cell gets an empty string in place of Nothing. Column 0 is skipped
            ' because it is an image column.
            For c = 1 To DG1.ColumnCount - 1
                If DG1.Rows(r).Cells(c).Value = Nothing Then DG1.Rows(r).Cells(c).Value = ""
            Next
        Next

        DG1.Visible = True
        Exit Sub
Err_Renamed:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub DGLoadStatus()
        On Error GoTo Err_Renamed
        'This routine put the information into the Form
        Dim r As Short
        Dim c As Short
        Dim x As Short
        Dim RoundTot As Short
        Dim RoundToShow As Short
        Dim NbWheel As Short
        Dim t1 As Short
        Dim t2 As Short
        Dim WithLoop As Short
        Dim Round As Short
        Dim mycolumn As DataGridViewColumn


        ' One grid row per pairing: wheel slots are taken two at a time from the top. For example,
        ' PassUboundWheel = 7 gives 4 rows, visiting slots 7, 5, 3 and 1.
        NbWheel = Math.Round((PassUboundWheel + 1) / 2)
        ' The tour is saved before the grid is built, and the last round with some completed
        ' results is stored in Pool for later statistics lookups.
        Pool.SaveTour(False, False, False)
        Pool.LastRoundToLookUpforStat = Pool.LastRobinRoundWithSomeCompleted()

        labTitle.Text = "STATISTICS"
        LastSheetOpen = "STAT"
        lblToHtml.Visible = True
        labWOline.Visible = False
        DG1.Rows.Clear()
        DG1.Columns.Clear()
        DG1.Refresh()
        DG1.Visible = 0

        DG1.ColumnHeadersDefaultCellStyle.Font = FontA6
        DG1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DG1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        CellH = 20

        With DG1.RowTemplate
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .DefaultCellStyle.ForeColor = Color.Black
            .MinimumHeight = CellH
            .Height = CellH
        End With

        For Round = 1 To 24
            SmallCStatHead(Round) = ""
        Next

        ' Each column's index is stored in a CStat field and its short label in SmallCStatHead at
        ' that same index. Cells are then addressed through these fields, so adding or moving a
        ' column only needs changes here. The column name passed to Add is the index as text.
        c = 0
        DG1.Columns.Add(c, "RND")
        CStatRound = c
        c = c + 1
        SmallCStatHead(c - 1) = "ROUND"
        DG1.Columns.Add(c, "HOME TEAM")
        CStatTeam1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "HOME"
        DG1.Columns.Add(c, "PAID")
        CStatDue1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "PAID"
        DG1.Columns.Add(c, "SSHP")
        CStatRating1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "SSHP"
        DG1.Columns.Add(c, "BALL PTS")
        CStatBPoints1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "B-PTS"
        DG1.Columns.Add(c, "GAME WON")
        CStatGameWon1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "G-WON"
        DG1.Columns.Add(c, "TEAM PTS")
        CStatTPoints1 = c
        c = c + 1
        SmallCStatHead(c - 1) = "T-PTS"
        DG1.Columns.Add(c, "VISITOR TEAM")
        CStatTeam2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "VISITOR"
        DG1.Columns.Add(c, "PAID")
        CStatDue2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "PAID"
        DG1.Columns.Add(c, "SSHP")
        CStatRating2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "SSHP"
        DG1.Columns.Add(c, "BALL PTS")
        CStatBPoints2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "B-PTS"
        DG1.Columns.Add(c, "GAME WON")
        CStatGameWon2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "G-WON"
        DG1.Columns.Add(c, "TEAM PTS")
        CStatTPoints2 = c
        c = c + 1
        SmallCStatHead(c - 1) = "T-PTS"
        DG1.Columns.Add(c, "SESSION")
        CStatSession = c
        c = c + 1
        SmallCStatHead(c - 1) = "SESSION"

        DG1.Columns(CStatRound).Width = 25
        DG1.Columns(CStatTeam1).Width = 120
        DG1.Columns(CStatDue1).Width = 25
        DG1.Columns(CStatRating1).Width = 30
        DG1.Columns(CStatBPoints1).Width = 35
        DG1.Columns(CStatGameWon1).Width = 30
        DG1.Columns(CStatTPoints1).Width = 30
        DG1.Columns(CStatTeam2).Width = 120
        DG1.Columns(CStatDue2).Width = 25
        DG1.Columns(CStatRating2).Width = 30
        DG1.Columns(CStatBPoints2).Width = 35
        DG1.Columns(CStatGameWon2).Width = 30
        DG1.Columns(CStatTPoints2).Width = 30
        DG1.Columns(CStatSession).Width = 221
        ' Sorting is turned off so rows stay grouped by round in the order the loop writes them.
        For Each mycolumn In DG1.Columns
            mycolumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        x = 0

        ' Total rounds is RobinRound times TPointsSysCurrentSPIN; for example 3 and 2 give 6
        ' rounds of rows.
        RoundTot = RobinRound * TourRR.TPointsSysCurrentSPIN

        For Round = 1 To RoundTot
            ' Home and visitor swap on even rounds. With RoundToShow = 7, round 1 has slot 7 at
            ' home and slot 8 visiting, and round 2 has slot 8 at home and slot 7 visiting.
            If Round Mod 2 <> 0 Then
                t1 = 0
                t2 = 1
            Else
                t1 = 1
                t2 = 0
            End If
            ' NbWheel rows are appended for each round, and x keeps counting across rounds, so
            ' rows stay in round order with no gaps.
            DG1.Rows.Add(NbWheel)
            RoundToShow = PassUboundWheel
            Do While RoundToShow >= 1
                ' WithLoop is the game index for this slot; it picks the RCard entries, while the
                ' team names come straight from the grid slots.
                WithLoop = Pool.GameID(RoundToShow, False)
                DG1.Rows(x).Cells(CStatRound).Value = Round
                DG1.Rows(x).Cells(CStatTeam1).Value = TourRR.GridIDNick(Round, RoundToShow + t1)
                ' Paid is shown as Y or left blank, and a rating is shown only when it is above
                ' zero.
                DG1.Rows(x).Cells(CStatDue1).Value = IIf(RCard.HasPaid(Round, WithLoop, 1) = True, "Y", "")
                DG1.Rows(x).Cells(CStatRating1).Value = IIf(RCard.HVsportsRating(Round, WithLoop, 1) > 0, Str(RCard.HVsportsRating(Round, WithLoop, 1)), "")
                DG1.Rows(x).Cells(CStatBPoints1).Value = RCard.HVPointCumul(Round, WithLoop, 1)
                DG1.Rows(x).Cells(CStatGameWon1).Value = Pool.RTgameWon(Round, WithLoop, TourRR.GridIDNick(Round, RoundToShow + t1), False)
                ' Team points are the sum of round points and OVR points taken from RCard for that
                ' side.
                DG1.Rows(x).Cells(CStatTPoints1).Value = RCard.RNDTeamPointWon(Round, WithLoop, 1) + RCard.OVRTeamPointWon(Round, WithLoop, 1)
                DG1.Rows(x).Cells(CStatTeam2).Value = TourRR.GridIDNick(Round, RoundToShow + t2)
                DG1.Rows(x).Cells(CStatDue2).Value = IIf(RCard.HasPaid(Round, WithLoop, 2) = True, "Y", "")
                DG1.Rows(x).Cells(CStatRating2).Value = IIf(RCard.HVsportsRating(Round, WithLoop, 2) > 0, Str(RCard.HVsportsRating(Round, WithLoop, 2)), "")
                DG1.Rows(x).Cells(CStatBPoints2).Value = RCard.HVPointCumul(Round, WithLoop, 2)
                DG1.Rows(x).Cells(CStatGameWon2).Value = Pool.RTgameWon(Round, WithLoop, TourRR.GridIDNick(Round, RoundToShow + t2), False)
                DG1.Rows(x).Cells(CStatTPoints2).Value = RCard.RNDTeamPointWon(Round, WithLoop, 2) + RCard.OVRTeamPointWon(Round, WithLoop, 2)
                ' Session info is written only when GridPos for this slot is not 2; otherwise the
                ' cell stays Nothing and is blanked below.
                If TourRR.GridPos(Round, RoundToShow) = 2 Then
                Else
                    DG1.Rows(x).Cells(CStatSession).Value = Pool.RTSessionInfo(RoundToShow, Round)
                End If
                x = x + 1
                RoundToShow = RoundToShow - 2
            Loop
        Next Round


        ' Every cell, including the round column, gets an empty string in place of Nothing; this
        ' sheet has no image column to skip.
        For r = 0 To DG1.RowCount - 1
            For c = 0 To DG1.ColumnCount - 1
                If DG1.Rows(r).Cells(c).Value = Nothing Then DG1.Rows(r).Cells(c).Value = ""
            Next
        Next

        DG1.Visible = True
        Exit Sub
Err_Renamed:
        ' As in DGLoadPlayer, an error is reported and execution resumes at the next statement, so
        ' the rest of the grid is still filled and shown.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub


End Class
