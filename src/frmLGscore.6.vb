Option Explicit On
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the first record from 1 to HowManyRecordInDatabase whose Used flag is False and
    ''' whose trimmed nickname equals the trimmed alias. Returns 0 when there is none.
    ''' </summary>
    Public Function SearchDatabaseID(ByVal TheAlias As String) As Short
        ' File number 4 is closed first because FileOpen raises an error on a number that is still
        ' open. It is closed again on both exits.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        For xz = 1 To HowManyRecordInDatabase
            FileGet(4, PlayM, xz)
            If Not PlayM.Used AndAlso Trim(TheAlias) = Trim(PlayM.NickName) Then
                SearchDatabaseID = xz
                FileClose(4)
                Exit Function
            End If
        Next xz
        SearchDatabaseID = 0
        FileClose(4)
    End Function
#Region "FUNCTIONS"
    Private Sub RTMyNextMatchNumber(ByVal CurRoot As Short, ByVal curRound As Short)
        On Error GoTo RRError
        MynextMatch = 0 : MynextRound = 0 'initialize
        ' The root slot keeps RoundMatchNUmber and only moves the round. -1 means there is no
        ' later round, and MynextRound stays 0.
        If CurRoot = PassUboundWheel + 1 Then 'Case Root #	
            MynextMatch = RoundMatchNUmber 'No need to go to the right. Already done.
            If curRound = PassUboundWheel Then MynextMatch = -1 : Exit Sub 'Already last round!
            MynextRound = curRound + 1
            Exit Sub
        End If
        ' Odd roots step +2 and turn down to the even neighbor past PassUboundWheel. Even roots
        ' step -2, and 2 goes to 1. With PassUboundWheel = 7 the path is 1,3,5,7,6,4,2,1.
        While curRound <> PassUboundWheel 'Not the last round
            MynextRound = curRound + 1
            If CurRoot Mod 2 Then 'if CurRoot is an ODD NUMBER 	
                If CurRoot + 2 > PassUboundWheel Then
                    CurRoot = CurRoot - 1
                Else
                    CurRoot = CurRoot + 2
                End If
            Else 'If the CurRoot # is EVEN 	
                If CurRoot - 2 = 0 Then
                    CurRoot = CurRoot - 1
                Else
                    CurRoot = CurRoot - 2
                End If
            End If
            ' Landing on PassUboundWheel while Player equals it skips that slot: the round
            ' advances and the step repeats. Otherwise only one step is taken.
            If CurRoot = PassUboundWheel And Player = PassUboundWheel Then
                curRound = curRound + 1 : Continue While
            End If
            Exit While
        End While
        If curRound = PassUboundWheel Then MynextMatch = -1 : Exit Sub 'Already last round!
        MynextMatch = Pool.GameID(CurRoot, False)
        Exit Sub
RRError:
        ' Errors are reported and execution resumes at the next statement, so the results can be
        ' left at their initial 0.
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name) : Resume Next
    End Sub
    Private Sub RTMyPreviousMatchNumber(ByVal CurRoot As Short, ByVal curRound As Short)
        On Error GoTo RRError
        MyPreviousMatch = 0 : MyPreviousRound = 0
        ' The root slot keeps RoundMatchNUmber and only moves the round. -1 means there is no
        ' earlier round, and MyPreviousRound stays 0.
        If CurRoot = PassUboundWheel + 1 Then 'Case Root #	
            MyPreviousMatch = RoundMatchNUmber
            If curRound = 1 Then MyPreviousMatch = -1 : Exit Sub 'Already first round!
            MyPreviousRound = curRound - 1
            Exit Sub
        End If
        ' This walk is the reverse of the next-match walk. With PassUboundWheel = 7 it runs
        ' 1,2,4,6,7,5,3,1.
        While curRound <> 1 'Not the first round
            MyPreviousRound = curRound - 1
            If CurRoot Mod 2 Then 'if CurRoot is an ODD NUMBER
                If CurRoot - 2 < 1 Then 'Need to go to the right                
                    CurRoot = CurRoot + 1
                Else
                    CurRoot = CurRoot - 2
                End If
            Else 'If the CurRoot # is EVEN 	
                If CurRoot + 2 > PassUboundWheel Then
                    CurRoot = CurRoot + 1
                Else
                    CurRoot = CurRoot + 2
                End If
            End If
            If CurRoot = PassUboundWheel And Player = PassUboundWheel Then
                curRound = curRound - 1 : Continue While
            End If
            Exit While
        End While
        If curRound = 1 Then MyPreviousMatch = -1 : Exit Sub 'Already first round!
        MyPreviousMatch = Pool.GameID(CurRoot, False)
        Exit Sub
RRError:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name) : Resume Next
    End Sub
#End Region
    Private Sub TellPeople(ByVal ToTell As String, Optional ByVal ToStay As Boolean = False)
        ' Disabling and then re-enabling restarts the countdown for each new message. With ToStay
        ' or empty text the timer stays off.
        Timer1.Enabled = False
        ' Empty text hides the label.
        If ToTell = "" Then LabCumulH(0).Text = "" : LabCumulH(0).Visible = False : Exit Sub
        PlaySound("pop.wav", False) : LabCumulH(0).Text = ToTell : LabCumulH(0).Visible = True : LabCumulH(0).BringToFront()
        If ToStay Then Exit Sub
        Timer1.Enabled = True
    End Sub
    Public Sub FreezeTeam(ByVal DoIt As Boolean, Optional ByVal DoWarn As Boolean = False)
        If DoIt Then
            ' The sound plays only for a user action on a box that was not yet checked.
            If Not LoadingLG And Not chkRosterConfirmed.Checked Then PlaySound("Nb1.wav", False)
            LabTotalRowH(0).Visible = False
            ' SkipCode is True only while Checked is set from code here.
            SkipCode = True : chkRosterConfirmed.Checked = True : SkipCode = False
            ' Late-entry warnings apply only outside loading, from round 2, with imaPay visible.
            ' Without DoWarn the codes return silently, and 899 and 999 show the same text.
            If Not LoadingLG AndAlso (Pool.imaPay.Visible And RoundInPlay > 1) Then
                Select Case RCard.IsFrozen(RoundInPlay, RoundMatchNUmber)
                    Case 888
                        If DoWarn = False Then Exit Sub
                        RC = MsgBox("Confirming the ""LINEUP SECTION"" of this scorecard in Round #" & RoundInPlay & " will remove the Late-Entry option for the Round-Robin.", MsgBoxStyle.OkOnly, GameName)
                        Exit Sub
                    Case 899
                        If DoWarn = False Then Exit Sub
                        RC = MsgBox("Editing this scorecard in Round #" & RoundInPlay & " confirms the ""LINEUP SECTION"" and will remove the Late-Entry option for the Round-Robin.", MsgBoxStyle.OkOnly, GameName)
                        Exit Sub
                    Case 999
                        If DoWarn = False Then Exit Sub
                        RC = MsgBox("Editing this scorecard in Round #" & RoundInPlay & " confirms the ""LINEUP SECTION"" and will remove the Late-Entry option for the Round-Robin.", MsgBoxStyle.OkOnly, GameName)
                        Exit Sub
                End Select
            End If
        Else
            LabTotalRowH(0).Image = labSwap.Image : LabTotalRowH(0).Text = "     Drag & drop members to fine-tune lineup."
            LabTotalRowH(0).Visible = True
            SkipCode = True : chkRosterConfirmed.Checked = False : SkipCode = False
        End If
    End Sub
    ''' <summary>
    ''' Returns True if any game this member has on the opposing side already holds a real score or
    ''' a pink exploit cell. Otherwise it returns False.
    ''' </summary>
    Private Function LoopAllMyGameLocationOnOpponentSideAndRTifPointOrFeatExist(ByVal MyRowOnMyTeam As Short) As Boolean
        On Error GoTo RRError
        LoopAllMyGameLocationOnOpponentSideAndRTifPointOrFeatExist = False
        Dim MyGameLoc As String = DGH.Item(ColHVNumber, MyRowOnMyTeam).Value.ToString
        ' Rows up to the last H row count as H, so the search runs over the other side's rows.
        Dim HorV As Boolean = MyRowOnMyTeam <= RowH(TeamNum + Substitutes)
        For x = 1 To TeamNum + Substitutes
            For y = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                If HorV Then
                    If DGH.Rows(RowV(x)).Cells(ColVS(y)).Value = MyGameLoc Then
                        If DGH.Rows(RowV(x)).Cells(ColVS(y)).Style.ForeColor <> Color.DimGray Then
                            ' Scores containing "F" are forfeit fill-ins and don't count as a
                            ' played game. DimGray cells are skipped altogether.
                            If DGH.Rows(RowV(x)).Cells(ColPoints(y)).Value <> "" And InStr(DGH.Item(ColPoints(y), RowV(x)).Value.ToString, "F") = 0 Then Return True 'We have either the score or the exploit for this game drawn for this member
                            For z = 1 To 4
                                If DGH.Item(ColExploit(y, z), RowV(x)).Style.BackColor = Color.Pink Then Return True 'We have either the score or the exploit for this game drawn for this member
                            Next z
                        End If
                    End If
                Else
                    If DGH.Rows(RowH(x)).Cells(ColVS(y)).Value = MyGameLoc Then
                        If DGH.Rows(RowH(x)).Cells(ColVS(y)).Style.ForeColor <> Color.DimGray Then
                            If DGH.Rows(RowH(x)).Cells(ColPoints(y)).Value <> "" And InStr(DGH.Item(ColPoints(y), RowH(x)).Value.ToString, "F") = 0 Then Return True 'We have either the score or the exploit for this game drawn for this member
                            For z = 1 To 4
                                If DGH.Item(ColExploit(y, z), RowH(x)).Style.BackColor = Color.Pink Then Return True 'We have either the score or the exploit for this game drawn for this member
                            Next z
                        End If
                    End If
                End If
            Next y
        Next x
        Exit Function
RRError:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name) : Resume Next
    End Function
    Public Sub LogForfeit()
        On Error GoTo RRError
        Dim z, y, xx As Short : Dim TheOtherMemberNum As String
        Dim FeatInUse As String
        For xx = 1 To TeamNum + Substitutes
            If DGH.Item(ColForfeit, RowH(xx)).Style.BackColor = ForfeitCol Then 'Stating that we are forfeiting this member
                TheOtherMemberNum = DGH.Item(ColHVNumber, RowH(xx)).Value.ToString
                For y = 1 To TeamNum + Substitutes
                    For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                        If DGH.Rows(RowV(y)).Cells(ColVS(z)).Value = TheOtherMemberNum Then
                            If DGH.Rows(RowV(y)).Cells(ColVS(z)).Style.ForeColor <> Color.DimGray Then 'Make F solid
                                'If we are here then we do not have a score. I force the score to that of a Forfaited member. Will show the F after the number so that the team manager can
                                'Decide to account for it differently or simply leave it forfeited otherwise it receives the max score for each game it has scheduled
                                DGH.Rows(RowV(y)).Cells(ColPoints(z)).Value = Trim(Str(TourRR.TPointsSys1017Points)) & "F" : DGH.Item(ColPoints(z), RowV(y)).Style.BackColor = ForfeitCol
                            End If
                        End If
                    Next z
                Next y
            Else 'Then we must look for a feat exploit. These feats will be forfeited by selecting the ... if a score is not entered. The over-ride will eliminate the need for a score to be entered 
                ' This member is not forfeiting, so forfeit-colored scores against them are
                ' cleared and every matching cell goes back to white. This undoes a forfeit that
                ' was set earlier and then withdrawn.
                FeatInUse = DGH.Item(ColHVNumber, RowH(xx)).Value.ToString
                For y = 1 To TeamNum + Substitutes
                    For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                        If DGH.Rows(RowV(y)).Cells(ColVS(z)).Value = FeatInUse Then
                            If DGH.Item(ColPoints(z), RowV(y)).Style.BackColor = ForfeitCol Then DGH.Rows(RowV(y)).Cells(ColPoints(z)).Value = "" 'Erase
                            DGH.Item(ColPoints(z), RowV(y)).Style.BackColor = Color.White 'we pass here for both. To erase previous attempts
                        End If
                    Next z
                Next y
            End If
        Next xx
        For xx = 1 To TeamNum + Substitutes 'Vertically Challenger having forfeit
            If DGH.Item(ColForfeit, RowV(xx)).Style.BackColor = ForfeitCol Then 'Stating that we are forfeiting this member
                TheOtherMemberNum = DGH.Item(ColHVNumber, RowV(xx)).Value.ToString
                For y = 1 To TeamNum + Substitutes
                    For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                        If DGH.Rows(RowH(y)).Cells(ColVS(z)).Value = TheOtherMemberNum Then
                            If DGH.Rows(RowH(y)).Cells(ColVS(z)).Style.ForeColor <> Color.DimGray Then 'Make F solid
                                DGH.Rows(RowH(y)).Cells(ColPoints(z)).Value = Trim(Str(TourRR.TPointsSys1017Points)) & "F" : DGH.Item(ColPoints(z), RowH(y)).Style.BackColor = ForfeitCol
                            End If
                        End If
                    Next z
                Next y
            Else 'Then we must look for a feat exploit. These feats will be forfeited by selecting the ... if a score is not entered. The over-ride will eliminate the need for a score to be entered                 
                FeatInUse = DGH.Item(ColHVNumber, RowV(xx)).Value.ToString
                For y = 1 To TeamNum + Substitutes
                    For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                        If DGH.Rows(RowH(y)).Cells(ColVS(z)).Value = FeatInUse Then
                            If DGH.Item(ColPoints(z), RowH(y)).Style.BackColor = ForfeitCol Then DGH.Rows(RowH(y)).Cells(ColPoints(z)).Value = "" 'Erase
                            DGH.Item(ColPoints(z), RowH(y)).Style.BackColor = Color.White 'we pass here for both. To erase previous attempts
                        End If
                    Next z
                Next y
            End If
        Next xx
        ' Runs after both scoring passes on purpose: their else branches blank and whiten
        ' forfeit-colored cells, which would wipe these "0F" marks if this came first. Unlike
        ' those passes, DimGray cells get "0F" here too.
        For y = 1 To TeamNum + Substitutes 'Flush all member that are basically BYE for all members in case we forfeit at first round then change for repechage means that prev. round will be on repechage instead of forfeit.
            If DGH.Item(ColForfeit, RowH(y)).Style.BackColor = ForfeitCol Then 'Stating that we are forfeiting this member
                For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                    If DGH.Rows(RowH(y)).Cells(ColVS(z)).Value.ToString <> "" Then
                        DGH.Item(ColPoints(z), RowH(y)).Value = "0F" : DGH.Item(ColPoints(z), RowH(y)).Style.BackColor = ForfeitCol
                    End If
                Next z
            End If
        Next y
        For y = 1 To TeamNum + Substitutes 'Flush all member that are basically BYE for all members in case we forfeit at first round then change for repechage means that prev. round will be on repechage instead of forfeit.
            If DGH.Item(ColForfeit, RowV(y)).Style.BackColor = ForfeitCol Then 'Stating that we are forfeiting this member
                For z = 1 To CShort(TourRR.TRRMatchPerRnd(1))
                    If DGH.Rows(RowV(y)).Cells(ColVS(z)).Value.ToString <> "" Then
                        DGH.Item(ColPoints(z), RowV(y)).Value = "0F" : DGH.Item(ColPoints(z), RowV(y)).Style.BackColor = ForfeitCol
                    End If
                Next z
            End If
        Next y
        Exit Sub
RRError:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name) : Resume Next
    End Sub
    Public Sub FitGraph(ByVal PicFit As PictureBox, ByVal picSee As Label)
        ' Any failure, such as PicFit having no image, is swallowed and leaves picSee unchanged.
        Try
            Dim pCnProperPic As New PictureBox, RelPic, TempRelPic As Bitmap, DecalBy As Short = 0
            pCnProperPic.Image = PicFit.Image
            TempRelPic = New Bitmap(pCnProperPic.Image)
            RelPic = New Bitmap(picSee.Width, picSee.Height)
            ' With DecalBy at 0 the source is stretched to exactly the label's size.
            Drawing.Graphics.FromImage(RelPic).DrawImage(TempRelPic, 0, 0, RelPic.Width + DecalBy, RelPic.Height + DecalBy)
            picSee.Image = RelPic
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmLGscore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' After a database failure the card is not saved. The flag is reset, file 6 closed and the
        ' form disposed.
        If BadDataBaseCrash Then BadDataBaseCrash = False : FileClose(6) : Pool.HighlightMatch(False, 0) : DisposeLater(Me) : Exit Sub
        ' The manager comment fills the first 125 characters of GameComment, and the text from 126
        ' on is kept. A note "Late" is stored as "Late" plus 121 spaces, followed by the old tail.
        RegisterAction() : LGX = CShort(Me.Left) : LGY = CShort(Me.Top) : LGscoreIsUp = False : Tour.GameComment(RoundMatchNUmber) = Trim(txtMgrCom.Text).PadRight(125, " "c) & Mid(Tour.GameComment(RoundMatchNUmber), 126)
        ' Pool status is refreshed only from round 2.
        SaveThisCard() : If RoundInPlay >= 2 Then Pool.UpdateStatus(False, False, False)
        '=============OUT OF NOTEBOOK ENABLED ==========
        If Trim(RCard.ManagerNote(RoundInPlay, RoundMatchNUmber)) = "" Then
            ' The marks at MenuSelectX and MenuSelectX + 1 are always shown or hidden together.
            Pool.ComMark(CardData.MenuSelectX).Visible = False
            Pool.ComMark(CardData.MenuSelectX + 1).Visible = False
        Else 'Connects to same order as scorecard AutoPosition or DoublePageAutoPosition
            ' Each mark sits flush with the right edge of its root label. A root at Left 200 with
            ' labWidth 120 and a 16-wide mark puts the mark at 304.
            Pool.ComMark(CardData.MenuSelectX).Left = Pool.PlayRoot(CardData.MenuSelectX).Left + Pool.labWidth - Pool.ComMark(1).Width
            Pool.ComMark(CardData.MenuSelectX + 1).Left = Pool.PlayRoot(CardData.MenuSelectX + 1).Left + Pool.labWidth - Pool.ComMark(1).Width
            Pool.ComMark(CardData.MenuSelectX).Top = Pool.PlayRoot(CardData.MenuSelectX).Top
            Pool.ComMark(CardData.MenuSelectX + 1).Top = Pool.PlayRoot(CardData.MenuSelectX + 1).Top
            Pool.ComMark(CardData.MenuSelectX).BringToFront()
            Pool.ComMark(CardData.MenuSelectX + 1).BringToFront()
            Pool.ComMark(CardData.MenuSelectX).Visible = True
            Pool.ComMark(CardData.MenuSelectX + 1).Visible = True
        End If
        '=============OUT OF NOTEBOOK ENABLED ==========
        Pool.SaveTour(False, False, False)
        If RefreshScrollingStatOnExit Then Pool.PrepLabel(True, False)
        Pool.HighlightMatch(False, 0) : FileClose(6) : If TipOn Then DidYou.Dispose()
        DisposeLater(Me) 'if this line is not included, the form will never really close
    End Sub
    Private Sub LoadTLM()
        ' Copies TL1 to TL10 from whatever record was last read into PlayM.
        PlayMTL(1) = PlayM.TL1 : PlayMTL(2) = PlayM.TL2 : PlayMTL(3) = PlayM.TL3 : PlayMTL(4) = PlayM.TL4
        PlayMTL(5) = PlayM.TL5 : PlayMTL(6) = PlayM.TL6 : PlayMTL(7) = PlayM.TL7 : PlayMTL(8) = PlayM.TL8 : PlayMTL(9) = PlayM.TL9 : PlayMTL(10) = PlayM.TL10
    End Sub
    Private Function GetPlaytime(ByVal Rootx As Short) As String
        On Error GoTo RRError
        ' A session below 1 falls back to session 1.
        Dim Session As Short = Pool.WhichSessionAmI(Rootx, True, 0) : If Session < 1 Then Session = 1
        ' The first two characters of MatchTime are ignored. A blank remainder falls through to
        ' the session location, then the session number, then "Session Info N/A".
        If Trim(Mid(Tour.MatchTime(Pool.GameID(Rootx, True)), 3)) <> "" Then
            GetPlaytime = Mid(Tour.MatchTime(Pool.GameID(Rootx, True)), 3)
        Else
            If TourRR.SessionLocation(RoundInPlay, Session) <> "" Then
                GetPlaytime = TourRR.SessionLocation(RoundInPlay, Session)
            ElseIf TourRR.NeedSessions(RoundInPlay) Then
                GetPlaytime = "SESSION #:" & Session
            Else 'Lets fill with the blanc session
                GetPlaytime = "Session Info N/A" : Exit Function
            End If
        End If
        Exit Function
RRError:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name) : Resume Next
    End Function
End Class
