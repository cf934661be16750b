' Edits, checks and previews tournament payout tables on a settings form. In the grid PY, the
' second index is a player-range column from 2 to 8 with its player cap in row 1, rows 2..Mrow
' hold place percentages and row 10 holds each column's total. Single and double elimination share
' SDblTable, with single's rows shifted down by OFS = 10, while the CHIP option (RB3) uses
' CHIPTable and is sent to the *CHIP variants at the top of each step. FillPay and CellShow place
' an editor over a cell, PlayWrite stores the edit, and CheckPer and CheckPlay then mark the
' selected option's ForeColor DarkRed on error, which simulation reads to refuse a bad table.
' SimPO and labAllRange_Click overwrite grid cells with money amounts until LoadTable repaints the
' percentages, and shared fields such as MyX, MyY, OFS, Mrow, mCol and DumDbl carry state between
' these methods.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the cell editor over PY(XX, YY); CellShow fills it from the table in use.
    ''' </summary>
    Private Sub FillPay(ByVal XX As Short, ByVal YY As Short)
        txtGridPay.Left = PY(XX, YY).Left + 1
        txtGridPay.Top = PY(XX, YY).Top + 2
        ' The Tag packs both indexes as two-digit fields, e.g. XX=3 and YY=5 give "0305";
        ' PlayWrite, PlayWriteCHIP and the option handler decode it with Substring(0,2) and
        ' Substring(2,2), so indexes must stay below 100.
        txtGridPay.Tag = Format(XX, "00") + Format(YY, "00")
        MyX = XX : MyY = YY
        CellShow()
    End Sub

    ''' <summary>
    ''' Fills the editor from the cell at MyX, MyY, so FillPay must set those first; a value of zero
    ''' or less shows as an empty box.
    ''' </summary>
    Private Sub CellShow()
        On Error GoTo ErrHandler

        If RB3.Checked Then
            CellShowCHIP()
            Exit Sub
        End If

        ' Single elimination rows sit OFS=10 rows lower in SDblTable, so grid row 3 reads
        ' SDblTable(13, y) when RB1 is checked.
        If SDblTable(MyX + OFS, MyY) > 0 Then
            txtGridPay.Text = VB.Format(SDblTable(MyX + OFS, MyY), "#0.0")
        Else
            txtGridPay.Text = ""
        End If

        txtGridPay.Visible = True
        txtGridPay.Focus()
        ' Selects the whole text so that typing replaces the old value.
        SendKeys.Send("{home}+{end}")

        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "CellShow")
        ' Errors are reported through ErrorNotice and execution carries on at the next statement.
        Resume Next
    End Sub
    ''' <summary>
    ''' Stores the editor text into CHIPTable at the indexes decoded from the editor's Tag, so the
    ''' cell written is the one the editor was opened on.
    ''' </summary>
    Private Sub PlayWriteCHIP()
        On Error GoTo ErrHandler


        If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString()
            MyX = Val(gridXY.Substring(0, 2))
            MyY = Val(gridXY.Substring(2, 2))

            ' Whole values above 64 are clamped to 64 in the box before storing, matching the
            ' maximum LoadCommon gives ND1 for CHIP; e.g. 70.6 has Fix 70, so 64 is stored.
            If Fix(Pool.FixC((txtGridPay.Text))) > 64 Then
                txtGridPay.Text = "64"
            End If

            ' Only the whole part is kept, so 12.7 is stored as 12.
            CHIPTable(MyX, MyY) = Fix(Pool.FixC((txtGridPay.Text)))

            If Pool.FixC((txtGridPay.Text)) > 0 Then
                ' Index 1 is the player-cap row; its grid cell gets the same "<= n" label that
                ' LoadTable draws, while percentage rows are not relabelled here.
                If Val(txtGridPay.Tag.ToString().Substring(0, 2)) = 1 Then 'Added 2018.3
                    PY(MyX, MyY).Text = "<= " & VB.Format(CHIPTable(MyX, MyY), "#0")
                End If
            End If
            ' Cap order is checked again after every write.
            CheckPlay()
        Else
            ' With the editor hidden there is nothing to commit, so it is shown and focused
            ' instead.
            txtGridPay.Visible = True
            txtGridPay.Focus()
        End If
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "PlayWrite")
        Resume Next
    End Sub
    ''' <summary>
    ''' Same commit as PlayWriteCHIP for the single and double tables, with a cap of 128 and the OFS
    ''' row shift.
    ''' </summary>
    Private Sub PlayWrite()
        On Error GoTo ErrHandler

        If RB3.Checked Then
            PlayWriteCHIP()
            Exit Sub
        End If
        If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString()
            MyX = Val(gridXY.Substring(0, 2))
            MyY = Val(gridXY.Substring(2, 2))

            ' E.g. "150" has Fix 150 > 128, so the box becomes "128" and 128 is stored at
            ' SDblTable(MyX+OFS, MyY).
            If Fix(Pool.FixC((txtGridPay.Text))) > 128 Then
                txtGridPay.Text = "128"
            End If

            SDblTable(MyX + OFS, MyY) = Fix(Pool.FixC((txtGridPay.Text)))
            If Pool.FixC((txtGridPay.Text)) > 0 Then
                If Val(txtGridPay.Tag.ToString().Substring(0, 2)) = 1 Then 'Added 2018.3
                    PY(MyX, MyY).Text = "<= " & VB.Format(SDblTable(MyX + OFS, MyY), "#0")
                End If
            End If
            CheckPlay()
        Else
            txtGridPay.Visible = True
            txtGridPay.Focus()
        End If
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "PlayWrite")
        Resume Next
    End Sub
    Private Sub ND1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ND1.ValueChanged
        ' LoadingSet and SkipCode suppress the recalculation while code itself sets ND1, as
        ' LoadCommon does.
        If LoadingSet Or SkipCode Then Exit Sub
        SimPO()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Picks the first column from 2 to 8 whose row-1 cap is at least the player count, so caps
    ''' must rise left to right; e.g. caps 8, 16, 32 with 20 players select the 32 column.
    ''' </summary>
    Private Sub SimPOCHIP()


        On Error GoTo ErrHandler
        Dim FixedDbl As Double
        Dim y As Short
        Dim x As Short

        FixedDbl = Pool.FixC((txtAD.Text))

        For y = 2 To 8
            If ND1.Value <= CHIPTable(1, y) Then
                SX = y
                GoTo DoTable
            End If
        Next
        ' No column covers the count, for example when every cap is below ND1 or zero, so nothing
        ' is simulated.
        RCE = MsgBox("Could not match a player range from the current payout table.  Please make correction to the table.", MsgBoxStyle.OkOnly, GameName)
        Exit Sub
DoTable:
        ' Only the matched column SX is written, because the inner test requires x = SX; the purse
        ' is the same on every pass.
        For x = 2 To mCol
            Tfee = CDbl(ND1.Value) * Pool.FixC((txtSP.Text))
            ' Purse is players times fee, keeping the whole part of SprizeAll percent, plus the
            ' added amount; e.g. 20 players at 10 with SprizeAll 80 and 50 added give Fix(160) +
            ' 50 = 210.
            Tfee = Fix(Tfee * (SprizeAll / 100)) + FixedDbl
            For y = 2 To Mrow
                If CHIPTable(y, SX) > 0 And x = SX Then
                    ' Each place with a positive percentage gets purse × percent / 100, rounded to
                    ' a whole number and passed through RoundIntToNearest5; with a 210 purse, a
                    ' 30% place starts from 63.
                    PY(y, SX).Text = VB.Format(RoundIntToNearest5(System.Math.Round(Tfee * (CHIPTable(y, SX) / 100), 0)), "####0.00")
                End If
            Next
        Next

        lblEx.Text = "players X " & CStr(txtSP.Text) & " fee, with " & VB.Format(SprizeAll, "##0.00") & "% to purse" & ", + " & Trim(VB.Format(FixedDbl, "####0.00")) & " added."
        lblEx.Refresh()
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "SimPO")
        Resume Next
    End Sub
    Private Sub SimPO()
        ' The dispatch comes before On Error, so the handler below covers only the SDblTable path.
        If RB3.Checked Then 'crazy pool with CHIP
            SimPOCHIP()
            Exit Sub
        End If

        On Error GoTo ErrHandler
        Dim FixedDbl As Double
        Dim y As Short
        Dim x As Short

        FixedDbl = Pool.FixC((txtAD.Text))

        For y = 2 To 8
            ' The cap row of the active table is 1 + OFS, i.e. row 11 for single elimination and
            ' row 1 for double.
            If ND1.Value <= SDblTable(1 + OFS, y) Then
                SX = y
                GoTo DoTable
            End If
        Next
        RCE = MsgBox("Could not match a player range with the Hall standard payout table.  Please make correction to the table.", MsgBoxStyle.OkOnly, GameName)
        Exit Sub
DoTable:
        For x = 2 To mCol
            Tfee = CDbl(ND1.Value) * Pool.FixC((txtSP.Text))
            Tfee = Fix(Tfee * (SprizeAll / 100)) + FixedDbl
            For y = 2 To Mrow
                If SDblTable(y + OFS, SX) > 0 And x = SX Then
                    PY(y, SX).Text = VB.Format(RoundIntToNearest5(System.Math.Round(Tfee * (SDblTable(y + OFS, SX) / 100), 0)), "####0.00")
                End If
            Next
        Next

        lblEx.Text = "players X " & CStr(txtSP.Text) & " fee, with " & VB.Format(SprizeAll, "##0.00") & "% to purse" & ", + " & Trim(VB.Format(FixedDbl, "####0.00")) & " added."
        lblEx.Refresh()
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "SimPO")
        Resume Next
    End Sub

    Private Sub txtSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSP.Click
        ' Clicking or entering these boxes selects their whole text, as CellShow does for the grid
        ' editor.
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAD.Click
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtAD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAD.Enter
        SendKeys.Send("{home}+{end}")
    End Sub
    ''' <summary>
    ''' Fills every column at once, treating each column's cap as the number of players; e.g. cap
    ''' 16, fee 5, SprizeAll 100 and nothing added give a purse of 80, so a 50% place starts from 40
    ''' before RoundIntToNearest5.
    ''' </summary>
    Private Sub labAllRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labAllRange.Click
        On Error GoTo ErrHandler
        Dim FixedDbl As Double
        Dim Purse As Double
        Dim x As Short 'column
        Dim y As Short 'row


        FixedDbl = Pool.FixC((txtAD.Text))

        If RB3.Checked Then 'CHIP
            For x = 2 To mCol
                Purse = CHIPTable(1, x) * Pool.FixC((txtSP.Text))
                Purse = Fix(Purse * (SprizeAll / 100)) + FixedDbl
                For y = 2 To Mrow
                    ' Cells with zero percentages keep whatever LoadTable drew.
                    If CHIPTable(y, x) > 0 Then
                        PY(y, x).Text = VB.Format(RoundIntToNearest5(System.Math.Round(Purse * (CHIPTable(y, x) / 100), 0)), "####0.00")
                    End If
                Next
            Next
        Else
            For x = 2 To mCol
                Purse = SDblTable(1 + OFS, x) * Pool.FixC((txtSP.Text))
                Purse = Fix(Purse * (SprizeAll / 100)) + FixedDbl
                For y = 2 To Mrow
                    If SDblTable(y + OFS, x) > 0 Then
                        PY(y, x).Text = VB.Format(RoundIntToNearest5(System.Math.Round(Purse * (SDblTable(y + OFS, x) / 100), 0)), "####0.00")
                    End If
                Next
            Next
        End If

        lblEx.Text = "Showing all range payouts based on " & VB.Format(Pool.FixC((txtSP.Text)), "###0.00") & " entry fee."

        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "command2CHall")
        Resume Next
    End Sub

    Private Sub labSimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labSimulate.Click
        ' DarkRed ForeColor on the checked option is the error flag set by CheckPer and CheckPlay,
        ' and simulation is refused while it is set.
        If Not fraSim.Visible Then
            If RB1.Checked And RB1.ForeColor = Color.DarkRed Then
                picGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
                RC = MsgBox("There are errors in your single elimination, cannot simulate payout.", MsgBoxStyle.OkCancel, GameName)
                Exit Sub
            End If

            If RB2.Checked And RB2.ForeColor = Color.DarkRed Then
                picGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
                RC = MsgBox("There are errors in your double elimination, cannot simulate payout.", MsgBoxStyle.OkCancel, GameName)
                Exit Sub
            End If
            If RB3.Checked And RB3.ForeColor = Color.DarkRed Then
                picGuard.Focus()
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
                RC = MsgBox("There are errors in your CHIP table, cannot simulate payout.", MsgBoxStyle.OkCancel, GameName)
                Exit Sub
            End If

            labSimulate.ForeColor = Color.Yellow
            labSimulate.Text = "Return to table"
            fraSim.Visible = True
            ' Reset is disabled for as long as the simulation panel is open.
            LabResetDefault.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            SimPO()
        Else
            fraSim.Visible = False
            System.Windows.Forms.Application.DoEvents()
            LabResetDefault.Enabled = True
            labSimulate.ForeColor = Color.WhiteSmoke
            labSimulate.Text = "Simulate Payouts"
            ' SimPO has replaced grid cells with money amounts, so LoadCommon and LoadTable
            ' rebuild the percentage view; LoadCommon also puts ND1 back to 32.
            LoadCommon()
            LoadTable()
        End If
    End Sub
    ''' <summary>
    ''' Repaints the whole grid from the active table: place labels, caps, percentages, greyed
    ''' unused cells, then validation; LoadCommon must run first because it sets Mrow and mCol.
    ''' </summary>
    Private Sub LoadTable()
        On Error GoTo ErrHandler
        Dim x As Short
        Dim y As Short


        For x = 1 To 9
            For y = 1 To 8
                PY(x, y).Text = ""
            Next
        Next
        ' Labels follow how many players share each place, which is the weighting CheckPer applies
        ' to the totals.
        If RB1.Checked Then
            PY(2, 1).Text = "1st"
            PY(3, 1).Text = "2nd"
            PY(4, 1).Text = "3rd-4th"
            PY(5, 1).Text = "5th-8th"
            PY(6, 1).Text = "9th-16th"
        ElseIf RB2.Checked Then
            For x = 1 To 9
                For y = 1 To 8
                    PY(x, y).BackColor = System.Drawing.Color.White
                Next
            Next
            PY(2, 1).Text = "1st"
            PY(3, 1).Text = "2nd"
            PY(4, 1).Text = "3rd"
            PY(5, 1).Text = "4th"
            PY(6, 1).Text = "5th-6th"
            PY(7, 1).Text = "7th-8th"
            PY(8, 1).Text = "9th-12th"
            PY(9, 1).Text = "13-16th"
        ElseIf RB3.Checked Then
            For x = 1 To 9
                For y = 1 To 8
                    PY(x, y).BackColor = System.Drawing.Color.White
                Next
            Next
            PY(2, 1).Text = "1st"
            PY(3, 1).Text = "2nd"
            PY(4, 1).Text = "3rd"
            PY(5, 1).Text = "4th"
            PY(6, 1).Text = "5th"
            PY(7, 1).Text = "6th"
            PY(8, 1).Text = "7th"
            PY(9, 1).Text = "8th"
        End If

        If RB1.Checked Or RB2.Checked Then
            For y = 2 To mCol
                If SDblTable(1 + OFS, y) > 0 Then
                    PY(1, y).Text = "<= " & VB.Format(SDblTable(1 + OFS, y), "#0")
                End If
            Next
            For x = 2 To Mrow
                For y = 2 To 8
                    If SDblTable(x + OFS, y) > 0 Then
                        PY(x, y).Text = VB.Format(SDblTable(x + OFS, y), "#0.0") & "%"
                    Else
                        PY(x, y).Text = ""
                    End If
                Next
            Next
        ElseIf RB3.Checked Then
            For y = 2 To mCol
                If CHIPTable(1, y) > 0 Then
                    PY(1, y).Text = "<= " & VB.Format(CHIPTable(1, y), "#0")
                End If
            Next
            For x = 2 To Mrow
                For y = 2 To 8
                    If CHIPTable(x, y) > 0 Then
                        PY(x, y).Text = VB.Format(CHIPTable(x, y), "#0.0") & "%"
                    Else
                        PY(x, y).Text = ""
                    End If
                Next
            Next
        End If


        ' Rows beyond Mrow are greyed and blanked: rows 7 to 9 for single elimination, none for
        ' the nine-row layouts.
        For x = (Mrow + 1) To 9
            For y = 1 To 8
                PY(x, y).BackColor = System.Drawing.Color.DarkGray
                PY(x, y).Text = ""
            Next
        Next
        ' Single elimination also greys columns 7 and 8, leaving player ranges in columns 2 to 6,
        ' the same range CheckPlay compares when OFS is 10.
        If Mrow = 6 Then
            For x = 1 To 9
                For y = 7 To 8
                    PY(x, y).BackColor = System.Drawing.Color.DarkGray
                    PY(x, y).Text = ""
                Next
            Next
        End If


        ' With Sing False the 1 is ignored and every column from 2 to mCol is checked.
        CheckPer(1, False) 'check all percentages
        CheckPlay()


        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "LoadTable")
        Resume Next
    End Sub
    ''' <summary>
    ''' Checks column WhoCol alone when Sing is True, or columns 2 to mCol when it is False, in
    ''' which case WhoCol is overwritten with mCol through ByRef; results go to row 10 and to RB3's
    ''' ForeColor.
    ''' </summary>
    Private Sub CheckPerCHIP(ByRef WhoCol As Short, Optional ByRef Sing As Boolean = True)
        On Error GoTo ErrHandler

        Dim x As Short 'column
        Dim y As Short 'row
        Dim z As Short
        Dim FirstCol As Short
        Dim ERRB As Boolean

        ERRB = False

        If Not Sing Then
            FirstCol = 2
            WhoCol = mCol
        Else
            FirstCol = WhoCol
        End If

        For x = FirstCol To WhoCol
            ' DumDbl is a shared field reused here as the running column total.
            DumDbl = 0
            For y = 2 To Mrow
                ' Once a place is empty no later place may be positive; e.g. 50, 0, 20 shows
                ' "Space" and the column's total is skipped.
                If CHIPTable(y, x) <= 0 Then
                    For z = y + 1 To Mrow
                        If CHIPTable(z, x) > 0 Then
                            PY(10, x).Text = "Space"
                            PY(10, x).BackColor = System.Drawing.Color.Red
                            RB3.ForeColor = Color.DarkRed
                            ERRB = True
                            ' ErrOut sits just before Next, so the jump moves straight on to the
                            ' next column.
                            GoTo ErrOut
                        End If
                    Next
                End If
                DumDbl = DumDbl + CHIPTable(y, x)
            Next


            ' A column must total exactly 100, or 0 when unused; e.g. 60 + 30 = 90 turns the total
            ' cell red.
            If DumDbl <> 100 And DumDbl <> 0 Then
                ERRB = True
                PY(10, x).BackColor = System.Drawing.Color.Red
            Else
                PY(10, x).BackColor = System.Drawing.Color.DarkGreen
            End If
            If DumDbl > 0 Then
                PY(10, x).Text = VB.Format(DumDbl, "#0.0") & "%"
            Else
                PY(10, x).Text = "N/A"
            End If
ErrOut:
        Next


        ' Or does not short-circuit, so CheckPlay runs even when ERRB is already True, keeping the
        ' cap-order message in PY(1,1) current.
        If ERRB Or CheckPlay() = False Then
            RB3.ForeColor = Color.DarkRed
        Else
            RB3.ForeColor = Color.Black
        End If
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "CheckPer")
        Resume Next
    End Sub
    ''' <summary>
    ''' Same checks as CheckPerCHIP on SDblTable rows shifted by OFS, but each percentage is
    ''' multiplied by the number of players sharing that place, so the total is the share of the
    ''' purse actually paid.
    ''' </summary>
    Private Sub CheckPer(ByRef WhoCol As Short, Optional ByRef Sing As Boolean = True)
        If RB3.Checked Then
            CheckPerCHIP(WhoCol, Sing)
        Else
            On Error GoTo ErrHandler

            Dim x As Short 'column
            Dim y As Short 'row
            Dim z As Short
            Dim FirstCol As Short
            Dim ERRB As Boolean

            ERRB = False

            If Not Sing Then
                FirstCol = 2
                WhoCol = mCol
            Else
                FirstCol = WhoCol
            End If

            For x = FirstCol To WhoCol
                DumDbl = 0
                For y = 2 To Mrow
                    If SDblTable(y + OFS, x) <= 0 Then
                        For z = y + 1 To Mrow
                            If SDblTable(z + OFS, x) > 0 Then
                                PY(10, x).Text = "Space"
                                PY(10, x).BackColor = System.Drawing.Color.Red
                                If RB1.Checked Then
                                    RB1.ForeColor = Color.DarkRed
                                Else
                                    RB2.ForeColor = Color.DarkRed
                                End If
                                ERRB = True
                                GoTo ErrOut
                            End If
                        Next
                    End If

                    If RB1.Checked Then
                        ' Single: 1st and 2nd count once, 3rd-4th twice, 5th-8th four times,
                        ' 9th-16th eight times; e.g. 50, 30, 10 total 50 + 30 + 10×2 = 100.
                        If y < 4 Then
                            DumDbl = DumDbl + SDblTable(y + OFS, x)
                        ElseIf y = 4 Then
                            DumDbl = DumDbl + (SDblTable(y + OFS, x) * 2)
                        ElseIf y = 5 Then
                            DumDbl = DumDbl + (SDblTable(y + OFS, x) * 4)
                        ElseIf y = 6 Then
                            DumDbl = DumDbl + (SDblTable(y + OFS, x) * 8)
                        End If
                    Else
                        ' Double: 1st to 4th count once, 5th-6th and 7th-8th twice, 9th-12th and
                        ' 13-16th four times; e.g. 40, 25, 15, 10, 5 total 90 + 5×2 = 100.
                        If y < 6 Then
                            DumDbl = DumDbl + SDblTable(y + OFS, x)
                        ElseIf y = 6 Or y = 7 Then
                            DumDbl = DumDbl + (SDblTable(y + OFS, x) * 2)
                        ElseIf y = 8 Or y = 9 Then
                            DumDbl = DumDbl + (SDblTable(y + OFS, x) * 4)
                        End If
                    End If
                Next

                If DumDbl <> 100 And DumDbl <> 0 Then
                    ERRB = True
                    PY(10, x).BackColor = System.Drawing.Color.Red
                Else
                    PY(10, x).BackColor = System.Drawing.Color.DarkGreen
                End If
                If DumDbl > 0 Then
                    PY(10, x).Text = VB.Format(DumDbl, "#0.0") & "%"
                Else
                    PY(10, x).Text = "N/A"
                End If
ErrOut:
            Next


            ' The error flag goes to whichever of RB1 or RB2 is checked.
            If ERRB Or CheckPlay() = False Then
                If RB1.Checked Then
                    RB1.ForeColor = Color.DarkRed
                Else
                    RB2.ForeColor = Color.DarkRed
                End If
            Else
                If RB1.Checked Then
                    RB1.ForeColor = Color.Black
                Else
                    RB2.ForeColor = Color.Black
                End If
            End If
            Exit Sub
ErrHandler:
            ErrorNotice(Err.Number, "CheckPer")
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' Requires row-1 caps not to decrease from column 2 through mCol-2, pairs 2-3 up to 5-6 when
    ''' mCol is 8, because SimPOCHIP takes the first column whose cap covers the count.
    ''' </summary>
    Private Function CheckPlayCHIP() As Boolean

        Dim x As Short 'column
        Dim y As Short 'row


        For x = 2 To mCol - 3
            If CHIPTable(1, x) > CHIPTable(1, x + 1) Then
                PY(1, 1).Text = "Error >"
                RB3.ForeColor = Color.DarkRed
                CheckPlayCHIP = False
                Exit Function
            End If
        Next
        ' Returns True once caps are ordered, yet clears RB3's flag only when no row-10 total cell
        ' is red, so a bad total set by CheckPerCHIP stays flagged.
        PY(1, 1).Text = ""
        CheckPlayCHIP = True
        For y = 2 To 8
            If PY(10, y).BackColor = System.Drawing.Color.Red Then
                Exit Function
            End If
        Next
        RB3.ForeColor = Color.Black
    End Function
    Private Function CheckPlay() As Boolean

        If RB3.Checked Then
            CheckPlay = CheckPlayCHIP()
        Else
            Dim x As Short 'column
            Dim y As Short

            ' y first serves as an offset so that single elimination compares only its five open
            ' columns; with mCol 8, x runs 2 to 5 for single and 2 to 7 for double.
            If OFS = 10 Then
                y = 2
            Else
                y = 0
            End If

            For x = 2 To mCol - 1 - y
                If SDblTable(1 + OFS, x) > SDblTable(1 + OFS, x + 1) Then
                    PY(1, 1).Text = "Error >"
                    If RB1.Checked Then
                        RB1.ForeColor = Color.DarkRed
                    Else
                        RB2.ForeColor = Color.DarkRed
                    End If
                    CheckPlay = False
                    Exit Function
                End If
            Next
            PY(1, 1).Text = ""
            CheckPlay = True
            ' y is reused as a column index to look for any red total cell before clearing the
            ' flag.
            For y = 2 To 8
                If PY(10, y).BackColor = System.Drawing.Color.Red Then
                    Exit Function
                End If
            Next
            If RB1.Checked Then
                RB1.ForeColor = Color.Black
            Else
                RB2.ForeColor = Color.Black
            End If
        End If
    End Function
    ''' <summary>
    ''' Sets layout sizes for the selected option and resets the player count to 32.
    ''' </summary>
    Private Sub LoadCommon()
        On Error GoTo ErrHandler
        mCol = 8
        ' SkipCode is raised around the ND1 changes so ND1_ValueChanged does not run SimPO
        ' mid-setup.
        SkipCode = True
        If RB1.Checked Then
            ND1.Value = 32
            ' These maximums match the clamps in PlayWrite (128) and PlayWriteCHIP (64).
            ND1.Maximum = 128
            ' Mrow 6 gives five place rows for single elimination; 9 gives eight for double and
            ' CHIP.
            Mrow = 6
        ElseIf RB2.Checked Then
            ND1.Value = 32
            ND1.Maximum = 128
            Mrow = 9
        ElseIf RB3.Checked Then
            ND1.Value = 32
            ND1.Maximum = 64
            Mrow = 9
        End If
        SkipCode = False
        Exit Sub
ErrHandler:
        ErrorNotice(Err.Number, "LoadCommon")
        Resume Next
    End Sub


    Private Sub txtgridPay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGridPay.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Maps the typed decimal key to the separator in use: with Comma True a '.' (46) becomes
        ' ',' (44), otherwise ',' becomes '.'.
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If

        ' Accepts digits, both separators, Backspace (8), Enter (13) and Esc (27); any other key
        ' shows a message and is cancelled through Chr(0) and Handled.
        If Not (KeyAscii > 47 And KeyAscii < 58) And KeyAscii <> 46 And KeyAscii <> 44 And KeyAscii <> 8 And KeyAscii <> 13 And KeyAscii <> 27 Then
            RC = MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        ElseIf Not (KeyAscii = 13 Or KeyAscii = 27) Then
            cmdApply.Enabled = True
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub optSinDblD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.CheckedChanged, RB1.CheckedChanged, RB3.CheckedChanged
        ' On a change of table type, the simulation panel is closed, any open edit is committed,
        ' OFS is switched and the grid is rebuilt; nothing happens while LoadHall is set.
        If LoadHall Then Exit Sub

        If fraSim.Visible Then
            fraSim.Visible = False
            labSimulate.ForeColor = Color.WhiteSmoke
            labSimulate.Text = "Simulate Payouts"
            LabResetDefault.Enabled = True
        End If

        ' The pending edit is written before OFS changes, so PlayWrite stores with the OFS that
        ' was in effect; the cap row (MyX 1) goes through PlayWrite and other rows through
        ' CellWrite.
        If txtGridPay.Visible Then
            gridXY = txtGridPay.Tag.ToString()
            MyX = Val(gridXY.Substring(0, 2))
            MyY = Val(gridXY.Substring(2, 2))

            If txtGridPay.Visible And MyX = 1 Then
                PlayWrite()
                txtGridPay.Visible = False
            End If
            If txtGridPay.Visible And MyX > 1 Then
                CellWrite()
                txtGridPay.Visible = False
            End If
        End If

        ' Single elimination reads SDblTable from row 11 on; double reads from row 1.
        If RB1.Checked Then
            OFS = 10
        Else
            OFS = 0
        End If
        LoadCommon()
        LoadTable()
    End Sub
End Class
