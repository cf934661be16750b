' Shows a round-robin's per-round settings in DG1 and turns clicks on its cells into edits of the
' shared TourRR and Tour records, with the Pool form kept in step. DGLoadSettings rebuilds the
' whole grid from those records: each round gets one row, plus one row for each extra session when
' the round is split. Every row stores its round number in a hidden column. TakeAction works out
' which round was clicked, then either edits that cell through the floating panCell or switches
' Pool to another round. RegisterAction writes back a pending session-time edit, using the
' LastActionColIndex/LastActionRowIndex pair that TakeAction sets and DGLoadSettings resets to -1.
Partial Public Class RRsheet
    Inherits System.Windows.Forms.Form

#Region "DATAGRID HANDLING"

#Region "CLASS SCOPED VARIABLES"
#End Region  'CLASS SCOPED VARIABLES

    Private Sub DGLoadSettings()
        ' Errors are reported through ErrorNotice and then Resume Next carries on at the following
        ' statement, so a failing cell write does not stop the rest of the grid from loading.
        On Error GoTo oops

        ' The same TRaceArr(3, 1) = 1 test renames the first column to OPEN below, and makes
        ' TakeAction ignore clicks in the split and lock columns.
        If Tour.TRaceArr(3, 1) = 1 Then
            labTitle.Text = "SESSION SETTINGS"
        Else
            labTitle.Text = "ROUNDS SETTINGS"
        End If
        ' TakeAction and the two tab clicks only act on the grid when this marker says the
        ' settings sheet is showing.
        LastSheetOpen = "ROUND"

        lblToHtml.Visible = True
        labWOline.Visible = False
        DG1.Rows.Clear()
        DG1.Columns.Clear()
        DG1.Refresh()
        ' DG1 stays hidden while the columns and rows are rebuilt and is shown again once every
        ' cell is filled.
        DG1.Visible = False
        DG1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DG1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DG1.ColumnHeadersDefaultCellStyle.Font = FontA6
        DG1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim Col As Short

        'ADJUST THE COLUMN AND ROW VISIBLE AREA
        LastActionColIndex = -1
        ' -1 tells RegisterAction that no cell has been opened for editing since this rebuild, so
        ' an old panel edit is not written to a row that may no longer exist.
        LastActionRowIndex = -1
        CellH = 20

        'SET THE DEFAULT SELECTED AND NON-SELECTED CELL STYLE
        With DG1.RowTemplate
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .DefaultCellStyle.ForeColor = Color.Black
            .MinimumHeight = CellH
            .Height = CellH
        End With

        'COLUMN SETTINGS
        Col = 0
        If Tour.TRaceArr(3, 1) = 1 Then
            DG1.Columns.Add(Col, "OPEN")
            ColSRound = Col
            Col = Col + 1
        Else
            DG1.Columns.Add(Col, "ROUND")
            ColSRound = Col
            Col = Col + 1
        End If

        ' This hidden column holds the round number on every row, including session rows whose
        ' visible round cell stays blank. TakeAction, RegisterAction and the round switch all
        ' depend on it.
        DG1.Columns.Add(Col, "")
        ColSHiddenRound = Col
        Col = Col + 1

        DG1.Columns.Add(Col, "RACE")
        ColSRace = Col
        Col = Col + 1

        DG1.Columns.Add(Col, "HANDICAP / SCORING SYSTEM")
        ColSHand = Col
        Col = Col + 1

        DG1.Columns.Add(Col, "SPLIT ROUND")
        ColSSplit = Col
        Col = Col + 1

        DG1.Columns.Add(Col, UCase(GameApparatus) & " ON")
        ColSOPen = Col
        Col = Col + 1

        DG1.Columns.Add(Col, UCase(GameApparatus) & " LOCK")
        ColSLock = Col
        Col = Col + 1

        DG1.Columns.Add(Col, "SS#")
        ColSSessionNum = Col
        Col = Col + 1

        DG1.Columns.Add(Col, "SESSION GAME TIME")
        ColSGameTime = Col
        Col = Col + 1

        DG1.Columns(ColSRound).Width = 40
        DG1.Columns(ColSHiddenRound).Visible = False
        DG1.Columns(ColSRace).Width = 40
        DG1.Columns(ColSHand).Width = 320
        DG1.Columns(ColSSplit).Width = 40
        DG1.Columns(ColSOPen).Width = 40
        DG1.Columns(ColSLock).Width = 40
        DG1.Columns(ColSSessionNum).Width = 30
        DG1.Columns(ColSGameTime).Width = 220

        Dim column As Windows.Forms.DataGridViewColumn
        For Each column In DG1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '========================================================
        'START COLLECTING THE DATA FOR THE DATAGRID OBJECT
        '========================================================
        Dim CurrentRow As Short
        CurrentRow = 0
        Dim SelectedRow As Short
        SelectedRow = 0

        Dim Ctr3 As Short = 1
        ' Builds one main row per round, with rounds numbered from 1 up to RobinRound *
        ' TPointsSysCurrentSPIN.
        While Ctr3 <= RobinRound * TourRR.TPointsSysCurrentSPIN
            DG1.Rows.Add()
            CurrentRow = CShort(DG1.Rows.Count - 1)
            DG1.Rows(CurrentRow).Cells(ColSRound).Value = Ctr3
            DG1.Rows(CurrentRow).Cells(ColSHiddenRound).Value = Ctr3
            ' Under scoring system 0 the race cell is filled or dimmed depending on the round's
            ' pass-table code. Under system 1 the race cell is left empty and every row shows
            ' HandiInfo(1, True). The DimmedCol forecolor set here is what TakeAction later checks
            ' to refuse a race or lock edit.
            Select Case TourRR.TScoringSystem
                Case 0
                    Select Case TourRR.TPassTable(Ctr3)
                        Case 0, 4, 15, 16
                            DG1.Rows(CurrentRow).Cells(ColSRace).Value = TourRR.RoundRace(Ctr3)
                            DG1.Item(ColSRace, CurrentRow).Style.ForeColor = Color.Black

                        Case 11, 12, 13
                            ' Column 55 of the custom handicap row is read to tell whether the
                            ' custom game has a single race target. The round number is taken back
                            ' from the round cell that was just written.
                            Select Case TourRR.TCustHand(DG1.Rows(CurrentRow).Cells(ColSRound).Value, 55)
                                Case "GC9" 'ANY GC-9 CUSTOM GAME IS FIGURE TO HAVE NO DEDICATED SINGLE TARGET 
                                    DG1.Rows(CurrentRow).Cells(ColSRace).Value = "N/A"
                                    DG1.Item(ColSRace, CurrentRow).Style.ForeColor = DimmedCol
                                Case Else
                                    DG1.Rows(CurrentRow).Cells(ColSRace).Value = TourRR.RoundRace(Ctr3)
                                    DG1.Item(ColSRace, CurrentRow).Style.ForeColor = Color.Black
                            End Select

                        Case 14
                            DG1.Rows(CurrentRow).Cells(ColSRace).Value = "N/A"
                            DG1.Item(ColSRace, CurrentRow).Style.ForeColor = DimmedCol

                        Case Else
                            DG1.Rows(CurrentRow).Cells(ColSRace).Value = "N/A"
                            DG1.Item(ColSRace, CurrentRow).Style.ForeColor = DimmedCol
                    End Select
                    DG1.Rows(CurrentRow).Cells(ColSHand).Value = HandiInfo(Ctr3, False)

                Case 1
                    DG1.Rows(CurrentRow).Cells(ColSHand).Value = HandiInfo(1, True)
                Case Else
            End Select

            DG1.Rows(CurrentRow).Cells(ColSOPen).Value = OpenTablePerRound(Ctr3)
            ' The split flag is shown as "Y" or "N". The lock cell only means something for split
            ' rounds, so unsplit rounds get a dimmed "N/A" there.
            DG1.Rows(CurrentRow).Cells(ColSSplit).Value = IIf(TourRR.NeedSessions(Ctr3) = True, "Y", "N")
            DG1.Rows(CurrentRow).Cells(ColSLock).Value = IIf(TourRR.NeedSessions(Ctr3) = False, "N/A", IIf(TourRR.TableLock(Ctr3) = True, "Y", "N"))

            If TourRR.NeedSessions(Ctr3) = False Then
                DG1.Item(ColSLock, CurrentRow).Style.ForeColor = DimmedCol
            End If

            DG1.Item(ColSHiddenRound, CurrentRow).Style.BackColor = DimmedCol
            DG1.Item(ColSRound, CurrentRow).Style.Font = FontA10B
            DG1.Item(ColSRound, CurrentRow).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The main row is always session 1. Its game-time text comes from
            ' SessionLocation(round, 1).
            DG1.Rows(CurrentRow).Cells(ColSSessionNum).Value = 1
            DG1.Rows(CurrentRow).Cells(ColSGameTime).Value = Trim(TourRR.SessionLocation(Ctr3, 1))

            ' The row for the round in play is highlighted and remembered, so the current cell can
            ' be placed on it after the loop. If no round matches, the current cell goes to row 0.
            If Ctr3 = RoundInPlay Then
                DG1.Rows(CurrentRow).DefaultCellStyle.BackColor = Color.LightSkyBlue
                SelectedRow = CurrentRow
            End If


            ' A split round gets extra rows for sessions 2 to NumSession. For example, 3 sessions
            ' add two rows whose only visible values are the SS# and the game time. NumSession
            ' returns 0 when no table is on, and the loop then does not run.
            If TourRR.NeedSessions(Ctr3) = True Then
                If NumSession(Ctr3) > 1 Then
                    For Ctr As Short = 2 To NumSession(Ctr3)
                        DG1.Rows.Add()
                        CurrentRow = CShort(DG1.Rows.Count - 1)
                        DG1.Rows(CurrentRow).Cells(ColSHiddenRound).Value = Ctr3
                        DG1.Rows(CurrentRow).Cells(ColSSessionNum).Value = Ctr
                        DG1.Rows(CurrentRow).Cells(ColSGameTime).Value = Trim(TourRR.SessionLocation(Ctr3, DG1.Rows(CurrentRow).Cells(ColSSessionNum).Value))
                    Next
                End If
            End If
            Ctr3 = Ctr3 + 1
        End While
        DG1.CurrentCell = DG1.Rows(SelectedRow).Cells(0)

        ' Empty cells are set to "". TakeAction's Trim(CStr(...)) = "" tests then make clicks on
        ' the blank race, hand, split and lock cells of session rows do nothing.
        For Ctr5 As Short = 0 To DG1.RowCount - 1
            For Ctr4 As Short = 0 To DG1.ColumnCount - 1
                If DG1.Rows(Ctr5).Cells(Ctr4).Value = Nothing Then
                    DG1.Rows(Ctr5).Cells(Ctr4).Value = ""
                End If
            Next
        Next
        DG1.Visible = True
        Exit Sub
oops:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Counts how many sessions a round needs when its matches are played in batches the size of
    ''' the number of open tables.
    ''' </summary>
    Private Function NumSession(ByVal RoundX As Short) As Short
        Dim TotalSessions As Short = 1
        Dim CurrentNumOfMatches As Short = 0
        Dim OpenTable As Short = OpenTablePerRound(RoundX)
        If OpenTable = 0 Then Return 0

        ' Walks the wheel positions from PassUboundWheel down in steps of 2. Each position whose
        ' GridPos is not 2 counts as a match. Whenever a batch fills the open tables, a new
        ' session starts, unless that batch ended at position 1. Example: 3 open tables and 7
        ' counted matches give sessions 2 and 3 after the 3rd and 6th matches, for a total of 3.
        For Ctr2 As Integer = PassUboundWheel To 1 Step -2
            If TourRR.GridPos(RoundX, Ctr2) <> 2 Then
                CurrentNumOfMatches = CurrentNumOfMatches + 1
                If CurrentNumOfMatches = OpenTable Then
                    If Ctr2 > 1 Then
                        TotalSessions = TotalSessions + 1
                    End If
                    CurrentNumOfMatches = 0
                End If
            End If
        Next
        Return TotalSessions
    End Function

    ''' <summary>
    ''' Counts the tables switched on for the round, checking table 1 through MaxTable. The result
    ''' is both the ON column value and the batch size used in NumSession.
    ''' </summary>
    Private Function OpenTablePerRound(ByVal RoundX As Short) As Short
        Dim NumOfTables As Short = 0
        For OT As Short = 1 To CShort(MaxTable)
            If TourRR.TableOn(RoundX, OT) = True Then
                NumOfTables = NumOfTables + 1
            End If
        Next
        Return NumOfTables
    End Function
#End Region 'DATAGRID HANDLING

#Region "SCREEN SWITCHES"
    'Picture Setting subs changing the look and the prefs of each individual players
    Private Sub LoadSheetpic(ByVal lineup As Short)
        On Error GoTo oops
        Dim CountryFlag As Short = 0
        Dim RegCountryCode As String = ""

        ' In a simulated tour, the image comes either from the hall's country flag or from
        ' ImageList4. Otherwise it comes from the player's contact country, a stored .jpg, or a
        ' generic picture.
        If IsTourSim Then

            ' THE FIRST 72 SPOT REPRESENTS THE NUMBER OF HUMAN PLAYERS
            If Setting.MiscBool(13) = True Then
                ' If the hall country has no entry in CountFlag, the white label image is shown
                ' instead, so a picture is always set.
                If CountFlag.ContainsKey(Trim(MyHall.Hcountry)) Then
                    picRRperson.Image = CountFlag.Item(Trim(MyHall.Hcountry))
                    FitMyJoePic(picRRperson, picShow)
                Else
                    picRRperson.Image = Pool.labWhite.Image
                    FitMyJoePic(picRRperson, picShow)
                End If
                Exit Sub
            Else
                CountryFlag = TomPic(lineup)
                ' The picture index is capped at SimPicVariety. A name ending in "." moves the
                ' index into the second block of ImageList4, which starts SimPicVariety entries
                ' later. Example: SimPicVariety 10 and TomPic 4 give index 14.
                If CountryFlag > SimPicVariety Then
                    CountryFlag = SimPicVariety
                End If
                If RRight(Trim(Tom(lineup)), 1) = "." Then
                    CountryFlag = SimPicVariety + CountryFlag
                    picRRperson.Image = Pool.ImageList4.Images(CountryFlag)
                Else
                    CountryFlag = 0 + CountryFlag
                    picRRperson.Image = Pool.ImageList4.Images(CountryFlag)
                End If
            End If

            picRRperson.Image = Pool.ImageList4.Images(CountryFlag)
            FitMyJoePic(picRRperson, picShow)

        Else
            ' WE ARE DEALING WITH REGULAR PLAYERS RECORD FILE.
            'THIS DETERMINES IF THE PLAYERS PICTURE IS DISPLAYED OR A GENERIC ONE
            If Setting.MiscBool(13) = True Then 'SHOW COUNTRY FLAG
                If UserFileLogged = True Then
                    ' GetContact returns a country code for the player. "XXX", and any code not
                    ' found in CountFlag, both fall back to the lblBLFlag image.
                    RegCountryCode = GetContact(Trim(Tour.TPlayName(lineup)), True, True, False, False, False, False, False)
                    If RegCountryCode = "XXX" Then
                        picRRperson.Image = Pool.lblBLFlag.Image
                    ElseIf CountFlag.ContainsKey(RegCountryCode) Then
                        picRRperson.Image = CountFlag.Item(RegCountryCode)
                    Else
                        picRRperson.Image = Pool.lblBLFlag.Image
                    End If
                Else
                    picRRperson.Image = Pool.lblBLFlag.Image
                End If
                FitMyJoePic(picRRperson, picShow)
                Exit Sub
            End If 'SHOW COUNTRY FLAG

            If UserFileLogged = True Then
                ' The picture file path is GamePath + PicPath + trimmed player name + ".jpg".
                ' Without that file, or when no user file is logged in, Pool supplies a generic
                ' picture for the lineup slot.
                If System.IO.File.Exists(GamePath + PicPath + Trim(Tour.TPlayName(lineup)) + ".jpg") = True Then
                    'USER IS A SUBSCIBER AND THE PLAYER HAS A PICTURE
                    Call LoadFSpic(Me.picRRperson, GamePath + PicPath + Trim(Tour.TPlayName(lineup)) + ".jpg")
                Else
                    Call Pool.LoadDumPicPerson(picRRperson, lineup, False) ' PLAYER REQUESTED BUT NO PIC IN SUBSCRIBER FOLDER
                End If
            Else
                'USER IS NOT A SUBSCRIBER, WE SHOW GENERIC PIC
                Call Pool.LoadDumPicPerson(picRRperson, lineup, False)
            End If
            FitMyJoePic(picRRperson, picShow)
        End If
        Exit Sub
oops:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

#Region "EVENT INITIATING AN ACTION"
    Private Sub TakeAction()
        'THE CELLS ARE NOT ACTUAL OBJECTS, THEY ARE VIRTUAL. WE ARE SHOWING A STYLIZE PANEL
        '  THAT WE ARE POSITIONING OVER A SELECTED CELL. WE CHOOSE WHAT PANEL TO DISPLAY
        '  BY TOGGLING THE PROPER OBJECTS TO VISIBLE PROPERTY ON AND OFF
        On Error GoTo oops
        Dim X As Short
        Dim Y As Short
        Dim W As Short
        Dim H As Short
        Dim MSG As Integer

        Dim TestRect As Rectangle
        ' X and Y come from the cell's displayed rectangle. The height uses CellH instead of the
        ' cell's actual height, so the editing panel matches the row height set in DGLoadSettings.
        TestRect = DG1.GetCellDisplayRectangle(DG1.CurrentCell.ColumnIndex, DG1.CurrentCell.RowIndex, False)
        X = TestRect.Left
        Y = TestRect.Top
        W = DG1.Columns(DG1.CurrentCell.ColumnIndex).Width
        H = CShort(CellH)

        'SAVE SCREEN CHANGES THAT MIGHT HAVE BEEN PENDING
        Call RegisterAction()
        panCell.Visible = False
        LastActionColIndex = CShort(DG1.CurrentCell.ColumnIndex)
        LastActionRowIndex = CShort(DG1.CurrentCell.RowIndex)

        Dim ActiveRound As Short
        Dim SelectedRow As Short

        Select Case LastSheetOpen
            Case "ROUND"
                ' Edits are only allowed on rows that belong to the round in play. A click on any
                ' row of another round, session rows included, switches Pool to that round
                ' instead.
                If (RoundInPlay = DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHiddenRound).Value) Then
                    Select Case DG1.CurrentCell.ColumnIndex
                        Case ColSRace

                            If TourRR.TScoringSystem = 1 Then
                                RC = CShort(MsgBox("The race adjustment is disabled and irrelevant since you are running the 8-Ball points system.", MsgBoxStyle.OkOnly, GameName))
                                GoTo ExitSub
                            End If

                            ' A dimmed race cell means the race comes from the handicap table or
                            ' is N/A, so the number cannot be edited here.
                            If DG1.Item(ColSRace, DG1.CurrentCell.RowIndex).Style.ForeColor = DimmedCol Then
                                RC = CShort(MsgBox("The races for Round #" & CStr(RoundInPlay) & " are currently driven by the handicap-table shown in the next column.", MsgBoxStyle.OkOnly, GameName))
                                GoTo ExitSub
                            End If

                            If Trim(CStr(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHand).Value)) = "" Then
                                GoTo ExitSub
                            End If
                            panCell.Top = Y
                            panCell.Left = X
                            panCell.Width = W - 1
                            panCell.Height = H - 1
                            ND1.Left = 3
                            ND1.Top = 1
                            ND1.Width = panCell.Width - 3
                            ND1.Height = panCell.Height - 1
                            ' ND1 starts at the round's stored race. Later changes are written
                            ' back by ND1_ValueChanged.
                            ND1.Value = TourRR.RoundRace(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHiddenRound).Value)
                            txtLocation.Visible = False
                            ND1.Visible = True
                            panCell.Visible = True

                        Case ColSSplit
                            If Tour.TRaceArr(3, 1) = 1 Then
                                GoTo ExitSub
                            End If
                            If Trim(CStr(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSSplit).Value)) = "" Then
                                GoTo ExitSub
                            End If
                            ' Toggles splitting for the round in play and updates Pool's session
                            ' display and cutoff to match. Turning splitting on also calls
                            ' LockTable(False).
                            If DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSSplit).Value = "Y" Then
                                DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSSplit).Value = "N"
                                TourRR.NeedSessions(RoundInPlay) = False
                                Pool.picFieldLock.Visible = False
                                Pool.UpTime()
                                Pool.SessionInfo(False)
                                Pool.labSession.Text = "Split:" & vbCrLf & "NO"
                                Pool.picFieldLock.Visible = False
                                Pool.UpdateRRCutoff(False)
                            Else
                                DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSSplit).Value = "Y"
                                TourRR.NeedSessions(RoundInPlay) = True
                                Pool.picFieldLock.Visible = True
                                Pool.SessionInfo(True)
                                Pool.LockTable(False)
                                Pool.picFieldLock.Visible = True
                                Pool.UpdateRRCutoff(False)

                            End If
                            ' The grid is rebuilt because a split adds or removes session rows and
                            ' changes the lock column. The tour is then saved so the change
                            ' persists.
                            DGLoadSettings()
                            Pool.SaveTour(False, False, False)

                        Case ColSLock
                            If Tour.TRaceArr(3, 1) = 1 Then
                                GoTo ExitSub
                            End If
                            If DG1.Item(ColSLock, DG1.CurrentCell.RowIndex).Style.ForeColor = DimmedCol Then
                                RC = CShort(MsgBox("The " & GameApparatus & " LOCK is only enable when the ""Split Sessions"" is active for the round.", MsgBoxStyle.OkOnly, GameName))
                                GoTo ExitSub
                            End If
                            If Trim(CStr(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSLock).Value)) = "" Then
                                GoTo ExitSub
                            End If
                            ' Unlocking asks for confirmation first, while locking happens
                            ' straight away. The cell is then refreshed from TableLock, so it
                            ' shows whatever state LockTable actually left.
                            If TourRR.TableLock(RoundInPlay) Then
                                RC = CShort(MsgBox("Unlock table switches for Round #" & CStr(RoundInPlay) & "?", MsgBoxStyle.YesNo, GameName))
                                If RC = MsgBoxResult.No Then
                                    GoTo ExitSub
                                End If
                                Pool.LockTable(False)
                            Else
                                Pool.LockTable(True)
                            End If
                            DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSLock).Value = IIf(TourRR.TableLock(RoundInPlay) = True, "Y", "N")

                        Case ColSHand
                            If TourRR.TScoringSystem = 1 Then
                                RC = CShort(MsgBox("Only the ""Seldato Std Handicap Tables"" can be customized on a ""per round"" basis.  All other League's Points Scoring-Systems applies to all rounds.  Use the options on the right to change the scoring-system in use for this Round-Robin.", MsgBoxStyle.OkOnly, GameName))
                                GoTo ExitSub
                            End If
                            If Trim(CStr(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHand).Value)) = "" Then
                                GoTo ExitSub
                            End If
                            ' The clicked round number is handed to frmTable through FromRRsheet.
                            ' When SetTableRR returns, the grid is rebuilt so the new handicap
                            ' text shows.
                            FromRRsheet = CShort(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHiddenRound).Value)
                            frmTable.SetTableRR()
                            DGLoadSettings()

                        ' Opens a text editor over the game-time cell. Nothing is saved here:
                        ' RegisterAction copies the text into the cell and SessionLocation on the
                        ' next click or tab change.
                        Case ColSGameTime  'SPLIT SESSIONS CODE
                            panCell.Top = Y
                            panCell.Left = X
                            panCell.Width = W - 1
                            panCell.Height = H - 1
                            txtLocation.Left = 3
                            txtLocation.Top = 2
                            txtLocation.Width = panCell.Width - 3
                            txtLocation.Height = panCell.Height - 1
                            txtLocation.Text = ""
                            txtLocation.Visible = True
                            txtLocation.Text = DG1.Item(DG1.CurrentCell.ColumnIndex, DG1.CurrentCell.RowIndex).Value
                            ND1.Visible = False
                            panCell.Visible = True
                            txtLocation.Focus()

                        Case Else

                    End Select

                Else  'IF USER CLICKED ON ANOTHER ROUND'S RECORD
                    Me.Cursor = Cursors.WaitCursor
                    ActiveRound = CShort(DG1.Rows(DG1.CurrentCell.RowIndex).Cells(ColSHiddenRound).Value)
                    labWait.Text = "LOADING ROUND #" & CStr(ActiveRound) & " ..."
                    panWait.Visible = True
                    ' Clears the highlight from the old round's main row. Session rows have a
                    ' blank round cell, Val gives 0 for them, so only main rows can match.
                    For MSG = 0 To DG1.Rows.Count - 1
                        If Val(DG1.Rows(MSG).Cells(ColSRound).Value.ToString()) = RoundInPlay Then
                            DG1.Rows(MSG).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            Exit For
                        End If
                    Next
                    ' The round combo is zero-based, so round 3 selects index 2.
                    Pool.cmbRound.SelectedIndex = ActiveRound - 1
                    For MSG = 0 To DG1.Rows.Count - 1
                        If Val(DG1.Rows(MSG).Cells(ColSRound).Value.ToString()) = ActiveRound Then
                            DG1.Rows(MSG).DefaultCellStyle.BackColor = Color.LightSkyBlue
                            SelectedRow = MSG
                            Exit For
                        End If
                    Next
                End If
            Case Else
        End Select
' Every path ends here, including each GoTo exit, so the wait panel and wait cursor are always
' reset.
ExitSub:
        panWait.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
oops:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

#End Region  'EVENT INITIATING AN ACTION

    Private Sub labRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labRoster.Click
        labHeaderInfo.Visible = False
        ' A pending session-time edit is saved before the grid is replaced by the player roster.
        If LastSheetOpen = "ROUND" Then Call RegisterAction()
        DGLoadPlayer()

    End Sub

    Private Sub LabRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labRound.Click
        labHeaderInfo.Visible = True
        ' A pending edit is saved before the settings grid is rebuilt, because the rebuild resets
        ' the last-action indices.
        If LastSheetOpen = "ROUND" Then Call RegisterAction()
        DGLoadSettings()

    End Sub

    'REGISTERING SWITCHES HAPPENING DURING THE SCREEN STATE
    Private Sub NeedSwitching(ByVal EditingRound As Short)
        Dim Ctr As Short

        ' Only acts when the round being edited is not already in play. It switches Pool to that
        ' round as soon as one table's player pair belongs to it, and stops at the first such
        ' table.
        If RoundInPlay <> EditingRound Then
            For Ctr = 1 To CShort(MaxTable)
                If Pool.lblP1(Ctr).Text <> "" Then
                    ReturnMe1 = Pool.lblP1(Ctr).Text
                    ReturnMe2 = Pool.lblP2(Ctr).Text
                    ' Tables with an empty first player label are skipped. RTroundForMatchPair
                    ' gives the round in which the two named players meet.
                    If Pool.RTroundForMatchPair(ReturnMe1, ReturnMe2, 0) = EditingRound Then
                        Pool.cmbRound.SelectedIndex = CShort(EditingRound) - 1
                        Exit Sub
                    End If
                End If
            Next
        End If
    End Sub

#End Region  'SCREEN SWITCHES

#Region "EVENT INITIATING SAVING OBJECTS ATTRIBUTES"
    Private Sub RegisterAction()

        ' Only a text edit is written back. A race edit through ND1 is already stored by
        ' ND1_ValueChanged, so here the panel is just hidden.
        If LastActionRowIndex <> -1 Then  'NOTHING WAS IN PLAY WHEN SCREEN OPEN
            If panCell.Visible = True Then
                If txtLocation.Visible Then
                    ' CHANGE THE CONTENT OF THE LABEL AND THE RECORD
                    DG1(LastActionColIndex, LastActionRowIndex).Value = txtLocation.Text
                    ' The session number is read from the SS# cell of the edited row, so a
                    ' session-2 row updates SessionLocation(round, 2). The round used is
                    ' RoundInPlay, which is valid because TakeAction only opens editors on rows of
                    ' that round.
                    TourRR.SessionLocation(RoundInPlay, DG1(ColSSessionNum, LastActionRowIndex).Value) = txtLocation.Text
                    Pool.UpTime()
                End If
            End If
            panCell.Visible = False
        End If

    End Sub

    Private Sub ND1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ND1.KeyPress
        Dim X As Short
        On Error GoTo oops
        X = CShort(Asc(e.KeyChar))
        ' The key's character code is compared with the Keys values for Control, Escape and Enter.
        ' Any of them closes the editor and rebuilds the grid, so the race value is already in
        ' place.
        If X = Keys.ControlKey Or X = Keys.Escape Or X = Keys.Enter Then
            e.Handled = True
            panCell.Visible = False
            DGLoadSettings()
        End If
        Exit Sub
oops:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub ND1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ND1.ValueChanged
        ' An empty title is used to ignore value changes before the settings sheet has set its
        ' title.
        If labTitle.Text = "" Then Exit Sub

        ' The race is stored for the round in play. The cell to its right, the hand column, is
        ' refreshed with HandiInfo because the handicap text depends on the race.
        DG1(DG1.CurrentCell.ColumnIndex, DG1.CurrentCell.RowIndex).Value = ND1.Value
        TourRR.RoundRace(RoundInPlay) = Convert.ToInt16(ND1.Value)
        DG1(DG1.CurrentCell.ColumnIndex + 1, DG1.CurrentCell.RowIndex).Value = HandiInfo(RoundInPlay, False)
        Pool.labRaceHead.Text = "Round #" + CStr(RoundInPlay) + " / " + HandiInfo(RoundInPlay, False)
        ' Pool's race header and table time are updated at once, so both show the new race without
        ' waiting for a save.
        Pool.UpdateTableTime(RoundInPlay, False)
    End Sub

#End Region  'EVENT INITIATING SAVING OBJECTS ATTRIBUTES

End Class
