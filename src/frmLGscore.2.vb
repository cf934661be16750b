' Copies the on-screen score grid DGH and the paid, tie-break and note controls into the RCard
' slot for the current round and match. It decides whether a side's averages may be compiled by
' checking that the bracket matches feeding each side have results. It also finds the row of a
' player's opponent in one match column. All three methods share the state RoundInPlay,
' RoundMatchNUmber and the row maps RowH/RowV. Cell colours are read as data, so changing a colour
' changes what is stored or matched. Errors are passed to ErrorNotice with the method name.
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    '============================================================ Class Variable ===============================================================================
    '========================================= Enforce Update Even Record  not changes ==================================================================
    Private Sub LoadCardVariable()

        ' The handler ends in Resume Next, so a failing cell read is reported and copying goes on
        ' with the next statement; the card can therefore be stored with some fields left unset.
        On Error GoTo GotErr
        With RCard
            .HVsportsRating(RoundInPlay, RoundMatchNUmber, 1) = Val(labSS1.Text)
            .HVsportsRating(RoundInPlay, RoundMatchNUmber, 2) = Val(LabSS2.Text)
            ' The tournament play fee is only touched in round 1. Checking the box sets a fee only
            ' when none is recorded, so an existing nonzero amount is kept; unchecking clears it
            ' to 0.
            If RoundInPlay = 1 Then
                If chkHomePaid.Checked = True And Tour.TPlayFeePaid(CardDataRR.Line1) = 0 Then
                    Tour.TPlayFeePaid(CardDataRR.Line1) = Mydue(0, True)
                ElseIf chkHomePaid.Checked = False And Tour.TPlayFeePaid(CardDataRR.Line1) > 0 Then
                    Tour.TPlayFeePaid(CardDataRR.Line1) = 0
                End If
                If chkVisiPaid.Checked = True And Tour.TPlayFeePaid(CardDataRR.Line2) = 0 Then
                    Tour.TPlayFeePaid(CardDataRR.Line2) = Mydue(0, True)
                ElseIf chkVisiPaid.Checked = False And Tour.TPlayFeePaid(CardDataRR.Line2) > 0 Then
                    Tour.TPlayFeePaid(CardDataRR.Line2) = 0
                End If
            End If
            ' HasPaid is stored on every round, unlike the fee above.
            .HasPaid(RoundInPlay, RoundMatchNUmber, 1) = chkHomePaid.Checked
            .HasPaid(RoundInPlay, RoundMatchNUmber, 2) = chkVisiPaid.Checked
            .HVTieBreakPts(RoundInPlay, RoundMatchNUmber, 1) = Trim(txtHTB.Text)
            .HVTieBreakPts(RoundInPlay, RoundMatchNUmber, 2) = Trim(txtVTB.Text)
            .ManagerNote(RoundInPlay, RoundMatchNUmber) = Trim(txtMgrCom.Text)
            .HomeTeamAlias(RoundInPlay, RoundMatchNUmber) = DGH.Rows(RowHTeam).Cells(ColHVTeam).Value.ToString
            .HomeTeamID(RoundInPlay, RoundMatchNUmber) = Val(DGH.Rows(RowHTeam).Cells(ColHVID).Value.ToString)
            .VisiTeamAlias(RoundInPlay, RoundMatchNUmber) = DGH.Rows(RowVTeam).Cells(ColHVTeam).Value.ToString
            .VisiTeamID(RoundInPlay, RoundMatchNUmber) = Val(DGH.Rows(RowVTeam).Cells(ColHVID).Value.ToString)
            ' Player slots run 1 to TeamNum + Substitutes for each side; RowH(B) and RowV(B) map a
            ' slot number to its grid row.
            For B As Int16 = 1 To (TeamNum + Substitutes)
                'players info
                .HomeAlias(RoundInPlay, RoundMatchNUmber, B) = DGH.Rows(RowH(B)).Cells(ColHVTeam).Value.ToString
                .HomeAVG(RoundInPlay, RoundMatchNUmber, B) = DGH.Rows(RowH(B)).Cells(ColHVAVG).Value.ToString
                .HomeID(RoundInPlay, RoundMatchNUmber, B) = Val(DGH.Rows(RowH(B)).Cells(ColHVID).Value.ToString)
                ' Forfeit is not a cell value: the player counts as forfeit exactly when the
                ' forfeit cell's background equals ForfeitCol.
                .HomeFF(RoundInPlay, RoundMatchNUmber, B) = IIf(DGH.Rows(RowH(B)).Cells(ColForfeit).Style.BackColor = ForfeitCol, True, False)
                .VisiAlias(RoundInPlay, RoundMatchNUmber, B) = DGH.Rows(RowV(B)).Cells(ColHVTeam).Value
                .VisiAVG(RoundInPlay, RoundMatchNUmber, B) = DGH.Rows(RowV(B)).Cells(ColHVAVG).Value.ToString
                .VisiID(RoundInPlay, RoundMatchNUmber, B) = Val(DGH.Rows(RowV(B)).Cells(ColHVID).Value.ToString)
                .VisiFF(RoundInPlay, RoundMatchNUmber, B) = IIf(DGH.Rows(RowV(B)).Cells(ColForfeit).Style.BackColor = ForfeitCol, True, False)
            Next B
            'matches info
            For A As Int16 = 1 To TourRR.TRRMatchPerRnd(1)
                For B As Int16 = 1 To (TeamNum + Substitutes)
                    Dim tempQualifier As Int16
                    If DGH.Rows(RowH(B)).Cells(ColVS(A)).Value.ToString <> "" Then
                        ' Only the second character of the pairing text is kept as the opponent
                        ' number, so an entry whose second character is 3 stores 3. An empty cell
                        ' stores 0.
                        tempQualifier = Val(Mid(DGH.Rows(RowH(B)).Cells(ColVS(A)).Value.ToString, 2, 1))
                    Else
                        tempQualifier = 0
                    End If
                    ' A DimGray pairing is stored with 10 added, so 3 becomes 13; values above 10
                    ' carry that flag. ReturnOpponentRow ignores DimGray cells for the same
                    ' reason.
                    If DGH.Rows(RowH(B)).Cells(ColVS(A)).Style.ForeColor = Color.DimGray Then
                        .HomeVS(RoundInPlay, RoundMatchNUmber, A, B) = tempQualifier + 10
                    Else
                        .HomeVS(RoundInPlay, RoundMatchNUmber, A, B) = tempQualifier
                    End If
                    .HomePoints(RoundInPlay, RoundMatchNUmber, A, B) = DGH.Rows(RowH(B)).Cells(ColPoints(A)).Value.ToString
                    ' Each player has four feat flags per match, each true when its ColExploit
                    ' cell is Pink. The DGH(col, row) indexer takes the column first.
                    For T As Int16 = 1 To 4
                        .HomeFeat(RoundInPlay, RoundMatchNUmber, A, B, T) = IIf(DGH(ColExploit(A, T), RowH(B)).Style.BackColor = Color.Pink, True, False)
                    Next T
                Next B

                ' Same encoding as the home loop, applied to the visitor rows.
                For B As Int16 = 1 To (TeamNum + Substitutes)
                    Dim tempQualifier As Int16
                    If DGH.Rows(RowV(B)).Cells(ColVS(A)).Value.ToString <> "" Then
                        tempQualifier = Val(Mid(DGH.Rows(RowV(B)).Cells(ColVS(A)).Value.ToString, 2, 1))
                    Else
                        tempQualifier = 0
                    End If
                    If DGH.Rows(RowV(B)).Cells(ColVS(A)).Style.ForeColor = Color.DimGray Then
                        .VisiVS(RoundInPlay, RoundMatchNUmber, A, B) = tempQualifier + 10
                    Else
                        .VisiVS(RoundInPlay, RoundMatchNUmber, A, B) = tempQualifier
                    End If
                    .VisiPoints(RoundInPlay, RoundMatchNUmber, A, B) = DGH.Rows(RowV(B)).Cells(ColPoints(A)).Value.ToString
                    For T As Int16 = 1 To 4
                        .VisiFeat(RoundInPlay, RoundMatchNUmber, A, B, T) = IIf(DGH(ColExploit(A, T), RowV(B)).Style.BackColor = Color.Pink, True, False)
                    Next T
                Next B

            Next A
        End With
        ' Keeps normal flow out of the error handler below.
        Exit Sub
GotErr:
        Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
        ErrorNotice(Err.Number, Mname)
        Resume Next
    End Sub
    '======================================================= MEthod =====================================================================================
    Private Function IsAVGcompiled(ByVal theTeam As String) As Boolean
        Dim MyOKtoCompileHome, MyOKtoCompileVisi As Boolean
        On Error GoTo GotError
        MyOKtoCompileHome = True
        MyOKtoCompileVisi = True

        ' Feeder matches are only checked while IsFrozen is below 888; otherwise both flags stay
        ' True.
        If RCard.IsFrozen(RoundInPlay, RoundMatchNUmber) < 888 Then
            Dim MyPreviousMatchHome, MyPreviousMatchVisi As Int16
            Dim MyPreviousRoundHome, MyPreviousRoundVisi As Int16
            ' The result comes back through the shared MyPreviousMatch and MyPreviousRound, so
            ' each pair is copied before the next call overwrites it. Home is looked up with
            ' MenuSelectX and visitor with MenuSelectX + 1.
            RTMyPreviousMatchNumber(CardData.MenuSelectX, RoundInPlay)
            MyPreviousMatchHome = MyPreviousMatch
            MyPreviousRoundHome = MyPreviousRound
            RTMyPreviousMatchNumber(CardData.MenuSelectX + 1, RoundInPlay)
            MyPreviousMatchVisi = MyPreviousMatch
            MyPreviousRoundVisi = MyPreviousRound
            ' A value of -1 means the side has no feeder match. Such a side stays compilable, and
            ' only a side whose feeder has ResultToBracket False is blocked.
            If MyPreviousMatchHome = -1 Or MyPreviousMatchVisi = -1 Then
                If MyPreviousMatchHome = -1 And MyPreviousMatchVisi = -1 Then
                    MyOKtoCompileHome = True
                    MyOKtoCompileVisi = True
                    ' Returns True right away, whatever theTeam is.
                    Return True
                ElseIf MyPreviousMatchHome = -1 Then
                    If RCard.ResultToBracket(MyPreviousRoundVisi, MyPreviousMatchVisi) = False Then
                        MyOKtoCompileVisi = False
                    End If
                ElseIf MyPreviousMatchVisi = -1 Then
                    If RCard.ResultToBracket(MyPreviousRoundHome, MyPreviousMatchHome) = False Then
                        MyOKtoCompileHome = False
                    End If
                End If
            Else
                ' The nested tests amount to clearing each side's flag on its own when its feeder
                ' has no result.
                If RCard.ResultToBracket(MyPreviousRoundHome, MyPreviousMatchHome) = False _
                Or RCard.ResultToBracket(MyPreviousRoundVisi, MyPreviousMatchVisi) = False Then
                    If RCard.ResultToBracket(MyPreviousRoundHome, MyPreviousMatchHome) = False _
                    And RCard.ResultToBracket(MyPreviousRoundVisi, MyPreviousMatchVisi) = False Then
                        MyOKtoCompileHome = False
                        MyOKtoCompileVisi = False
                    ElseIf RCard.ResultToBracket(MyPreviousRoundHome, MyPreviousMatchHome) = False Then
                        MyOKtoCompileHome = False
                    ElseIf RCard.ResultToBracket(MyPreviousRoundVisi, MyPreviousMatchVisi) = False Then
                        MyOKtoCompileVisi = False
                    End If
                End If
            End If
        End If
        '================================ filter for home team mapped to lop a match ========================
        Select Case theTeam
            Case "HOME"
                If RoundInPlay Mod 2 <> 0 Then
                    IsAVGcompiled = MyOKtoCompileHome
                Else
                    IsAVGcompiled = MyOKtoCompileVisi
                End If
            Case "VISITOR"
                If RoundInPlay Mod 2 <> 0 Then
                    IsAVGcompiled = MyOKtoCompileVisi
                Else
                    IsAVGcompiled = MyOKtoCompileHome
                End If
        End Select

        Exit Function
GotError:
        Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
        ErrorNotice(Err.Number, Mname)
        ' Resuming after an error can still reach the Select, so the result is decided from
        ' whatever flags were set.
        Resume Next
    End Function
    '=======================================================================================================================================
    Private Function ReturnOpponentRow(ByVal MeRow As Int16, ByVal MeCol As Int16) As Int16
        On Error GoTo GotErr
        Dim TheOp, MyHVnum As Int16
        ' The player's own number is the second character of the ColHVNumber cell.
        MyHVnum = Val(Mid(DGH.Rows(MeRow).Cells(ColHVNumber).Value.ToString, 2, 1))
        ' Rows up to the last home player row are treated as home; every later row counts as
        ' visitor.
        If MeRow <= RowH(TeamNum + Substitutes) Then 'Me at home
            'look in VISI
            For TheOp = 1 To TeamNum + Substitutes
                ' The first visitor row whose MeCol entry has the same second-character number and
                ' is not DimGray is returned.
                If Val(Mid(DGH.Rows(RowV(TheOp)).Cells(MeCol).Value.ToString, 2, 1)) = MyHVnum And _
                DGH(MeCol, RowV(TheOp)).Style.ForeColor <> Color.DimGray Then
                    Return RowV(TheOp)
                End If
            Next TheOp
        Else
            'Me at visi
            For TheOp = 1 To TeamNum + Substitutes
                ' Mirror of the search above, scanning the home rows for a visitor player.
                If Val(Mid(DGH.Rows(RowH(TheOp)).Cells(MeCol).Value.ToString, 2, 1)) = MyHVnum And _
                DGH(MeCol, RowH(TheOp)).Style.ForeColor <> Color.DimGray Then
                    Return RowH(TheOp)
                End If
            Next TheOp
        End If
        ' 0 means no opponent was found; the error path also returns 0, so callers cannot tell the
        ' two apart.
        Return 0
GotErr:
        Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
        ErrorNotice(Err.Number, Mname)
        Return 0
    End Function
End Class
