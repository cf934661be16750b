' Shows and maintains the tournament form's per-player detail panel and its prize payout grid. The
' data comes from the shared Tour record arrays, which are indexed from 1, and list positions are
' mapped onto those arrays. List2Select fills labels, fees, picture and status for the player
' chosen in List2. CheckPeople validates ratings before a built-in table is used and reuses
' List2Select to show the first offender. EnterPrize picks a payout column from DblTable by
' entrant count, fills the place amounts and percentages, and uses optDPDO to shade the rows in
' use and clear the rest.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

    Public WithEvents chkSeed As System.Windows.Forms.CheckBox
    Public WithEvents lblRating As System.Windows.Forms.Label
    Public WithEvents lblMD As System.Windows.Forms.Label
    Public WithEvents lblPro As System.Windows.Forms.Label
    Public WithEvents lblGreen As System.Windows.Forms.Label
    Public WithEvents lblED7 As System.Windows.Forms.Label
    Public WithEvents lblPfee As System.Windows.Forms.Label
    Public WithEvents lblNoPrize As System.Windows.Forms.Label
    Public WithEvents txtPurse As System.Windows.Forms.Label
    Public WithEvents lblBNR As System.Windows.Forms.Label
    Public WithEvents lblMemFargo As Label

    ''' <summary>
    ''' Fills the detail panel from the Tour arrays for the List2 entry. NoClick stays True for the
    ''' whole update, and SkipCode only while the seed checkbox and under-rank label are set. On any
    ''' error, ErrorNotice reports it and Resume Next carries on with the following line, so one bad
    ''' field does not stop the rest of the panel.
    ''' </summary>
    Public Sub List2Select()

        On Error GoTo List2C
        If List2.SelectedIndex = -1 Then Exit Sub        'no selection
        NoClick = True
        List2.Refresh()
        ' List2 is zero-based but the Tour arrays start at 1, so list index 0 is record 1.
        SelectedRecord = List2.SelectedIndex + 1
        SkipCode = True
        chkSeed.Checked = Tour.Tseeded(SelectedRecord)
        lblUnderRank.Visible = IIf(Tour.TfreeBoolean(SelectedRecord), True, False)
        SkipCode = False
        lblED6.Text = "D#" & Trim(Str(Tour.TPlayNameMainID(SelectedRecord)))
        lblSeq.Text = Tour.TRegisterSeq(SelectedRecord)
        ' Pads the note to at least 35 characters so that character 35, the check-in flag, can
        ' always be read. "1" means checked in, and anything else shows checked out.
        If Len(Tour.TWagerNote(SelectedRecord)) < 35 Then Tour.TWagerNote(SelectedRecord) = Trim(Tour.TWagerNote(SelectedRecord)).PadRight(35, " ")
        If Mid(Tour.TWagerNote(SelectedRecord), 35, 1) = "1" Then
            labCheckedIn.Visible = True
            labCheckedOut.Visible = False
        Else
            labCheckedIn.Visible = False
            labCheckedOut.Visible = True
        End If
        '****** lblED0 should have an underline and not bold for BTN - this is defined
        '            in the BTN function  *****
        If Tour.Tsex(SelectedRecord) = 3 Then lblED0.Text = BTN(Trim(Tour.TPlayFullName(SelectedRecord))) Else lblED0.Text = Trim(Tour.TPlayFullName(SelectedRecord))
        If Tour.TWorldStd(SelectedRecord) > 0 Then lblLea.Text = RTleagueC(Tour.TWorldStd(SelectedRecord)) Else lblLea.Text = ""
        lblED1.Text = "POS#" & Trim(Str(SelectedRecord))
        ' The rating shown here comes from characters 131 to 135 of GameComment. It shows "N/A"
        ' for team events and when TRanMan is 4.
        If Not Tour.Tteam And Tour.TRanMan <> 4 Then lblEloMe.Text = ":" & Trim(Mid(Tour.GameComment(SelectedRecord), 131, 5)) Else lblEloMe.Text = ":N/A"
        If Tour.TRanMan = 4 Then lblOwner1.Text = "" : lblOwner2.Text = "" Else lblOwner1.Text = Trim(Tour.TCalcOwner(SelectedRecord)) : lblOwner2.Text = Format(Tour.TCalcAmount(SelectedRecord), "####0.00")
        txtED.Text = Tour.TBreakBought(SelectedRecord)
        lblPfee.Text = Format(Tour.TentryFee, "###0.00")
        lblGreen.Text = Format(Tour.TgreenFee, "###0.00")
        ProMe = Ispro(SelectedRecord, 0, 0)
        ' Charges the pro fee once for a pro, and once more when Tsex is 1 and TlastUpload is 1.
        ' With TProFee 5, a pro meeting both conditions shows 10.00.
        lblPro.Text = Format(IIf(ProMe, Tour.TProFee, 0) + IIf(Tour.Tsex(SelectedRecord) = 1 And Tour.TlastUpload = 1, Tour.TProFee, 0), "###0.00")
        lblRating.Text = Pool.RTskillRankToShow(SelectedRecord, "", False, False, False, False)
        lblMemFargo.Text = Pool.RTskillRankToShow(SelectedRecord, "", True, False, True, False)
        panMemFargo.Visible = FarGOenabled
        ' TPlayFeePaid keeps a second value per record at an offset of 128, so record 3 also has
        ' an entry at 131.
        txtXtra.Text = Format(Tour.TPlayFeePaid(SelectedRecord + 128), "###0.00")      'Needed only for tournament teams
        txtPaid.Text = Format(Tour.TPlayFeePaid(SelectedRecord), "###0.00")
        ' The manual draw number is shown only when TRanMan is 2. A zero or negative draw shows
        ' "Draw".
        If Tour.TRanMan <> 2 Then lblMD.Text = "N/A" Else lblMD.Text = IIf(Tour.TManDraw(SelectedRecord) > 0, Tour.TManDraw(SelectedRecord), "Draw")
        Frame8.Visible = True
        If Tour.Tsingle = 5 And Tour.Tteam Then lblED7.Text = "Weekly Fee" Else lblED7.Text = "Ttl Fee:"
        TotalDue()
        ' A player who still owes money according to Mydue is drawn in yellow, and all others in
        ' sky blue.
        If Mydue(SelectedRecord, False) > 0 Then lblED0.ForeColor = Color.Yellow Else lblED0.ForeColor = Color.SkyBlue
        NoClick = False
        '====== Now for the player's picture =====================
        If UserFileLogged Then
            ' Uses a JPEG named after TPlayName under GamePath & PicPath if one exists. Otherwise
            ' it uses the generated dummy picture, which is also used when no user file is logged.
            If File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(SelectedRecord)) & ".jpg") Then LoadFSpic(picPerson, GamePath & PicPath & Trim(Tour.TPlayName(SelectedRecord)) & ".jpg") Else Pool.LoadDumPicPerson(picPerson, SelectedRecord, True)
        Else
            Pool.LoadDumPicPerson(picPerson, SelectedRecord, True)
        End If
        FitMyPic(picPerson, picPerCard)
        If Sollevel Then
            '========= Now for any bummer status ==================
            If Val(Mid(Tour.TWagerCity(SelectedRecord), 26, 5)) > 0 Then lblBNR.Text = "+" & Val(Mid(Tour.TWagerCity(SelectedRecord), 26, 5)) : lblBNR.Visible = True : Exit Sub
            If Mid(Tour.TWagerCity(SelectedRecord), 26, 5) = "00000" Then lblBNR.Text = "+0" : lblBNR.Visible = True : Exit Sub
        End If
        lblBNR.Text = "" : lblBNR.Visible = False         'Dropped the bummer status
        Exit Sub

List2C:
        Call ErrorNotice(Err.Number, "List2C")
        Resume Next
    End Sub
    ''' <summary>
    ''' Highlights rows 0 through Index in white. Rows Index+1 to 7 get emptied text boxes, a zero
    ''' PayData and a silver background. With Index -1, the first loop does not run and all eight
    ''' rows are cleared.
    ''' </summary>
    Private Sub optDPDO(ByRef Index As Short)
        '=== 0 through Index should be set to color white with black in the box====
        Dim j As Short
        For j = 0 To Index
            OptDPA(j).BackColor = Color.White
            txtDcentA(j).BackColor = Color.White
            lblDcentA(j).BackColor = Color.White
        Next j
        '=== Now nothing past Index + 1 OR to end of array. ======
        For j = Index + 1 To 7                                  'If j past Index+1, array index is the state of everything not highlighted. 
            txtDcentA(j).Text = ""
            Tour.PayData(j) = 0
            txtDcentA(j).BackColor = Color.Silver
            lblDcentA(j).BackColor = Color.Silver
        Next j
    End Sub
    ''' <summary>
    ''' Returns False if any registered player has a Tskill of 0, and True otherwise, including when
    ''' no one is registered.
    ''' </summary>
    Function CheckPeople() As Boolean
        Dim i As Short
        Dim p As Short = 0
        Dim flg As Boolean
        Dim Pead As String = ""
        Dim rrr As Short
        ' Registered players fill slots from 1 upward, so the scan stops at the first slot whose
        ' TPlayNameMainID is 0.
        For i = 1 To 128
            If Tour.TPlayNameMainID(i) <> 0 Then
                If Tour.Tskill(i) = 0 Then
                    ' Remembers the first unrated slot so it can be selected and shown before the
                    ' message appears.
                    If p = 0 Then rrr = i
                    p = p + 1 : Pead = Pead & "-" & Trim(Tour.TPlayName(i)) & vbNewLine
                End If
            Else
                Exit For
            End If
        Next
        If p > 0 Then
            List2.SelectedIndex = rrr - 1
            List2Select()
            RC = MsgBox("" & p & " registered player" & IIf(p > 1, "s have", " has") & " no level/rating associated with the built-in tables.  Either enter a level rating or remove " & IIf(p > 1, "those players", "this player") & " from the tournament prior to making this built-in table selection. (Or select 'Do not use tables' from the table selection)" & vbNewLine & vbNewLine & Pead, , GameName)
            flg = False
        Else
            flg = True
        End If
        Return flg
    End Function
    ''' <summary>
    ''' Resizes the layout for the mode being selected. When DoIt is set, the list shrinks to make
    ''' room and doWhat 1 shows panMOD while any other value shows panMix. Otherwise the list goes
    ''' back to full height and both panels are hidden.
    ''' </summary>
    Public Sub ShowMixMOD(DoIt As Boolean, doWhat As Short)
        If DoIt Then
            'Mixed Doubles has been selected
            List2.Height = 240 : panTtl.Top = 319
            'Mainly has to do with the KO fees and how they are apportioned to these two panels
            If doWhat = 1 Then panMOD.Visible = True : panMix.Visible = False Else panMOD.Visible = False : panMix.Visible = True
        Else
            'Some other MOD has just been selected
            List2.Height = 268 : panTtl.Top = 346
            panMOD.Visible = False : panMix.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Works out the payout for each place from the purse in txtPurse and the payout table
    ''' DblTable, and stores the amounts in PayData. It also refreshes the manual prize boxes txtPZ0
    ''' to txtPZ12 from PayManData.
    ''' </summary>
    Private Sub EnterPrize()
        On Error GoTo EnterPrize
        '** Careful chess players. The Top row of our d-array (the last) is solely for chess player's
        '    0 back through 11, else, the data is forward from 0 to 11 for others
        Dim InYourDebt As Short
        Dim PurseDue As Double
        Dim i, k As Short
        Dim FirstPlaceOneHundredPercent As Double
        Dim q As Short
        Dim qq As Double
        If Tour.Tsingle = 5 Then
            ' When Tsingle is 5, the payout is computed only if TRaceArr(3,1) is 1 and
            ' TRaceArr(3,2) is nonzero. Otherwise it leaves the sub before anything is changed.
            If Not CBool(Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2)) Then Exit Sub         'Count back only if both Arabic "on"
        End If
        InYourDebt = 0
        If Tour.Tsingle = 1 Then
            ' OFSS shifts the table rows read for Tsingle 1. The player-count limits then come
            ' from row 11 instead of row 1, and the place percentages from rows 12 and up instead
            ' of rows 2 and up.
            OFSS = 10
        ElseIf Tour.Tsingle = 5 Then
            OFSS = 0
        Else
            OFSS = 0
        End If
        If Tour.TRanMan = 4 Then        'If using the zero-sum, divide in half
            ' Under TRanMan 4, columns are matched on half the entrants, rounded down, so 7
            ' entrants are compared as 3.
            If List2.Items.Count Mod 2 = 1 Then q = (List2.Items.Count - 1) / 2 Else q = List2.Items.Count / 2
            For i = 2 To 8  'If the last row is for chess team tournaments, it is combined earlier and "8" would be "9" instead
                If q <= Tour.DblTable(1 + OFSS, i) Then   '17-chess,  23-non-chess
                    k = i
                    Exit For
                End If
            Next
        Else
            For i = 2 To 8  'If the last row is for chess team tournaments, it is combined earlier and "8" would be "9" instead
                ' Takes the first column from 2 to 8 whose limit is at least the entrant count.
                ' With limits 8, 16, 24 and 20 entrants, k is the column holding 24.
                If List2.Items.Count <= Tour.DblTable(1 + OFSS, i) Then   '17-chess,  23-non-chess
                    k = i
                    Exit For
                End If
            Next
        End If
        ' If the loop ran past column 8 without a match, the place amounts are left untouched and
        ' only the manual boxes are refreshed.
        If i = 9 Then
            RC = MsgBox("Could not match a player range with the tournament payout table.  Please make correction to the standard hall table.", , GameName)
            GoTo NoOtherRow
        End If
        If Tour.Tsingle = 1 Then
            ' Counts paid places from the top row down and stops at the first row with no
            ' percentage. Tsingle 1 allows at most 5 places, and other types allow at most 8.
            For i = 12 To 16
                If Tour.DblTable(i, k) > 0 Then
                    InYourDebt = InYourDebt + 1  'The number of places that will be paid a monetary prize.
                Else
                    Exit For
                End If
            Next
        ElseIf Tour.Tsingle = 5 Then       'Arabic Type Debt Limit to number of payouts to 8
            For i = 2 To 9
                If Tour.DblTable(i, k) > 0 Then
                    InYourDebt = InYourDebt + 1
                Else
                    Exit For
                End If
            Next
        Else
            For i = 2 To 9
                If Tour.DblTable(i, k) > 0 Then
                    InYourDebt = InYourDebt + 1
                Else
                    Exit For
                End If
            Next
        End If
        If InYourDebt = 0 Then
            ' When no place is paid, the "no prize" label is stretched down to panPayBot and all
            ' eight place values are cleared.
            lblNoPrize.Height = panPayBot.Top - lblNoPrize.Top
            lblNoPrize.Visible = True
            If InYourDebt = 0 Then
                For drop As Short = 0 To 7
                    Tour.PayData(drop) = 0
                    txtDcentA(drop).Text = ""
                    lblDcentA(drop).Text = ""
                Next
            End If
        Else
            lblNoPrize.Visible = False
        End If
        Call optDPDO(InYourDebt - 1) 'This draws the appropriate boxes (white) and removes any other choice
        For i = 0 To InYourDebt - 1
            ' Each place gets its percentage of the purse rounded to a whole number, then passed
            ' through RoundIntToNearest5. For example, a purse of 400 at 25% gives 100.
            PurseDue = Math.Round(Pool.FixC(txtPurse.Text) * (Tour.DblTable(i + 2 + OFSS, k) / 100), 0)
            PurseDue = RoundIntToNearest5(PurseDue)
            ' The running total counts each amount once for every player sharing that place. For
            ' Tsingle 1, places 0 and 1 count once, place 2 twice, place 3 four times and place 4
            ' eight times. For Tsingle 5, every place counts once. For other types, places 0 to 3
            ' count once, 4 and 5 twice, and 6 and 7 four times.
            If Tour.Tsingle = 1 Then
                If i < 2 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue
                ElseIf i = 2 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue * 2
                ElseIf i = 3 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue * 4  'Using the table to compare by totals
                ElseIf i = 4 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue * 8
                End If
            ElseIf Tour.Tsingle = 5 Then                                                            'Arabic
                FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue                '4-3, 6-5 and 8-7
            Else
                If i < 4 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue
                ElseIf i = 4 Or i = 5 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue * 2
                ElseIf i = 6 Or i = 7 Then
                    FirstPlaceOneHundredPercent = FirstPlaceOneHundredPercent + PurseDue * 4
                End If
            End If
            txtDcentA(i).Text = Format(PurseDue, "###0.00")
            lblDcentA(i).Text = Format(Tour.DblTable(i + 2 + OFSS, k), "##0.0") & "%"  'Could go as high as 70%. 60% is a likely maximum
            Tour.PayData(i) = Val(txtDcentA(i).Text)
        Next
        ' HouseAbsorb gets whatever part of the purse the weighted payouts do not use. A 1000
        ' purse paying out 950 in total leaves 50.
        HouseAbsorb = Pool.FixC(txtPurse.Text) - FirstPlaceOneHundredPercent
        qq = FirstPlaceOneHundredPercent
        Pool.FixC(txtPurse.Text)
        ' Rows past the paid places show "N/A", and Val of "N/A" sets their PayData to 0.
        For q = InYourDebt To 7
            txtDcentA(q).Text = "N/A"
            lblDcentA(q).Text = "N/A"
            Tour.PayData(q) = Val(txtDcentA(q).Text)
        Next
NoOtherRow:
        ' The manual prize boxes are refreshed on every path, including when no table column
        ' matched.
        txtPZ0.Text = Format(Tour.PayManData(0), "0.00")
        txtPZ1.Text = Format(Tour.PayManData(1), "0.00")
        txtPZ2.Text = Format(Tour.PayManData(2), "0.00")
        txtPZ3.Text = Format(Tour.PayManData(3), "0.00")
        txtPZ4.Text = Format(Tour.PayManData(4), "0.00")
        txtPZ5.Text = Format(Tour.PayManData(5), "0.00")
        txtPZ6.Text = Format(Tour.PayManData(6), "0.00")
        txtPZ7.Text = Format(Tour.PayManData(7), "0.00")
        txtPZ8.Text = Format(Tour.PayManData(8), "0.00")
        txtPZ9.Text = Format(Tour.PayManData(9), "0.00")
        txtPZ10.Text = Format(Tour.PayManData(10), "0.00")
        txtPZ11.Text = Format(Tour.PayManData(11), "0.00")
        txtPZ12.Text = Format(Tour.PayManData(12), "0.00")
        FirstPlaceOneHundredPercent = 0
        Exit Sub

EnterPrize:
        ' Reports the error and resumes at the following line, so a failure on one place does not
        ' stop the remaining rows.
        Call ErrorNotice(Err.Number, "EnterPrize")
        Resume Next
    End Sub

    ''' <summary>
    ''' Tells the user there is no tournament demo credit and points to the membership menu.
    ''' </summary>
    Private Sub BadNews()

        RC = MsgBox("We are sorry, but you do not dispose of any Tournament Demo-Credit at this time.  (Select menu item 'CREDIT:' -> 'My Membership' to subscribe online before your next tournament.)", , GameName)

    End Sub

End Class
