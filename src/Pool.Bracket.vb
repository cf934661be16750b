Partial Public Class Pool

#Region "Bracket"

    ' First slot of each losers round in the 128 layout (BrackTop rows 12 to 1), then 509, the losers' champion.
    Private LoseStart() As Short = {0, 257, 321, 385, 417, 449, 465, 481, 489, 497, 501, 505, 507, 509}
    ' First slot of each winners round; 255 holds the winners' champion.
    Private WinStart() As Short = {0, 1, 129, 193, 225, 241, 249, 253, 255}
    Private BrackJoined As Boolean = False
    Private CrampOn As Boolean = False
    Private CallSlot(64) As Short

    ' First slot of a game: 2 x game - 1; game 128 is slot 255 and game 255 is slot 256 (frmHistory.TopPlayID).
    Public Function TopPlayID(ByVal Index As Integer) As Short
        If Index = 255 Then
            Return 256
        ElseIf Index = 128 Then
            Return 255
        Else
            Return Index * 2 - 1
        End If
    End Function

    ' Game of a slot; both slots of a pair give the same game (frmHistory.GameID).
    Public Function GameID(ByVal Index As Integer, Optional ByVal MatchTime As Boolean = False) As Short
        If Index = 509 Or Index = 255 Then
            Return IIf(MatchTime, 255, 128)
        ElseIf Index = 510 Or Index = 256 Or Index = 511 Then
            Return 255
        Else
            Return IIf(Index Mod 2 = 0, Index / 2, (Index + 1) / 2)
        End If
    End Function

    ' Slot-to-game for the score arrays: the first final (255/509) is game 128, the second set (256/510) game 255.
    Private Function ScoreGame(ByVal Slot As Short) As Short
        Return GameID(Slot, False)
    End Function

    ' Called once from Pool_Load: seeding order of the 128 first-round slots, the bracket menu and the table drop.
    Public Sub BracketJoin()
        Dim i As Short, k As Short, r As Short
        If BrackJoined Then Exit Sub
        BrackJoined = True
        ' Entry K goes to slot 1 + the 7-bit reverse of K - 1: for any bracket size Z the first Z entries fall in
        ' distinct groups of 128 / Z slots and entry K meets entry K + Z / 2 in the first visible round.
        For k = 1 To 128
            r = 0
            For i = 0 To 6
                If ((k - 1) And (1 << i)) <> 0 Then r = r Or (1 << (6 - i))
            Next
            StartList(k) = r + 1
        Next
        For i = 1 To 511
            PlayRoot(i).ContextMenuStrip = mnuBracket
            PlayRoot(i).AutoSize = False
            PlayRoot(i).TextAlign = ContentAlignment.MiddleLeft
            AddHandler PlayRoot(i).MouseDown, AddressOf PlayRoot_MouseDown
            PlayRoot(i).AllowDrop = True : AddHandler PlayRoot(i).DragEnter, AddressOf Late_DragEnter : AddHandler PlayRoot(i).DragDrop, AddressOf Late_DragDrop
        Next
        For i = 1 To 64
            For Each c As Control In New Control() {TabNum(i), lblName(i), lblTimer(i), lblP1(i), lblP2(i)}
                c.AllowDrop = True
                c.Tag = i
                AddHandler c.DragEnter, AddressOf Table_DragEnter
                AddHandler c.DragDrop, AddressOf Table_DragDrop
            Next
        Next
        panTable.AllowDrop = True
    End Sub

    ' Bracket slot right-clicked or clicked: the menus work on it.
    Private Sub PlayRoot_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim i As Short = Val(Mid(CType(sender, Label).Name, 10))
        SelectedFromMenu = i
        CardData.MenuSelectX = IIf(i Mod 2 = 0 And i <> 256 And i <> 510, i - 1, i)
        If i = 509 Then CardData.MenuSelectX = 255
        If i = 510 Then CardData.MenuSelectX = 256
        Dim Ready As Boolean = PairReady(i)
        mnuRecord.Enabled = Ready
        mnuBuyBack.Enabled = BBpending(i)
        mnuSwithPlayer.Enabled = Trim(PlayRoot(i).Text) <> "" And PlayRoot(i).Text <> ByeName
        mnuComment.Enabled = PlayRoot(i).Text <> ""
        mnuCloseTour.Enabled = Tour.Tstatus = 2 And Not Tour.Tclose And (i = 511 Or (i = 255 And Not Filled(511)))
        ' A ready match clicked is the match in hand; a left click calls it to a table (its call window). A round
        ' robin's match with no race of its own plays its round's race.
        If Ready Then
            MatchInHand(TopOf(i))
            If Tour.Tsingle = 5 And CardData.Race < 1 Then CardData.Race = TourRR.RoundRace(RoundInPlay)
            If e.Button = MouseButtons.Left And TableOf(TopOf(i)) = 0 Then DoCallNEW(CardData.Alias1, CardData.Alias2, -1, HornTime, 0, False, False)
        End If
    End Sub

    ' The game of Top in CardData, as its call window, the Get-ready board and its score card read it. A game with no
    ' race yet (column 43 of its start) on a custom race table takes the table's text for the two skills (the grid
    ' frmRace keeps in Tour.TCustHand); frmRace's UpdateSpot makes the race and the weaker player's spot from it.
    Private Sub MatchInHand(ByVal Top As Short)
        Dim L1 As Short = LineOf(PlayRoot(Top).Text), L2 As Short = LineOf(PlayRoot(Partner(Top)).Text), g As Short = GameID(Top)
        ClearCardData()
        CardData.MatchNumber = g
        CardData.Alias1 = Tour.TPlayName(L1) : CardData.Fname1 = Tour.TPlayFullName(L1) : CardData.Skill1 = Tour.Tskill(L1) : CardData.Sex1 = Tour.Tsex(L1) : CardData.Line1 = L1 : CardData.FileID1 = Tour.TPlayNameMainID(L1)
        CardData.Alias2 = Tour.TPlayName(L2) : CardData.Fname2 = Tour.TPlayFullName(L2) : CardData.Skill2 = Tour.Tskill(L2) : CardData.Sex2 = Tour.Tsex(L2) : CardData.Line2 = L2 : CardData.FileID2 = Tour.TPlayNameMainID(L2)
        If Tour.TPassTable >= 5 And Tour.TPassTable <= 7 And Trim(Replace(Mid(Tour.MachStartAt(g), 43, 12), "RACE NOT SET", "")) = "" And Math.Min(CardData.Skill1, CardData.Skill2) >= 1 And Math.Max(CardData.Skill1, CardData.Skill2) <= 10 Then
            Tour.MachStartAt(g) = Mid(Tour.MachStartAt(g), 1, 42).PadRight(42, " "c) & Trim(Tour.TCustHand(CardData.Skill1, CardData.Skill2)).PadRight(12, " "c)
        End If
        frmTable.UpdateSpot()
    End Sub

    Public Function Partner(ByVal Slot As Short) As Short
        If Slot = 255 Then Return 509
        If Slot = 509 Then Return 255
        If Slot = 256 Then Return 510
        If Slot = 510 Then Return 256
        If Slot Mod 2 = 0 Then Return Slot - 1
        Return Slot + 1
    End Function

    Private Function TopOf(ByVal Slot As Short) As Short
        If Slot = 509 Then Return 255
        If Slot = 510 Then Return 256
        If Slot = 255 Or Slot = 256 Then Return Slot
        Return IIf(Slot Mod 2 = 0, Slot - 1, Slot)
    End Function

    ' Time/table label of a game: the second set (256/510) shares the one of 509.
    Private Function TimeLabel(ByVal Slot As Short) As Short
        Return IIf(TopOf(Slot) = 256, 509, TopOf(Slot))
    End Function

    Private Function IsBye(ByVal Slot As Short) As Boolean
        Return PlayRoot(Slot).Text = ByeName Or PlayRoot(Slot).BackColor = SchemeCol(6)
    End Function

    Private Function Filled(ByVal Slot As Short) As Boolean
        Return Trim(PlayRoot(Slot).Text) <> ""
    End Function

    ' Both players are there, no bye, and the game has no result yet.
    Private Function PairReady(ByVal Slot As Short) As Boolean
        Dim p As Short = Partner(Slot)
        If Slot = 511 Then Return False
        If ChipSession() Then Return Slot <= PassUboundWheel + 1 And Filled(Slot) And Filled(p) And PlayRoot(Slot).BackColor = SchemeCol(2) And PlayRoot(p).BackColor = SchemeCol(2)
        If Not (Filled(Slot) And Filled(p)) Then Return False
        If IsBye(Slot) Or IsBye(p) Then Return False
        Return Not GameDone(TopOf(Slot))
    End Function

    Private Function GameDone(ByVal Top As Short) As Boolean
        If Top = 255 Then Return Filled(511) Or Filled(256)
        If Top = 256 Then Return Filled(511)
        Return Filled(IIf(Tour.Tsingle = 4, WinNextBreak(Top, False), WinNext(Top, False)))
    End Function

    Private Function WinRound(ByVal Slot As Short) As Short
        Dim r As Short
        For r = 7 To 1 Step -1
            If Slot >= WinStart(r) Then Return r
        Next
        Return 0
    End Function

    Private Function LoseRound(ByVal Slot As Short) As Short
        Dim r As Short
        For r = 12 To 1 Step -1
            If Slot >= LoseStart(r) Then Return r
        Next
        Return 0
    End Function

    ' Winners round of the first visible column (1 for 128 down to 4 for 16).
    Private Function FirstRound() As Short
        Return WinRound(IIf(FirstRootVisible < 1, 225, FirstRootVisible))
    End Function

    ' Destination slot of the winner of Slot.
    Public Function WinNext(ByVal Slot As Short, ByVal b As Boolean) As Short
        Dim r As Short, k As Short
        If Slot = 255 Or Slot = 509 Or Slot = 256 Or Slot = 510 Then Return 511
        If Slot < 255 Then Return 128 + GameID(Slot)
        r = LoseRound(Slot)
        If r < 1 Then Return 0
        k = (Slot - LoseStart(r)) \ 2 + 1
        If r Mod 2 = 1 Then Return LoseStart(r + 1) + 2 * (k - 1)
        Return LoseStart(r + 1) + (k - 1)
    End Function

    ' Destination slot of the loser of a winners-side Slot (double elimination); 0 when the loser is out.
    ' Losers of the first visible round fill the first losers round in order; later rounds drop to the
    ' second slot of each pair of the next losers round. The loser of the first final (255) plays the second set (256).
    Public Function Losenext(ByVal Slot As Short, ByVal Sorted As Boolean, ByVal ThereIam As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As Short
        Dim w As Short, k As Short, w0 As Short
        If Slot = 255 Then Return 256
        If Slot < 1 Or Slot > 254 Then Return 0
        w = WinRound(Slot) : w0 = FirstRound()
        If w < w0 Then Return 0
        k = (Slot - WinStart(w)) \ 2 + 1
        If w = w0 Then Return LoseStart(2 * (w0 - 1) + 1) + (k - 1)
        Return LoseStart(2 * (w - 1)) + 2 * (k - 1) + 1
    End Function

    ' Modified brackets: the winners of the cut-off round (MODAfter) land in the second slot of each pair of the
    ' landing round, against the losers' side survivors (MODLast); the landing winners go on in the winners' round
    ' after the cut-off, single elimination to the winner at 255.
    Public Function WinNextBreak(ByVal Slot As Short, ByVal b As Boolean) As Short
        If MODAfter1 > 0 And Slot >= MODAfter1 And Slot <= MODAfter2 Then Return MODLanding1 + 2 * ((Slot - MODAfter1) \ 2) + 1
        If MODLanding1 > 0 And Slot >= MODLanding1 And Slot <= MODLanding2 Then Return WinStart(WinRound(MODAfter1) + 1) + (Slot - MODLanding1) \ 2
        Return WinNext(Slot, b)
    End Function

    ' Modified brackets: a loser drops to the losers side only before the cut-off; 0 when the loser is out.
    Public Function LoseNextBreak(ByVal Slot As Short, ByVal b2 As Boolean, ByVal b3 As Boolean) As Short
        If MODcutoff > 0 And Slot >= MODcutoff Then Return 0
        Return Losenext(Slot, False, False, False, False)
    End Function

    ' Sets the globals of the Modified format (CutoffLevel: 1 Main Tables .. 4 Pro Finals).
    Public Sub SetModCutoff(ByVal CutoffLevel As Short, ByVal Def7 As Short, ByVal Brack As Short, ByVal HowMany As Short)
        MODcutAt = IIf(CutoffLevel < 1 Or CutoffLevel > 4, 4, CutoffLevel)
        Select Case MODcutAt
            Case 1 : MODcutoff = 193
            Case 2 : MODcutoff = 225
            Case 3 : MODcutoff = 241
            Case Else : MODcutoff = 249
        End Select
        If Brack = 16 And MODcutoff < 249 Then MODcutoff = 249
        If Brack = 32 And MODcutoff < 241 Then MODcutoff = 241
        If Brack = 64 And MODcutoff < 225 Then MODcutoff = 225
        ' The cut-off round (its losers are out), the last losers round (after the last players dropped from the
        ' winners side) and the landing round where the survivors of both sides meet.
        MODAfter1 = MODcutoff
        MODAfter2 = WinStart(WinRound(MODcutoff) + 1) - 1
        MODLast1 = LoseStart(2 * WinRound(MODcutoff) - 3)
        MODLast2 = LoseStart(2 * WinRound(MODcutoff) - 2) - 1
        MODLanding1 = LoseStart(2 * WinRound(MODcutoff) - 2)
        MODLanding2 = MODLanding1 + MODAfter2 - MODAfter1
    End Sub

    ' 0 player, 1 match to come, 2 in progress, 3 waiting, 4 finished, 5 no draw, 6 bye / blocked.
    Public Sub SetRoot(ByVal Slot As Short, ByVal State As Short)
        If Slot < 1 Or Slot > 512 Then Exit Sub
        PlayRoot(Slot).BackColor = SchemeCol(State)
        PlayRoot(Slot).ForeColor = IIf(State = 5, Color.White, Color.Black)
    End Sub

    ' Bracket size from the entries on the first-round slots when the draw did not set it.
    Private Function BrackSize() As Short
        Dim i As Short, n As Short = 0
        If Bk = 16 Or Bk = 32 Or Bk = 64 Or Bk = 128 Then Return Bk
        For i = 1 To 128
            If Filled(i) And PlayRoot(i).Text <> ByeName Then n += 1
        Next
        If n > 64 Then Return 128
        If n > 32 Then Return 64
        If n > 16 Then Return 32
        Return 16
    End Function

    Private Function SlotShown(ByVal s As Short) As Boolean
        If s >= 1 And s <= 255 Then Return s >= FirstRootVisible
        If Tour.Tsingle < 2 Or Tour.Tsingle = 5 Then Return False
        If Tour.Tsingle = 4 Then Return s >= LoseStart(2 * (FirstRound() - 1) + 1) And s <= MODLanding2
        If s >= 257 And s <= 509 Then Return s >= LoseStart(2 * (FirstRound() - 1) + 1)
        If s = 511 Then Return True
        Return (s = 256 Or s = 510) And Not Tour.TkickOut
    End Function

    ' Lays out the 16/32/64/128 bracket: winners side on top, losers side below, the final at the right.
    Public Sub Bracket(ByVal Rebuild As Boolean, ByVal b2 As Boolean)
        On Error GoTo L0
        Dim s As Short, w As Short, w0 As Short, r As Short, r0 As Short, k As Short, i As Short
        Dim X(512) As Integer, Y(512) As Integer
        Dim H As Integer = 16, ColW As Integer, MaxY As Integer = 0
        BracketJoin()
        If Tour.Tsingle = 5 Then UpTime() : Exit Sub
        Bk = BrackSize()
        Select Case Bk
            Case 128 : FirstRootVisible = 1 : NotCenterStart = 129
            Case 64 : FirstRootVisible = 129 : NotCenterStart = 193
            Case 32 : FirstRootVisible = 193 : NotCenterStart = 225
            Case Else : FirstRootVisible = 225 : NotCenterStart = 241
        End Select
        If Tour.Tsingle = 4 Then SetModCutoff(Tour.TDefinition(6), Tour.TDefinition(7), Bk, 0)
        labWidth = IIf(CrampOn, 90, 120)
        ColW = labWidth + 34
        w0 = FirstRound()
        For w = w0 To 8
            For s = WinStart(w) To If(w = 8, 255, WinStart(w + 1) - 1)
                X(s) = 24 + (w - w0) * ColW
                If w = w0 Then
                    i = s - WinStart(w)
                    Y(s) = 40 + i * 18 + (i \ 2) * 8
                Else
                    k = TopPlayID(s - 128)
                    Y(s) = (Y(k) + Y(k + 1)) \ 2
                End If
                If Y(s) > MaxY Then MaxY = Y(s)
            Next
        Next
        If SlotShown(LoseStart(2 * (w0 - 1) + 1)) Then
            r0 = 2 * (w0 - 1) + 1
            For r = r0 To 13
                For s = LoseStart(r) To If(r = 13, 509, LoseStart(r + 1) - 1)
                    X(s) = 24 + (r - r0) * ColW
                    k = (s - LoseStart(r)) \ 2 + 1
                    If r = r0 Then
                        i = s - LoseStart(r)
                        Y(s) = MaxY + 60 + i * 18 + (i \ 2) * 8
                    ElseIf r Mod 2 = 0 Then
                        Y(s) = Y(LoseStart(r - 1) + (s - LoseStart(r)))
                    Else
                        i = LoseStart(r - 1) + 2 * (s - LoseStart(r))
                        Y(s) = (Y(i) + Y(i + 1)) \ 2
                    End If
                Next
            Next
            X(256) = Math.Max(X(255), X(509)) + ColW : Y(256) = Y(255) + (Y(509) - Y(255)) \ 3
            X(510) = X(256) : Y(510) = Y(256) + 18
            X(511) = X(256) + IIf(Tour.TkickOut, 0, ColW) : Y(511) = (Y(256) + Y(510)) \ 2
            If Tour.TkickOut Then Y(511) = (Y(255) + Y(509)) \ 2
        End If
        Dim Off As Point = PanScreen.AutoScrollPosition
        For s = 1 To 511
            If SlotShown(s) Then
                PlayRoot(s).SetBounds(X(s) + Off.X, Y(s) + Off.Y, labWidth, H)
                PlayRoot(s).Visible = True
            Else
                PlayRoot(s).Visible = False
            End If
            If s Mod 2 = 1 And s <= 509 Then PlayTime(s).Visible = False
            ImaRack(s).Visible = False
        Next
        For s = 1 To 258
            BL(s).Visible = False : BR(s).Visible = False
        Next
        For s = 1 To 511
            If SlotShown(s) And s <> 511 And (s Mod 2 = 1 Or s = 256) And s <> 509 Then
                k = Partner(s)
                i = GameID(s)
                If i <= 258 Then
                    BL(i).SetBounds(X(s) + labWidth + Off.X, Y(s) + H \ 2 + Off.Y, 2, Math.Abs(Y(k) - Y(s)) + 1)
                    If Y(k) < Y(s) Then BL(i).Top = Y(k) + H \ 2 + Off.Y
                    BL(i).Visible = True
                End If
                PlayTime(TimeLabel(s)).SetBounds(X(s) + labWidth + 4 + Off.X, (Y(s) + Y(k)) \ 2 + Off.Y, 30, 14)
            End If
        Next
        panFlyer.Visible = False
        chkKO.Checked = Not Tour.TkickOut
        LoadPosition(False)
        UpTime()
        Dim LateSpot As Boolean = False
        For s = FirstRootVisible To FirstRootVisible + Bk - 1
            LateSpot = LateSpot Or LateOpen(s)
        Next
        lblGuyLate.Visible = LateSpot : imaPay.Visible = LateSpot
        Exit Sub
L0:     ErrorNotice(Err.Number, "Bracket")
        Resume Next
    End Sub

    ' A late entry may take the bye of Slot (first visible round) while its later results came from byes only,
    ' and until the first declined buy-back (score -2, frmBuyBack).
    Private Function LateOpen(ByVal Slot As Short) As Boolean
        Return Tour.Tstatus = 1 And Slot >= FirstRootVisible And Slot < FirstRootVisible + Bk AndAlso IsBye(Slot) And ByeOnly(Slot) And Not Tour.TWinScore.Contains(-2S)
    End Function

    ' Slot can be emptied: its game is on no table and, when over, was won by a bye (no score), as are the next ones.
    Private Function ByeOnly(ByVal Slot As Short) As Boolean
        Dim t As Short = TopOf(Slot)
        If Slot < 1 OrElse Not Filled(Slot) Then Return True
        If TableOf(t) > 0 Or (GameDone(t) And (t >= 255 Or Tour.TWinScore(GameID(t)) <> 0)) Then Return False
        Return Not GameDone(t) OrElse (ByeOnly(NextOf(t, False)) And ByeOnly(NextOf(t, True)))
    End Function

    ' Empties Slot and the slots its game's results went to; its opponent waits again (Arrive), AutoAdvance redoes the byes.
    Private Sub UnBye(ByVal Slot As Short)
        Dim t As Short = TopOf(Slot)
        If Slot < 1 OrElse Not Filled(Slot) Then Exit Sub
        If GameDone(t) Then UnBye(NextOf(t, False)) : UnBye(NextOf(t, True))
        PlayRoot(Slot).Text = "" : SetRoot(Slot, 5)
        If Filled(Partner(Slot)) Then Arrive(Partner(Slot))
    End Sub

    ' Where Advance sends the winner (or the loser, 0 when out) of the game of Top.
    Private Function NextOf(ByVal Top As Short, ByVal Loser As Boolean) As Short
        If Not Loser Then Return IIf(Tour.Tsingle = 4, WinNextBreak(Top, False), WinNext(Top, False))
        If Tour.Tsingle < 2 Or Tour.Tsingle > 4 Then Return 0
        Return IIf(Tour.Tsingle = 4, LoseNextBreak(Top, False, False), Losenext(Top, False, False, False, False))
    End Function

    Public Sub BracketChange()
        If ChipSession() Then ChipDeclined()
        Bracket(True, False)
    End Sub

    Public Sub SetCramp(ByVal CrampOn As Boolean)
        Me.CrampOn = CrampOn
        If TourON() Or TourSim() Then Bracket(True, False)
    End Sub

    ' Position bands (LoadTourRank) written above their columns.
    Public Sub LoadPosition(ByVal b As Boolean)
        Dim i As Short
        If Tour.Tsingle = 4 Then SetModCutoff(Tour.TDefinition(6), Tour.TDefinition(7), Bk, 0)
        If Tour.Tsingle >= 1 And Tour.Tsingle <= 4 Then LoadTourRank(1, Tour.Tsingle, Bk)
        For i = 1 To 21
            lblPos(i).Visible = False : lblLine(i).Visible = False
            If PosiMODT(i) > 0 And PosiMODT(i) <= 511 Then
                If PlayRoot(PosiMODT(i)).Visible Then
                    lblPos(i).Text = PosiMOD(i)
                    lblPos(i).SetBounds(PlayRoot(PosiMODT(i)).Left, IIf(PosiMODT(i) > 256, PlayRoot(PosiMODT(i)).Top - 36, PanScreen.AutoScrollPosition.Y + 18), labWidth, 16)
                    lblPos(i).Visible = True
                End If
            End If
        Next
    End Sub

    ' Round and prize of each band on the top labels.
    Public Sub SetTopPosLbl(ByVal ShowRound As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Dim i As Short
        LoadPosition(False)
        For i = 1 To 21
            If lblPos(i).Visible And ShowRound Then lblPos(i).Text = PosiMOD(i) & " (R" & i & ")"
        Next
    End Sub

    ' Bracket texts: alias, with the skill when the race panel shows skills.
    Public Sub PrepLabel(ByVal b1 As Boolean, ByVal b2 As Boolean)
        Dim s As Short
        For s = 1 To 511
            If PlayRoot(s).Text = "" Then SetRoot(s, 5)
            ToolTip1.SetToolTip(PlayRoot(s), If(Filled(s) And Not IsBye(s), GetMainId(PlayRoot(s).Text, True, False, False, False), ""))
        Next
    End Sub

    ' After the draw: byes win their games, up the hidden rounds to the first visible one.
    Public Sub AssignBye(ByVal b As Boolean)
        Dim s As Short
        BracketJoin()
        If Tour.Tsingle = 5 Then
            If Tour.Tstatus = 0 Then Tour.Tstatus = 1
            If ChipSession() Then ChipLine.Clear() : ChipSeat()
            UpTime()
            Exit Sub
        End If
        For s = 129 To 511
            PlayRoot(s).Text = "" : SetRoot(s, 5)
        Next
        For s = 1 To 128
            If PlayRoot(s).Text = "" Then PlayRoot(s).Text = ByeName
            If PlayRoot(s).Text = ByeName Then SetRoot(s, 6)
        Next
        For s = 1 To 255
            ComMark(s).Visible = False : lblDol(s).Visible = False
        Next
        imaTroph.Visible = False
        For s = 1 To 127 Step 2
            If Not IsBye(s) And Not IsBye(s + 1) Then SetRoot(s, 2) : SetRoot(s + 1, 2)
        Next
        If Tour.Tstatus = 0 Then Tour.Tstatus = 1
        Bracket(True, False)
    End Sub

    ' Table holding the game of Top, or 0.
    Private Function TableOf(ByVal Top As Short) As Short
        Dim f As Short
        For f = 1 To CShort(MaxTable)
            If Tour.TableOn(f) And Tour.TableMatch(f) = Top Then Return f
        Next
        Return 0
    End Function

    ' Games the bracket plays, as their first slots: hidden rounds, the winners side, the losers side and the final.
    Private Function GameTops() As List(Of Short)
        Dim L As New List(Of Short), s As Short
        For s = 1 To 253 Step 2
            L.Add(s)
        Next
        If Tour.Tsingle >= 2 And Tour.Tsingle <= 4 Then
            For s = LoseStart(2 * (FirstRound() - 1) + 1) To IIf(Tour.Tsingle = 4, MODLanding2, 507) Step 2
                L.Add(s)
            Next
            If Tour.Tsingle < 4 Then L.Add(255) : L.Add(256)
        End If
        Return L
    End Function

    ' A player who arrives at Slot: waits for the opponent, or the game is ready for a table.
    Private Sub Arrive(ByVal Slot As Short)
        Dim p As Short = Partner(Slot), t As Short = TopOf(Slot)
        If Slot = 511 Or (Slot = 255 And (Tour.Tsingle < 2 Or Tour.Tsingle = 4)) Then
            SetRoot(Slot, 4)
            imaTroph.SetBounds(PlayRoot(Slot).Left + labWidth + 4, PlayRoot(Slot).Top - 12, 40, 40)
            imaTroph.Visible = True
            LbLTemp(Trim(PlayRoot(Slot).Text) & " wins " & Trim(Tour.Tname))
            Tour.Tstatus = 2
            PayCalcutta()
            Exit Sub
        End If
        If PlayRoot(Slot).Text = ByeName Then SetRoot(Slot, 6) : Exit Sub
        If Filled(p) And Not IsBye(p) Then
            SetRoot(Slot, 2) : SetRoot(p, 2)
        Else
            SetRoot(Slot, 3)
        End If
    End Sub

    ' Byes and blocked (declined buy-back) players lose their games without play; a player whose buy-back is not
    ' answered waits (frmBuyBack blocks him there when he declines).
    Private Sub AutoAdvance()
        Dim Again As Boolean = True, t As Short, p As Short
        If ChipSession() Then Exit Sub
        Do While Again
            Again = False
            For Each t In GameTops()
                p = Partner(t)
                If Filled(t) And Filled(p) And Not GameDone(t) And Not BBpending(t) And Not BBpending(p) Then
                    If IsBye(t) Or IsBye(p) Then
                        Advance(IIf(IsBye(t) And Not IsBye(p), p, t), True)
                        Again = True
                    End If
                End If
            Next
        Loop
    End Sub

    ' Winner of Slot moves on, the loser drops to the losers side (double formats) or is out. A bye of the bracket's
    ' rounds before the first one shown is no game played: the player's slot there is not marked finished.
    Private Sub Advance(ByVal Slot As Short, ByVal ByBye As Boolean)
        Dim p As Short = Partner(Slot), t As Short = TopOf(Slot), d As Short, ld As Short = 0
        Dim Winner As String = PlayRoot(Slot).Text, Loser As String = PlayRoot(p).Text
        Dim ByeWin As Boolean = IsBye(Slot)
        If t = 255 Then
            If Slot = 255 Or Tour.TkickOut Then
                d = 511
            Else
                PlayRoot(256).Text = PlayRoot(255).Text : PlayRoot(510).Text = PlayRoot(509).Text
                SetRoot(Slot, 4) : SetRoot(p, 4)
                Arrive(256) : Arrive(510)
                Exit Sub
            End If
        Else
            d = IIf(Tour.Tsingle = 4, WinNextBreak(Slot, False), WinNext(Slot, False))
            If Tour.Tsingle >= 2 And Tour.Tsingle <= 4 And t < 255 Then
                ld = IIf(Tour.Tsingle = 4, LoseNextBreak(p, False, False), Losenext(p, False, False, False, False))
            End If
        End If
        PlayRoot(d).Text = IIf(ByeWin, ByeName, Winner)
        If Not IsBye(Slot) And (Tour.Tsingle = 5 Or t >= FirstRootVisible) Then SetRoot(Slot, 4)
        If Not IsBye(p) Then SetRoot(p, 4)
        Arrive(d)
        If ld > 0 Then
            PlayRoot(ld).Text = IIf(IsBye(p), ByeName, Loser)
            Arrive(ld)
        End If
    End Sub

    ' Declares the player of Slot winner of the game and moves both players on.
    Public Sub mnuWinGo(ByVal FromMenu As Boolean, ByVal Slot As Short, ByVal b3 As Boolean)
        On Error GoTo L0
        Dim t As Short = TopOf(Slot), g As Short, f As Short, ld As Short
        If Tour.Tsingle = 4 Then SetModCutoff(Tour.TDefinition(6), Tour.TDefinition(7), Bk, 0)
        If Not PairReady(Slot) Then Exit Sub
        g = GameID(t)
        f = TableOf(t)
        If f > 0 Then
            Tour.MatchLen(g) = (CInt(Now.TimeOfDay.TotalSeconds) - Tour.TableTime(f) + 86400) Mod 86400 \ 10
            Tour.TableOn(f) = False : Tour.TablePlayer1(f) = "" : Tour.TablePlayer2(f) = ""
            Tour.TableTime(f) = 0 : Tour.TableMatch(f) = 0
        End If
        If Tour.TWinScore(g) = 0 Then Tour.TWinScore(g) = -1 : Tour.TLoseScore(g) = -1
        If Not ChipSession() Then Tour.MachStartAt(g) = ResultOf(g, Slot)
        ClearCall(PlayRoot(Slot).Text)
        If EloRateON And Tour.TWinScore(g) > 0 And Not IsTourSim Then AppendEloGame(LineOf(PlayRoot(Slot).Text), LineOf(PlayRoot(Partner(Slot)).Text), g)
        If ChipSession() Then
            ChipDefaultNo()
            ChipCommit(Slot)
        Else
            Advance(Slot, False)
        End If
        If Tour.Tsingle >= 2 And Tour.Tsingle <= 3 And t < 255 And Tour.Flow >= MinBuyBack Then
            ld = Losenext(Partner(Slot), False, False, False, False)
            If BBpending(ld) And FromMenu And Not IsTourSim Then
                LoserToBB = ld
                Dim BB As New frmBuyBack
                BB.Show(Me)
            End If
        End If
        UpTime()
        If Not ChipSession() Then UpdateRRCutoff(False)
        UpdateTableTime(0, False)
        SaveTour(False, False, False)
        Exit Sub
L0:     ErrorNotice(Err.Number, "mnuWinGo")
        Resume Next
    End Sub

    ' Game g with its result after the 42 columns of its start: race, winner, loser, games won and lost, the table
    ' size ("Table Size": none kept) and the Elo both played at; frmFargo and frmRace read it back.
    Private Function ResultOf(ByVal g As Short, ByVal Slot As Short) As String
        Dim W As String = Trim(PlayRoot(Slot).Text), L As String = Trim(PlayRoot(Partner(Slot)).Text)
        Return Mid(Tour.MachStartAt(g), 1, 42).PadRight(42, " "c) & Trim(Mid(Tour.MachStartAt(g), 43, 12)) & "," & W & "," & L & "," & Tour.TWinScore(g) & "," & Tour.TLoseScore(g) & ",Table Size," & Trim(Mid(Tour.GameComment(LineOf(W)), 131, 5)) & "," & Trim(Mid(Tour.GameComment(LineOf(L)), 131, 5))
    End Function

    ' A player who dropped to the losers side and has not yet answered the buy-back.
    Private Function BBpending(ByVal Slot As Short) As Boolean
        Dim Line As Short
        If ChipSession() Then
            Line = LineOf(PlayRoot(Slot).Text)
            Return Line > 0 AndAlso ChipIssued(Line) > 0 And ChipLeft(Line) = 0 And ChipOutOrder(Line) = 0 And Not Tour.TbyEmail(Line)
        End If
        If Slot < 257 Or Slot > 508 Then Return False
        If Tour.Flow < MinBuyBack Or Tour.Tsingle < 2 Or Tour.Tsingle > 3 Then Return False
        If Not Filled(Slot) Or IsBye(Slot) Or PlayRoot(Slot).BackColor = SchemeCol(4) Then Return False
        If Not (LoseRound(Slot) = 2 * (FirstRound() - 1) + 1 Or (LoseRound(Slot) Mod 2 = 0 And Slot Mod 2 = 0)) Then Return False
        Line = LineOf(PlayRoot(Slot).Text)
        Return Line > 0 AndAlso Not Tour.TbyEmail(Line)
    End Function

    Private Function LineOf(ByVal TheAlias As String) As Short
        Dim x As Short
        For x = 1 To 128
            If Tour.TPlayNameMainID(x) = 0 And Trim(Tour.TPlayName(x)) = "" Then Exit For
            If Trim(Tour.TPlayName(x)) = Trim(TheAlias) Then Return x
        Next
        Return 0
    End Function

    ' Refreshes the game labels (table, score), the rack icons and the status; byes and blocked players advance.
    Public Sub UpTime()
        On Error GoTo L0
        Dim t As Short, p As Short, f As Short, g As Short
        If ChipSession() Then ChipUpdate("", 0)
        If Tour.Tsingle = 4 Then SetModCutoff(Tour.TDefinition(6), Tour.TDefinition(7), Bk, 0)
        AutoAdvance()
        For Each t In GameTops()
            p = Partner(t)
            g = GameID(t)
            If t <= 509 Then
                f = TableOf(t)
                ImaRack(t).Visible = PlayRoot(t).Visible And PairReady(t) And f = 0
                If ImaRack(t).Visible Then
                    ImaRack(t).SetBounds(PlayRoot(t).Left - 20, PlayRoot(t).Top, 18, 16)
                    ImaRack(t).BackColor = SchemeCol(2)
                End If
                If f > 0 Then
                    PlayTime(TimeLabel(t)).Text = "T" & TabOX(f)
                ElseIf GameDone(t) And Tour.TWinScore(g) > 0 Then
                    PlayTime(TimeLabel(t)).Text = Tour.TWinScore(g) & "-" & Tour.TLoseScore(g)
                ElseIf GameDone(t) And Tour.TWinScore(g) = -2 Then
                    PlayTime(TimeLabel(t)).Text = "BB"
                Else
                    PlayTime(TimeLabel(t)).Text = ""
                End If
                PlayTime(TimeLabel(t)).Visible = PlayRoot(t).Visible And PlayTime(TimeLabel(t)).Text <> ""
            End If
        Next
        UpdateStatus(False, False, False)
        Exit Sub
L0:     ErrorNotice(Err.Number, "UpTime")
        Resume Next
    End Sub

    ' Twin games share one table time; the labels are refreshed.
    Public Sub UpTableTwin(ByVal TheRound As Short, ByVal b As Boolean)
        UpTime()
    End Sub

    Public Function RootIsATwin(ByVal Slot As Integer) As Boolean
        Return (Slot = 509 Or Slot = 255) And Filled(256)
    End Function

    ' The rack icon of a ready game (or a call window's) is dragged to a table of the strip.
    Public Sub ImaRackD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Slot As Short = 0, c As Control = TryCast(sender, Control)
        If c Is Nothing Then Exit Sub
        If c.Name.StartsWith("ImaRack_") Then
            Slot = Val(Mid(c.Name, 9))
        ElseIf TypeOf c.FindForm() Is frmGang Then
            Slot = CType(c.FindForm(), frmGang).CardDat.MenuSelectX
        End If
        If Slot < 1 Or Not PairReady(Slot) Then Exit Sub
        c.DoDragDrop("RACK:" & TopOf(Slot), DragDropEffects.Move)
    End Sub

    Private Sub Table_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) AndAlso CStr(e.Data.GetData(DataFormats.Text)).StartsWith("RACK:") Then e.Effect = DragDropEffects.Move
    End Sub

    Private Sub Table_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim Top As Short = Val(Mid(CStr(e.Data.GetData(DataFormats.Text)), 6))
        Dim f As Short = CType(sender, Control).Tag
        If Tour.TableOn(f) Then
            RC = MsgBox(GameApparatus & " " & TabOX(f) & " is already in use (" & Trim(Tour.TablePlayer1(f)) & " vs " & Trim(Tour.TablePlayer2(f)) & ").", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If Not PairReady(Top) Or TableOf(Top) > 0 Then Exit Sub
        Tour.TableOn(f) = True : Tour.TableMatch(f) = Top
        Tour.TablePlayer1(f) = PlayRoot(Top).Text : Tour.TablePlayer2(f) = PlayRoot(Partner(Top)).Text
        Tour.TableTime(f) = CInt(Now.TimeOfDay.TotalSeconds)
        Tour.MachStartAt(GameID(Top)) = (Format(Now, "MM/dd/yy hh:mm tt") & " on " & GameApparatus & " " & TabOX(f)).PadRight(42, " "c) & Mid(Tour.MachStartAt(GameID(Top)), 43)
        ClearCall(PlayRoot(Top).Text)
        UpdateTableTime(0, False)
        UpTime()
        SaveTour(False, False, False)
    End Sub

    ' The call windows (FDC), all free, and the screen cells they may take (SCgang); from Pool_Load, as frmRace and
    ' the call-window loops read them before any call.
    Private Sub GangInit()
        Dim i As Short, c As Short, r As Short
        ReDim FDC(MaxCallWindow)
        For i = 1 To MaxCallWindow
            FDC(i) = New frmGang : FDC(i).IsFree = True
        Next
        For c = 1 To 20
            For r = 1 To 20
                SCgang(GangX, c, r) = IIf(c * 251 < Lwidth And r * 166 < Lheight, -1, 0)
            Next
        Next
    End Sub

    ' Calls both players to a table in a call window (FDC); the window's rack goes to a table.
    Public Sub DoCallNEW(ByVal a1 As String, ByVal a2 As String, ByVal TheTable As Short, ByVal Horn As Short, ByVal n As Short, ByVal b6 As Boolean, ByVal b7 As Boolean)
        On Error GoTo L0
        Dim i As Short
        ' A window that already calls the pair comes up, wherever it stands; else the first free window takes the call.
        For i = 1 To MaxCallWindow
            If Not FDC(i).IsFree And Trim(FDC(i).CardDat.Alias1) = Trim(a1) And Trim(FDC(i).CardDat.Alias2) = Trim(a2) Then FDC(i).BringToFront() : Exit Sub
        Next
        For i = 1 To MaxCallWindow
            If FDC(i).IsFree Then Exit For
        Next
        If i > MaxCallWindow Then Exit Sub
        With FDC(i)
            .MyIndex = i
            .labID.Text = "#" & i
            .IsFree = False
            .CardDat.MenuSelectX = CardData.MenuSelectX
            .CardDat.Alias1 = a1 : .CardDat.Alias2 = a2
            .CardDat.Fname1 = CardData.Fname1 : .CardDat.Fname2 = CardData.Fname2
            .CardDat.Race = CardData.Race : .CardDat.Line1 = LineOf(a1) : .CardDat.Line2 = LineOf(a2)
            .CardDat.FileID1 = Tour.TPlayNameMainID(.CardDat.Line1) : .CardDat.FileID2 = Tour.TPlayNameMainID(.CardDat.Line2)
            .CardDat.Skill1 = CardData.Skill1 : .CardDat.Skill2 = CardData.Skill2
            .CardDat.Spot1 = CardData.Spot1 : .CardDat.Spot2 = CardData.Spot2 : .CardDat.TxtHandicap = CardData.TxtHandicap
            .lblCA1.Text = a1 : .lblCA2.Text = a2
            ' The full names; the tags hold the aliases the window's texting and frmRace's CloseOpenDispatch look for.
            .lblCP1.Text = CardData.Fname1 : .lblCP1.Tag = a1 : .lblCP2.Text = CardData.Fname2 : .lblCP2.Tag = a2
            ' The match number shows in the free corner left of the second full name, off the first one.
            .lblMatchNumber.Text = "#" & GameID(CardData.MenuSelectX) : .lblMatchNumber.Location = New Point(.lblCA2.Left, .lblCP2.Top) : .lblMatchNumber.Visible = True
            .lblRaceTo.Text = IIf(CardData.Race > 0, "Race to " & CardData.Race, "")
            .lblSpot1.Text = IIf(CardData.Spot1 > 0, "Spot: " & CardData.Spot1, "") : .lblSpot2.Text = IIf(CardData.Spot2 > 0, "Spot: " & CardData.Spot2, "")
        End With
        CallSlot(i) = CardData.MenuSelectX
        ImaHorn(i).Image = lblImaHorn.Image
        FDC(i).Show()
        CallPos()
        labCHorn.Visible = True
        Exit Sub
L0:     ErrorNotice(Err.Number, "DoCallNEW")
        Resume Next
    End Sub

    ' Closes call window Idx and frees its place.
    Public Sub GangClose(ByVal Idx As Short, ByVal b As Boolean)
        Dim i As Short, Busy As Boolean = False
        If Idx < 1 Or Idx > FDC.Length - 1 Then Exit Sub
        If FDC(Idx) Is Nothing Then Exit Sub
        FDC(Idx).IsFree = True
        FDC(Idx).CardDat.Alias1 = "" : FDC(Idx).CardDat.Alias2 = ""
        FDC(Idx).Hide()
        CallSlot(Idx) = 0
        ImaHorn(Idx).Image = Nothing
        For i = 1 To FDC.Length - 1
            If FDC(i) IsNot Nothing AndAlso Not FDC(i).IsFree Then Busy = True
        Next
        labCHorn.Visible = Busy
    End Sub

    ' The call of that player is over (result entered or game on a table).
    Public Sub ClearCall(ByVal TheAlias As String)
        Dim i As Short
        If Trim(TheAlias) = "" Then Exit Sub
        For i = 1 To FDC.Length - 1
            If FDC(i) IsNot Nothing AndAlso Not FDC(i).IsFree Then
                If Trim(FDC(i).CardDat.Alias1) = Trim(TheAlias) Or Trim(FDC(i).CardDat.Alias2) = Trim(TheAlias) Then FDC(i).CloseMe()
            End If
        Next
    End Sub

    Public Sub ClearCardData()
        Dim Blank As RaceCard
        Dim Keep As Short = CardData.MenuSelectX
        CardData = Blank
        CardData.MenuSelectX = Keep
    End Sub

    Private Sub mnuRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecord.Click
        Dim s As Short = SelectedFromMenu
        If Not PairReady(s) Then Exit Sub
        If BBpending(s) Or BBpending(Partner(s)) Then
            RC = MsgBox("The Buy-Back of " & IIf(BBpending(s), PlayRoot(s).Text, PlayRoot(Partner(s)).Text) & " is not answered yet.  Use ""Buy-Back Options..."" first.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' With "Confirm Winner" the winner is confirmed and the games won and lost are kept (TWinScore/TLoseScore): the
        ' event records games won (TRecordGame, read by the history and frmFargo).
        If Setting.Confirm Then
            RC = MsgBox("Record " & Trim(PlayRoot(s).Text) & " as the winner against " & Trim(PlayRoot(Partner(s)).Text) & "?", MsgBoxStyle.YesNo, GameName)
            If RC <> MsgBoxResult.Yes Then Exit Sub
            Dim Score As String = InputBox("Games won by " & Trim(PlayRoot(s).Text) & " - games won by " & Trim(PlayRoot(Partner(s)).Text) & " (e.g. 7-5), blank when not kept:", GameName, "")
            If InStr(Score, "-") > 1 Then
                Tour.TWinScore(GameID(TopOf(s))) = Val(Mid(Score, 1, InStr(Score, "-") - 1))
                Tour.TLoseScore(GameID(TopOf(s))) = Val(Mid(Score, InStr(Score, "-") + 1))
                Tour.TRecordGame = True
            End If
        End If
        mnuWinGo(True, s, False)
    End Sub

    Private Sub mnuBuyBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuyBack.Click
        If Not BBpending(SelectedFromMenu) Then
            RC = MsgBox("No Buy-Back decision is pending for " & Trim(PlayRoot(SelectedFromMenu).Text) & ".", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        LoserToBB = SelectedFromMenu
        If ChipSession() Then ProcessingCHIPBB = ChipBBCount(LineOf(PlayRoot(SelectedFromMenu).Text))
        ' frmBuyBack disposes itself once answered, so it is shown owned rather than with ShowDialog (under Mono a
        ' dialog disposed inside ShowDialog leaves the main window's own modal loop unable to end).
        Dim BB As New frmBuyBack
        BB.Show(Me)
    End Sub

    ' The winner is confirmed and the tournament closed: the points compiler and the FargoRate submission take
    ' closed tournaments only; the points and the history read the winner's slot as finished (GridPos 6).
    Private Sub mnuCloseTour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCloseTour.Click
        RC = MsgBox("Confirm " & Trim(PlayRoot(SelectedFromMenu).Text) & " as the winner and close " & Trim(Tour.Tname) & "?  The payouts can no longer be modified.", MsgBoxStyle.YesNo, GameName)
        If RC <> MsgBoxResult.Yes Then Exit Sub
        Tour.Tclose = True
        SetRoot(SelectedFromMenu, 4)
        UpdateTourName()
        SaveTour(False, False, False)
    End Sub

    Private Sub mnuComment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuComment.Click
        Dim t As Short = TopOf(SelectedFromMenu), g As Short = GameID(TopOf(SelectedFromMenu))
        Dim Old As String = Trim(Mid(Tour.MatchTime(g), 3))
        Dim NewC As String = InputBox("Comment for the match " & Trim(PlayRoot(t).Text) & " vs " & Trim(PlayRoot(Partner(t)).Text) & " (125 characters):", GameName, Old)
        If NewC = Old Then Exit Sub
        Tour.MatchTime(g) = Mid(Tour.MatchTime(g) & "  ", 1, 2) & Mid(NewC, 1, 125)
        ComMark(t).Visible = Trim(NewC) <> ""
        If ComMark(t).Visible Then
            ComMark(t).SetBounds(PlayRoot(t).Left + labWidth, PlayRoot(t).Top, ComMark(1).Width, ComMark(1).Height)
            ToolTip1.SetToolTip(ComMark(t), NewC)
        End If
        SaveTour(False, False, False)
    End Sub

    ' Replaces the player of the selected slot with one picked in the player database (Replacement).
    Private Sub mnuSwithPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSwithPlayer.Click
        Dim Old As String = Trim(PlayRoot(SelectedFromMenu).Text), L As Short = LineOf(Old), s As Short
        If L = 0 Then Exit Sub
        mnuSwithPlayer.Tag = 0
        ReplacementData.TPlayName = ""
        SQLbase.cmdReplace.Visible = True
        SQLbase.ShowDialog()
        SQLbase.cmdReplace.Visible = False
        If Val(mnuSwithPlayer.Tag) = 0 Or Trim(ReplacementData.TPlayName) = "" Then Exit Sub
        If LineOf(ReplacementData.TPlayName) > 0 Then
            RC = MsgBox(Trim(ReplacementData.TPlayName) & " is already in this tournament.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        Tour.TPlayName(L) = ReplacementData.TPlayName
        Tour.TPlayFullName(L) = ReplacementData.TPlayFullName
        Tour.TPlayNameMainID(L) = ReplacementData.TPlayNameMainID
        Tour.Tsex(L) = ReplacementData.Tsex
        Tour.TWorldStd(L) = ReplacementData.TWorldStd
        Tour.Tskill(L) = ReplacementData.Tskill
        For s = 1 To 511
            If Trim(PlayRoot(s).Text) = Old Then PlayRoot(s).Text = Trim(ReplacementData.TPlayName)
        Next
        For s = 1 To CShort(MaxTable)
            If Trim(Tour.TablePlayer1(s)) = Old Then Tour.TablePlayer1(s) = ReplacementData.TPlayName
            If Trim(Tour.TablePlayer2(s)) = Old Then Tour.TablePlayer2(s) = ReplacementData.TPlayName
        Next
        LbLTemp(Trim(ReplacementData.TPlayName) & " replaces " & Old)
        PrepLabel(False, False)
        UpdateTableTime(0, False)
        SaveTour(False, False, False)
    End Sub

    ' Buy-back bought by the player of Slot, who plays on (past byes: UpTime); (0, True) recounts the pot from the
    ' players who bought.
    Public Sub RecordBuyBackPayment(ByVal Slot As Short, ByVal All As Boolean)
        Dim x As Short, n As Short = 0
        If Not All Then
            x = LineOf(PlayRoot(Slot).Text)
            If x > 0 Then Tour.TbyEmail(x) = True
        End If
        For x = 1 To 128
            If Tour.TbyEmail(x) And Trim(Tour.TPlayName(x)) <> "" Then n += 1
        Next
        TTLbuyB = n * Tour.Flow
        lblBBP.Text = "BB " & DolSign & Format(TTLbuyB, "0")
        lblBBP.Visible = TTLbuyB > 0 Or Tour.Flow >= MinBuyBack
        ToolTip1.SetToolTip(lblBBP, n & " Buy-Back(s) paid")
        If Not All Then UpTime() : SaveTour(False, False, False)
    End Sub

    ' The opponent of a player who declines the buy-back wins the game.
    Public Sub DecWinnerByNoBBack(ByVal OppSlot As Short)
        If Not (Filled(OppSlot) And Filled(Partner(OppSlot))) Then Exit Sub
        Tour.TWinScore(GameID(TopOf(OppSlot))) = -2
        mnuWinGo(False, OppSlot, False)
    End Sub

    ' Players who paid a buy-back and the pot.
    Public Sub ListPaidBB()
        Dim x As Short, s As String = ""
        RecordBuyBackPayment(0, True)
        For x = 1 To 128
            If Tour.TbyEmail(x) And Trim(Tour.TPlayName(x)) <> "" Then s &= "- " & Trim(Tour.TPlayName(x)) & " (" & Trim(Tour.TPlayFullName(x)) & ")" & vbCrLf
        Next
        RC = MsgBox("Buy-Back pot: " & DolSign & Format(TTLbuyB, "0.00") & vbCrLf & vbCrLf & IIf(s = "", "No Buy-Back paid yet.", s), MsgBoxStyle.OkOnly, GameName)
    End Sub

    ' Position band of Slot (LoadTourRank); sets WhoIsXTop (band index) and WhoIsRight (winners side) - frmHistory.HistWhoIs.
    Public Function WhoIs(ByVal Slot As Short, ByVal n As Short, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As String
        Dim xx As Short = 0, i As Short, Best As Short = 0
        If Slot = 509 Or Slot = 256 Or Slot = 510 Then Slot = 255
        For i = 1 To 21
            If PosiMODT(i) > 0 And PosiMODT(i) <= Slot Then
                If (PosiMODT(i) > 256) = (Slot > 256) And PosiMODT(i) >= Best Then Best = PosiMODT(i) : xx = i
            End If
        Next
        WhoIsXTop = xx
        WhoIsRight = Slot < 257 Or Slot = 511
        If Slot = 511 Then Return "Tournament Champion"
        If xx = 0 Then Return ""
        Return PosiMOD(xx)
    End Function

    ' "Full name[ / Lvl]" of an alias; sets GetLineID (frmHistory.HistGetMainId).
    Public Function GetMainId(ByVal TheAlias As String, ByVal WithHand As Boolean, ByVal ShortHand As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean) As String
        Dim x As Short = LineOf(TheAlias), s As String
        If x = 0 Then Return "Data Error"
        GetLineID = x
        s = Trim(Tour.TPlayFullName(x))
        If WithHand Then
            If Tour.TcalcRando <= 2 And Tour.Tskill(x) >= 0 And Tour.Tskill(x) <= 10 Then
                s &= " / " & IIf(ShortHand, "", "Lvl: ") & WRating(Tour.Tskill(x))
            Else
                s &= " / " & IIf(ShortHand, "", "Lvl: ") & Tour.Tskill(x)
            End If
        End If
        Return s
    End Function

    ' Final position of a grid index of a compiled tournament (Tourd); sets GetRankID.
    Public Function GetRank(ByVal TSingle As Short, ByVal Slot As Integer, ByVal b As Boolean) As String
        Dim i As Short, xx As Short = 0, Best As Short = 0, n As Short = 0
        For i = 1 To 128
            If Trim(Tourd.TPlayName(i)) <> "" Then n += 1
        Next
        If TSingle >= 1 And TSingle <= 4 Then LoadTourRank(1, TSingle, IIf(n > 64, 128, IIf(n > 32, 64, IIf(n > 16, 32, 16))))
        If Slot = 509 Or Slot = 256 Or Slot = 510 Then Slot = 255
        For i = 1 To 21
            If PosiMODT(i) > 0 And PosiMODT(i) <= Slot And (PosiMODT(i) > 256) = (Slot > 256) And PosiMODT(i) >= Best Then Best = PosiMODT(i) : xx = i
        Next
        If xx = 0 Then GetRankID = 0 : Return ""
        GetRankID = IIf(RankPosX(xx) > 0, RankPosX(xx), GetRankMOD(xx))
        Return PosiMOD(xx)
    End Function

    ' Marks the highest bracket place of the player (Find Player); FrmFindSuccess tells if found.
    Public Sub FindPlayer(ByVal TheAlias As String, ByVal PartialName As Boolean)
        Dim s As Short, Found As Short = 0
        FrmFindSuccess = False
        For s = 511 To 1 Step -1
            If PlayRoot(s).Visible And Filled(s) Then
                If IIf(PartialName, InStr(UCase(PlayRoot(s).Text), UCase(Trim(TheAlias))) > 0, Trim(PlayRoot(s).Text) = Trim(TheAlias)) Then Found = s : Exit For
            End If
        Next
        If Found = 0 Then Exit Sub
        FrmFindSuccess = True
        BringtoView(Found)
    End Sub

    ' Scrolls the slot into view and flashes it.
    Public Sub BringtoView(ByVal Slot As Short)
        If Slot < 1 Or Slot > 511 Then Exit Sub
        PanScreen.ScrollControlIntoView(PlayRoot(Slot))
        Flash1 = Slot
        PlayRoot(Slot).BorderStyle = BorderStyle.FixedSingle
        Dim T As New Timer With {.Interval = 3000}
        AddHandler T.Tick, Sub()
                               T.Stop()
                               PlayRoot(Slot).BorderStyle = BorderStyle.None
                               T.Dispose()
                           End Sub
        T.Start()
    End Sub

    ' Frames the match while its scorecard is open.
    Public Sub HighlightMatch(ByVal HighOn As Boolean, ByVal Slot As Short)
        Dim s As Short
        For s = 1 To 511
            If PlayRoot(s).BorderStyle <> BorderStyle.None And s <> Flash1 Then PlayRoot(s).BorderStyle = BorderStyle.None
        Next
        If HighOn And Slot > 0 And Slot < 512 Then
            PlayRoot(Slot).BorderStyle = BorderStyle.FixedSingle
            PlayRoot(Partner(Slot)).BorderStyle = BorderStyle.FixedSingle
        End If
    End Sub

    ' Photos/flags beside the first visible round.
    Public Sub GoJoePic(ByVal b As Boolean)
        Dim i As Short
        For i = 1 To 128
            JoePic(i).Visible = False
        Next
        If Not (Setting.MiscBool(9) Or Setting.MiscBool(13)) Then Exit Sub
        LoadJoePic(0, True, False)
    End Sub

    ' (Re)loads the photo of Tour line TheLine, or of every line with All.
    Public Sub LoadJoePic(ByVal TheLine As Short, ByVal All As Boolean, ByVal b As Boolean)
        Dim i As Short, s As Short, L As Short
        For i = 1 To 128
            s = FirstRootVisible + i - 1
            If s < 1 Or s > 254 Or i > Bk Then Exit For
            L = LineOf(PlayRoot(s).Text)
            If L > 0 And (All Or L = TheLine) Then
                If UserFileLogged And System.IO.File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(L)) & ".jpg") Then
                    LoadFSpic(picPerson, GamePath & PicPath & Trim(Tour.TPlayName(L)) & ".jpg")
                Else
                    LoadDumPicPerson(picHold, L, False)
                End If
                JoePic(i).Image = New Bitmap(picPerson.Image, 16, 16)
                JoePic(i).Tag = s
                JoePic(i).SetBounds(PlayRoot(s).Left - 18, PlayRoot(s).Top, 16, 16)
                JoePic(i).Visible = True
            End If
        Next
    End Sub

    ' Knock-out (Grim) marks: games whose loser is out for good in a mixed knock-out.
    Public Sub SetGrim(ByVal b As Boolean)
        Dim q As Short
        For q = 0 To 64
            imaKnock(q).Visible = False
        Next
        If Tour.Tsingle <> 3 Or Tour.TknockOut = 0 Then Exit Sub
        For q = 0 To 63
            If Grim(q) > 0 AndAlso Grim(q) >= WinStart(Math.Min(8, Tour.TknockOut + 1)) AndAlso PlayRoot(Grim(q)).Visible Then
                imaKnock(q).SetBounds(PlayRoot(Grim(q)).Left + labWidth - 16, PlayRoot(Grim(q)).Top, 16, 16)
                imaKnock(q).Visible = True
            End If
        Next
    End Sub

    Private Sub chkKO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKO.CheckedChanged
        If SkipCode Or Not chkKO.Visible Then Exit Sub
        If Filled(256) Or Filled(511) Then Exit Sub
        Tour.TkickOut = Not chkKO.Checked
        Bracket(True, False)
        SaveTour(False, False, False)
    End Sub

    ' CHIP stacks by Tour line: chips issued (draw, late entry, buy-back), chips left, order of elimination (1 first out).
    Private ChipIssued(128) As Short
    Private ChipLeft(128) As Short
    Private ChipOutOrder(128) As Short

    Private Function ChipSession() As Boolean
        Return Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) <> 0
    End Function

    ' The stacks are saved with the event in TourRR (the .rrb), in its spare strings of round 0 (rounds start at 1):
    ' "issued,left,out" by Tour line, then who last left table x (ChipLeftTable). Restore reads them back; a blank
    ' (older file, no event) is no chips.
    Public Sub ChipKeep(ByVal Restore As Boolean)
        Dim x As Short, s() As String
        For x = 1 To 128
            If Restore Then
                s = Split(TourRR.TPointsSysSPAREstringValue(0, x) & ",,,", ",")
                ChipIssued(x) = Val(s(0)) : ChipLeft(x) = Val(s(1)) : ChipOutOrder(x) = Val(s(2))
                If x <= 64 Then ChipLeftTable(x) = s(3)
            ElseIf ChipSession() Then
                TourRR.TPointsSysSPAREstringValue(0, x) = ChipIssued(x) & "," & ChipLeft(x) & "," & ChipOutOrder(x) & "," & If(x <= 64, ChipLeftTable(x), "")
            End If
        Next
    End Sub

    ' Cell of the CHIP distribution table (frmFennerenRating): row 1 skill, 2 its chips, 3 Fargo bound, 4 its chips;
    ' the rows an event inherited from a template (TRaceArr(4, 21) 2 skill, 3 Fargo) are in TRaceArr(4, 1..20).
    Private Function ChipTable(ByVal Row As Short, ByVal k As Short) As Short
        If (Tour.TRaceArr(4, 21) = 2 And Row <= 2) Or (Tour.TRaceArr(4, 21) = 3 And Row >= 3) Then
            Return Tour.TRaceArr(4, k + IIf(Row Mod 2 = 0, 10, 0))
        End If
        Return Newset.ShortVar(70 + Row * 10 + k)
    End Function

    ' Skill 1-10 the chips go by: Skill-A, or Skill-B when it is the skill in use; Elo is converted to Skill-A.
    Private Function ChipSkill(ByVal TheLine As Short) As Short
        Dim f As Integer
        Select Case Tour.TcalcRando
            Case 1, 2 : Return Tour.Tskill(TheLine)
            Case 6 : Return EloToSKA(Tour.Tskill(TheLine))
        End Select
        f = FreeFile()
        FileOpen(f, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.Read, OpenShare.Shared, Len(PlayM))
        FileGet(f, PlayM, Tour.TPlayNameMainID(TheLine))
        FileClose(f)
        Return Math.Round(PlayM.Handicap)
    End Function

    ' Chips of a player by section 11 (TRaceArr(3, 3)): 1 the fixed count, 2 by skill, 3 by Fargo rating (400 when none).
    Private Function ChipsFor(ByVal TheLine As Short, ByVal Skill As Short) As Short
        Dim k As Short, Rating As Short, n As Short = Tour.TRaceArr(3, 2)
        Select Case Tour.TRaceArr(3, 3)
            Case 2
                For k = 1 To 10
                    n = ChipTable(2, k)
                    If Skill <= ChipTable(1, k) Then Exit For
                Next
            Case 3
                Rating = IIf(Tour.TcalcRando = 5, Tour.Tskill(TheLine), Val(Mid(Tour.GameComment(TheLine), 126, 3)))
                If Rating = 0 Then Rating = 400
                For k = 1 To 10
                    n = ChipTable(4, k)
                    If Rating <= ChipTable(3, k) Then Exit For
                Next
        End Select
        Return Math.Max(1, n)
    End Function

    ' Hands out the chips when the session starts ("", 0, 0: every player), or to one late entry (its Skill-A given).
    Public Sub CHIPassignment(ByVal TheAlias As String, ByVal TheLine As Short, ByVal TheSkill As Short)
        On Error GoTo L0
        Dim x As Short
        If TheLine > 0 Then
            If Tour.TcalcRando = 1 Or Tour.TcalcRando = 2 Or Tour.TcalcRando = 6 Then TheSkill = ChipSkill(TheLine)
            ChipIssued(TheLine) = ChipsFor(TheLine, TheSkill)
            ChipLeft(TheLine) = ChipIssued(TheLine)
            ChipOutOrder(TheLine) = 0
            ChipUpdate(TheAlias, 0)
            Exit Sub
        End If
        For x = 1 To 128
            ChipIssued(x) = 0 : ChipLeft(x) = 0 : ChipOutOrder(x) = 0
            If Trim(Tour.TPlayName(x)) <> "" Then
                ChipIssued(x) = ChipsFor(x, If(Tour.TRaceArr(3, 3) = 2, ChipSkill(x), 0))
                ChipLeft(x) = ChipIssued(x)
            End If
        Next
        ProcessingCHIPBB = -1
        ChipUpdate("", 0)
        Exit Sub
L0:     ErrorNotice(Err.Number, "CHIPassignment")
        Resume Next
    End Sub

    ' Chips of the player: a stack, remaining in colour and spent in grey, or the count when set so (Newset.ShortVar(15))
    ' or when the stack is higher than MaxChip; the eliminated icon once out.
    Private Function ChipImage(ByVal L As Short) As Image
        Dim k As Short, B As Bitmap
        If ChipOutOrder(L) > 0 Then Return IIf(PoolChipDead Is Nothing, labSword.Image, PoolChipDead)
        If Newset.ShortVar(15) = 1 Or ChipIssued(L) > MaxChip Then
            B = New Bitmap(34, 14)
            Using g As Graphics = Graphics.FromImage(B)
                g.DrawString(ChipLeft(L) & "/" & ChipIssued(L), New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 0, 1)
            End Using
            Return B
        End If
        B = New Bitmap(6 + 5 * Math.Max(ChipIssued(L), 1), 14)
        Using g As Graphics = Graphics.FromImage(B)
            For k = 1 To ChipIssued(L)
                g.FillEllipse(IIf(k <= ChipLeft(L), Brushes.Gold, Brushes.Gray), (k - 1) * 5, 2, 10, 10)
                g.DrawEllipse(Pens.Black, (k - 1) * 5, 2, 10, 10)
            Next
        End Using
        Return B
    End Function

    ' Adds n chips to a player (negative: spent), then shows the chips of that player, or of all ("", 0).
    Public Sub ChipUpdate(ByVal TheAlias As String, ByVal n As Short)
        Dim s As Short, L As Short
        If Trim(TheAlias) <> "" And n <> 0 Then
            L = LineOf(TheAlias)
            If L > 0 Then
                If n > 0 Then ChipIssued(L) += n
                ChipLeft(L) = Math.Max(0, ChipLeft(L) + n)
            End If
        End If
        For s = 1 To 511
            If Filled(s) And PlayRoot(s).Text <> ByeName And (Trim(TheAlias) = "" Or Trim(PlayRoot(s).Text) = Trim(TheAlias)) Then
                L = LineOf(PlayRoot(s).Text)
                If L > 0 Then
                    If ChipOutOrder(L) > 0 And PlayRoot(s).BackColor <> SchemeCol(6) Then SetRoot(s, 6)
                    PlayRoot(s).ImageAlign = ContentAlignment.MiddleRight
                    PlayRoot(s).Image = ChipImage(L)
                    If WaitIsHidden And PlayRoot(s).BackColor = SchemeCol(3) Then PlayRoot(s).ForeColor = PlayRoot(s).BackColor
                    ToolTip1.SetToolTip(PlayRoot(s), Trim(PlayRoot(s).Text) & ": " & IIf(ChipOutOrder(L) > 0, "ELIMINATED", ChipLeft(L) & " of " & ChipIssued(L) & " " & ChipName & "(s) left"))
                End If
            ElseIf Trim(TheAlias) = "" And Not Filled(s) And PlayRoot(s).Image IsNot Nothing Then
                PlayRoot(s).Image = Nothing
                ToolTip1.SetToolTip(PlayRoot(s), "")
            End If
        Next
    End Sub

    ' One chip more (a buy-back: the ProcessingCHIPBB chips) or one less for the player of Slot. Out of chips, the
    ' player is offered the buy-back once when the event has one (frmBuyBack), else he is eliminated.
    Public Sub AddRemChip(ByVal Slot As Short, ByVal AddIt As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal FromBuyBack As Boolean)
        Dim TheAlias As String = Trim(PlayRoot(Slot).Text), L As Short = LineOf(TheAlias)
        If L = 0 Then Exit Sub
        If AddIt Then
            ChipUpdate(TheAlias, IIf(FromBuyBack And ProcessingCHIPBB > 0, ProcessingCHIPBB, 1))
            If FromBuyBack Then ProcessingCHIPBB = -1 : LoserToBB = 0
            Exit Sub
        End If
        ChipUpdate(TheAlias, -1)
        If ChipLeft(L) > 0 Then Exit Sub
        If CHIPBBack And Tour.Flow >= MinBuyBack And Not Tour.TbyEmail(L) Then
            ProcessingCHIPBB = ChipBBCount(L)
            LoserToBB = Slot
            Dim BB As New frmBuyBack
            BB.Show(Me)
        Else
            ChipEliminate(L)
        End If
    End Sub

    ' Chips of a buy-back: 50% of the chips issued so far (rounded up or down, at least 1, at most MaxBuyBackChips),
    ' or 1 do-or-die chip.
    Private Function ChipBBCount(ByVal L As Short) As Short
        If Tour.TRaceArr(3, 16) = 1 Then Return 1
        Return Math.Min(MaxBuyBackChips, Math.Max(1, IIf(Newset.ShortVar(19) = 1, (ChipIssued(L) + 1) \ 2, ChipIssued(L) \ 2)))
    End Function

    ' The player of Tour line L is out: his slots are blocked.
    Private Sub ChipEliminate(ByVal L As Short)
        Dim x As Short, Out As Short = 0
        For x = 1 To 128
            If ChipOutOrder(x) > Out Then Out = ChipOutOrder(x)
        Next
        ChipOutOrder(L) = Out + 1
        If LoserToBB > 0 AndAlso LineOf(PlayRoot(LoserToBB).Text) = L Then LoserToBB = 0 : ProcessingCHIPBB = -1
        LbLTemp(Trim(Tour.TPlayName(L)) & " is ELIMINATED")
        ChipUpdate(Tour.TPlayName(L), 0)
        ChipChampion()
    End Sub

    ' The last player with chips wins the session.
    Private Sub ChipChampion()
        Dim x As Short, L As Short = 0, Left As Short = 0, s As Short
        For x = 1 To 128
            If ChipIssued(x) > 0 And ChipOutOrder(x) = 0 Then Left += 1 : L = x
        Next
        If Left <> 1 Then Exit Sub
        For s = 1 To 510
            If PlayRoot(s).Visible And Trim(PlayRoot(s).Text) = Trim(Tour.TPlayName(L)) Then
                SetRoot(s, 0)
                imaTroph.SetBounds(PlayRoot(s).Left + labWidth + 4, PlayRoot(s).Top - 12, 40, 40)
                If Not imaTroph.Visible Then LbLTemp(Trim(Tour.TPlayName(L)) & " wins " & Trim(Tour.Tname))
                imaTroph.Visible = True
                ' The session closes when one player is left standing.
                If Tour.Tstatus <> 2 Then PayCalcutta()
                Tour.Tstatus = 2 : Tour.Tclose = True
                UpdateTourName()
                Exit For
            End If
        Next
    End Sub

    ' The champion is known: with a Calcutta, each player's prize won is the Calcutta manager's prize of his final
    ' place (Ranking's band; in a CHIP session the champion, then the last out first).
    Private Sub PayCalcutta()
        Dim Place(128) As Short, x As Short
        If Tour.Calcutta <> 1 Then Exit Sub
        If ChipSession() Then
            For x = 1 To 128
                If ChipIssued(x) > 0 Then Place(x) = IIf(ChipOutOrder(x) = 0, 1, ChipIssued.Count(Function(k) k > 0) + 1 - ChipOutOrder(x))
            Next
        Else
            For Each p As String() In Ranking()
                Place(CShort(p(3))) = IIf(p(1) = "WINNER", 1, Val(p(1)))
            Next
        End If
        Dim C As New frmCalcutta
        C.PayPlaces(Place)
        C.Dispose()
    End Sub

    ' Before the next match is recorded, a player still out of chips who left the buy-back undecided has said NO.
    Private Sub ChipDefaultNo()
        Dim x As Short
        For x = 1 To 128
            If ChipIssued(x) > 0 And ChipLeft(x) = 0 And ChipOutOrder(x) = 0 Then ChipEliminate(x)
        Next
    End Sub

    ' A declined CHIP buy-back (frmBuyBack leaves LoserToBB set, "NOT SURE YET" clears it) eliminates the player.
    Private Sub ChipDeclined()
        If LoserToBB < 1 Or ProcessingCHIPBB < 0 Then Exit Sub
        Dim L As Short = LineOf(PlayRoot(LoserToBB).Text)
        If L > 0 AndAlso ChipLeft(L) = 0 And ChipOutOrder(L) = 0 And Not Tour.TbyEmail(L) Then ChipEliminate(L)
    End Sub

    ' The CHIP session's legend and view options, the chips of every player; with "Statistics" each player's
    ' tooltip and the status line count the players in play and out.
    Public Sub BattleUpdate()
        Dim x As Short, InPlay As Short = 0, Out As Short = 0
        Dim Show As Boolean = ChipSession() And Tour.Tstatus > 0
        OptAR.Visible = Show : OptBW.Visible = Show : OptStat.Visible = Show
        lblCommitCHIP.Visible = Show : lblProgressCHIP.Visible = Show : lblWaitingCHIP.Visible = Show
        lblCommitCHIP.BackColor = SchemeCol(4) : lblProgressCHIP.BackColor = SchemeCol(2) : lblWaitingCHIP.BackColor = SchemeCol(3)
        If Not Show Then Exit Sub
        ChipUpdate("", 0)
        If Not OptStat.Checked Then Exit Sub
        For x = 1 To 128
            If ChipIssued(x) > 0 Then
                If ChipOutOrder(x) > 0 Then Out += 1 Else InPlay += 1
            End If
        Next
        LbLTemp(InPlay & " player(s) with " & ChipName & "s, " & Out & " eliminated")
    End Sub

    ' The "Battle" and "Statistics" views of a CHIP session (frmMemTour checks "Battle" under SkipCode, then updates).
    Private Sub OptBW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptBW.CheckedChanged, OptStat.CheckedChanged
        If SkipCode Or Not CType(sender, RadioButton).Checked Then Exit Sub
        BattleUpdate()
    End Sub

    ' Results of the CHIP session for Fargo: (True, x) the contact check of the players who played (0 no record,
    ' 1 address, 2 name, 3 OK); (False, True) counts the recorded matches (RecordedCHIPMatchCount) and returns 1
    ' when some match was committed without its score (the session's log, Tour's match arrays from 257 on).
    Public Function CHIPthrough(ByVal Contact As Boolean, ByVal b2 As Boolean) As Short
        On Error GoTo L0
        Dim g As Short, x As Short, Code As Short = 3, NoScore As Short = 0
        RecordedCHIPMatchCount = 0
        For g = 257 To CShort(MatchStartDimension)
            If Tour.TWinScore(g) > 0 Then
                RecordedCHIPMatchCount += 1
            ElseIf Tour.TWinScore(g) = -1 Then
                NoScore = 1
            End If
        Next
        If Not Contact Then Return NoScore
        For x = 1 To 128
            If ChipIssued(x) > 0 And ChipLeft(x) < ChipIssued(x) Then
                If GetContact(Tour.TPlayName(x), False, False, True, False, False, False, False) = "XXX" Then Return 0
                If FargoCSV.Player1State = "?" Or FargoCSV.Player1City = "?" Then Code = Math.Min(Code, 1)
                If Not ValidateFullName(FargoCSV.Player1Name) Then Code = Math.Min(Code, 2)
            End If
        Next
        Return Code
L0:     ErrorNotice(Err.Number, "CHIPthrough")
        Resume Next
    End Function

    ' CHIP session: the waiting line (first in front), shown below the tables from slot 257 on; the player who last
    ' left each table.
    Private ChipLine As New List(Of String)
    Private ChipLeftTable(64) As String

    ' A CHIP match is committed: it goes to the session's log (Tour's match arrays from 257 on), the loser spends a
    ' chip; the winner (the loser when set so, Newset.ShortVar(14)) stays at the table on the left, the other goes to
    ' the back of the waiting line, and the first in line takes the open seat.
    Private Sub ChipCommit(ByVal Slot As Short)
        Dim t As Short = TopOf(Slot), p As Short = Partner(Slot), g As Short = GameID(t), n As Short = 257
        Dim Winner As String = Trim(PlayRoot(Slot).Text), Loser As String = Trim(PlayRoot(p).Text), Stay As String, Go As String
        Do While n < MatchStartDimension AndAlso Tour.TWinScore(n) <> 0
            n += 1
        Loop
        CHIPlastGameID = n
        Tour.TWinScore(n) = Tour.TWinScore(g) : Tour.TLoseScore(n) = Tour.TLoseScore(g)
        Tour.MachStartAt(n) = Format(Now, "MM/dd/yy hh:mm tt").PadRight(42, " "c) & Trim(Mid(Tour.MachStartAt(g), 43, 12)) & "," & Winner & "," & Loser & "," & Tour.TWinScore(g) & "," & Tour.TLoseScore(g)
        Tour.TWinScore(g) = 0 : Tour.TLoseScore(g) = 0
        SetRoot(Slot, 4) : SetRoot(p, 4)
        AddRemChip(p, False, False, False, False)
        Stay = IIf(Newset.ShortVar(14) = 1 And ChipOutOrder(LineOf(Loser)) = 0, Loser, Winner)
        Go = IIf(Stay = Winner, Loser, Winner)
        PlayRoot(t).Text = Stay : PlayRoot(t + 1).Text = ""
        If ChipOutOrder(LineOf(Go)) = 0 Then ChipLine.Add(Go)
        ChipLeftTable(g) = Go
        ChipSeat()
    End Sub

    ' Eliminated players leave their seats; open seats take the first in line (not the one who last left that
    ' table, unless no other table is playing); a table's players play, a lone player waits; the line is laid out below.
    ' The late sign-up ("Select Player...", imaPay) is open while the session is in progress.
    Private Sub ChipSeat()
        Dim t As Short, k As Short, x As Short, Busy As Boolean = False, Who As String
        For t = 1 To PassUboundWheel Step 2
            If Filled(t) And Filled(t + 1) And PlayRoot(t).BackColor = SchemeCol(2) Then Busy = True
        Next
        ChipLine.RemoveAll(Function(a) LineOf(a) = 0 OrElse ChipOutOrder(LineOf(a)) > 0)
        For t = 1 To PassUboundWheel + 1
            If Filled(t) AndAlso ChipOutOrder(LineOf(PlayRoot(t).Text)) > 0 Then PlayRoot(t).Text = ""
        Next
        ' Nobody in line, or no table playing: the players waiting alone at other tables than the first come to it.
        k = IIf(ChipLine.Count = 0 Or Not Busy, 0, -1)
        For t = 1 To PassUboundWheel Step 2
            If k >= 0 And Filled(t) And Not Filled(t + 1) Then
                If k > 0 Then ChipLine.Insert(0, Trim(PlayRoot(t).Text)) : PlayRoot(t).Text = "" Else k = t
            End If
        Next
        For t = 1 To PassUboundWheel Step 2
            If Filled(t + 1) And Not Filled(t) Then PlayRoot(t).Text = PlayRoot(t + 1).Text : PlayRoot(t + 1).Text = ""
            For k = 0 To 1
                If Not Filled(t + k) Then
                    Who = ChipLine.FirstOrDefault(Function(a) a <> ChipLeftTable(GameID(t)))
                    If Who Is Nothing And Not Busy Then Who = ChipLine.FirstOrDefault()
                    If Who IsNot Nothing Then PlayRoot(t + k).Text = Who : ChipLine.Remove(Who)
                End If
            Next
            If Filled(t) And Filled(t + 1) Then
                SetRoot(t, 2) : SetRoot(t + 1, 2)
            Else
                SetRoot(t, IIf(Filled(t), 3, 5)) : SetRoot(t + 1, 5)
            End If
            PlayRoot(t).Visible = Filled(t) : PlayRoot(t + 1).Visible = Filled(t + 1)
            RRlblLine(t).Visible = Filled(t) And Filled(t + 1)
        Next
        ' Below the line, the eliminated players, who no longer move.
        Dim Shown As New List(Of String)(ChipLine)
        For k = 1 To 128
            For x = 1 To 128
                If ChipOutOrder(x) = k Then Shown.Add(Trim(Tour.TPlayName(x)))
            Next
        Next
        For x = 0 To 253
            If x < Shown.Count Then
                PlayRoot(257 + x).Text = Shown(x)
                SetRoot(257 + x, IIf(x < ChipLine.Count, 3, 6))
                PlayRoot(257 + x).SetBounds(PlayRoot(1).Left, PlayRoot(1).Top + ((PassUboundWheel + 1) \ 2) * 24 + 30 + x * 18, labWidth, 16)
                PlayRoot(257 + x).Visible = True
            ElseIf PlayRoot(257 + x).Visible Or Filled(257 + x) Then
                PlayRoot(257 + x).Text = "" : PlayRoot(257 + x).Visible = False
            End If
        Next
        ChipUpdate("", 0)
        ChipChampion()
        lblGuyLate.Visible = Tour.Tstatus = 1 : imaPay.Visible = lblGuyLate.Visible
    End Sub

    ' A CHIP session just opened (round 1 is laid out): the seats saved with the event (Tour.GridIDNick/GridPos), the
    ' waiting line (slots 257 on, waiting), the eliminated, the winner and the legend ("Battle", as the draw) come back.
    Private Sub ChipReseat()
        Dim s As Short
        ChipLine.Clear()
        For s = 1 To 511
            If s <= PassUboundWheel + 1 Then PlayRoot(s).Text = Trim(Tour.GridIDNick(s)) : SetRootPos(s, Tour.GridPos(s))
            If s > 256 And Tour.GridPos(s) = GridPosOf(SchemeCol(3)) Then ChipLine.Add(Trim(Tour.GridIDNick(s)))
        Next
        ChipSeat()
        SkipCode = True : OptBW.Checked = True : SkipCode = False : BattleUpdate()
    End Sub

    ' Turns the hidden waiting list off (True) or on: the names of the waiting players show again or are hidden.
    Public Sub HideWaiter(ByVal ShowThem As Boolean)
        Dim s As Short
        WaitIsHidden = Not ShowThem
        For s = 1 To 511
            If PlayRoot(s).BackColor = SchemeCol(3) Then PlayRoot(s).ForeColor = IIf(WaitIsHidden, SchemeCol(3), Color.Black)
        Next
    End Sub

    ' The CHIP distribution icon: the distribution tables (frmFennerenRating tells they were applied at the start).
    Public Sub LabTruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabTruck.Click
        frmFennerenRating.ShowDialog()
    End Sub

#End Region

End Class
