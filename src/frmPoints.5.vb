' Shows the points a player earned in tournaments, describes one tournament in a flyer panel and
' rebuilds the points compilation from saved tournament files. Almost every method reads the
' record that OpenTourFile leaves in Tourd, so a file must be opened before ranking, scoring or
' describing it. GridTour_Click opens one tournament, counts its players and fills the flyer panel
' through LoadTourInfo. GetManRankSGL finds the best finishing rank of the player named by
' AliasOn, scores it through RTpointEarned and appends one fixed-width row to GridPlaySGL. The
' recompile button walks every listed file, ranks the closed ones and sorts GridPlay with
' SortMePlay, while an eight-band and a fourteen-band point table are compared with the last
' compiled snapshot and the saved hall defaults to decide which buttons are enabled.
Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    Private Sub GetManRankSGL()
        ' With Resume Next in the handler, a failing line is reported and then skipped, so the
        ' rest of the routine still runs on partly set values.
        On Error GoTo ErrorHandler

        Dim ShowRank As Short
        Dim ii As Short
        Dim xxx As Short
        Dim jj As Short

        ' For chip or open events (Tsingle 5) and twosome assignment (TRanMan 4), no rank search
        ' is done and ShowRank stays 0; the loop below then takes the first position slot, jj = 1.
        If Tourd.Tsingle = 5 Or Tourd.TRanMan = 4 Then
        Else
            ' 22 is above every slot tested below (1 to 21), so any match lowers it; if the player
            ' is never found, ShowRank stays 22, no slot matches and no row is added.
            BestRank = 22
            For ii = HistFirstRootVisible To 511
                xxx = Tourd.GridPos(ii)
                ' Only grid entries whose GridPos is 4, 5 or 6 are considered here.
                If xxx < 4 Then Continue For
                If xxx > 6 Then Continue For
                If Tourd.GridIDNick(ii) = AliasOn Then
                    Dumass = HistWhoIs(ii)
                    If HistRankPosX(WhoIsXTop) < BestRank Then BestRank = HistRankPosX(WhoIsXTop)
                End If
            Next
            ShowRank = BestRank
        End If

        For jj = 1 To 21
            If Tourd.Tsingle = 5 Or Tourd.TRanMan = 4 Then
            Else
                ' Skips every slot except the one holding the player's best rank.
                If HistRankPosX(jj) <> ShowRank Then Continue For
            End If

            ' The text "WINNER" counts as position 1 and anything else is read as a number; for
            ' example "5" gives 5, and text with no leading digits gives 0.
            FirstPosNum = IIf(HistPosiMOD(jj) = "WINNER", 1, Val(HistPosiMOD(jj)))
            PointEarned = RTpointEarned(FirstPosNum)
            SGLTTLPoint += PointEarned
            If Tourd.Tsingle = 5 Or Tourd.TRanMan = 4 Then
            Else
                SGLtopData += 1
                ' Adds the finish as a fraction of the field; 5th of 20 players adds 0.25, so a
                ' smaller running total means better finishes.
                SGLtopPer += FirstPosNum / HowMany
            End If

            SQLT.Name = UCase(Trim(Tourd.Tname))
            SQLT.MyDate = Trim(MakeDate(Tourd.EventDate, True, False, False))
            Select Case Tourd.Tstatus
                Case 0 : SQLT.Status = "In setup"
                Case 1 : SQLT.Status = "Progress"
                Case 2 : SQLT.Status = IIf(Tourd.Tclose = True, "Closed", "Completed")
            End Select
            If Tourd.TGameType > 0 And Tourd.TGameType < 4 Then
                SQLT.Game = GamePlay(Tourd.TGameType)
            ElseIf Tourd.TGameType = 4 Then
                ' Custom game names (type 4) are cut to 10 characters to match the padded Game
                ' column.
                SQLT.Game = Mid(Tourd.TGameSType, 1, 10)
            Else
                SQLT.Game = "Game N/A  "
            End If
            Select Case Tourd.Tsingle
                Case 1 : SQLT.Format = "Single"
                Case 2 : SQLT.Format = "Double"
                Case 3 : SQLT.Format = "Mixed-KO"
                Case 4 : SQLT.Format = "Modified"
                Case 5
                    If Tourd.TRaceArr(3, 2) <> 0 Then
                        SQLT.Format = "CHIP"
                    ElseIf Tourd.TRaceArr(3, 2) = 0 Then
                        SQLT.Format = "Open"
                    End If
                Case Else : SQLT.Format = "Unknown"
            End Select

            ' PadRight widens but never shortens, so the name is cut to 25 here; otherwise every
            ' later column would shift. The row layout is name 1-25, date 26-35, game 36-45,
            ' format 46-54, position 55-66 and points 67-71, which SortMePlay field 2 relies on.
            If Len(SQLT.Name) > 25 Then SQLT.Name = Mid(SQLT.Name, 1, 25)
            If Tourd.Tsingle = 5 Then
                If Tourd.TRaceArr(3, 2) <> 0 Then
                    GridPlaySGL.Items.Add(SQLT.Name.PadRight(25, " ") & SQLT.MyDate.PadRight(10, " ") & SQLT.Game.PadRight(10, " ") & SQLT.Format.PadRight(9, " ") & "CHIP EVENT".PadRight(12, " ") & Format(PointEarned, "0").PadLeft(5, " ") & "  (" & HowMany & " players)")
                ElseIf Tourd.TRaceArr(3, 2) = 0 Then
                    GridPlaySGL.Items.Add(SQLT.Name.PadRight(25, " ") & SQLT.MyDate.PadRight(10, " ") & SQLT.Game.PadRight(10, " ") & SQLT.Format.PadRight(9, " ") & "OPEN EVENT".PadRight(12, " ") & Format(PointEarned, "0").PadLeft(5, " ") & "  (" & HowMany & " players)")
                End If
            ElseIf Tourd.TRanMan = 4 Then
                GridPlaySGL.Items.Add(SQLT.Name.PadRight(25, " ") & SQLT.MyDate.PadRight(10, " ") & SQLT.Game.PadRight(10, " ") & SQLT.Format.PadRight(9, " ") & "TWOSOME".PadRight(12, " ") & Format(PointEarned, "0").PadLeft(5, " ") & "  (" & HowMany & " players)")
            Else
                GridPlaySGL.Items.Add(SQLT.Name.PadRight(25, " ") & SQLT.MyDate.PadRight(10, " ") & SQLT.Game.PadRight(10, " ") & SQLT.Format.PadRight(9, " ") & HistPosiMOD(jj).PadRight(12, " ") & Format(PointEarned, "0").PadLeft(5, " ") & "  (" & HowMany & " players)")
            End If
            ' Leaves after the first matching slot, so each call adds at most one row.
            Exit Sub

        Next

        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Returns the points for a finishing position; participation mode pays 1 point whatever the
    ''' finish.
    ''' </summary>
    Private Function RTpointEarned(ByVal FirstPos As Short) As Integer
        If Participation = True Then

            RTpointEarned = 1

        Else
            ' Double and mixed-knockout events (Tsingle 2 or 3) use the fourteen-band table when
            ' UseNewPoint is set; every other case uses the eight-band table.
            If UseNewPoint And (Tourd.Tsingle = 2 Or Tourd.Tsingle = 3) Then

                ' Select Case takes the first matching arm, so Case 1 must precede Is < 3, which
                ' then catches 2 and also 0 or negative values. Position 10 falls in 9 To 12 here,
                ' giving NDD(7), and position 100 falls through to NDD(14).
                Select Case FirstPos
                    Case 1 : RTpointEarned = NDD(1).Value
                    Case Is < 3 : RTpointEarned = NDD(2).Value
                    Case 3 : RTpointEarned = NDD(3).Value
                    Case 4 : RTpointEarned = NDD(4).Value
                    Case 5, 6 : RTpointEarned = NDD(5).Value
                    Case 7, 8 : RTpointEarned = NDD(6).Value
                    Case 9 To 12 : RTpointEarned = NDD(7).Value
                    Case 13 To 16 : RTpointEarned = NDD(8).Value
                    Case 17 To 24 : RTpointEarned = NDD(9).Value
                    Case 25 To 32 : RTpointEarned = NDD(10).Value
                    Case 33 To 48 : RTpointEarned = NDD(11).Value
                    Case 49 To 64 : RTpointEarned = NDD(12).Value
                    Case 65 To 96 : RTpointEarned = NDD(13).Value
                    Case Else : RTpointEarned = NDD(14).Value
                End Select

            Else
                Select Case FirstPos

                    ' Same banding with wider bands: position 10 gives ND(5) and anything above 64
                    ' gives ND(8).
                    Case 1 : RTpointEarned = ND(1).Value
                    Case Is < 3 : RTpointEarned = ND(2).Value
                    Case 3, 4 : RTpointEarned = ND(3).Value
                    Case 5 To 8 : RTpointEarned = ND(4).Value
                    Case 9 To 16 : RTpointEarned = ND(5).Value
                    Case 17 To 32 : RTpointEarned = ND(6).Value
                    Case 33 To 64 : RTpointEarned = ND(7).Value
                    Case Else : RTpointEarned = ND(8).Value
                End Select

            End If
        End If

    End Function

    Private Sub lblCLR_MouseDown(sender As Object, e As MouseEventArgs) Handles lblCLR.MouseDown
        ' Moves the label down one pixel while pressed and back up on release, so it looks like a
        ' pushed button; releasing it also closes the flyer panel.
        lblCLR.Top += 1
    End Sub

    Private Sub lblCLR_MouseUp(sender As Object, e As MouseEventArgs) Handles lblCLR.MouseUp
        lblCLR.Top -= 1
        panFlyer.Visible = False
    End Sub

    Private Sub GridTour_Click(sender As Object, e As EventArgs) Handles GridTour.Click

        If GridTour.SelectedIndex = -1 Then Exit Sub
        Dim i As Short = 0

        Dim xx As String = GridTour.Items(GridTour.SelectedIndex)
        ' The item text carries its index into lstTMN after the tag "IX:"; Val reads the leading
        ' digits that follow the tag.
        i = Val(Mid(xx, InStr(xx, "IX:") + 3))

        ' The file must be opened before PlayList and LoadTourInfo, because both read the record
        ' it loads, and HowMany must be set before LoadTourInfo shows it as the registration
        ' count.
        OpenTourFile(lstTMN.Items(i))
        HowMany = PlayList()
        LoadTourInfo()
        GridPlaySGL.SelectedIndex = -1
        panFlyer.Visible = True

    End Sub

    Private Sub LoadTourInfo()
        On Error GoTo ErrorHandler


        Dim weGames As String
        Dim weOPEN As String = ""

        ' Game types 1 to 3 come from the GamePlay table and type 4 uses the custom name text.
        If Tourd.TGameType > 0 And Tourd.TGameType < 4 Then
            weGames = GamePlay(Tourd.TGameType)
        ElseIf Tourd.TGameType = 4 Then
            weGames = Trim(Tourd.TGameSType)
        Else
            weGames = "Game N/A  "
        End If

        'OPEN BUILD
        If Tourd.TMen = True And Tourd.Twomen = True And Tourd.Tteam = True Then
            weOPEN = "Open to all Team (" & Tourd.TteamOf & ") / "
        ElseIf Tourd.TMen = True And Tourd.Twomen = False And Tourd.Tteam = True Then
            weOPEN = "Open to Male Team (" & Tourd.TteamOf & ") / "
        ElseIf Tourd.TMen = False And Tourd.Twomen = True And Tourd.Tteam = True Then
            weOPEN = "Open to Female Team (" & Tourd.TteamOf & ") / "
        ElseIf Tourd.TMen = True And Tourd.Twomen = True Then
            weOPEN = "Open to Men & Women / "
        ElseIf Tourd.TMen = True And Tourd.Twomen = False Then
            weOPEN = "Open to Men / "
        ElseIf Tourd.TMen = False And Tourd.Twomen = True Then
            weOPEN = "Open to Women / "
        End If
        If Tourd.Tpro = True And Tourd.Tamateur = True Then
            weOPEN &= "Pro & Amateur"
        ElseIf Tourd.Tpro = True And Tourd.Tamateur = False Then
            weOPEN &= "Pro"
        ElseIf Tourd.Tpro = False And Tourd.Tamateur = True Then
            weOPEN &= "Amateur"
        End If

        lblTour.Text = UCase(Trim(Tourd.Tname))
        'Status
        labSet.Visible = False
        Select Case Tourd.Tstatus
            Case 0
                labStatIm.Image = labSet.Image
                labStat.ForeColor = Color.DarkGreen
                labStat.Text = "IN SETUP"
            Case 1
                labStatIm.Image = labPro.Image
                labStat.Text = "IN PROGRESS"
                labStat.ForeColor = Color.Sienna
            Case 2
                If Tourd.Tclose = True Then
                    labStatIm.Image = LabClose.Image
                    labStat.ForeColor = Color.Black
                    labStat.Text = "CLOSED"
                Else
                    labStatIm.Image = labPro.Image
                    labStat.ForeColor = Color.DarkBlue
                    labStat.Text = "COMPLETED (Winner to confirm)"
                End If
        End Select
        'Set Date
        Dim WeDate As String = ""
        WeDate = MakeDate(Tourd.EventDate, False, False, False)
        ' Treats the MakeDate result as two digits each of day, month and two-digit year; for
        ' example "150324" becomes MonthID(3) & " 15/2024".
        WeDate = MonthID(Val(WeDate.Substring(2, 2))) & " " & Val(WeDate.Substring(0, 2)) & "/" & 2000 + Val(WeDate.Substring(4, 2))
        ' Maps the day number onto 1 to 7 for WeekDN; for example EventDate 9 gives (7 Mod 7) + 1
        ' = 1.
        lblDate.Text = WeekDN((Tourd.EventDate - 2) Mod 7 + 1) & " " & WeDate

        lblDraw.Text = "Start time: " & Tourd.TDrawTime
        Select Case Tourd.Tsingle
            Case 1 : lblFormat.Text = "Format: " & weGames & " / Single Elimination"
            Case 2 : lblFormat.Text = "Format: " & weGames & " / Double elimination"
            Case 3 : lblFormat.Text = "Format: " & weGames & " / Mixed Knockout"
            Case 4 : lblFormat.Text = "Format: " & weGames & " / Modified"
        End Select
        ' 0 means no handicap and a positive value indexes RaceDesc.
        If Tourd.TPassTable = 0 Then
            lblHandi.Text = "No Handicap"
        ElseIf Tourd.TPassTable > 0 Then
            lblHandi.Text = RaceDesc(Tourd.TPassTable)
        End If
        lblOpen.Text = weOPEN
        lblAssign.Text = "Starting Position; " & RTranMan(Tourd.TRanMan)
        ' -1 marks a fee that was never set, and 0 means free entry; the green fee is appended
        ' only when it is above 0.
        If Tourd.TentryFee = -1 Then
            lblFee.Text = "Entry Fee: Not Set"
        Else
            lblFee.Text = IIf(Tourd.TentryFee = 0, "No Entry Fee", "Entry Fee: " & Format(Tourd.TentryFee, "###0.00")) & IIf(Tourd.TgreenFee > 0, " - Green Fee:" & Format(Tourd.TgreenFee, "###0.00"), "")
        End If
        'Xtra Fee
        If Tourd.TProFee > 0 Then
            lblXfee.Text = "Pro " & Trim(WRating(Tourd.TProCutOut)) & " and up + " & Format(Tourd.TProFee, "###0.00")
        Else
            lblXfee.Text = "Pro Xtra Fee: NONE"
        End If
        If Tourd.TlastUpload = 1 Then
            lblXfee.Text &= (" / Male + " & Format(Tourd.TProFee, "###0.00"))
        End If
        'Prizes
        If Tourd.TpayManual = True Then
            lblPrize.Text = "Winner: " & Format(Tourd.PayManData(0), "0.00") & " (see Manager for detail)"
        ElseIf Tourd.TentryFee = 0 Then
            If Tourd.Tadded > 0 Then
                lblPrize.Text = Trim(Format(Tourd.Tadded, "####0.00")) & " in Prizes"
            Else
                lblPrize.Text = ""
            End If
        Else
            If Tourd.TFree = 999 Then
                lblPrize.Text = Format(Tourd.TPercPrize, "###.#") & "% of entry fee to prizes + Bar matched pot!"
            Else
                lblPrize.Text = Format(Tourd.TPercPrize, "###.#") & "% of entry fee to prizes" & IIf(Tourd.Tadded > 0, " + " & Trim(Format(Tourd.Tadded, "####0.00")) & " added!", ".")
            End If
        End If
        'Break
        If Tourd.BreakPool = 1 Then
            lblBreak.Text = Tour.Tweb & ": Tickets " & Format(Tourd.TBreakFee, "##0.00") & IIf(Tourd.TBreakPOT > 0, " / Starting Pot: " & Format(Tourd.TBreakPOT, "###0.00"), "")
        Else
            lblBreak.Text = Tour.Tweb & " contest N/A"
        End If
        'Calcutta
        If Tourd.Calcutta = 1 Then
            lblCalc.Text = MyAuction & ": YES."
        Else
            lblCalc.Text = MyAuction & ": N/A"
        End If

        'Entries
        lblEntry.Text = "Entries limited to " & Tourd.Tmaxentry & " players"
        'Results
        labReg.Text = "Registrations: " & HowMany

        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub NDD_ValueChanged(sender As Object, e As EventArgs)

        ' Ignored while LoadingMe is true, so values set during loading do not change button
        ' states.
        If LoadingMe = True Then Exit Sub
        SetResetBut()
        ResetCompAndDef()

    End Sub

    Private Sub NDDD_ValueChanged(sender As Object, e As EventArgs)

        If LoadingMe = True Then Exit Sub
        SetResetBut()
        ResetCompAndDefD()

    End Sub

    Private Sub butDef_Click(sender As Object, e As EventArgs) Handles butDef.Click
        ' After the current values are saved as defaults, ResetCompAndDef finds them equal to the
        ' hall values and disables butDef again.
        SaveDefND()
        SetResetBut()
        ResetCompAndDef()
    End Sub

    Private Sub butDefD_Click(sender As Object, e As EventArgs) Handles butDefD.Click
        SaveDefNDD()
        SetResetBut()
        ResetCompAndDefD()
    End Sub

    Private Sub SaveDefND()
        For P As Short = 1 To 8
            ' SaveHall runs on every pass, so the hall record is written once per band rather than
            ' once at the end.
            MyHall.HSP(P) = ND(P).Value
            SaveHall()
        Next
    End Sub

    Private Sub SaveDefNDD()
        For P As Short = 1 To 14
            MyHall.HDP(P) = NDD(P).Value
            SaveHall()
        Next
    End Sub

    Private Sub SetResetBut()
        ' Both paths compared include a trailing backslash, so the directory path gets one
        ' appended before comparing; each button is enabled only when the current directory
        ' differs from its target.
        If Dir1.Path & "\" <> GamePath & DataPath Then
            butReset.Enabled = True
        Else
            butReset.Enabled = False
        End If
        If Dir1.Path & "\" <> CompFolder Then
            butComp.Enabled = True
        Else
            butComp.Enabled = False
        End If
    End Sub

    Private Sub ResetCompAndDef()
        Dim p As Short

        For p = 1 To 8
            If CurComp(p) <> ND(p).Value Then
                butRecomp.Enabled = True
                Exit For
            End If
        Next
        ' A For loop that finishes without Exit For leaves p one past its end (9), so this
        ' disables butRecomp only when every band matched the compiled snapshot; the same check
        ' against the hall defaults follows.
        If p = 9 Then butRecomp.Enabled = False

        For p = 1 To 8
            If MyHall.HSP(p) <> ND(p).Value Then
                butDef.Enabled = True
                Exit For
            End If
        Next
        If p = 9 Then butDef.Enabled = False

    End Sub

    Private Sub ResetCompAndDefD()
        Dim p As Short

        For p = 1 To 14
            If CurCompD(p) <> NDD(p).Value Then
                butRecompD.Enabled = True
                Exit For
            End If
        Next
        ' Same pass-the-end test for the fourteen-band table, where the counter ends at 15.
        If p = 15 Then butRecompD.Enabled = False

        For p = 1 To 14
            If MyHall.HDP(p) <> NDD(p).Value Then
                butDefD.Enabled = True
                Exit For
            End If
        Next
        If p = 15 Then butDefD.Enabled = False

    End Sub

    ''' <summary>
    ''' Both recompile buttons run the same full pass, so either one rebuilds the snapshot of both
    ''' tables.
    ''' </summary>
    Private Sub butRecomp_Click(sender As Object, e As EventArgs) Handles butRecomp.Click, butRecompD.Click
        On Error GoTo ErrorHandler

        ClearHead()
        Label2.Text = Dir1.Path & "\"
        CrashStop = False
        GridPlay.Visible = False
        lblHtml1.Visible = GridPlay.Visible
        GridPlay.Items.Clear()
        CloseGridSGL()
        ' Lets the form repaint the cleared, hidden grid before the long loop over files begins.
        System.Windows.Forms.Application.DoEvents()
        Dim Po As Short
        Dim P As Short

        For Po = 0 To lstTMN.Items.Count - 1
            OpenTourFile(lstTMN.Items(Po))
            If BadTMNFile = True Then Continue For

            ' Only closed tournaments add to the compilation; others are opened and then passed
            ' over.
            If Tourd.Tclose = True Then
                HowMany = PlayList()
                LoadPosTourd()
                If Tourd.Tsingle = 4 Then
                    ' Modified events (Tsingle 4) need their cutoff set before LoadTourRank ranks
                    ' the bracket.
                    Pool.SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Brack, HowMany)
                End If
                LoadTourRank(2, Tourd.Tsingle, Brack, True)
                GetManRankAll()
            End If
            If CrashStop Then
                RC = MsgBox("Stop compilation?", vbYesNo, GameName)
                ' Answering Yes calls CrashIt and returns at once, so the grid stays hidden,
                ' unsorted and without a header.
                If RC = vbYes Then
                    CrashIt()
                    CrashStop = False
                    Exit Sub
                Else
                    CrashStop = False
                    ' Writing 999 into the first slot makes the snapshot differ from the controls,
                    ' unless the first one holds 999, so recompile stays enabled; a later file
                    ' that finishes without a stop overwrites it with the current values.
                    CurComp(1) = 999
                    CurCompD(1) = 999
                End If
            Else
                For P = 1 To 8
                    CurComp(P) = ND(P).Value
                Next
                For P = 1 To 14
                    CurCompD(P) = NDD(P).Value
                Next
            End If
        Next Po

        ' Field 1 sorts the compiled rows on characters 39 to 43, highest first.
        SortMePlay(1, GridPlay)

        GridPlay.Visible = True
        lblHtml1.Visible = GridPlay.Visible
        SetHeader()
        SetResetBut()
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Public Sub SortMePlay(TheField As Short, Thelist As ListBox)

        On Error GoTo Er1
        ' An empty list has nothing to sort and is left untouched.
        If Thelist.Items.Count = 0 Then Exit Sub

        Dim TheArr(Thelist.Items.Count - 1) As String

        For i As Short = 0 To Thelist.Items.Count - 1
            TheArr(i) = Thelist.Items(i)
        Next

        Dim key(TheArr.Length - 1) As String
        For i As Short = 0 To TheArr.Length - 1
            Select Case TheField
                ' Keys are cut from fixed columns of each row; fields 1 and 2 read right-aligned
                ' point values, so text order follows numeric order only because the values are
                ' left-padded to the same width.
                Case 1 : key(i) = Mid(TheArr(i), 39, 5)
                Case 2 : key(i) = Mid(TheArr(i), 67, 5)
                Case 3 : key(i) = Trim(Mid(TheArr(i), 1, 25))
            End Select
        Next

        ' Sorts the keys and reorders the rows in step with them, so each row stays paired with
        ' its key.
        Array.Sort(key, TheArr)
        Select Case TheField
            ' Point fields are reversed to list the highest first, while field 3 (name) stays in
            ' ascending order.
            Case 1 : Array.Reverse(TheArr)
            Case 2 : Array.Reverse(TheArr)
            Case 3
        End Select

        Thelist.Items.Clear()
        Thelist.Items.AddRange(TheArr)


        Exit Sub
Er1:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub lblUnder_Click(sender As Object, e As EventArgs) Handles lblUnder.Click
        ' Explains the flag shown for a player whose average finish falls within the top 40%.
        RC = MsgBox("This flag highlights the fact that " & AliasOn & " finishes on average within the top 40%.", , GameName)

    End Sub


    Private Sub picPrint2_Click(sender As Object, e As EventArgs) Handles picPrint2.Click
        StrToPrintBU = ""
        ' Clears the print buffer and sets preview mode before PrintPoints runs, so the output is
        ' shown rather than printed.
        PreviewOnly = True
        PrintPoints()
    End Sub
End Class
