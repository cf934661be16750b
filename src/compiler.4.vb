' A form that lists the tournament files of a chosen directory and shows their results. Loading
' places the form, points Dir1 at the data directory and runs Dir1_SelectedIndexChanged, which
' refreshes File1 and calls MakeList to add one summary row per file to grid1, then DoPoints.
' Every per-file step goes through OpenTourFile, which fills the shared Tourd record that the rest
' of the code reads. Clicking a grid1 row recovers its file name, reopens it and, for a closed
' tournament, fills Grid2 through Grid2Load. PlayHistory walks the closed tournaments for the
' player named in History and lists placing, prize and points; LoadingComp makes the drive and
' directory handlers return at once.
Partial Public Class compiler
    Inherits System.Windows.Forms.Form


    Private Sub compiler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' StatLoad is raised for the whole of the load and cleared as its last step.
        StatLoad = True

        ' Centres horizontally and sits at a third of the height, e.g. Lwidth 1024 and Width 800
        ' give Left 112; a form taller than Lheight would get a negative Top, which the next line
        ' clamps to 0.
        Me.Left = (Lwidth - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        If Me.Top < 0 Then Me.Top = 0

        Me.Icon = Pool.Icon
        Me.Text = GameName & " / Tour Stat Compiler"

        Label1.Text = GameName & " Compiler"

        RBsingle.Checked = True

        ' LoadingComp must be False before Dir1.Path is set, or the directory handler called below
        ' would return without listing anything.
        LoadingComp = False

        Dir1.Path = GamePath & DataPath

        ' The handler is called directly so the file list and grid1 are filled on load.
        Dir1_SelectedIndexChanged(sender, e)

        ' Reads Dir1's selected entry, so Dir1 must have a valid SelectedIndex by this point.
        lblHead0.Text = "Listing all tournaments (*.tmn) in directory """ _
            & UCase(Dir1.Items(Dir1.SelectedIndex)) _
            & """.  Click Tournament for detailled final ranking."

        Dir1.Focus()

        StatLoad = False

    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Drive1.SelectedIndexChanged

        ' Drive changes are ignored while LoadingComp is set.
        If LoadingComp = True Then Exit Sub

        On Error GoTo ErrHandler2
        Dir1.Path = Drive1.Drive
        Exit Sub

ErrHandler2:

        ' Error 68 is answered with the "Drive is not available" prompt; any other error is shown
        ' with its description and the handler resumes after the failed statement.
        If Err.Number = 68 Then
            RC = MsgBox("Drive is not available.", vbRetryCancel Or vbCritical, "FennerenLab")
            ' Resume re-runs the failed assignment, so Retry tries the same drive again; any
            ' other answer falls back to the second drive in the list.
            If RC = vbRetry Then Resume
            Drive1.Drive = CStr(Drive1.Items.Item(1))
            ' Continues after the failed path assignment, which is the Exit Sub.
            Resume Next
        Else
            RC = MsgBox("Unknow error. " & Err.Description, vbExclamation, "C&SL search")
            Resume Next
        End If
        Dir1.Path = Drive1.Drive

    End Sub


    Private Sub MakeList()

        On Error GoTo ErrHandler1

        Dim i, j, A, L5 As Integer
        Dim h3 As String
        Dim HowManySold As Integer


        h3 = Dir1.Path
        h3 = Trim(h3)
        ' h3 is the directory with exactly one trailing backslash, so file names can be appended
        ' directly.
        If RRight(h3, 1) <> "\" Then h3 = h3 & "\"
        grid1.Items.Clear()
        Grid2.Items.Clear()
        lblHead1.Text = ""

        For i = 1 To File1.Items.Count ' temporary removes empty file

            ' Names whose first two characters are "BU" are skipped in this pass and in the
            ' listing pass below; the test is case-sensitive.
            If Mid(Trim(File1.Items(i - 1)), 1, 2) = "BU" Then GoTo NextFile22
            If GetFileSize((h3 & Trim(File1.Items(i - 1)))) = 0 Then
                ' A zero-length file gets ".na" appended to its name, and File1.Refresh below
                ' re-reads the list before the second pass.
                My.Computer.FileSystem.RenameFile((h3 & Trim(File1.Items.Item(i - 1))), Trim(File1.Items(i - 1)) & ".na")
            End If
NextFile22:
        Next

        File1.Refresh()

        For i = 1 To File1.Items.Count

            If Mid(Trim(File1.Items(i - 1)), 1, 2) = "BU" Then GoTo NextFile1

            TempOpen = (h3 & Trim(File1.Items(i - 1)))
            OpenTourFile(TempOpen)

            ' The file-derived name is the upper-cased file name up to ".TMN", e.g. "spring
            ' open.tmn" gives "SPRING OPEN"; it replaces Tourd.Tname whenever the two differ.
            If Tourd.Tname <> Mid(UCase(File1.Items(i - 1)), 1, InStr(UCase(File1.Items(i - 1)), ".TMN") - 1) Then

                ' Padding to 40 keeps the columns aligned and lets RowFileName read the name back
                ' from the first 40 characters of the row.
                SQLT.Name = (Mid(UCase(File1.Items(i - 1)), 1, InStr(UCase(File1.Items(i - 1)), ".TMN") - 1)).PadRight(40)
            Else
                SQLT.Name = (Tourd.Tname).PadRight(40)
            End If

            SQLT.myDate = MakeDate(Tourd.EventDate, True, False)
            SQLT.Time = Tourd.TDrawTime

            ' Type 1 is 9-Ball, 3 is 8-Ball and 2 takes the first 10 characters of TGameSType.
            Select Case Tourd.TGameType
                Case 1
                    SQLT.Game = "9-Ball"
                Case 3
                    SQLT.Game = "8-Ball"
                Case 2
                    SQLT.Game = Mid(Tourd.TGameSType, 1, 10)
            End Select

            ' Amounts are formatted with two decimals, e.g. 25 becomes "25.00".
            SQLT.entryFee = Trim(Format(Tourd.TentryFee, "####0.00"))
            SQLT.ProFee = Trim(Format(Tourd.TProFee, "####0.00"))
            SQLT.ProCut = WRating(Tourd.TProCutOut)
            SQLT.GreenFee = Trim(Format(Tourd.TgreenFee, "####0.00"))

            Select Case Tourd.Tstatus
                Case 0
                    SQLT.Status = "In setup"
                Case 1
                    SQLT.Status = "Progress"
                Case 2
                    ' Status 2 is split by Tclose into Closed or Completed.
                    SQLT.Status = IIf(Tourd.Tclose, "Closed", "Completed")
            End Select

            ' Tsingle 1 is Single, 2 is Double and any other value is Mixed KO.
            SQLT.Format = IIf(Tourd.Tsingle = 1, "Single", IIf(Tourd.Tsingle = 2, "Double", "Mixed KO"))


            ' KnockOut stays "n/a" unless the format is 3 with a nonzero TknockOut, whose codes 1
            ' to 6 name the round from 32nd to Fin.
            SQLT.KnockOut = "n/a"

            If Tourd.Tsingle = 1 Then
                SQLT.KickOut = "Sgl"
            ElseIf Tourd.Tsingle = 2 Then
                SQLT.KickOut = IIf(Tourd.TkickOut = True, "Sgl", "Dbl")
            ElseIf Tourd.Tsingle = 3 And Tourd.TknockOut = 0 Then
                SQLT.KickOut = IIf(Tourd.TkickOut = True, "Sgl", "Dbl")
            ElseIf Tourd.Tsingle = 3 And Tourd.TknockOut > 0 Then

                SQLT.KickOut = "KO"
                Select Case Tourd.TknockOut
                    Case 1
                        SQLT.KnockOut = "32nd"
                    Case 2
                        SQLT.KnockOut = "16th"
                    Case 3
                        SQLT.KnockOut = "8th"
                    Case 4
                        SQLT.KnockOut = "4th"
                    Case 5
                        SQLT.KnockOut = "2nd"
                    Case 6
                        SQLT.KnockOut = "Fin"
                End Select

            End If

            ' Str puts a leading space before a positive number, so TteamOf 3 yields "Team/ 3".
            If Tourd.Tteam = True Then SQLT.SglTeam = "Team/" & Str(Tourd.TteamOf) Else SQLT.SglTeam = "Single"

            If Tourd.TMen And Tourd.Twomen Then
                SQLT.Gender = "Mixe"
            ElseIf Tourd.TMen And Not Tourd.Twomen Then
                SQLT.Gender = "Male"
            ElseIf Not Tourd.TMen And Tourd.Twomen Then
                SQLT.Gender = "Fem."
            End If

            If Tourd.Tpro And Tourd.Tamateur Then
                SQLT.Level = "All"
            ElseIf Tourd.Tpro And Not Tourd.Tamateur Then
                SQLT.Level = "Pro"
            ElseIf Not Tourd.Tpro And Tourd.Tamateur Then
                SQLT.Level = "Am."
            End If

            ' HowMany sets both the two-digit registration count (7 gives "07") and the upper
            ' bound of the break-ticket sum below.
            SQLT.Regist = Format(HowMany, "00")
            SQLT.Handicap = IIf(Tourd.Thandicap = 1, "Yes", "No")

            If Tourd.Thandicap = 1 Then
                If Tourd.TPassTable = 0 Then
                    SQLT.Table = "No Handicap"
                Else
                    SQLT.Table = RaceDesc(Tourd.TPassTable)
                End If

            Else
                SQLT.Table = "n/a"
            End If

            SQLT.Calcutta = IIf(Tourd.Calcutta = 1, "Yes", "No")
            SQLT.BreakPool = IIf(Tourd.BreakPool = 1, "Yes", "No")
            If Tourd.BreakPool = 1 Then
                SQLT.BreakFee = Trim(Format(Tourd.TBreakFee, "####0.00"))
                SQLT.BreakPot = Trim(Format(Tourd.TBreakPOT, "####0.00"))
                ' Mid from position 8 drops the first seven characters of TbreakWinner.
                SQLT.BreakWin = Trim(Mid(Tourd.TbreakWinner, 8))
                SQLT.BreakDraw = Trim(Str(Tourd.TbreakDrawn))
                HowManySold = 0
                ' Sums TBreakBought over entries 1 to HowMany; with HowMany 0 the total stays 0.
                For j = 1 To HowMany
                    HowManySold = HowManySold + Tourd.TBreakBought(j)
                Next j
                SQLT.BreakSold = Trim(Str(HowManySold))

            Else
                ' Dash placeholders keep the same field widths when there is no break pool.
                SQLT.BreakFee = "--------"
                SQLT.BreakPot = "--------"
                SQLT.BreakWin = "---------------"
                SQLT.BreakDraw = "--"
                SQLT.BreakSold = "---"

            End If

            SQLT.MaxIn = Format(Tourd.Tmaxentry, "00")
            SQLT.MinIn = Format(Tourd.TminEntry, "00")
            SQLT.RanType = IIf(Tourd.TRanMan = 1, "Auto", "Man.")

            ' The row shows only the padded name, the date and the status padded to 9 characters.
            grid1.Items.Add(SQLT.Name & " " & SQLT.myDate & " " & SQLT.Status.PadRight(9))


NextFile1:
        Next
        DoPoints()
        Exit Sub

ErrHandler1:
        ' The error is reported with ErrorNotice and execution resumes at the next statement.
        ErrorNotice(Err.Number, "Makelist")
        Resume Next

    End Sub


    Private Sub Dir1_Click(sender As Object, e As EventArgs) Handles Dir1.Click

    End Sub


    Private Sub Dir1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dir1.SelectedIndexChanged

        Dim i As Integer

        If LoadingComp Then Exit Sub

        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
        Dir1.Refresh()

        ' The comparison adds a backslash to Dir1.Path, so it matches only when GamePath &
        ' BackupPath ends with one; on a match the data directory is restored.
        If Dir1.Path & "\" = GamePath & BackupPath Then
            RC = MsgBox("The PreDraw backup directory cannot be selected for compilation.", vbOKOnly, GameName)
            Dir1.Path = GamePath & DataPath
        End If

        Label2.Text = Dir1.Path

        lblHead0.Text = "Listing all tournaments (*.tmn) in directory """ _
            & UCase(Dir1.Items(Dir1.SelectedIndex)) & """.  " _
            & "Click Tournament for detailled final ranking."
        File1.Path = Dir1.Path
        File1.Refresh()

        FavPath = Dir1.Path
        ' FavPath keeps the chosen directory with a trailing backslash.
        If RRight(FavPath, 1) <> "\" Then FavPath = FavPath & "\"

        ' The wait cursor covers MakeList, which opens every listed file.
        Cursor = Cursors.WaitCursor
        MakeList()
        Cursor = Cursors.Default

    End Sub


    Private Sub PlayHistory()

        Dim i, j As Integer, Th, L9 As Integer, EntryPaid, Prize As Double
        Dim temp As String, Prize1, Prize2 As Double
        Dim L7 As Integer
        Dim Pts As Short
        Dim DiffColor As Boolean

        On Error GoTo ErrHandler1
        j = 1
        lblHead0.Text = ""
        ' An empty directory gives a message and leaves grid1 untouched.
        If File1.Items.Count = 0 Then
            RC = MsgBox("No tournament to compile in current directory.", vbOKOnly, GameName)
            Exit Sub
        End If

        grid1.Items.Clear()

        temp = Dir1.Path
        temp = Trim(temp)
        If RRight(temp, 1) <> "\" Then temp = temp & "\"
        For i = 1 To File1.Items.Count
            If Mid(Trim(File1.Items(i - 1)), 1, 2) = "BU" Then GoTo NextFile
            TempOpen = (temp & Trim(File1.Items(i - 1)))
            OpenTourFile(TempOpen)
            ' Only tournaments with Tclose set are listed.
            If Not Tourd.Tclose Then GoTo NextFile

            If Tourd.Tname <> Mid(UCase(File1.Items(i - 1)), 1, InStr(UCase(File1.Items(i - 1)), ".TMN") - 1) Then
                Tourd.Tname = (Mid(UCase(File1.Items(i - 1)), 1, InStr(UCase(File1.Items(i - 1)), ".TMN") - 1))
            End If

            GetAllData()
            For Th = 1 To HowMany
                ' The trimmed player name must equal History exactly; the first match adds the
                ' tournament to List1 and Exit For stops the search, so each tournament gives at
                ' most one row.
                If Trim(Tourd.TPlayName(Th)) = History Then
                    List1.Items.Add(Tourd.Tname)

                    L7 = Th
                    L9 = Tourd.Tcompiled(L7)
                    ' L9 is the player's placing from Tcompiled; it indexes the single or double
                    ' points table of MyHall.
                    Pts = IIf(Tourd.Tsingle = 1, MyHall.HSP(L9), MyHall.HDP(L9))
                    If Tourd.Tsingle = 1 Then
                        ' Single-format placings 1 to 3 read PrizeD directly and 4 reads
                        ' PrizeD(5); in other formats 1 to 5 are direct and 6 reads PrizeD(7);
                        ' anything else is 0.
                        Select Case L9
                            Case 1, 2, 3
                                Prize = PrizeD(L9)
                            Case 4
                                Prize = PrizeD(5)
                            Case Else
                                Prize = 0
                        End Select
                    Else
                        Select Case L9
                            Case 1, 2, 3, 4, 5
                                Prize = PrizeD(L9)
                            Case 6
                                Prize = PrizeD(7)
                            Case Else
                                Prize = 0
                        End Select
                    End If

                    ' The prize shown in the row is ThePrize from GetPrize.
                    ThePrize = GetPrize(L9)

                    EntryPaid = 0
                    Prize1 = 0
                    Prize2 = EntryPaid

                    If Tourd.TCalcAmount(L7) > 0 Then
                        If Tourd.TfreeBoolean(L7) = True Then
                            ' A free entry records half the PrizeD amount, truncated by Fix, e.g.
                            ' 75 gives 37.
                            EntryPaid = Fix(Prize / 2)
                            Prize2 = EntryPaid
                        Else
                            Prize2 = Prize
                            EntryPaid = 0
                        End If
                    End If

                    ' The row holds the name padded to 40, the date, the skill rating, the placing
                    ' text from DS or DR padded to 14, the prize right-aligned in 9 and the
                    ' points.
                    grid1.Items.Add(Tourd.Tname.PadRight(40) & " " & MakeDate(Tourd.EventDate, True, False) _
                        & " " & WRating(Tourd.Tskill(L7)).PadRight(6) & " " _
                        & IIf(Tourd.Tsingle = 1, DS(L9).PadRight(14), DR(L9).PadRight(14)) _
                        & " $" & Format(ThePrize, "0.00").PadLeft(9) & " Pt: " & Format(Pts, "0").PadRight(6))

                    Exit For
                End If
            Next
NextFile:
        Next

        If grid1.Items.Count > 0 Then

            ' The player name is read from Grid2's selected row, at column 27 when lblHead1 begins
            ' with "Point" and at column 42 otherwise.
            If Mid(lblHead1.Text, 1, 5) = "Point" Then
                lblHead0.Text = "Listing ALL tournament results for " & Trim(Mid(Grid2.Items(Grid2.SelectedIndex), 27, 12)) & ".  Click Tournament for detailled final ranking."
            Else
                lblHead0.Text = "Listing ALL tournament results for " & Trim(Mid(Grid2.Items(Grid2.SelectedIndex), 42, 12)) & ".  Click Tournament for detailled final ranking."
            End If

        End If
        Exit Sub


ErrHandler1:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub grid1_Click(sender As Object, e As EventArgs) Handles grid1.Click

        ' A click with no row selected does nothing.
        If grid1.SelectedIndex = -1 Then Exit Sub

        Dim TheTemp As String

        TheTemp = Dir1.Path
        TheTemp = Trim(TheTemp)
        If RRight(TheTemp, 1) <> "\" Then TheTemp = TheTemp & "\"

        ' The row starts with the padded name from MakeList; RowFileName takes it back out and
        ' ".tmn" is added to rebuild the file name.
        TempOpen = TheTemp & RowFileName(grid1.Items(grid1.SelectedIndex)) & ".tmn"
        ' The row holds the name in capitals; the listed file of that name is opened whatever its
        ' case, as Windows does (a case-sensitive file system would otherwise create a new file).
        For Each F As String In File1.Items
            If UCase(TheTemp & Trim(F)) = UCase(TempOpen) Then TempOpen = TheTemp & Trim(F)
        Next
        OpenTourFile(TempOpen)

        ' Grid2 is filled only for a closed tournament; any other tournament gets a message.
        If Not Tourd.Tclose Then
            RC = MsgBox("This tour is not closed, no results recorded yet.", vbOKOnly, GameName)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Grid2Load()
        Cursor = Cursors.Default

    End Sub


    ' Takes the first 40 characters of a row; a listed file whose name is longer and begins the
    ' row, followed by a space, is used instead.
    Private Function RowFileName(ByVal TheRow As String) As String
        Dim k As Integer
        Dim TheBase As String
        RowFileName = Trim(Mid(TheRow, 1, 40))
        For k = 0 To File1.Items.Count - 1
            TheBase = Trim(File1.Items(k))
            If UCase(RRight(TheBase, 4)) <> ".TMN" Then Continue For
            TheBase = Mid(TheBase, 1, Len(TheBase) - 4)
            ' Only .tmn names longer than 40 characters qualify, and each must be longer than the
            ' current result, so the longest listed name that starts the row wins. For example, a
            ' 45-character name cut to 40 in the row is restored in full.
            If Len(TheBase) > 40 And Len(TheBase) > Len(RowFileName) And UCase(TheRow).StartsWith(UCase(TheBase) & " ") Then RowFileName = TheBase
        Next
    End Function


    Private Function GetPrize(ByVal TheLevel As Short) As Double

        ' TpayManual selects PayManData over PayData; placing N reads element N - 1, and a value
        ' that is not positive gives 0.
        If Tourd.TpayManual = False Then
            If Tourd.PayData(TheLevel - 1) > 0 Then
                GetPrize = Tourd.PayData(TheLevel - 1)
            Else
                GetPrize = 0
            End If

        Else
            If Tourd.PayManData(TheLevel - 1) > 0 Then
                GetPrize = Tourd.PayManData(TheLevel - 1)
            Else
                GetPrize = 0
            End If

        End If

    End Function

End Class
