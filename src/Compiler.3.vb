' Totals hall standings from every closed tournament file in the selected directory, combining
' hall points per finishing bracket with prize money into one fixed-column row per player.
' DoPoints drives the flow: for each listed file it calls OpenTourFile, which leaves the record in
' Tourd with file number 9 open, then GetAllData, which fills PrizeD through GetCalcutta and
' stamps each player's bracket into Tcompiled through DigResults. Rows in Grid2 are read back by
' fixed character offsets both when totals are accumulated and when sorting, so the row layout
' built in DoPoints ties SortMePoint and SortMePrizes to it. File number 9 stays open between
' these calls and is closed again by the next open or when the form closes.
Partial Class compiler
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dir1.Path supplies the folder the files are opened from, and its selected entry goes into
    ''' the header text; every entry in File1 is treated as a tournament file in that folder.
    ''' </summary>
    Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    ''' <summary>
    ''' The OPtDP labels caption the finishing brackets; LoadPointLbl renames them for singles or
    ''' doubles, and OPtDPn is paired with txtPZn, which shows the hall points for bracket n+1.
    ''' </summary>
    Public WithEvents OPtDP12 As System.Windows.Forms.Label
    Public WithEvents OPtDP11 As System.Windows.Forms.Label
    Public WithEvents OPtDP10 As System.Windows.Forms.Label
    Public WithEvents OPtDP9 As System.Windows.Forms.Label
    Public WithEvents OPtDP8 As System.Windows.Forms.Label
    Public WithEvents OPtDP0 As System.Windows.Forms.Label
    Public WithEvents OPtDP1 As System.Windows.Forms.Label
    Public WithEvents OPtDP2 As System.Windows.Forms.Label
    Public WithEvents OPtDP3 As System.Windows.Forms.Label
    Public WithEvents OPtDP4 As System.Windows.Forms.Label
    Public WithEvents OPtDP5 As System.Windows.Forms.Label
    Public WithEvents OPtDP6 As System.Windows.Forms.Label
    Public WithEvents OPtDP7 As System.Windows.Forms.Label
    Public WithEvents OPtDP13 As System.Windows.Forms.Label

    ''' <summary>
    ''' Reads one tournament record into Tourd from file number 9 and sets HowMany to the registered
    ''' player count. Any failure clears Tourd.Tclose, so DoPoints skips that file, and the error is
    ''' reported rather than thrown.
    ''' </summary>
    Private Sub OpenTourFile(ByVal MyFile As String)
        Try
            Dim CountDown(0) As Integer
            CountDown(0) = 9
            ' Number 9 may still be open from the previous file; closing it first lets the same
            ' number be reused for each file in turn.
            FileClose(CountDown)
            FileOpen(9, MyFile, OpenMode.Binary)
            FileGet(9, Tourd)
            HowMany = PlayList()
        Catch ex As Exception
            Tourd.Tclose = False
            ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Counts slots 1 to 128 whose Tsex is above zero; the count also lands in the shared CountReg.
    ''' Example: players in slots 1 to 20 and nothing after gives 20.
    ''' </summary>
    Private Function PlayList() As Short
        CountReg = 0
        Dim Cnt As Integer
        For Cnt = 1 To 128
            If Tourd.Tsex(Cnt) > 0 Then CountReg = CountReg + 1
        Next Cnt
        PlayList = CountReg
    End Function

    ''' <summary>
    ''' Order matters: pool positions are loaded for HowMany players, then GetCalcutta silently
    ''' fills PrizeD, then DigResults writes places back into the file.
    ''' </summary>
    Private Sub GetAllData()
        pool.LoadPosVar(HowMany)
        GetCalcutta(True)
        DigResults()
    End Sub

    ''' <summary>
    ''' Works out each player's place and stores it in Tcompiled(1..HowMany), then writes 888 into
    ''' Tcompiled(0) and rewrites the whole record at the start of file 9, so later runs skip this
    ''' work while Tcompiled(1) is nonzero.
    ''' </summary>
    Private Sub DigResults()
        ' An empty first entry means nothing was compiled, so any stale 888 marker is cleared and
        ' the places are recomputed.
        If Tourd.Tcompiled(1) = 0 Then Tourd.Tcompiled(0) = 0
        If Tourd.Tcompiled(0) = 888 Then Exit Sub
        Dim ThisSake As String
        Dim Cnt As Integer
        Dim I As Integer
        Dim J As Integer
        Cnt = 0
        ' Grid slots are scanned from 511 downward and GetMeD keeps each nickname seen so far, so
        ' a player appearing in several slots is ranked only from the highest-numbered one; blank,
        ' Bye and N/A slots never get a place.
        For I = 511 To 1 Step -1
            If Trim(Tourd.GridIDNick(I)) = "" Or Trim(Tourd.GridIDNick(I)) = "Bye" Or Trim(Tourd.GridIDNick(I)) = "N/A" Then GoTo BadOne
            For J = 1 To Cnt
                If Trim(Tourd.GridIDNick(I)) = GetMeD(J) Then GoTo BadOne
            Next J
            Cnt = Cnt + 1
            GetMeD(Cnt) = Trim(Tourd.GridIDNick(I))
            ' GetRank is called for slot I, and the GetRankID value current after that call
            ' becomes the place of the player whose name matches below.
            ThisSake = pool.GetRank(Tourd.Tsingle, I, False)
            For J = 1 To HowMany
                If GetMeD(Cnt) = Trim(Tourd.TPlayName(J)) Then
                    Tourd.Tcompiled(J) = GetRankID
                    Exit For
                End If
            Next J
BadOne:
        Next I
        ' The record was read from position 1, so seeking back there makes FilePut overwrite it in
        ' place.
        Seek(9, 1)
        Tourd.Tcompiled(0) = 888
        FilePut(9, Tourd)
    End Sub

    ''' <summary>
    ''' Returns the Calcutta pool left after the allotment percentage and fills PrizeD (money) and
    ''' PrizePerD (percent) for places 1 to 8. Returns 0, with PrizeD untouched, when no bracket in
    ''' the payout table fits the player count.
    ''' </summary>
    Private Function GetCalcutta(Optional ByVal Silent As Boolean = False) As Double
        On Error GoTo HandleError
        Dim Rs1 As Double
        Dim RowDeep As Integer
        Dim RowCross As Integer
        Dim TotPZ1 As Double
        Dim TZ1 As Double
        Dim HoldItCol As Integer
        Dim Barb As Double
        Dim HoldCol2 As Integer
        Dim HowManyPI As Double
        Dim Cnt As Integer
        CountReg = 0
        For Cnt = 1 To 128
            If Tourd.Tsex(Cnt) > 0 Then CountReg = CountReg + 1
        Next Cnt
        ' Only the first CountReg slots are summed, so registered players are expected to occupy
        ' slots 1 upward.
        For Cnt = 1 To CountReg
            HowManyPI = HowManyPI + Tourd.TCalcAmount(Cnt)
        Next Cnt
        'Amount Going To Tournaments Calcuttta Prize Pools
        TZ1 = Format(Fix(HowManyPI * (Tourd.Tallotment / 100)), "#####0.00")
        Rs1 = HowManyPI - TZ1
        ' First index 1 of the table holds the player-count ceiling of brackets 2 to 8; the first
        ' bracket whose ceiling is at least CountReg is used. Example: ceilings 8, 16, 32 with 20
        ' players pick the bracket whose ceiling is 32.
        For Cnt = 2 To 8
            If CountReg <= IIf(Tourd.Tsingle = 1, Tourd.TCalcTableS(1, Cnt), Tourd.TCalcTableD(1, Cnt)) Then
                RowDeep = Cnt
                GoTo HaveIt
            End If
        Next Cnt
        If Not Silent Then RC = MsgBox("Could not match a player range with the Calcutta payout table.  Please make correction to the Calcutta table in use.", , GameName)
        GetCalcutta = 0
        Exit Function
HaveIt:
        ' Tier percentages sit at first index 2 onward (up to four tiers for singles, six for
        ' doubles); counting stops at the first zero, so tiers after a gap are ignored.
        For Cnt = 2 To IIf(Tourd.Tsingle = 1, 5, 7)
            If IIf(Tourd.Tsingle = 1, Tourd.TCalcTableS(Cnt, RowDeep), Tourd.TCalcTableD(Cnt, RowDeep)) > 0 Then
                HoldCol2 = HoldCol2 + 1
            Else
                Exit For
            End If
        Next Cnt
        ' Cleared on every call so a smaller payout than the previous file's leaves no leftover
        ' amounts.
        For Cnt = 0 To 8
            PrizeD(Cnt) = 0
            PrizePerD(Cnt) = 0
        Next Cnt
        For Cnt = 0 To HoldCol2 - 1
            ' Each tier gets its percent of TZ1 rounded to whole units; singles tiers cover places
            ' 1, 2, 3-4 and 5-8, doubles tiers cover 1, 2, 3, 4, 5-6 and 7-8, and every place in a
            ' shared tier receives the full Barb.
            Barb = Math.Round(TZ1 * (IIf(Tourd.Tsingle = 1, Tourd.TCalcTableS(Cnt + 2, RowDeep), Tourd.TCalcTableD(Cnt + 2, RowDeep)) / 100), 0)
            If Tourd.Tsingle = 1 Then
                If Cnt < 2 Then
                    TotPZ1 = TotPZ1 + Barb
                    RowCross = Cnt
                    PrizeD(RowCross + 1) = Barb
                    PrizePerD(RowCross + 1) = Tourd.TCalcTableS(Cnt + 2, RowDeep)
                ElseIf Cnt = 2 Then
                    TotPZ1 = TotPZ1 + (Barb * 2)
                    For RowCross = 2 To 3
                        PrizeD(RowCross + 1) = Barb
                        PrizePerD(RowCross + 1) = Tourd.TCalcTableS(Cnt + 2, RowDeep)
                    Next RowCross
                ElseIf Cnt = 3 Then
                    TotPZ1 = TotPZ1 + (Barb * 4)
                    For RowCross = 4 To 7
                        PrizeD(RowCross + 1) = Barb
                        PrizePerD(RowCross + 1) = Tourd.TCalcTableS(Cnt + 2, RowDeep)
                    Next RowCross
                End If
            Else
                If Cnt < 4 Then
                    TotPZ1 = TotPZ1 + Barb
                    RowCross = Cnt
                    PrizeD(RowCross + 1) = Barb
                    PrizePerD(RowCross + 1) = Tourd.TCalcTableD(Cnt + 2, RowDeep)
                ElseIf Cnt = 4 Then
                    TotPZ1 = TotPZ1 + (Barb * 2)
                    For RowCross = 4 To 5
                        PrizeD(RowCross + 1) = Barb
                        PrizePerD(RowCross + 1) = Tourd.TCalcTableD(Cnt + 2, RowDeep)
                    Next RowCross
                ElseIf Cnt = 5 Then
                    TotPZ1 = TotPZ1 + (Barb * 2)
                    For RowCross = 6 To 7
                        PrizeD(RowCross + 1) = Barb
                        PrizePerD(RowCross + 1) = Tourd.TCalcTableD(Cnt + 2, RowDeep)
                    Next RowCross
                End If
            End If
        Next Cnt
        ' Rounding drift goes to first place. Example: TZ1 of 333 with singles tiers 50, 30, 10
        ' gives 166 (Math.Round takes 166.5 to the even 166), 100, and 33 for each of places 3 and
        ' 4; that totals 332, so PrizeD(1) becomes 167.
        If TotPZ1 <> TZ1 Then PrizeD(1) = PrizeD(1) + (TZ1 - TotPZ1)
        GetCalcutta = TZ1
        Exit Function
' Resume Next reports the error and continues with the statement after the failing one, so a
' partial result can still be returned.
HandleError:
        ErrorNotice(Err.Number, "GetCalcutta")
        Resume Next
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoPoints()
    End Sub

    ''' <summary>
    ''' Rebuilds Grid2 from scratch: for every closed file each player gets the hall points for
    ''' their bracket plus the GetPrize amount, added onto an existing row when the nickname is
    ''' already listed.
    ''' </summary>
    Private Sub DoPoints()
        Dim I As Integer
        Dim Pos1 As Integer
        Dim Cnt As Integer
        Dim DoFromS As Double
        Dim DoFromD As Double
        Dim PointD As String
        Dim ThisOne As Integer
        Dim Data1 As Double
        Dim Temp As String
        Dim CountP As Double
        lblHead1.Text = ""
        List1.Items.Clear()
        Grid2.Items.Clear()
        ' With no files, labNO is shown and the form is made visible when StatLoad is set.
        If File1.Items.Count = 0 Then
            If StatLoad Then Me.Visible = True
            labNO.Visible = True
            Exit Sub
        End If
        labNO.Visible = False
        lblHead1.Text = "Point Compilation for closed tournament(s) in directory """ _
        & UCase(Dir1.Items(Dir1.SelectedIndex)) & """ only (sub-directories not compiled). Click any player for results history."
        Temp = Dir1.Path
        Temp = Trim(Temp)
        ' File names are appended directly to this path, so it must end in a backslash.
        If RRight(Temp, 1) <> "\" Then Temp = Temp & "\"
        For Cnt = 1 To File1.Items.Count
            TempOpen = Temp & Trim(File1.Items(Cnt - 1))
            OpenTourFile(TempOpen)
            If Not Tourd.Tclose Then GoTo NextCnt
            ' The stored tournament name is replaced by the file name up to its .TMN extension,
            ' which is found case-insensitively.
            If Tourd.Tname <> Mid(File1.Items(Cnt - 1), 1, InStr(UCase(File1.Items(Cnt - 1)), ".TMN") - 1) Then Tourd.Tname = Mid(File1.Items(Cnt - 1), 1, InStr(UCase(File1.Items(Cnt - 1)), ".TMN") - 1)
            GetAllData()
            List1.Items.Add(Tourd.Tname)
            'now we need to give out this week's point
            For Pos1 = 1 To IIf(Tourd.Tsingle = 1, 8, 13)
                PointD = IIf(Tourd.Tsingle = 1, DS(Pos1), DR(Pos1))
                If Tourd.Tsingle = 1 Then
                    ' Singles bracket 4 (places 5-8) takes PrizeD(5) because PrizeD(4) belongs to
                    ' the 3-4 tier; likewise doubles bracket 6 (places 7-8) takes PrizeD(7).
                    Select Case Pos1
                        Case 1, 2, 3
                            DoFromS = PrizeD(Pos1)
                        Case 4
                            DoFromS = PrizeD(5)
                        Case Else
                            DoFromS = 0
                    End Select
                Else
                    Select Case Pos1
                        Case 1, 2, 3, 4, 5
                            DoFromS = PrizeD(Pos1)
                        Case 6
                            DoFromS = PrizeD(7)
                        Case Else
                            DoFromS = 0
                    End Select
                End If
                ThePrize = GetPrize(Pos1)
                DoFromD = 0
                Data1 = 0
                For ThisOne = 1 To HowMany
                    ' Tcompiled holds the bracket that DigResults stored, so each ranked player
                    ' matches exactly one Pos1 per file.
                    If Tourd.Tcompiled(ThisOne) = Pos1 Then  'they finished in the exact place
                        If Tourd.TCalcAmount(ThisOne) > 0 Then
                            If Tourd.TfreeBoolean(ThisOne) Then
                                DoFromD = Fix(DoFromS / 2)
                                Data1 = DoFromD
                            Else
                                Data1 = DoFromS
                                DoFromD = 0
                            End If
                        End If
                        Dim AlreadyHave As Boolean = False
                        ' Rows are fixed-width: full name in columns 1-25, an asterisk in 26 for
                        ' SQL players, nickname in 27-38, points in 48-53 and money in 62-70.
                        ' These offsets hold only while points fit in six digits and money in nine
                        ' characters.
                        For I = 0 To Grid2.Items.Count - 1
                            If Trim(Mid(Grid2.Items(I), 27, 12)) = Tourd.TPlayName(ThisOne) Then
                                AlreadyHave = True
                                CurPoint = Val(Mid(Grid2.Items(I), 48, 6)) + IIf(Tourd.Tsingle = 1, MyHall.HSP(Pos1), MyHall.HDP(Pos1))
                                CountP = Val(Mid(Grid2.Items(I), 62, 9)) + ThePrize
                                ' The first 47 characters (names and the Points label) are kept
                                ' and both totals are rewritten after them.
                                Grid2.Items(I) = Mid(Grid2.Items(I), 1, 47) & Format(CurPoint, "000000") & " Money: " & Format(CountP, "0.00").PadLeft(9)
                                Exit For
                            End If
                        Next I

                        If Not AlreadyHave Then     ' add new player
                            CountP = ThePrize
                            CurPoint = IIf(Tourd.Tsingle = 1, MyHall.HSP(Pos1), MyHall.HDP(Pos1))
                            Grid2.Items.Add(Tourd.TPlayFullName(ThisOne).PadRight(25, " ") & IIf(Tourd.IsSQLplayer(ThisOne), "*", " ") & Tourd.TPlayName(ThisOne).PadRight(12, " ") & " Points: " & Format(CurPoint, "000000") & " Money: " & Format(CountP, "0.00").PadLeft(9))
                        End If
                    End If

                Next ThisOne
            Next Pos1
NextCnt:
        Next
        ' A directory with files but none closed leaves List1 empty, so the header is cleared.
        If List1.Items.Count = 0 Then lblHead1.Text = ""
        Label3.Visible = True : RBbyPoint.Visible = True : RBbyPrize.Visible = True
        If RBbyPoint.Checked Then
            SortMePoint()
        Else
            SortMePrizes()
        End If
    End Sub

    ''' <summary>
    ''' Sorts Grid2 by the points field in descending order by sorting ascending and then reversing;
    ''' the zero-padded six-digit key makes text order match numeric order.
    ''' </summary>
    Public Sub SortMePoint()
        On Error GoTo ErrHandle
        If Grid2.Items.Count = 0 Then Exit Sub
        Dim iCount As Short
        Dim sitem(Grid2.Items.Count - 1) As String
        Dim WSort() As String
        For iCount = 0 To Grid2.Items.Count - 1
            sitem(iCount) = Grid2.Items(iCount)
        Next
        ReDim WSort(sitem.Length - 1)
        For Cnt As Integer = 0 To sitem.Length - 1
            WSort(Cnt) = Mid(sitem(Cnt), 48, 6)
        Next Cnt
        Array.Sort(WSort, sitem)
        Array.Reverse(sitem)
        Grid2.Items.Clear()
        Grid2.Items.AddRange(sitem)
        Exit Sub
ErrHandle:
        ErrorNotice(Err.Number, "SortMePoint") : Resume Next
    End Sub

    ''' <summary>
    ''' Same approach as SortMePoint, keyed on the space-padded money field at columns 62-70.
    ''' </summary>
    Private Sub SortMePrizes()
        On Error GoTo ErrHandle
        If Grid2.Items.Count = 0 Then Exit Sub
        Dim iCount As Short
        Dim sitem(Grid2.Items.Count - 1) As String
        Dim WSort() As String
        For iCount = 0 To Grid2.Items.Count - 1
            sitem(iCount) = Grid2.Items(iCount)
        Next
        ReDim WSort(sitem.Length - 1)
        For Cnt As Integer = 0 To sitem.Length - 1
            WSort(Cnt) = Mid(sitem(Cnt), 62, 9)
        Next Cnt
        Array.Sort(WSort, sitem)
        Array.Reverse(sitem)
        Grid2.Items.Clear()
        Grid2.Items.AddRange(sitem)
        Exit Sub
ErrHandle:
        ErrorNotice(Err.Number, "SortMePoint") : Resume Next
    End Sub

    ''' <summary>
    ''' Hall settings are saved, then file numbers 8 and 9 are closed before the form is handed to
    ''' DisposeLater.
    ''' </summary>
    Private Sub compiler_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveHall()
        Dim CountDown(0) As Integer
        CountDown(0) = 8
        FileClose(CountDown)
        CountDown(0) = 9
        FileClose(CountDown)
        DisposeLater(Me)
    End Sub

    ''' <summary>
    ''' Shows hall points per bracket for the checked game type; txtPZn displays HSP or HDP at index
    ''' n+1, matching the Pos1 index DoPoints uses. When neither option is checked nothing changes.
    ''' </summary>
    Private Sub LoadPointLbl()
        OPtDP0.Text = "1st place"
        OPtDP1.Text = "2nd place"
        If RBsingle.Checked Then
            OPtDP2.Text = "3rd - 4th"
            OPtDP3.Text = "5 to 8th"
            OPtDP4.Text = "9 to 16th"
            OPtDP5.Text = "17 to 32nd"
            OPtDP6.Text = "33 to 64th"
            OPtDP7.Text = "65 to 128th"
            OPtDP8.Visible = False
            OPtDP9.Visible = False
            OPtDP10.Visible = False
            OPtDP11.Visible = False
            OPtDP12.Visible = False
            OPtDP13.Visible = False
            txtPZ8.Visible = False
            txtPZ9.Visible = False
            txtPZ10.Visible = False
            txtPZ11.Visible = False
            txtPZ12.Visible = False
            txtPZ13.Visible = False
            txtPZ0.Text = Format(MyHall.HSP(1), "000000")
            txtPZ1.Text = Format(MyHall.HSP(2), "000000")
            txtPZ2.Text = Format(MyHall.HSP(3), "000000")
            txtPZ3.Text = Format(MyHall.HSP(4), "000000")
            txtPZ4.Text = Format(MyHall.HSP(5), "000000")
            txtPZ5.Text = Format(MyHall.HSP(6), "000000")
            txtPZ6.Text = Format(MyHall.HSP(7), "000000")
            txtPZ7.Text = Format(MyHall.HSP(8), "000000")
        ElseIf RBdouble.Checked Then
            OPtDP2.Text = "3rd place"
            OPtDP3.Text = "4th place"
            OPtDP4.Text = "5th - 6th"
            OPtDP5.Text = "7th - 8th"
            OPtDP6.Text = "9 to 12th"
            OPtDP7.Text = "13 to 16th"
            OPtDP8.Text = "17th to 24th"
            OPtDP9.Text = "25th to 32nd"
            OPtDP10.Text = "33rd to 48th"
            OPtDP11.Text = "49th to 64th"
            OPtDP12.Text = "65th to 96th"
            OPtDP13.Text = "97th to 128th"
            OPtDP8.Visible = True
            OPtDP9.Visible = True
            OPtDP10.Visible = True
            OPtDP11.Visible = True
            OPtDP12.Visible = True
            OPtDP13.Visible = True
            txtPZ8.Visible = True
            txtPZ9.Visible = True
            txtPZ10.Visible = True
            txtPZ11.Visible = True
            txtPZ12.Visible = True
            txtPZ13.Visible = True
            txtPZ0.Text = Format(MyHall.HDP(1), "000000")
            txtPZ1.Text = Format(MyHall.HDP(2), "000000")
            txtPZ2.Text = Format(MyHall.HDP(3), "000000")
            txtPZ3.Text = Format(MyHall.HDP(4), "000000")
            txtPZ4.Text = Format(MyHall.HDP(5), "000000")
            txtPZ5.Text = Format(MyHall.HDP(6), "000000")
            txtPZ6.Text = Format(MyHall.HDP(7), "000000")
            txtPZ7.Text = Format(MyHall.HDP(8), "000000")
            txtPZ8.Text = Format(MyHall.HDP(9), "000000")
            txtPZ9.Text = Format(MyHall.HDP(10), "000000")
            txtPZ10.Text = Format(MyHall.HDP(11), "000000")
            txtPZ11.Text = Format(MyHall.HDP(12), "000000")
            txtPZ12.Text = Format(MyHall.HDP(13), "000000")
            txtPZ13.Text = Format(MyHall.HDP(14), "000000")
        End If
    End Sub

    Private Sub compiler_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape (27) only sets the shared CutItOut flag; nothing in this class reads it.
        If KeyAscii = 27 Then
            CutItOut = True
        End If
    End Sub

End Class
