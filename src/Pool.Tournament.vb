Imports System.IO
Partial Public Class Pool

#Region "Tournament"

    Public Function TourON() As Boolean
        Return Trim(Tour.TourFullPath) <> "" And Not IsTourSim
    End Function

    Public Function TourSim() As Boolean
        Return IsTourSim
    End Function

    ' A blank tournament named "Untitled" with the hall's defaults, its payout and Calcutta tables too (Tourney Setup
    ' with none open); SaveTour names it.
    Public Sub NewTour()
        Dim i As Short
        ResetOperatingVariable()
        Tour.TourName = "Untitled"
        Tour.Tname = "Untitled"
        Tour.TDefinition(3) = strIPVersionShort
        Tour.EventDate = TodayNum
        Tour.TentryFee = -1
        Tour.TbreakDrawn = -1
        Tour.TminEntry = 2
        Tour.Tmaxentry = 32
        Tour.TcalcRando = 1
        Tour.TPercPrize = MyHall.PrizeAll
        Tour.TBreakPOT = MyHall.HBreakPoolPot
        Tour.Flow = MyHall.FlowDefault
        Tour.TDefaultRace = MyHall.DefaultRace
        Tour.TProCutOut = Setting.ProCut
        Tour.Tweb = "Break & Run"
        For i = 1 To 5
            Tour.Trules(i) = Trim(Setting.Hrules(i))
        Next i
        ' Each table is copied cell by cell from the hall defaults, using indexes from 1 (16×8
        ' payout, 7×8 and 5×8 Calcutta). Later edits to the tournament's tables therefore leave
        ' MyHall untouched.
        For i = 1 To 16 : For k As Integer = 1 To 8 : Tour.DblTable(i, k) = MyHall.PayOut(i, k) : Next : Next
        For i = 1 To 7 : For k As Integer = 1 To 8 : Tour.TCalcTableD(i, k) = MyHall.HCalcTableD(i, k) : Next : Next
        For i = 1 To 5 : For k As Integer = 1 To 8 : Tour.TCalcTableS(i, k) = MyHall.HCalcTableS(i, k) : Next : Next
        Present()
    End Sub

    ' Opens a saved tournament (.tmn) into the main window; "" asks for the file. False = nothing opened.
    Public Function OpenTour(ByVal TheFile As String) As Boolean
        On Error GoTo L0
        If TheFile = "" Then
            Dim Dlg As New OpenFileDialog
            Dlg.Title = GameName & " / Open Tournament"
            Dlg.Filter = "Tournament (*.tmn)|*.tmn"
            Dlg.InitialDirectory = GamePath & DataPath
            If Dlg.ShowDialog() <> DialogResult.OK Then Return False
            TheFile = Dlg.FileName
        End If
        If Not File.Exists(TheFile) Then
            RC = MsgBox("Tournament file " & TheFile & " not found.", MsgBoxStyle.OkOnly, GameName)
            Return False
        End If
        ' The tournament open now is saved before Tour is replaced. ResetOperatingVariable runs
        ' next and builds a fresh Tour, so FileGet fills a blank record rather than leftovers of
        ' the previous event.
        If TourON() Then SaveTour(False, False, False)
        If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
        ResetOperatingVariable()
        FileClose(1)
        FileOpen(1, TheFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        ' Position -1 reads from the current position, which is the start of a freshly opened
        ' file. That is where SaveTour writes the record (byte 1).
        FileGet(1, Tour, -1)
        FileClose(1)
        ' The path stored inside the record is replaced by the place the file was actually opened
        ' from. A moved or copied .tmn then saves back to its new location.
        Tour.TourFullPath = TheFile
        If Tour.Tsingle = 5 And File.Exists(TheFile & ".rrb") Then
            FileOpen(1, TheFile & ".rrb", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            FileGet(1, TourRR, -1)
            FileClose(1)
            ChipKeep(True)
            ' A points-scored round robin's score cards (.rrc) come back with it, for its matches' cards.
            If TourRR.TScoringSystem = 1 And File.Exists(TheFile & ".rrc") Then OPenCard()
        End If
        ' Only a drawn tournament (Tstatus > 0) has a bracket grid to rebuild. A pre-draw one
        ' stays on the flyer that Present shows.
        If Tour.Tstatus > 0 Then LoadBracket()
        UpdateELOicon()
        Present()
        ' The web link stays blank unless the ID was uploaded, meaning it is set and has no "_NU"
        ' suffix.
        SetPubStat() : UpdateLabTourTid(Not TIDisUp(""), False)
        Return True
L0:
        ErrorNotice(Err.Number, "OpenTour")
        FileClose(1)
        Return False
    End Function

    ' Puts a drawn tournament's slots back on the bracket from GridIDNick/GridPos/GridRack.
    Private Sub LoadBracket()
        Dim i As Short
        Dim G As Short = 0
        For i = 1 To 128
            If Tour.Tsex(i) > 0 Then G += 1
        Next i
        ' With TRanMan = 4 two roster lines make one entry, so the size is halved. For example, 40
        ' filled lines give G = 20, which means a 32 bracket.
        If Tour.TRanMan = 4 Then G = G \ 2
        SetBrackSize(G)
        ' The screen is cleared first, so any slot the saved grid does not set stays empty and
        ' hidden.
        Startup(False)
        For i = 1 To 511
            PlayRoot(i).Text = Trim(Tour.GridIDNick(i))
            ' This is the inverse of GridPosOf. A stored code from 1 to 7 gives back the SchemeCol
            ' index it was saved from (5, 0, 1, 2, 3, 4, 6). Code 0, an unmatched color, calls no
            ' SetRoot.
            Select Case Tour.GridPos(i)
                Case 1 : SetRoot(i, 5)
                Case 2 : SetRoot(i, 0)
                Case 3 : SetRoot(i, 1)
                Case 4 : SetRoot(i, 2)
                Case 5 : SetRoot(i, 3)
                Case 6 : SetRoot(i, 4)
                Case 7 : SetRoot(i, 6)
            End Select
            ' Rack marks only exist in the saved grid for slots 1 to 507, so higher slots keep the
            ' hidden state that Startup gave them.
            If i <= 507 Then ImaRack(i).Visible = Tour.GridRack(i)
        Next i
        For i = 1 To 128
            If Tour.Tsex(i) > 0 Then LoadPlayList(i, False)
        Next i
        If Tour.Tsingle = 5 Then
            RoundInPlay = 0 : GoRoundRobin(0)
        Else
            Bracket(True, False)
            UpdateTableTime(0, False)
        End If
        UpTime()
        RecordBuyBackPayment(0, True)
        mnuPreDraw.Enabled = True
        ' The KO checkbox appears only for Tsingle 2 or 3 when TknockOut is 0. In every other case
        ' it is hidden explicitly, so a previous tournament's state does not linger.
        If (Tour.Tsingle = 2 Or Tour.Tsingle = 3) And Tour.TknockOut = 0 Then chkKO.Visible = True Else chkKO.Visible = False
    End Sub

    ' Bracket size of G entries, as AssignGo and frmHistory.LoadPosTourd set it.
    Private Sub SetBrackSize(ByVal G As Short)
        ' The thresholds pick the smallest bracket that holds G. For example, G = 40 is over 32
        ' and not over 64, so Bk = 64, FirstRootVisible = 129 and NotCenterStart = 193. Both 0 and
        ' 16 give the 16 bracket.
        If G > 64 Then
            Bk = 128 : FirstRootVisible = 1 : NotCenterStart = 129
        ElseIf G > 32 Then
            Bk = 64 : FirstRootVisible = 129 : NotCenterStart = 193
        ElseIf G > 16 Then
            Bk = 32 : FirstRootVisible = 193 : NotCenterStart = 225
        Else
            Bk = 16 : FirstRootVisible = 225 : NotCenterStart = 241
        End If
    End Sub

    Public Sub BackMyBase(ByVal b1 As Boolean, ByVal b2 As Boolean)
        On Error GoTo L0
        ' The zip name is the session user padded to 12 characters, followed by the trimmed
        ' SOFTIDV3 number. The result is written to the data folder before upload.
        Dim ZipName As String = "BU_" & Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".zip"
        If FluentUp = False Then
            RC = MsgBox("The online backup is not available at this time.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' File numbers 3 and 4 are closed so player.ipp can be read by the zipper. OpenFile3
        ' reopens it on both the normal path and the error path.
        FileClose(3)
        FileClose(4)
        ' Compression and upload run in sequence. A failed zip skips the upload, and each outcome
        ' gets its own message.
        If ZipIPP(GamePath & DataPath & "player.ipp", GamePath & DataPath & ZipName) = False Then
            RC = MsgBox("An error occured while compressing your database. The database may be in use by another process or instance. Backup failed.", MsgBoxStyle.OkOnly, GameName)
        ElseIf FTPSupload(GamePath & DataPath & ZipName, ServerRoot & "/budatabase/", "", Nothing) = False Then
            RC = MsgBox("An error occured while uploading your database backup.  Backup failed.", MsgBoxStyle.OkOnly, GameName)
        Else
            RC = MsgBox("Your Player Database was backed up online.", MsgBoxStyle.OkOnly, GameName)
        End If
        OpenFile3()
        Exit Sub
L0:
        ErrorNotice(Err.Number, "BackMyBase")
        OpenFile3()
    End Sub

    ' True (with a notice) while the player database window is open: no saving until it is closed.
    Public Function CheckDatOpen() As Boolean
        ' Only a visible SQLdata window counts. A hidden instance does not block saving.
        If Application.OpenForms.OfType(Of SQLdata)().Any(Function(f) f.Visible) Then
            RC = MsgBox("The Player Database is currently open.  Please close it first.", MsgBoxStyle.OkOnly, GameName)
            Return True
        End If
        Return False
    End Function

    ' Blanks every per-player array of the tournament at TheLine (the same fields RemovePlayer shifts).
    Public Sub ClearPlayerTour(ByVal TheLine As Short)
        Tour.TbyEmail(TheLine) = False
        Tour.TWagerAddress(TheLine) = ""
        Tour.TWagerCity(TheLine) = ""
        Tour.TWagerContact(TheLine) = ""
        Tour.IsSQLplayer(TheLine) = False
        Tour.TPlayName(TheLine) = ""
        Tour.TPlayFullName(TheLine) = ""
        Tour.TPlayNameMainID(TheLine) = 0
        Tour.Tsex(TheLine) = 0
        Tour.TWorldStd(TheLine) = 0
        Tour.TPlayFeePaid(TheLine) = 0
        ' TPlayFeePaid keeps the amount paid at the line and an extra charge at the line + 128, as
        ' RaiseBill reads them. Both halves are cleared.
        Tour.TPlayFeePaid(TheLine + 128) = 0
        Tour.TCalcOwner(TheLine) = ""
        Tour.TCalcAmount(TheLine) = 0
        Tour.TBreakBought(TheLine) = 0
        Tour.TBreakWon(TheLine) = 0
        Tour.Tseeded(TheLine) = False
        Tour.TManDraw(TheLine) = 0
        Tour.TWagerNote(TheLine) = ""
        Tour.TWagerPaid(TheLine) = False
        Tour.TWagerID(TheLine) = ""
        Tour.TfreeBoolean(TheLine) = False
        Tour.Tskill(TheLine) = 0
        Tour.TskillDouble(TheLine) = 0
        Tour.TRegisterSeq(TheLine) = 0
        Tour.GameComment(TheLine) = ""
    End Sub

    ' Break-pool draw: every ticket sold (one per ticket bought) in a random order in TRandoList.
    Public Sub DrawBreak()
        On Error GoTo L0
        Dim i, j As Short
        Dim n As Short = 0
        Dim Pick As Short
        Dim Hold As Short
        ' The list is wiped first, so a redraw with fewer tickets leaves no stale entries past the
        ' new count.
        Array.Clear(Tour.TRandoList, 0, Tour.TRandoList.Length)
        For i = 1 To 128
            If Tour.Tsex(i) <= 0 Then Exit For
            For j = 1 To Tour.TBreakBought(i)
                n += 1
                Tour.TRandoList(n) = i
            Next j
        Next i
        Randomize()
        ' This is a Fisher–Yates shuffle over positions 1 to n. Pick ranges from 1 to i, so every
        ' order is equally likely, and with 0 or 1 tickets the loop does nothing.
        For i = n To 2 Step -1
            Pick = Int(Rnd() * i) + 1
            Hold = Tour.TRandoList(i) : Tour.TRandoList(i) = Tour.TRandoList(Pick) : Tour.TRandoList(Pick) = Hold
        Next i
        ' When NewBP is set, the draw is only stored and saved. Otherwise the result panel is
        ' filled and brought to the front.
        If Not NewBP Then
            GetNewScreenBreakData(False)
            labPBreak.Text = StringToPrint
            txtBPComment.Text = Trim(Tour.TbreakWinner)
            PanBreak.Visible = True
            PanBreak.BringToFront()
        End If
        SaveTour(False, False, False)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "DrawBreak")
        ' Resume Next carries on after an error notice, so the save at the end can still run.
        Resume Next
    End Sub

    ' Text of the break-pool draw for the main screen (StringToPrint): pot and the drawn order.
    Public Sub GetNewScreenBreakData(ByVal b As Boolean)
        Dim i As Short
        Dim Drawn As Short = 0
        Dim Sold As Short = 0
        ' Tickets sold are counted only up to the first empty roster line, the same rule DrawBreak
        ' uses to fill TRandoList.
        For i = 1 To 128
            If Tour.Tsex(i) <= 0 Then Exit For
            Sold += Tour.TBreakBought(i)
        Next i
        StringToPrint = Tour.Tweb & " - Pot: " & DolSign & Format(Tour.TBreakPOT, "0.00") & " / Tickets sold: " & Sold & vbCrLf
        ' TRandoBreak = 0 means no draw is shown: only the pot and ticket header are returned.
        If Tour.TRandoBreak = 0 Then
            StringToPrint &= "Draw not yet generated."
            Exit Sub
        End If
        For i = 1 To Sold
            If Tour.TRandoList(i) = 0 Then Exit For
            ' TbreakDrawn limits how many tickets are listed. The -1 set by NewTour, or 0, lists
            ' every drawn ticket until a 0 entry ends the list.
            If Tour.TbreakDrawn > 0 And i > Tour.TbreakDrawn Then Exit For
            Drawn += 1
            ' Each line shows a two-digit position, the ticket owner's alias and, if that player
            ' won break money, the amount won.
            StringToPrint &= Format(i, "00") & ". " & Trim(Tour.TPlayName(Tour.TRandoList(i))) & IIf(Tour.TBreakWon(Tour.TRandoList(i)) > 0, "  (won " & DolSign & Format(Tour.TBreakWon(Tour.TRandoList(i)), "0.00") & ")", "") & vbCrLf
        Next i
        If Drawn = 0 Then StringToPrint &= "No ticket drawn."
    End Sub

    ' One per-event option of Tour.Tversion ("KEY=value;..."), "" when not set.
    Public Function GetTversionData(ByVal TheKey As String) As String
        Dim Part As String
        ' The key is matched without regard to case and with spaces trimmed. For example, Tversion
        ' "RACE=7;MODE=a" with TheKey "mode" gives "a". The "=" appended during the search lets a
        ' part without "=" be read whole as its key.
        For Each Part In Split(Trim(Tour.Tversion), ";")
            If UCase(Trim(Mid(Part, 1, InStr(Part & "=", "=") - 1))) = UCase(TheKey) Then Return Trim(Mid(Part, InStr(Part, "=") + 1))
        Next
        Return ""
    End Function

    Public Function IsTourUp() As Boolean
        Return frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed AndAlso frmtour.Visible
    End Function

    ' Roster line of frmMemTour.List2: number, alias (from character 5, 12 wide), skill, league, tickets, due, sex last.
    Public Function List2Adding(ByVal TheLine As Short) As String
        Return Format(TheLine, "000") & " " & Mid(Trim(Tour.TPlayName(TheLine)), 1, 12).PadRight(12, " "c) & " " &
            CStr(Tour.Tskill(TheLine)).PadLeft(4, " "c) & " " & Mid(RTleagueC(Tour.TWorldStd(TheLine)), 1, 4).PadRight(4, " "c) & " " &
            CStr(Tour.TBreakBought(TheLine)).PadLeft(3, " "c) & " " & Format(Mydue(TheLine, False), "0.00").PadLeft(8, " "c) & " " & SEX(Tour.Tsex(TheLine))
    End Function

    ' Bracket size and cut-offs of the compiled tournament Tourd with HowMany entries (stat compiler).
    Public Sub LoadPosVar(ByVal HowMany As Short)
        SetBrackSize(HowMany)
        ' Only Tsingle = 4 has cut-offs. They are set from TDefinition(6) and (7) after Bk is
        ' fixed by SetBrackSize.
        If Tourd.Tsingle = 4 Then SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Bk, HowMany)
    End Sub

    ' After a handicap/race change: race header, and the match races of a drawn bracket.
    Public Sub LoadRace(ByVal b1 As Boolean, ByVal b2 As Boolean)
        ScoreANDrace()
        ' Match times and races are refreshed only once a bracket exists (Tstatus > 0) for a real
        ' or simulated tournament.
        If (TourON() Or TourSim()) And Tour.Tstatus > 0 Then UpTime()
    End Sub

    ' Opens the player database on TheAlias's record (frmAttend.EditRecDat does the same).
    Public Sub OpenDatabaseToSpecific(ByVal TheAlias As String)
        On Error GoTo L0
        ' The search runs on the database window's own controls, so it is refused while that
        ' window is already open.
        If CheckDatOpen() Then Exit Sub
        SQLbase.radAlias.Checked = True
        SQLbase.TextBoxName.Text = Trim(TheAlias)
        SQLbase.SearchData()
        ' One match loads that record before the dialog opens. No match shows a notice and opens
        ' nothing. Several matches show a notice and then open the dialog on the search result.
        If SQLbase.SDGV.RowCount = 1 Then
            SQLbase.lblIDgrid.Text = SQLbase.SDGV.Rows(0).Cells(0).Value
            Application.DoEvents()
            SQLbase.GetIt(0)
        ElseIf SQLbase.SDGV.RowCount = 0 Then
            RC = MsgBox("Not able to retrieve " & Trim(TheAlias) & " record.", , GameName)
            Exit Sub
        Else
            RC = MsgBox("Multiple " & Trim(TheAlias) & " Alias record.", , GameName)
        End If
        SQLbase.ShowDialog()
        Exit Sub
L0:
        ErrorNotice(Err.Number, "OpenDatabaseToSpecific")
    End Sub

    ' Right after the draw: the tournament is in progress, the bracket of Players entries shows and is saved.
    Public Sub PrepTour(ByVal Players As Short, ByVal b2 As Boolean, ByVal b3 As Boolean)
        On Error GoTo L0
        ' Tstatus is set before SaveTour, so the save takes its Tstatus > 0 branch and stores the
        ' bracket grid that Bracket has just drawn.
        Tour.Tstatus = 1
        SetBrackSize(Players)
        panFlyer.Visible = False
        ' A round robin (Tsingle = 5) draws no bracket here.
        If Tour.Tsingle <> 5 Then Bracket(True, False)
        SetLblMessInProgress()
        SaveTour(False, False, False)
        UpdateStatus(False, False, False)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "PrepTour")
        Resume Next
    End Sub

    ' Shows the main screen for the tournament in memory: the flyer before the draw, nothing without one.
    Public Sub Present()
        UpdateTourName()
        ' There are three states: no tournament (today's date is shown), a tournament before the
        ' draw (the flyer is shown) and a drawn one. A drawn tournament shows its name when
        ' closed, or the in-progress message otherwise.
        If Trim(Tour.TourName) = "" And Trim(Tour.Tname) = "" Then
            panFlyer.Visible = False
            lblTourID.Text = MakeDate(TodayNum, True, False, False)
        ElseIf Tour.Tstatus = 0 Then
            UpMain()
            panFlyer.Visible = True
            panFlyer.BringToFront()
            lblTourID.Text = Trim(Tour.Tname)
        Else
            panFlyer.Visible = False
            If Tour.Tclose Then lblTourID.Text = Trim(Tour.Tname) Else SetLblMessInProgress()
        End If
        ' The pre-draw restore is offered only for a drawn tournament that has a file. Simulations
        ' are excluded.
        mnuPreDraw.Enabled = Tour.Tstatus > 0 And TourON()
    End Sub

    ' Fee bill of roster line TheLine: what is due, paid and the balance.
    Public Sub RaiseBill(ByVal TheLine As Short)
        If TheLine < 1 Or Trim(Tour.TPlayName(TheLine)) = "" Then
            RC = MsgBox("Please select a player from the Roster listing.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        Dim Bill As String = Trim(Tour.Tname) & " - " & MakeDate(Tour.EventDate, True, False, False) & vbCrLf
        Bill &= Trim(Tour.TPlayFullName(TheLine)) & " (" & Trim(Tour.TPlayName(TheLine)) & ")" & vbCrLf & vbCrLf
        ' A negative entry fee, such as the -1 left by NewTour, is billed as 0.
        Bill &= "Entry fee: " & DolSign & Format(IIf(Tour.TentryFee < 0, 0, Tour.TentryFee), "0.00") & vbCrLf
        If Tour.TgreenFee > 0 Then Bill &= "Green fee: " & DolSign & Format(Tour.TgreenFee, "0.00") & vbCrLf
        ' The up-charge is TProFee when Ispro holds for the line, plus a second TProFee when Tsex
        ' is 1 and TlastUpload is 1. It can therefore be 0, one fee or two fees.
        Dim Pro As Double = IIf(Ispro(TheLine, 0, 0), Tour.TProFee, 0) + IIf(Tour.Tsex(TheLine) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0)
        If Pro > 0 Then Bill &= "Up-charge: " & DolSign & Format(Pro, "0.00") & vbCrLf
        If Tour.TPlayFeePaid(TheLine + 128) <> 0 Then Bill &= "Extra: " & DolSign & Format(Tour.TPlayFeePaid(TheLine + 128), "0.00") & vbCrLf
        Dim Due As Double = Mydue(TheLine, False)
        ' The ticket amount is not priced directly. It is what remains of AllDue, as it stands
        ' after the Mydue call above, once entry, green, up-charge and extra are taken off. For
        ' example, AllDue 35 with a 20 entry and 5 green gives 10 for tickets.
        If Tour.TBreakBought(TheLine) > 0 Then Bill &= Tour.Tweb & " tickets (" & Tour.TBreakBought(TheLine) & "): " & DolSign & Format(AllDue - (IIf(Tour.TentryFee < 0, 0, Tour.TentryFee) + Tour.TgreenFee + Pro + Tour.TPlayFeePaid(TheLine + 128)), "0.00") & vbCrLf
        Bill &= vbCrLf & "Total: " & DolSign & Format(AllDue, "0.00") & vbCrLf
        Bill &= "Paid: " & DolSign & Format(Tour.TPlayFeePaid(TheLine), "0.00") & vbCrLf
        ' A negative Mydue result is shown as a refund of its absolute value. For example, -5
        ' prints "Refund: 5.00".
        Bill &= IIf(Due < 0, "Refund: ", "Balance due: ") & DolSign & Format(Math.Abs(Due), "0.00")
        RC = MsgBox(Bill, MsgBoxStyle.OkOnly, GameName & " / Bill")
    End Sub

    ' No tournament in memory: blank Tour/TourRR, bracket, session and draw state.
    Public Sub ResetOperatingVariable()
        ' Fresh structures replace the old ones rather than clearing them field by field.
        ' Initialize prepares the new ones before any caller fills them.
        Tour = New TourDetail
        Tour.Initialize()
        TourRR = New RobinDetail
        TourRR.Initialize()
        ChipKeep(True)
        IsTourSim = False
        PicSim.Visible = False
        RoundInPlay = 0
        GoRound = 0
        EloRateON = False
        EnterLateRegistration = 0
        Startup(False)
        lblPlayList.Items.Clear()
        lblAll.Text = ""
        PanBreak.Visible = False
        lblGuyLate.Visible = False
        lblKillLate.Visible = False
        imaPay.Visible = False
        chkKO.Visible = False
        mnuPreDraw.Enabled = False
        ' Its buy-back pot and its call windows go too (a call of the same players would bring up the old window).
        RecordBuyBackPayment(0, True)
        ' Index 0 of FDC is skipped. Every call window in use from 1 up is closed.
        For i As Short = 1 To FDC.Length - 1
            If Not FDC(i).IsFree Then FDC(i).CloseMe()
        Next
    End Sub

    ' Tournament ID used in file names and links, without the "_NU" (not uploaded) mark.
    Public Function RTtheTID(ByVal s As String) As String
        If s = "" Then s = Tour.Tid
        s = Trim(s)
        ' The check ignores case. For example, "ABC12_nu" gives "ABC12". An ID without the suffix
        ' is returned trimmed and otherwise unchanged.
        If UCase(RRight(s, 3)) = "_NU" Then s = Mid(s, 1, Len(s) - 3)
        Return s
    End Function

    ' Writes the tournament to its .tmn (and .rrb for a round robin). An untitled one gets its name
    ' first. False = not saved: the caller stops. A simulation touches no file.
    Public Function SaveTour(Optional ByVal b1 As Boolean = False, Optional ByVal b2 As Boolean = False, Optional ByVal b3 As Boolean = False) As Boolean
        On Error GoTo L0
        Dim i As Short
        ' A simulation reports success without writing, so callers continue as if it were saved.
        If IsTourSim Then Return True
        ' A named tournament with no path has nowhere to go, so it is not saved.
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") = 0 And Trim(Tour.TourFullPath) = "" Then Return False
        If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") Then
            Dim NewName As String = Trim(InputBox("Name of this tournament:", GameName & " / Save Tournament", ""))
            If NewName = "" Then Return False
            ' The name becomes a file name, so invalid file-name characters, dots and backslashes
            ' are refused. A name containing "UNTITLED" is refused too, because it would trigger
            ' this naming step again on every save.
            If NewName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Or InStr(NewName, ".") > 0 Or InStr(NewName, "\") > 0 Or InStr(UCase(NewName), "UNTITLED") > 0 Then
                RC = MsgBox("""" & NewName & """ cannot be used as a tournament name.", MsgBoxStyle.OkOnly, GameName)
                Return False
            End If
            ' New tournaments go into a per-year folder under the data path, created on first use.
            Dim Folder As String = GamePath & DataPath & "Tourney" & Trim(Str(Year(Now)))
            If Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)
            Dim NewPath As String = Path.Combine(Folder, NewName & ".tmn")
            ' An existing file of that name is never overwritten. The user must pick another name.
            If File.Exists(NewPath) Then
                RC = MsgBox("A tournament named """ & NewName & """ already exists.", MsgBoxStyle.OkOnly, GameName)
                Return False
            End If
            Tour.Tname = NewName
            Tour.TourName = NewName
            Tour.TourFullPath = NewPath
            If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Label32.Text = Trim(Tour.Tname) & "  / Settings"
            UpdateTourName()
        End If
        ' For a drawn tournament, the bracket on screen is copied into the Grid arrays before
        ' writing. This is what LoadBracket later puts back.
        If Tour.Tstatus > 0 Then
            For i = 1 To 511
                Tour.GridIDNick(i) = PlayRoot(i).Text
                Tour.GridPos(i) = GridPosOf(PlayRoot(i).BackColor)
                If i <= 507 Then Tour.GridRack(i) = ImaRack(i).Visible
            Next i
        End If
        FileClose(1)
        FileOpen(1, Trim(Tour.TourFullPath), OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        ' The record is written at byte 1, the position OpenTour reads from.
        FilePut(1, Tour, 1)
        FileClose(1)
        If Tour.Tsingle = 5 Then
            ' ChipKeep(False) runs before the round-robin record is written to the .rrb file
            ' beside the .tmn. OpenTour calls ChipKeep(True) after reading it back.
            ChipKeep(False)
            FileOpen(1, Trim(Tour.TourFullPath) & ".rrb", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            FilePut(1, TourRR, 1)
            FileClose(1)
        End If
        Return True
L0:
        FileClose(1)
        ErrorNotice(Err.Number, "SaveTour")
        Return False
    End Function

    ' Slot state as GridPos keeps it (the order frmSettings uses): SchemeCol 5,0,1,2,3,4,6 = 1..7.
    Private Function GridPosOf(ByVal TheColor As Color) As Short
        ' The checks run in a fixed order and the first equal color wins. A color matching none of
        ' the seven gives 0, which LoadBracket ignores.
        If TheColor = SchemeCol(5) Then Return 1
        If TheColor = SchemeCol(0) Then Return 2
        If TheColor = SchemeCol(1) Then Return 3
        If TheColor = SchemeCol(2) Then Return 4
        If TheColor = SchemeCol(3) Then Return 5
        If TheColor = SchemeCol(4) Then Return 6
        If TheColor = SchemeCol(6) Then Return 7
        Return 0
    End Function

    ' Race/score header of the main screen.
    Public Sub ScoreANDrace()
        If Not (TourON() Or TourSim() Or Trim(Tour.TourName) <> "") Then
            labRaceHead.Text = ""
        ElseIf Tour.Tsingle = 5 Then
            ' Round 0 (nothing in play yet) is shown as Round #1, while HandiInfo still receives
            ' the real RoundInPlay.
            labRaceHead.Text = "Round #" & CStr(IIf(RoundInPlay = 0, 1, RoundInPlay)) & " / " & HandiInfo(RoundInPlay, False)
        Else
            labRaceHead.Text = HandiInfo(0, False)
        End If
    End Sub

    ' Empties the bracket screen (Blank: for printing blank brackets, no tournament is touched).
    Public Sub Startup(ByVal Blank As Boolean)
        Dim i As Short
        ' Each control array is cleared over its own index range. PlayTime uses odd indexes,
        ' NewRank 129 to 508, and RRlblLine odd indexes up to 63.
        For i = 1 To 512
            PlayRoot(i).Text = ""
            PlayRoot(i).Image = Nothing
            PlayRoot(i).Visible = False
            ComMark(i).Visible = False
            lblDol(i).Visible = False
        Next i
        For i = 1 To 509 Step 2
            PlayTime(i).Text = ""
            PlayTime(i).Visible = False
        Next i
        For i = 1 To 511
            ImaRack(i).Visible = False
        Next i
        For i = 129 To 508
            NewRank(i).Visible = False
        Next i
        For i = 1 To 258
            BL(i).Visible = False
            BR(i).Visible = False
        Next i
        For i = 1 To 21
            lblPos(i).Visible = False
            lblLine(i).Visible = False
        Next i
        For i = 1 To 63 Step 2
            RRlblLine(i).Visible = False
        Next i
        For i = 1 To 128
            JoePic(i).Visible = False
        Next i
        For i = 0 To 64
            imaKnock(i).Visible = False
        Next i
        imaTroph.Visible = False
    End Sub

    ' Swaps roster lines a and b in every per-player array of the tournament.
    Public Sub switchPlace(ByVal a As Short, ByVal b As Short, ByVal FromDrag As Boolean)
        ' Swapping a line with itself would change nothing, so it returns early.
        If a = b Then Exit Sub
        Swap(Tour.TbyEmail, a, b)
        Swap(Tour.TWagerAddress, a, b)
        Swap(Tour.TWagerCity, a, b)
        Swap(Tour.TWagerContact, a, b)
        Swap(Tour.IsSQLplayer, a, b)
        Swap(Tour.TPlayName, a, b)
        Swap(Tour.TPlayFullName, a, b)
        Swap(Tour.TPlayNameMainID, a, b)
        Swap(Tour.Tsex, a, b)
        Swap(Tour.TWorldStd, a, b)
        Swap(Tour.TPlayFeePaid, a, b)
        ' The extra-charge half of TPlayFeePaid, at line + 128, moves together with the paid
        ' amount.
        Swap(Tour.TPlayFeePaid, a + 128, b + 128)
        Swap(Tour.TCalcOwner, a, b)
        Swap(Tour.TCalcAmount, a, b)
        Swap(Tour.TBreakBought, a, b)
        Swap(Tour.TBreakWon, a, b)
        Swap(Tour.Tseeded, a, b)
        Swap(Tour.TManDraw, a, b)
        Swap(Tour.TWagerNote, a, b)
        Swap(Tour.TWagerPaid, a, b)
        Swap(Tour.TWagerID, a, b)
        Swap(Tour.TfreeBoolean, a, b)
        Swap(Tour.Tskill, a, b)
        Swap(Tour.TskillDouble, a, b)
        Swap(Tour.TRegisterSeq, a, b)
        Swap(Tour.GameComment, a, b)
    End Sub

    ''' <summary>
    ''' Arrays are reference types, so swapping elements of Arr changes Tour's own array even though
    ''' Arr is passed ByVal.
    ''' </summary>
    Private Sub Swap(Of T)(ByVal Arr() As T, ByVal a As Short, ByVal b As Short)
        Dim Hold As T = Arr(a)
        Arr(a) = Arr(b)
        Arr(b) = Hold
    End Sub

    ' A tournament ID exists (it is made at the first upload).
    Public Function TIDisSet(ByVal s As String) As Boolean
        ' An empty argument means the ID of the tournament in memory.
        If s = "" Then s = Tour.Tid
        Return Trim(s) <> ""
    End Function

    ' The tournament ID was uploaded: set, and not marked "_NU" by a failed first upload.
    Public Function TIDisUp(ByVal s As String) As Boolean
        If s = "" Then s = Tour.Tid
        ' Both tests must hold. For example, "X12_NU" is set but not uploaded, while "X12" is
        ' both.
        Return TIDisSet(s) And UCase(RRight(Trim(s), 3)) <> "_NU"
    End Function

    ' Web address of the published tournament; blank when the first upload failed.
    Public Sub UpdateLabTourTid(ByVal Failed As Boolean, ByVal b2 As Boolean)
        ' The link is blanked either when the caller reports a failure or when no ID exists yet.
        If Failed Or Not TIDisSet("") Then
            LblTourTid.Text = ""
        Else
            LblTourTid.Text = BuildLinks("TOR", "", "", True)
        End If
    End Sub

    ' The open tournament can take a registration: its file is there and it is not over.
    Public Function ValidPoolTour() As Boolean
        ' The checks run in order: file present, then not completed or closed (Tstatus 2 or
        ' Tclose), then no late entry once drawn with TRanMan = 4.
        If Not File.Exists(Trim(Tour.TourFullPath)) Then
            RC = MsgBox("The tournament file " & Trim(Tour.TourFullPath) & " cannot be found.  Please save the tournament again.", MsgBoxStyle.OkOnly, GameName)
            Return False
        End If
        If Tour.Tclose Or Tour.Tstatus = 2 Then
            RC = MsgBox("The " & Trim(Tour.Tname) & " tournament is completed and closed.", MsgBoxStyle.OkOnly, GameName)
            Return False
        End If
        If Tour.Tstatus = 1 And Tour.TRanMan = 4 Then
            RC = MsgBox("Late-Entry is not available with the " & DoubleID & " assignment.", MsgBoxStyle.OkOnly, GameName)
            Return False
        End If
        Return True
    End Function

    ' Setup > Return Tourney to Pre-draw Status: the pre-draw copy PreDrawBU\BU<name>.tmn taken by the draw.
    Private Sub mnuPreDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreDraw.Click
        On Error GoTo L0
        ' The copy is found by the tournament's name, not by its file path.
        Dim BU As String = GamePath & BackupPath & "BU" & Trim(Tour.Tname) & ".tmn"
        If Not TourON() Or Tour.Tstatus = 0 Then
            RC = MsgBox("No draw took place.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If Not File.Exists(BU) Then
            RC = MsgBox("No pre-draw copy of " & Trim(Tour.Tname) & " was found (" & BU & ").", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        RC = MsgBox("Return " & Trim(Tour.Tname) & " to its pre-draw status?  The bracket and every result recorded since the draw will be lost.", MsgBoxStyle.YesNo, GameName)
        If RC = vbNo Then Exit Sub
        Dim TheFile As String = Trim(Tour.TourFullPath)
        FileClose(1)
        ' The backup is copied over the tournament's own file. TourFullPath is then cleared, so
        ' OpenTour finds TourON false and does not first save the in-memory bracket over the
        ' restored copy.
        FileCopy(BU, TheFile)
        IsTourSim = False
        Tour.TourFullPath = ""
        OpenTour(TheFile)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "mnuPreDraw_Click")
    End Sub

    ' Closing the main window keeps the open tournament: it is saved as it stands.
    Private Sub Pool_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A simulation is not saved, because TourON is false while IsTourSim is set.
        If TourON() Then SaveTour(False, False, False)
    End Sub

#End Region

End Class
