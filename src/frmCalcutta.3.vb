Partial Friend Class frmCalcutta
    Inherits System.Windows.Forms.Form

    Private Sub UpPrize()
        'allows the real time processing of prize allocation
        'This opens up a door for hijacking the allocation as the user calculates
        'the event, it will end up here each time he would hit a command key
        '///////////////////////////////////////////////

        On Error GoTo ErrHandler

        txtWager(4).Text = Format(Pool.FixC(txtWager(4).Text), "####0.00")

        'then we proceed to the update here
        Tour.TCalcOwner(CatYou) = IIf(Trim(txtWager(0).Text) = "", Space(25), txtWager(0).Text) 'name
        Tour.TCalcAmount(CatYou) = Pool.FixC(txtWager(4).Text) 'Amount
        Tour.TWagerAddress(CatYou) = Trim(txtWager(1).Text) 'Address
        ' The city is padded with Chr(0) to 25 characters. Characters 26 to 30 of the stored value
        ' are kept, so that trailing part survives an edit of the city.
        Tour.TWagerCity(CatYou) = Trim(txtWager(2).Text).PadRight(25, Chr(0)) & Mid$(Tour.TWagerCity(CatYou), 26, 5) 'city state
        Tour.TWagerContact(CatYou) = Trim(txtWager(3).Text) 'contact info
        ' The note takes 34 characters and keeps character 35 of the stored value.
        Tour.TWagerNote(CatYou) = Trim(txtWager(5).Text).PadRight(34, " ") & Mid$(Tour.TWagerNote(CatYou), 35, 1) 'note

        Tour.TWagerID(CatYou) = Trim(txtWager(6).Text) 'ID

        ' Option 0 means not paid, and any other choice means paid.
        If optPaid(0).Checked Then
            Tour.TWagerPaid(CatYou) = False 'NOT paid
        Else
            Tour.TWagerPaid(CatYou) = True 'paid
        End If
        ' Stored values now match the screen, so no save prompt is needed on close until the next
        ' edit.
        SaveWarn = False 'anything changes on the screen after this point should have you asking if you want to save the info
        ' This rebuilds the list line for the edited player, then ShowPrize reflects the new
        ' total.
        lstPLR.Items(CurSelect) = MakeLst(CatYou) 'react to the change
        ShowPrize()
        Exit Sub
        '-----------------------------------------------------------
        '-----------------------------------------------------------
ErrHandler: ErrorNotice(Err.Number, "UpPrize") : Resume Next
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        '//////////////////////////////////////////////////////////
        ' THE PURPOSE OF THIS ROUTINE IS TO DISCARD ALL CHANGES
        ' THAT WERE MADE TO THE PRIZE COLUMNS AND RECOVER THE
        ' TABLE FROM THE LAST SAVE CALCUTTA RECORD PREVIOUSLY SAVED WHEN
        ' PRIZE ALLOCATION WAS CREATED.
        '---------------------------------------------------
        '---------------------------------------------------
        On Error GoTo eRR_Command7_Click


        RC = MsgBox("Reload " & Trim$(Tour.Tname) & " tournament table as previously saved?", MsgBoxStyle.YesNo, GameName)
        ' 7 is the No answer to the Yes/No box.
        If RC = 7 Then
            'No, negative, bail out NOW
            Exit Sub
        Else


            'load the calcutta table to be viewed in edit mode
            'temp array from calcutta record

            Dim I As Short
            Dim J As Short
            Dim MaxRows As Short
            Dim Maxcol As Short
            System.Array.Clear(TempTable, 0, TempTable.Length)

            MaxRows = Mrow
            For I = 1 To MaxRows
                Maxcol = mCol
                'setup the newprizetable using the tempTable built from the
                'Calcutta record

                '----------------------------------
                For J = 1 To Maxcol
                    'joins the tables, the common fields are the prize and sex,
                    'it is going to be used as the new table in both cases
                    If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True Then
                        TempTable(I, J) = Tour.TCalcTableS(I, J)
                    Else
                        TempTable(I, J) = Tour.TCalcTableD(I, J)
                    End If
                Next J
            Next I

            'proceed to loadtable calcutta record consumption
            LoadTable()
            '----------------------------------
            CheckPer(CurCol, False) 'signal with update if the table row is not = 100% any ROW!
        End If
        '<>..control falls through to bottom exit

        '/////////////////////////////////////////
        '////////////////////////////////////////////
        '-----------------------------------------

        Exit Sub

eRR_Command7_Click:
        ErrorNotice(Err.Number, "Command7_Click") : Resume Next

    End Sub

    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click

        On Error GoTo eRR_Command8_Click

        'give focus away from prize control for update
        picGuard.Focus() 'the control looses focus to picguard, causing a LostFocus event, which calls Updprize
        Application.DoEvents()
        Application.DoEvents() '<<allow the control to catch up with its event

        ' lstPLR is disabled while payout editing is in progress.
        If lstPLR.Enabled = False Then
            RC = MsgBox("Please complete your payout editing before going any further.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        If Register(True) Then 'auto save of wager?
            'Since only saving is called from here, we can safely call directly
            If Tour.TCalcAmount(CatYou) > 0 Then
                If CalcSave(False) Then 'save auction to the database
                    RC = MsgBox("In development", vbOKOnly, GameName)
                    Exit Sub
                End If
            Else
                RC = MsgBox("Cannot print receipt.", MsgBoxStyle.OkOnly, GameName)
            End If

        Else
            RC = MsgBox("Auction must be succesfully registered in order to print receipt.", MsgBoxStyle.OkOnly, GameName)
        End If

        Exit Sub

eRR_Command8_Click:
        ErrorNotice(Err.Number, "Command8_Click") : Resume Next
    End Sub

    Private Sub frmCalcutta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error GoTo eRR_QueryUnload


        'saves any change to the wager information first
        If SaveWarn = True Then
            RC = MsgBox("Save change to " & Trim$(lblWager(1).Text) & "'s wager info?", MsgBoxStyle.YesNo, GameName)
            If RC = MsgBoxResult.Yes Then
                ' If registering the wager fails, the close is cancelled so the entry is not lost.
                If Register(False) = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Command1 showing means the payout table is being edited. Answering No (7) cancels the
        ' close, and Yes goes on to the save below.
        If Command1.Visible = True And EditKill = False Then
            RC = MsgBox("The " & MyAuction & " payout table is currently being edited.  Save " & Trim$(Tour.Tname) & " table as shown?", MsgBoxStyle.YesNo, GameName)
            If RC = 7 Then
                e.Cancel = True

                Exit Sub
            End If
            '6 flag by default
        End If
        'Need to absolutely know if task is being terminated or this is just a pre-exit
        If EditKill = True Then
            Me.Close()
        Else
            ' A failed save keeps the form open unless KillAll is set. KillAll is cleared before
            ' closing so it does not carry over.
            If CalcSave(False) = False Then 'auto save store it for good
                If KillAll Then 'pressed exit during loading of prize allocation
                    KillAll = False
                    'End program reqested
                    Me.Close()
                Else
                    e.Cancel = True
                End If
                Exit Sub
            End If
        End If


        '<>..control falls through to bottom exit

        '/////////////////////////////////////////
        '////////////////////////////////////////////
        '-----------------------------------------

        Exit Sub

eRR_QueryUnload:
        ErrorNotice(Err.Number, "QueryUnload") : Resume Next
    End Sub
    ''' <summary>
    ''' The fields are padded to fixed widths so the list columns line up under the lblBIG heading.
    ''' The alias takes 12, the rank 8, the full name 25 and the owner 25. The amount is
    ''' right-aligned in 8, so 150 shows as "  150.00". An empty owner shows a dashed placeholder.
    ''' </summary>
    Private Function MakeLst(ByVal MyX As Short) As String
        'make list box entry from array
        MakeLst = Tour.TPlayName(MyX).PadRight(12, Chr(32)) & " (" & SEX(Tour.Tsex(MyX)) & ") " & Pool.RTskillRankToShow(MyX, "", True, False, False, False).PadRight(8, Chr(32)) & Make25Max(Tour.TPlayFullName(MyX), 25, False) & " " _
        & IIf(Trim$(Tour.TCalcOwner(MyX)) = "", "------------------------ ", Trim$(Tour.TCalcOwner(MyX)).PadRight(25, "-")) _
        & Format$(Tour.TCalcAmount(MyX), "####0.00").PadLeft(8, Chr(32))
        '9-1/03 pad amount with leading space to make up for dependant sign
    End Function

    Private Sub frmCalcutta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo LoadCalcutta


        CountReg = 0 'reset counter
        Dim nextRace As Boolean = (Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2))

        Frame1.Text = MyAuction & " Payout Table"
        Frame2.Text = MyAuction & " Information"
        _lblHist_21.Text = "Gaming Stamp / " & CCapIt(LCase(MyAuction)) & " #"
        lblBIG.Text = "Alias        Sex " & Pool.RTskillVar(False).PadRight(7, Chr(32)) & "  Full name                 Auction winner               Wager"
        CountReg = SignUpCount() 'counts signups to know whether tour is in process

        CalcLoaded = False
        StepLoad = 0 'keeps track of teh problematic prcessing step
        lblTour.Text = Pool.lblTourID.Text

        CalcLoading = True


        Text = MeText() & " / " & MyAuction & " Manager"
        MoveToNextMonitor(Me, False, True, False)
        Icon = Pool.Icon
        'load the program default parameters

        mCol = 8 'always like this, no choice
        StepLoad = 1
        If Tour.Tsingle = 4 Then
            LabREADME.Visible = True
        End If
        'define number of rows in table
        If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True Then
            Mrow = 5
        Else
            Mrow = 7
        End If

        SkipCode = False 'allow code for table change event to proceed
        CurSelect = -1

        StepLoad = 2

        txtWager(4).Text = Format$(0, "0.00")
        StepLoad = 3
        SaveWarn = False 'no initial changes yet to wager info

        If Tour.Tstatus = 1 Then
            'tournament in progress
            lblStatus.ForeColor = System.Drawing.Color.Yellow
            lblStatus.Text = "Tournament currently in progress, " & MyAuction & " closed."
        ElseIf Tour.Tstatus = 0 Then ' going into start mode
            lblStatus.ForeColor = System.Drawing.Color.FromArgb(255, 128, 0) 'Color.Orange
            lblStatus.Text = "Tournament not started yet, " & MyAuction & " open."
        ElseIf Tour.Tstatus = 2 Then 'viewing final results
            lblStatus.ForeColor = System.Drawing.Color.Yellow
            lblStatus.Text = "Tournament ended.  Currently displaying final results."
        End If

        StepLoad = 4
        ' Only the first 12 characters of the stamp and 30 of the organisation are shown.
        txtStamp.Text = Trim$(Mid$(Tour.TgamingStamp, 1, 12))
        txtOrg.Text = Trim$(Mid$(Tour.Torganisation, 1, 30))


        txtRetain.Text = Format(System.Math.Round(Tour.Tallotment, 1), "##0.0")
        If Tour.TCharHall = 0 Then 'proceed house allotment display
            OptRetain(0).Checked = True
        Else
            OptRetain(1).Checked = True
        End If
        txtCharity(0).Text = Trim$(Tour.TCharName)
        txtCharity(1).Text = Trim$(Tour.TCharAddress)
        txtCharity(2).Text = Trim$(Tour.TCharCityState)

        ' This shows the complement of the allotment. An allotment of 20 shows as 80.0.
        lblPer.Text = Format$(System.Math.Round(100 - (Tour.Tallotment), 1), "##0.0") 'display percentage achieved on rows below
        StepLoad = 5


        StepLoad = 6
        Frame1.Text = Trim$(Tour.Tname) & " / " & MyAuction & " payout table"
        StepLoad = 7
        Dim I As Short
        I = 1
        ' Players are listed from index 1 until the first Tsex of 0, with at most 128 entries.
        ' List position k holds player k+1.
        Do While Tour.Tsex(I) > 0
            Dim uROW As Short
            uROW = lstPLR.Items.Count 'record current
            lstPLR.Items.Add(MakeLst(I))
            'waiting until all players are loaded before displaying
            I = I + 1
            If I > 128 Then Exit Do
        Loop

        StepLoad = 8

        StepLoad = 9
        Dim S As Double
        Dim J As Short
        ' This sums only the first CountReg players. The purse set here is replaced by ShowPrize
        ' just below.
        For J = 1 To CountReg
            S = S + Tour.TCalcAmount(J)
        Next J
        txtpurse.Text = Format(S, "#####0.00")
        StepLoad = 10

        ShowPrize()


        StepLoad = 11

        'Now we proceed to load the temp tables with the current calcutta record content
        'this was a dubious coding path which caused heaps of errors, since we would be taking
        'the record and copying it into an array, we could jump across many areas where
        'the program control would be lost.  So.. we had to BEEP BEEP.

        'use the existing table structture to populate the existing calcutta record

        System.Array.Clear(TempTable, 0, TempTable.Length)
        'clear anything that might be hiding in there
        StepLoad = 12
        For I = 1 To Mrow
            For J = 1 To mCol 'loads temporary array for later processing
                If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True Then
                    TempTable(I, J) = Tour.TCalcTableS(I, J)
                Else
                    TempTable(I, J) = Tour.TCalcTableD(I, J)
                End If
            Next J
        Next I
        StepLoad = 13

        StepLoad = 14
        LoadPayout() 'setup heading
        LoadTable() ' fill grid

        StepLoad = 15
        CheckPer(CurCol, False) 'allow summary check too

        StepLoad = 16

        StepLoad = 17
        ShowPrize()
        'Proceed to editing if asked
        '<>..control falls through to bottom exit
        StepLoad = 18

        Refresh()
        ' Loading is flagged until here so that events raised while filling the controls can tell
        ' it is not a user edit.
        CalcLoading = False


        Exit Sub

        '/////////////////////////////////////////

LoadCalcutta:


        ' The error is reported with the step reached, and loading then continues with the next
        ' statement.
        ErrorNotice(Err.Number, "Calcutta Load / StepLoad:" & Str(StepLoad)) : Resume Next

    End Sub


    Private Sub frmCalcutta_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DisposeLater(Me)
    End Sub

    Private Sub imaHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imaHelp.Click
        Dim Index As Short = imaHelp.GetIndex(eventSender)
        ' Indices other than 0 to 3 show nothing.
        Select Case Index
            Case 0
                RC = MsgBox("The table values are representing the " & MyAuction & " ""Prize"" money distribution.  All columns must add up to 100%.  Although the " & MyAuction & " manager monitors the logic and will advise if there are any obvious errors, the task of ensuring a coherent player's range and prize distribution is passed on to you.", MsgBoxStyle.OkOnly, GameName)
            Case 1
                RC = MsgBox("The auction sequence is normally shuffled once.  The digit in brackets represents how many time the auction sequence has been shuffled.  This action is randomly mixing the order the competitors appears in the competitor's listing.", MsgBoxStyle.OkOnly, GameName)

            Case 2
                RC = MsgBox("All information appearing in this summary section is part of the " & MyAuction & " printed report.  The prizes will adjust dynamically as the auction progresses, and this as per the current " & MyAuction & " payout table.", MsgBoxStyle.OkOnly, GameName)
            Case 3
                RC = MsgBox("Enter individual wager information in this section.  If payment of wager has been received, select option 'Paid: Yes'." & vbCrLf & "Suggestion: Use the 'Memo' field to specify the method of payment." & vbCrLf & vbCrLf & "Note: The 'Prize won' field will be automatically filled upon completion of the tournament.", MsgBoxStyle.OkOnly, GameName)
        End Select
    End Sub

    Private Sub ShowPrize()

        On Error GoTo ErrHandler
        Dim I As Short
        Dim NoPrizeCount As Short
        Dim j As Short
        Dim CalcOccurred As Boolean
        Dim TotalCalcP As Double
        Dim ColAdj As Double
        Dim Prize As Double
        Dim Newloc As Short
        Dim PrizeCol As Short

        'signals if the player alread was found below
        CalcOccurred = False
        'tally the total commited into the pool
        For I = 1 To CountReg
            TotalCalcP = TotalCalcP + Tour.TCalcAmount(I)
        Next I
        lblCurCalc.Text = Format(TotalCalcP, "#####0.00")

        ' The retain box is normalized to one decimal and becomes the tournament allotment that
        ' the purse uses.
        txtRetain.Text = Format(System.Math.Round(Pool.FixC((txtRetain.Text)), 1), "##0.0")
        Tour.Tallotment = System.Math.Round(Pool.FixC((txtRetain.Text)), 1)
        ' The purse is the wagered total times the allotment percent, with cents dropped by Fix.
        ' For example, 1234.50 at 80 gives 987.6, shown as 987.00.
        txtpurse.Text = Format$(Fix(TotalCalcP * (Tour.Tallotment / 100)), "#####0.00")

TryAgain:


        ' Row 1 of the payout table holds a player-count ceiling for each column from 2 to 8. The
        ' first column whose ceiling is at least the number of listed players is used. For
        ' example, with ceilings 8, 16, 32 and 12 players listed, the 16 column is chosen. The
        ' count comes from lstPLR, not CountReg.
        For I = 2 To 8
            If lstPLR.Items.Count <= (IIf(Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True, Tour.TCalcTableS(1, I), Tour.TCalcTableD(1, I))) Then
                PrizeCol = I
                GoTo GoSummary
            End If
        Next I

        'these next lines prevents the operator to use a payout table that
        'is outside of the range of competitors already registered into the calcutta.
        If Not (Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True) Then
            If CalcOccurred = False Then
                'load the Calcutta table into the half table
                CalcOccurred = True
                For I = 1 To 7
                    For j = 1 To 8
                        Tour.TCalcTableD(I, j) = MyHall.HCalcTableD(I, j)
                    Next j
                Next I
                GoTo TryAgain
            End If
        End If

        RC = MsgBox("Could not match a player range with the " & MyAuction & " payout table.  Please make correction to the " & MyAuction & " table in use.", MsgBoxStyle.OkOnly, GameName)
        Exit Sub
        '---------------------
GoSummary:
        'here we proceed to find the number of 4's to calculate and there also the possible cents in addition
        Dim W As Short
        W = IIf(Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True, 5, 7)
        ' Prize rows are counted from row 2 until the first row that is not above zero. Any
        ' nonzero row after a zero row is ignored.
        For I = 2 To W
            If (IIf(Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True, Tour.TCalcTableS(I, PrizeCol), Tour.TCalcTableD(I, PrizeCol))) > 0 Then
                NoPrizeCount = NoPrizeCount + 1
            Else
                Exit For
            End If
        Next I
        If NoPrizeCount = 0 Then
            'oooppss.. no prizes.. hide the prize lines on display
            lblNoPrize.Visible = True
            If NoPrizeCount = 0 Then
                For I = 0 To 7 'reset the lot
                    txtDcent(I).Text = ""
                    lblDcent(I).Text = ""
                Next I
            End If
        Else
            lblNoPrize.Visible = False
        End If

        'let's get it together now that we are sure that there is prize to accumulate
        'and divide accordingly.  The amount is usually an even number, so this is
        'way not necessary in most cases
        Prize = 0
        ColAdj = 0
        For I = 0 To NoPrizeCount - 1
            'on round-off error alterations
            ColAdj = System.Math.Round(Pool.FixC((txtpurse.Text)) * (IIf(Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True, Tour.TCalcTableS(I + 2, PrizeCol), Tour.TCalcTableD(I + 2, PrizeCol)) / 100), 0)
            ColAdj = RoundIntToNearest5(ColAdj)

            '<><<There was an ajdustment to consider here
            '<><<Each prize column had to receive its prorata decimal parts

            If (Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle = True) Then

                ' In the single layout, rows 2 and 3 pay one place each, in cells 0 and 1. Row 4
                ' pays the same amount twice, in cells 2 and 3. Row 5 pays it four times, in cells
                ' 4 to 7. So percentages are per place: 50 + 25 + 2×7.5 + 4×2.5 = 100.
                If I < 2 Then 'winner only'
                    'col 1
                    'value -1
                    Prize = Prize + ColAdj
                    Newloc = I
                    'shift of one over because of other prize holders preceding it
                    txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                    lblDcent(Newloc).Text = Format(Tour.TCalcTableS(I + 2, PrizeCol), "##0.0") & "%"
                ElseIf I = 2 Then 'second
                    'value -2 split between cols 23
                    Prize = Prize + (ColAdj * 2)
                    Newloc = 2
                    'shift of two over because of other prize holders preceding it
                    Do
                        txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                        lblDcent(Newloc).Text = Format(Tour.TCalcTableS(I + 2, PrizeCol), "##0.0") & "%"
                        Newloc = Newloc + 1
                    Loop Until Newloc > 3
                    Newloc = Newloc - 1
                ElseIf I = 3 Then
                    'value -4 split btween cols 4-7
                    Prize = Prize + (ColAdj * 4)
                    Newloc = 4
                    'shift of four over because of other prize holders preceding it
                    Do
                        txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                        lblDcent(Newloc).Text = Format(Tour.TCalcTableS(I + 2, PrizeCol), "##0.0") & "%"
                        Newloc = Newloc + 1
                    Loop Until Newloc > 7
                    Newloc = Newloc - 1
                End If
            Else '< case where double tables/half tables
                ' In the double layout, rows 2 to 5 pay one place each, in cells 0 to 3. Row 6
                ' pays cells 4 and 5, and row 7 pays cells 6 and 7. Both of these rows count twice
                ' in Prize.
                If I < 4 Then
                    Prize = Prize + ColAdj
                    Newloc = I
                    'shift of one over because of other prize holders preceding it
                    txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                    lblDcent(Newloc).Text = Format(Tour.TCalcTableD(I + 2, PrizeCol), "##0.0") & "%"
                ElseIf I = 4 Then 'second
                    'value -2 split between cols 45
                    Prize = Prize + (ColAdj * 2)
                    Newloc = 4
                    'shift of two over because of other prize holders preceding it
                    Do
                        txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                        lblDcent(Newloc).Text = Format(Tour.TCalcTableD(I + 2, PrizeCol), "##0.0") & "%"
                        Newloc = Newloc + 1
                    Loop Until Newloc > 5
                    Newloc = Newloc - 1
                ElseIf I = 5 Then
                    'value -2 split btween cols 6-7
                    Prize = Prize + (ColAdj * 2)
                    Newloc = 6
                    'shift over because of other prize holders preceding it
                    Do
                        txtDcent(Newloc).Text = Format(ColAdj, "###0.00")
                        lblDcent(Newloc).Text = Format(Tour.TCalcTableD(I + 2, PrizeCol), "##0.0") & "%"
                        Newloc = Newloc + 1
                    Loop Until Newloc > 7
                    Newloc = Newloc - 1
                End If
            End If
        Next I

        ' This is the gap between the purse and the prizes as rounded. It is added to the first
        ' cell so that the cells total the purse. For example, prizes of 985 against a purse of
        ' 987 add 2 to cell 0. A negative gap reduces cell 0. With no prize rows, Prize is 0 and
        ' the whole purse difference lands in cell 0.
        HouseAbsorb = Pool.FixC((txtpurse.Text)) - Prize

        'reconciliation here
        If Prize <> Pool.FixC((txtpurse.Text)) Then
            txtDcent(0).Text = Format(Pool.FixC(txtDcent(0).Text) + HouseAbsorb, "###0.00")
        End If

        '<> just outside the prize amount loop initiated earlier in a previous routine (legacy)

        'Always clear the content of txtDcent(J) past the last prize
        For I = 1 + Newloc To 7
            txtDcent(I).Text = ""
            lblDcent(I).Text = ""
        Next I
        '----------------------------------------------------------------------------------
        'control would fall to exit from here
        '-----------------------------------------------------------------------------------
        Exit Sub

        '<><><><><><>

ErrHandler:

        ErrorNotice(Err.Number, "ShowPrize") : Resume Next
    End Sub

    ''' <summary>
    ''' The event's champion is known: the manager loads as when it opens, and each player's "Prize won" (TCalcPayout)
    ''' is its summary's prize of his final place (Place, 1 for the champion; txtDcent cells 0 to 7 hold the 1st to
    ''' the 8th place), 0 past the prizes.
    ''' </summary>
    Friend Sub PayPlaces(ByVal Place() As Short)
        Dim I As Short
        frmCalcutta_Load(Me, New System.EventArgs())
        For I = 1 To 128
            Tour.TCalcPayout(I) = 0
            If Place(I) >= 1 And Place(I) <= 8 Then Tour.TCalcPayout(I) = Pool.FixC(txtDcent(Place(I) - 1).Text)
        Next I
    End Sub


    Private Sub lstPLR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPLR.Click
        LstplrSelect()
    End Sub

    ''' <summary>
    ''' The parameter shadows the CatYou field and is used as the picture file name.
    ''' </summary>
    Private Sub LoadShooterPic(ByVal CatYou As String)
        'used to load picture
        On Error GoTo ErrHandler

        If UserFileLogged = True Then
            Dim mSTR As String
            mSTR = GamePath & PicPath & CatYou & ".jpg"
            If System.IO.File.Exists(mSTR) Then
                LoadFSpic(picPerson, mSTR)
            Else
                ' With no matching file, a generic image is chosen. If none of the team, male or
                ' female flags is set, the previous picture stays.
                If PlayM.IsAteam Then
                    picPerson.Image = Pool.ImageList4.Images.Item(42) 'team
                ElseIf PlayM.Male Then
                    picPerson.Image = Pool.ImageList4.Images.Item(40) 'generic male
                ElseIf PlayM.Female Then
                    picPerson.Image = Pool.ImageList4.Images.Item(41) 'generic female
                End If
            End If
        Else
            'use generic if Internet image not available, or disk not connected
            If PlayM.IsAteam Then
                picPerson.Image = Pool.ImageList4.Images.Item(42) 'team
            ElseIf PlayM.Male Then
                picPerson.Image = Pool.ImageList4.Images.Item(40) 'generic male
            ElseIf PlayM.Female Then
                picPerson.Image = Pool.ImageList4.Images.Item(41) 'generic female
            End If
        End If
        FitMyPic(picPerson, picRep)

        '<>..control falls through to bottom exit
        Exit Sub

        '/////////////////////////////////////////
ErrHandler:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
        '////////////////////////////////////////////
        '-----------------------------------------

    End Sub


End Class
