' Drives a score-sheet grid named DGH, where each side has TeamNum + Substitutes rows, listed in
' RowH for home and RowV for visitor. Keys typed in txtLocation move the active cell between point
' columns and playable rows, skip forfeited, greyed or empty opponents, and hand the landing cell
' to TakeAction. Drag-and-drop on DGH does one of two things: it swaps two members of one team
' (name, ID and average, then the team file order), or it moves a game opponent onto another row
' of the same team and updates the opposite row's back-reference. Completed swaps finish with
' LogForfeit and CompileALL. ND1 writes its value into the current cell, and LoadSheetpic picks a
' flag or portrait for a lineup slot.
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' During a member swap, LID and LAV receive the drop row's ID and average and are written onto
    ''' the dragged row. DID and DAV must already hold the dragged row's ID and average, because the
    ''' swap writes them onto the drop row without assigning them.
    ''' </summary>
    Private DAV, LAV, LID, DID As Object
    ''' <summary>
    ''' LD takes the drop row's name for the dragged row. DD must already hold the dragged row's
    ''' name when a member drop runs, because it is written unchanged onto the drop row.
    ''' </summary>
    Private DD, LD As Object

    Private Sub txtLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocation.KeyDown
        On Error GoTo ErrorHandler
        Dim NewCol, NewRow, j As Short
        ' Each side has this many rows in RowH and RowV. The value bounds the row searches and the
        ' number of skip retries.
        Dim HVenter As Short = TeamNum + Substitutes
        ' This is the number of point columns in ColPoints. Left and Right cycle through them, and
        ' Down advances through them when it wraps back to the home side.
        Dim PtsColNum As Short = TourRR.TRRMatchPerRnd(1)
        Dim IsHoriz As Boolean = False
        Dim i, k As Short
        ' Counts how many times the target cell was skipped as unplayable, so that a sheet with no
        ' playable cell cannot loop forever.
        Dim Cntr As Short = 0

' The movement is recomputed from here after each skip, with LastActionRowIndex and
' LastActionColIndex already moved onto the skipped cell.
DoItAgain:
        ' Finds which side the current row belongs to. If the row matches neither list, IsHoriz
        ' keeps its previous value.
        For i = 1 To HVenter
            If LastActionRowIndex = RowH(i) Then
                IsHoriz = True
                Exit For
            End If
            If LastActionRowIndex = RowV(i) Then
                IsHoriz = False
                Exit For
            End If
        Next

        Select Case e.KeyCode
            ' Enter and Escape only commit the current entry and leave the cursor where it is.
            Case Keys.Return, Keys.Escape
                RegisterAction()
                Exit Sub
            Case Keys.Right
                RegisterAction()
                NewRow = LastActionRowIndex
                ' Wraps around the point columns. With 3 columns, Right from ColPoints(3) lands on
                ' ColPoints(1). If the current column is not a point column, NewCol stays 0.
                For i = 1 To PtsColNum
                    If LastActionColIndex = ColPoints(i) Then
                        If i = PtsColNum Then
                            NewCol = ColPoints(1)
                        Else
                            NewCol = ColPoints(i + 1)
                        End If
                        Exit For
                    End If
                Next
            Case Keys.Left
                RegisterAction()
                NewRow = LastActionRowIndex
                For i = 1 To PtsColNum
                    If LastActionColIndex = ColPoints(i) Then
                        ' Left from ColPoints(1) wraps to the last point column.
                        If i <= 1 Then
                            NewCol = ColPoints(PtsColNum)
                        Else
                            NewCol = ColPoints(i - 1)
                        End If
                        Exit For
                    End If
                Next
            Case Keys.Down
                RegisterAction()
                NewCol = LastActionColIndex
                ' Finds the current row's index on its own side, then looks below it for the next
                ' row whose team cell is neither empty nor FORFEIT.
                For i = 1 To HVenter
                    If LastActionRowIndex = IIf(IsHoriz, RowH(i), RowV(i)) Then
                        If i < HVenter Then
                            For k = i + 1 To HVenter
                                If DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value.ToString <> "" And _
                                    DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value <> "FORFEIT" Then
                                    NewRow = IIf(IsHoriz, RowH(k), RowV(k))
                                    GoTo CloseLoops
                                End If
                            Next
                            ' No playable row is left below, so the cursor crosses to the first
                            ' row of the other side. It keeps its column when moving onto the
                            ' visitor side and advances one point column (wrapping) when returning
                            ' to the home side.
                            IsHoriz = Not IsHoriz
                            NewRow = IIf(IsHoriz, RowH(1), RowV(1))
                            If NewRow = RowH(1) Then
                                For j = 1 To PtsColNum
                                    If LastActionColIndex = ColPoints(j) Then
                                        If j = PtsColNum Then
                                            NewCol = ColPoints(1)
                                            GoTo CloseLoops
                                        Else
                                            NewCol = ColPoints(j + 1)
                                            GoTo CloseLoops
                                        End If
                                    End If
                                Next
                            End If

                        Else
                            ' The current row is the last on its side, so the same crossing rule
                            ' applies. The new first row is not checked here, because the check
                            ' after CloseLoops rejects it if it is unplayable.
                            IsHoriz = Not IsHoriz
                            NewRow = IIf(IsHoriz, RowH(1), RowV(1))
                            If NewRow = RowH(1) Then
                                For j = 1 To PtsColNum
                                    If LastActionColIndex = ColPoints(j) Then
                                        If j = PtsColNum Then
                                            NewCol = ColPoints(1)
                                            GoTo CloseLoops
                                        Else
                                            NewCol = ColPoints(j + 1)
                                            GoTo CloseLoops
                                        End If
                                    End If
                                Next
                            End If
                        End If
                        Exit For
                    End If
                Next
            Case Keys.Up
                RegisterAction()
                ' Up never changes the column, unlike Down, which advances it when wrapping to the
                ' home side.
                NewCol = LastActionColIndex
                For i = 1 To HVenter
                    If LastActionRowIndex = IIf(IsHoriz, RowH(i), RowV(i)) Then
                        If i > 1 Then
                            For k = i - 1 To 1 Step -1
                                If DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value.ToString <> "" And _
                                    DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value <> "FORFEIT" Then
                                    NewRow = IIf(IsHoriz, RowH(k), RowV(k))
                                    GoTo CloseLoops
                                End If
                            Next
                            ' No playable row is left above on this side, so the cursor wraps to
                            ' the last playable row of the other side.
                            IsHoriz = Not IsHoriz
                            ' Searches upward from the bottom of the other side for its last row
                            ' with a real team member.
                            For k = HVenter To 1 Step -1
                                If DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value.ToString <> "" And _
                                    DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value <> "FORFEIT" Then
                                    NewRow = IIf(IsHoriz, RowH(k), RowV(k))
                                    GoTo CloseLoops
                                End If
                            Next
                        Else
                            ' The current row is the first on its side, so the cursor goes
                            ' straight to the last playable row of the other side.
                            IsHoriz = Not IsHoriz
                            For k = HVenter To 1 Step -1
                                If DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value.ToString <> "" And _
                                    DGH(ColHVTeam, IIf(IsHoriz, RowH(k), RowV(k))).Value <> "FORFEIT" Then
                                    NewRow = IIf(IsHoriz, RowH(k), RowV(k))
                                    GoTo CloseLoops
                                End If
                            Next
                        End If
                    End If
                Next
            Case Else
                Exit Sub
        End Select

CloseLoops:
        ' The landing cell is skipped if it carries the forfeit colour, if the cell
        ' VStoPointsOffset columns to its left is dimmed (an opponent moved to a substitute), or
        ' if that cell is empty. Skipping re-runs the same key press from the skipped cell.
        If DGH(NewCol, NewRow).Style.BackColor = ForfeitCol Or _
           DGH(NewCol - VStoPointsOffset, NewRow).Style.ForeColor = Color.DimGray Or _
           DGH.Rows(NewRow).Cells(NewCol - VStoPointsOffset).Value.ToString = "" Then

            ' After TeamNum + Substitutes skips the handler gives up and leaves the focus
            ' unchanged.
            If Cntr >= TeamNum + Substitutes Then Exit Sub

            LastActionColIndex = NewCol 'Needed here as this is not a TakeAction()
            LastActionRowIndex = NewRow 'Needed here as this is not a TakeAction()
            Cntr += 1
            GoTo DoItAgain
        End If

        ' Moves the grid selection to the target before TakeAction runs, so the grid and the
        ' action state agree.
        DGH.CurrentCell = DGH(NewCol, NewRow)
        TakeAction(NewRow, NewCol, False, 0)
        ' Home followed by Shift+End selects the whole text in the active editor, so the next
        ' keystroke replaces the old value.
        SendKeys.Send("{home}+{end}")
        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' On any error it reports the problem and continues with the next statement.
        Resume Next
    End Sub

    Private Sub ND1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ND1.KeyPress
        On Error GoTo ErrorHandler

        Dim charcode As Short = Asc(e.KeyChar)
        ' Enter (13), Escape (27) and code 17 close panCell. The key is marked handled so that it
        ' goes no further.
        If charcode = 17 Or charcode = 27 Or charcode = 13 Then
            e.Handled = True
            panCell.Visible = False
        End If

        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    Private Sub ND1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ND1.ValueChanged
        ' Loading the form sets ND1 itself. Without this guard, those changes would be written
        ' back into whatever cell is current.
        If LoadingLG Then Exit Sub
        ' ND1 always writes into the grid's current cell, so that cell must be the one the value
        ' was opened for.
        DGH(DGH.CurrentCell.ColumnIndex, DGH.CurrentCell.RowIndex).Value = ND1.Value
    End Sub

    Private Sub LoadSheetpic(ByVal lineup As Short)
        On Error GoTo ViewError

        Dim pic1 As Short = 0
        Dim key As String = ""

        ' In simulation mode, flag display uses the hall's country (a white image when the country
        ' has no flag). Otherwise a stock portrait is chosen from ImageList4.
        If IsTourSim Then
            If Setting.MiscBool(13) Then
                If CountFlag.ContainsKey(Trim(MyHall.Hcountry)) Then
                    picRRperson.Image = CountFlag(Trim(MyHall.Hcountry))
                    FitMyJoePic(picRRperson, picShow)
                Else
                    picRRperson.Image = Pool.labWhite.Image
                    FitMyJoePic(picRRperson, picShow)
                End If
            Else
                ' The portrait index is capped at SimPicVariety. A name ending in "." uses the
                ' second bank of images. For example, with SimPicVariety 10 and TomPic 12, the
                ' index becomes 10, and 20 if the name ends with ".".
                pic1 = TomPic(lineup)
                If pic1 > SimPicVariety Then pic1 = SimPicVariety

                If RRight(Trim(Tom(lineup)), 1) = "." Then
                    pic1 = SimPicVariety + pic1
                    picRRperson.Image = Pool.ImageList4.Images.Item(pic1)
                Else
                    pic1 = 0 + pic1
                    picRRperson.Image = Pool.ImageList4.Images.Item(pic1)
                End If

                picRRperson.Image = Pool.ImageList4.Images.Item(pic1)
                FitMyJoePic(picRRperson, picShow)
            End If
        Else
            ' Outside simulation, a flag comes from the player's contact record. A key of "XXX",
            ' an unknown key or no logged user file all give the lblBLFlag image.
            If Setting.MiscBool(13) Then
                If UserFileLogged Then
                    key = GetContact(Trim(Tour.TPlayName(lineup)), True, False, False, False, False, False, False)
                    If key = "XXX" Then
                        picRRperson.Image = Pool.lblBLFlag.Image
                    ElseIf CountFlag.ContainsKey(key) Then
                        picRRperson.Image = CountFlag(key)
                    Else
                        picRRperson.Image = Pool.lblBLFlag.Image
                    End If
                Else
                    picRRperson.Image = Pool.lblBLFlag.Image
                End If
                FitMyJoePic(picRRperson, picShow)
            Else
                If UserFileLogged Then
                    ' A player portrait is loaded from a JPEG named after the trimmed player name
                    ' under GamePath & PicPath. If the file is absent, or no user file is logged,
                    ' the stock dummy picture is used instead.
                    If System.IO.File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(lineup)) & ".jpg") Then
                        LoadFSpic(picRRperson, GamePath & PicPath & Trim(Tour.TPlayName(lineup)) & ".jpg")
                    Else
                        Pool.LoadDumPicPerson(picRRperson, lineup, False)
                    End If
                Else
                    Pool.LoadDumPicPerson(picRRperson, lineup, False)
                End If
                FitMyJoePic(picRRperson, picShow)

            End If
        End If

        Exit Sub
ViewError:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub


    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        ' Explains how to attach a match comment. RC only receives the OK result.
        RC = MsgBox("You can edit/create a 125 characters comment linked to this specific match here, " & _
        "or right-click from the bracket position and select ""Enter Match Comment"".  A small clickable " & _
        "arrow on the bracket's position indicates the existence of a comment for the match.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub labBotNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labBotNote.Click
        ' Points the user to the tournament setup box that supplies the footnote shown on every
        ' scorecard.
        RC = MsgBox("Create/edit this section in Tournament-SETUP using the ""Scorecard Footnote"" box.  This information appears on all scorecards.", MsgBoxStyle.OkOnly, GameName)
    End Sub


    ''' <summary>
    ''' Gives the side of a grid row: 1 for a home member or substitute row, 2 for a visitor one,
    ''' and 0 for any other row, where nothing may be dragged or dropped.
    ''' </summary>
    Private Function LegalDrag(ByVal row As Short) As Short
        Dim i As Short
        ' At each index the home row is tested before the visitor row, and the first match ends
        ' the scan.
        For i = 1 To TeamNum + Substitutes
            If row = RowH(i) Then Return 1
            If row = RowV(i) Then Return 2
        Next
        Return 0
    End Function

    Private Sub DGH_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGH.DragDrop
        On Error GoTo encore
        ' Cleared on entry and set whenever the drop is rejected. On every rejected path, e.Effect
        ' is also left at None.
        DropFailed = False

        'Determine the drop 'target' ; columns & header x,y
        Dim dropPoint As Point = DGH.PointToClient(New Point(e.X, e.Y))
        ' Converts the screen drop position to grid coordinates to find the target cell. HitTest
        ' gives -1 indices outside any cell.
        Dim info As DataGridView.HitTestInfo = DGH.HitTest(dropPoint.X, dropPoint.Y)
        Dim DropCol As Short = info.ColumnIndex

        'Drag origin allowed only in same column as target
        If DropCol <> PC Then
            DropFailed = True
            GoTo nop
        End If

        ' In the team-name column a drop swaps two members of the same team. In any other column
        ' it moves that game's opponent to another member.
        If PC = ColHVTeam Then
            'Substitutions
            HVdrag = LegalDrag(PR)
            If HVdrag = 0 Then
                TellPeople("Drag a valid team member", False)
                DropFailed = True
                GoTo nop
            End If

            DR = info.RowIndex

            If DR < 0 Then GoTo nop
            DC = info.ColumnIndex
            If DC < 0 Then GoTo nop
            If PR = DR Then GoTo nop 'nothing to do

            'Drop row same as drag row one ?
            HVdrop = LegalDrag(DR) 'NOTE- if drag on 'special' = drop 'special'
            If HVdrop = 0 Then
                TellPeople("Drop on a valid team member", False)
                DropFailed = True
                GoTo nop
            End If

            ' Home members cannot be swapped with visitor members.
            If HVdrag <> HVdrop Then
                TellPeople("Keep the players in their team!", False)
                DropFailed = True
                GoTo nop
            End If

            'Drop on DC is same as drop one ?
            LD = DGH(DC, DR).Value 'to be put on drag row
            If LD = "" Then
                TellPeople("Drop on a valid team member", False)
                DropFailed = True
                GoTo nop
            End If
            If LD.ToString = "FORFEIT" Then
                TellPeople("Drop on a valid team member", False)
                DropFailed = True
                GoTo nop
            End If

            LID = DGH(ColHVID, DR).Value.ToString 'to be placed on drag row
            LAV = DGH(ColHVAVG, DR).Value.ToString 'to be placed on drag row
            'Do switch ...
            DGH(DC, DR).Value = DD
            DGH(ColHVID, DR).Value = DID
            ' When the first round is set to ignore averages, both swapped rows show "F" instead
            ' of carrying their averages across.
            If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst = True Then
                DGH(ColHVAVG, DR).Value = "F"
            Else
                DGH(ColHVAVG, DR).Value = DAV
            End If

            DGH(PC, PR).Value = LD
            DGH(ColHVID, PR).Value = LID
            If RoundInPlay = 1 And TourRR.TPointsSysNoAVGonFirst = True Then
                DGH(ColHVAVG, PR).Value = "F"
            Else
                DGH(ColHVAVG, PR).Value = LAV
            End If

            'Switch AVG forecolor
            Dim TempC As Color = DGH(ColHVAVG, DR).Style.ForeColor
            Dim TempR As Color = DGH(ColHVAVG, PR).Style.ForeColor
            DGH(ColHVAVG, PR).Style.ForeColor = TempC
            DGH(ColHVAVG, DR).Style.ForeColor = TempR

            'update file
            If HVdrag = 1 Then
                UpdatingFileOrder(CardDataRR.FileID1, Val(DID.ToString), Val(LID.ToString))
            Else
                UpdatingFileOrder(CardDataRR.FileID2, Val(DID.ToString), Val(LID.ToString))
            End If
            GoTo dope


        Else
            'Singles
            HVdrag = LegalDrag(PR)

            If HVdrag = 0 Then
                TellPeople("Drag a valid game", False)
                DropFailed = True
                GoTo nop 'on wrong column/row
            End If

            DR = info.RowIndex
            If DR < 0 Then GoTo nop
            DC = info.ColumnIndex
            If DC < 0 Then GoTo nop
            If PR = DR Then GoTo nop 'nothing to do

            'Drop row same as drag row one ?
            HVdrop = LegalDrag(DR) 'NOTE- if drag on 'special' = drop 'special'
            If HVdrop = 0 Then
                TellPeople("Drop on a valid team member", False)
                DropFailed = True
                GoTo nop
            End If

            If HVdrag <> HVdrop Then
                TellPeople("Within same team please", False)
                DropFailed = True
                GoTo nop
            End If

            'Drop opponent field is blank or own ?
            If DGH(ColHVTeam, DR).Value.ToString = "" Or DGH(ColHVTeam, DR).Value = "FORFEIT" Then
                TellPeople("Drop on a valid team member", False)
                DropFailed = True
                GoTo nop
            End If


            'exchanging opponent?


            Dim HasFEATS As Boolean = False
            Dim HasPoints As Boolean = False
            Dim p As Short

            'Check whether any FEATS were already entered...
            If Val(DGH(PC + VStoPointsOffset, PR).Value.ToString) > 0 And InStr(DGH(PC + VStoPointsOffset, PR).Value.ToString, "F") = 0 Then HasPoints = True
            ' Pink cells in the four columns after PC + 1 mark FEATS already recorded for the
            ' game.
            For p = 1 To 4
                If DGH(PC + p + 1, PR).Style.BackColor = Color.Pink Then HasFEATS = True
            Next
            If HasFEATS And HasPoints Then
                RC = MsgBox("Some ""FEATS"" and " & Val(DGH(PC + VStoPointsOffset, PR).Value.ToString) & " point(s) were already recorded for this game/player, the fields must first be cleared prior to switching competitor.", MsgBoxStyle.OkOnly, GameName)
                DropFailed = True
                GoTo nop

            ElseIf HasFEATS Then
                RC = MsgBox("Some ""FEATS"" were already recorded for this game/player, they must first be cleared prior to switching competitor.", MsgBoxStyle.OkOnly, GameName)
                DropFailed = True
                GoTo nop

            ElseIf HasPoints Then
                RC = MsgBox(Val(DGH(PC + VStoPointsOffset, PR).Value.ToString) & " point(s) are already recorded for this game/player, the field must first be cleared prior to switching competitor.", MsgBoxStyle.OkOnly, GameName)
                DropFailed = True
                GoTo nop
            End If

            Dim samex As String
            ' An occupied target cell can only take back the opponent it lent out. The target must
            ' show the same opponent in dim grey, meaning it was moved there from this row's
            ' original player.
            If DGH(DC, DR).Value.ToString <> "" Then

                'Detects a sub's opponent
                If DGH(DC, DR).Value.ToString = DGH(PC, PR).Value.ToString And DGH(DC, DR).Style.ForeColor = Color.DimGray Then
                    'back to original player -
                    DGH(PC, PR).Value = ""
                    DGH(DC, DR).Style.BackColor = DGH(PC, PR).Style.BackColor 'whatever is the coloring
                    DGH(PC, PR).Style.BackColor = Color.White
                    For p = 1 To 4
                        DGH(PC + VStoPointsOffset + p, PR).Style.BackColor = Color.White
                        DGH(PC + VStoPointsOffset + p, PR).Value = ""
                    Next
                    DGH(PC + VStoPointsOffset, PR).Style.BackColor = Color.White
                    DGH(PC + VStoPointsOffset, PR).Value = ""

                    DGH(DC, DR).Style.ForeColor = Color.Black
                    DGH(DC + 1, DR).Value = ""
                    ' samex is the drop row's number. Its leading "H" tells which side holds the
                    ' opponent, and the opponent's row then points back at samex. If no row
                    ' matches, control reaches nop and no recompile runs.
                    samex = DGH(ColHVNumber, DR).Value
                    If Mid(samex, 1, 1) = "H" Then
                        'V has originating sub...
                        For i As Short = 1 To TeamNum
                            If DGH(ColHVNumber, RowV(i)).Value = DGH(DC, DR).Value Then
                                DGH(DC, RowV(i)).Value = samex
                                GoTo dope
                            End If
                        Next
                    Else
                        'H has originating sub...
                        For i As Short = 1 To TeamNum
                            If DGH(ColHVNumber, RowH(i)).Value = DGH(DC, DR).Value Then
                                DGH(DC, RowH(i)).Value = samex
                                GoTo dope
                            End If
                        Next
                    End If

                Else 'can't exchange with other player's
                    ' The message only appears for a different opponent. A matching name that is
                    ' not dimmed is refused without a message.
                    If DGH(DC, DR).Value.ToString <> DGH(PC, PR).Value.ToString Then TellPeople("You can only return a substitute's opponent to the original player", False)
                    DropFailed = True

                End If
                GoTo nop

            End If

            'Do switch ...
            DGH(DC, DR).Value = DGH(PC, PR).Value
            DGH(PC + 1, PR).Value = "----"
            DGH(PC + 1, PR).Style.BackColor = Color.White 'default = 0 or "----" (color whatever)
            DGH(PC, PR).Style.ForeColor = Color.DimGray
            DGH(DC, DR).Style.ForeColor = Color.Black 'beware!
            DGH(DC, DR).Style.BackColor = DGH(PC, PR).Style.BackColor
            DGH(PC, PR).Style.BackColor = Color.White

            ' The opponent's row, found by its number on the opposite side, is repointed to the
            ' drop row's number. This keeps both ends of the pairing consistent.
            samex = DGH(ColHVNumber, DR).Value.ToString

            If Mid(samex, 1, 1) = "H" Then

                'V has originating sub...
                For i As Short = 1 To TeamNum

                    If DGH(ColHVNumber, RowV(i)).Value = DGH(DC, DR).Value Then
                        DGH(DC, RowV(i)).Value = samex
                        Exit For
                    End If
                Next
            Else
                'H has originating sub...
                For i As Short = 1 To TeamNum

                    If DGH(ColHVNumber, RowH(i)).Value = DGH(DC, DR).Value Then
                        DGH(DC, RowH(i)).Value = samex
                        Exit For
                    End If
                Next
            End If

            ' Points still recorded for the replaced player, other than a forfeit, are cleared.
            ' The message names both players from the first 12 characters of their team cells.
            If DGH(PC + VStoPointsOffset, PR).Style.BackColor <> ForfeitCol And Val(DGH(PC + VStoPointsOffset, PR).Value.ToString) > 0 Then
                RC = MsgBox("The " & Val(DGH(PC + VStoPointsOffset, PR).Value.ToString) & " points previously entered for " & Trim(Mid(DGH(ColHVTeam, PR).Value, 1, 12)) & " will be removed since " & Trim(Mid(DGH(ColHVTeam, DR).Value, 1, 12)) & " is substituting this match-round.", MsgBoxStyle.OkOnly, GameName)
                DGH(PC + VStoPointsOffset, PR).Value = ""
            End If


        End If


        ' This is reached only after a new opponent assignment. The drop row's four cells after
        ' its points cell are reset to the CXdesc labels in dim grey on white.
        For x As Short = 1 To 4
            DGH.Rows(DR).Cells(DC + VStoPointsOffset + x).Value = CXdesc(x)
            DGH(DC + VStoPointsOffset + x, DR).Style.BackColor = Color.White
            DGH(DC + VStoPointsOffset + x, DR).Style.ForeColor = Color.DimGray
        Next

        GoTo dope

NOP:

        ' Rejected or no-op drops end here without logging forfeits or recompiling.
        e.Effect = DragDropEffects.None
        Exit Sub

dope:

        e.Effect = DragDropEffects.None
        ' Lets pending window messages, such as repaints of the edited cells, run before
        ' LogForfeit and CompileALL recompute from the grid.
        Application.DoEvents()
        LogForfeit()
        CompileALL()
        Exit Sub


encore:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub


End Class
