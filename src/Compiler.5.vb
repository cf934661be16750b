' Lists the final placings of the tourney picked in grid1, edits the per-place point tables for
' singles and doubles, and exports grid contents through a shared column map. Grid2Load calls
' GetAllData, then for each place scans every player and writes one fixed-width row per match.
' Grid2_Click and lblHtml2_Click read fields back from those rows by character offset, and choose
' between two row layouts by whether lblHead1 begins with "Point". The txtPZ0-txtPZ13 boxes share
' handlers that filter keys, move focus on Enter or Escape, and on leave copy every box into
' MyHall.HSP or MyHall.HDP as RBsingle selects. Each export fills MainHead, ColHead and ColParse
' (plus ColStatic for one layout) before calling DataOut, so these shared values must be set
' first.
Partial Public Class compiler
    Inherits System.Windows.Forms.Form

    Private Sub Grid2Load()

        Dim ThePos As String
        Dim MyPrize As Double
        Dim MyLevel As Double
        Dim J As Integer
        Dim [MyBase] As Double

        ' The sort-by-point and sort-by-prize choice and its label are hidden while Grid2 lists
        ' players in place order.
        Label3.Visible = False
        RBbyPoint.Visible = False
        RBbyPrize.Visible = False

        Grid2.Items.Clear()
        'Reload players to Grid2

        GetAllData()


        Dim pos_Idx As Integer = 1
        Dim idx As Integer = 1

        ' Tsingle = 1 lists singles places 1 to 8; any other value lists doubles places 1 to 13.
        For pos_Idx = idx To IIf(Tourd.Tsingle = 1, 8, 13)
            ' IIf evaluates both arguments, so DS and DR are both indexed by pos_Idx for every
            ' place, and DS must therefore accept indexes up to 13.
            ThePos = IIf(Tourd.Tsingle = 1, DS(pos_Idx), DR(pos_Idx))
            If Tourd.Tsingle = 1 Then
                ' Some places share a prize slot. Singles place 4 reads PrizeD(5), and doubles
                ' place 6 reads PrizeD(7). For example, doubles place 6 with PrizeD(7) = 40 gives
                ' MyPrize = 40, while doubles place 7 gives 0.
                Select Case pos_Idx 'cover the same prize values
                    Case 1, 2, 3
                        MyPrize = PrizeD(pos_Idx)
                    Case 4
                        MyPrize = PrizeD(5)
                    Case Else
                        MyPrize = 0.0
                End Select
            Else
                Select Case pos_Idx 'cover the same prize values
                    Case 1, 2, 3, 4, 5
                        MyPrize = PrizeD(pos_Idx)
                    Case 6
                        MyPrize = PrizeD(7)
                    Case Else
                        MyPrize = 0.0
                End Select
            End If


            ' The Money column shows this GetPrize value for the place, not MyPrize.
            ThePrize = GetPrize(CShort(pos_Idx))
            [MyBase] = 0.0
            MyLevel = 0.0


            ' Every player is checked against every place. A place that no player holds adds no
            ' row, and two players on one place add two rows.
            For J = 1 To HowMany
                If Tourd.Tcompiled(J) = pos_Idx Then
                    If Tourd.TCalcAmount(J) > 0.0 Then
                        ' Fix truncates toward zero. For example, MyPrize 25.5 gives 25.5 / 2 =
                        ' 12.75, so MyBase is 12. This branch is reached only when TCalcAmount(J)
                        ' is above zero.
                        If Tourd.TfreeBoolean(J) Then
                            [MyBase] = Fix(MyPrize / 2)
                            MyLevel = [MyBase]
                        Else
                            MyLevel = MyPrize
                            [MyBase] = 0.0
                        End If
                    End If

                    ' Points come from the hall table for the place, so every player on the same
                    ' place shows the same points.
                    CurPoint = CInt(IIf(Tourd.Tsingle = 1, MyHall.HSP(pos_Idx), MyHall.HDP(pos_Idx))) 'point
                    ' The row offsets are: place in 1-14, full name in 16-40, online mark in 41,
                    ' alias in 42-53, points digits in 64-69 (after the 9-character " Points: "),
                    ' and money in 78-86. Grid2_Click and lblHtml2_Click depend on these offsets.
                    ' PadRight does not cut longer text, so a full name over 25 characters shifts
                    ' every later field.
                    Grid2.Items.Add(ThePos.PadRight(14, " "c) & " " & Tourd.TPlayFullName(J).PadRight(25, " "c) & IIf(Tourd.IsSQLplayer(J), "*", " ") & Tourd.TPlayName(J).PadRight(12, " "c) & " " & " Points: " & Format(CurPoint, "000000") & " Money: " & Format(ThePrize, "0.00").PadLeft(9, " "c))

                End If
            Next J
        Next pos_Idx

        If Grid2.Items.Count > 0 Then
            ' The first 40 characters of the selected grid1 entry hold the tourney name. The
            ' trailing "Click" is the marker that lblHtml2_Click cuts MainHead at.
            lblHead1.Text = "Listing final results for Tourney: " & Trim(Mid(grid1.Items.Item(grid1.SelectedIndex), 1, 40)) & ". Click any player for results history."
        Else
            lblHead1.Text = ""

        End If

    End Sub

    Private Sub Grid2_Click(sender As Object, e As EventArgs) Handles Grid2.Click

        ' SelectedIndex is -1 when the click selected no row, and the Mid calls below would then
        ' have nothing to read.
        If Grid2.SelectedIndex = -1 Then Exit Sub 'in case of drag

        ' The alias starts at character 27 in the layout whose header begins with "Point", and at
        ' character 42 in the placings layout that Grid2Load writes.
        If Mid(lblHead1.Text, 1, 5) = "Point" Then
            History = Trim(Mid(Grid2.Items.Item(Grid2.SelectedIndex), 27, 12))
        Else
            History = Trim(Mid(Grid2.Items.Item(Grid2.SelectedIndex), 42, 12))
        End If

        ' The wait cursor covers the whole PlayHistory call and is restored only after it returns.
        Me.Cursor = Cursors.WaitCursor

        PlayHistory()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Help1_Click(sender As Object, e As EventArgs) Handles Help1.Click
        ' Pool.HelpMe reads the page name from the shared Topics value, so Topics must be set
        ' before the call.
        Topics = "compiler.html"
        Pool.HelpMe()
    End Sub

    Private Sub txtPZClick(sender As Object, e As EventArgs) Handles _
    txtPZ0.Click, txtPZ1.Click, txtPZ2.Click, txtPZ3.Click, txtPZ4.Click, _
    txtPZ5.Click, txtPZ6.Click, txtPZ7.Click, txtPZ8.Click, txtPZ9.Click, _
    txtPZ10.Click, txtPZ11.Click, txtPZ12.Click, txtPZ13.Click

        ' Home followed by Shift+End selects the whole text, so the next digit typed replaces the
        ' old value.
        SendKeys.Send("{home}+{end}")

    End Sub
    Private Sub txtPZEnter(sender As Object, e As EventArgs) Handles _
      txtPZ0.Enter, txtPZ1.Enter, txtPZ2.Enter, txtPZ3.Enter, txtPZ4.Enter, _
      txtPZ5.Enter, txtPZ6.Enter, txtPZ7.Enter, txtPZ8.Enter, txtPZ9.Enter, _
      txtPZ10.Enter, txtPZ11.Enter, txtPZ12.Enter, txtPZ13.Enter

        ' StatLoad suppresses the selection keystrokes while boxes are being filled and focused by
        ' code.
        If StatLoad Then Exit Sub

        SendKeys.Send("{home}+{end}")

    End Sub

    Private Sub RBsingle_CheckedChanged(sender As Object, e As EventArgs) Handles RBsingle.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked. This guard runs LoadPointLbl
        ' once per switch, from the newly checked button only.
        If RBsingle.Checked = False Then Exit Sub
        LoadPointLbl()
    End Sub

    Private Sub RBdouble_CheckedChanged(sender As Object, e As EventArgs) Handles RBdouble.CheckedChanged
        If RBdouble.Checked = False Then Exit Sub
        LoadPointLbl()
    End Sub

    Private Sub txtPZ_KeyPress(ByVal Sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles _
          txtPZ0.KeyPress, txtPZ1.KeyPress, txtPZ2.KeyPress, _
       txtPZ3.KeyPress, txtPZ4.KeyPress, txtPZ5.KeyPress, txtPZ6.KeyPress, _
         txtPZ7.KeyPress, txtPZ8.KeyPress, txtPZ9.KeyPress, txtPZ10.KeyPress, _
       txtPZ11.KeyPress, txtPZ12.KeyPress, txtPZ13.KeyPress

        Dim MyBox As TextBox = CType(Sender, TextBox)
        Dim AscVal As Short = Asc(eventArgs.KeyChar)

        ' Enter (13) or Escape (27) moves focus to the next visible box, or to picGuard when none
        ' follows. Either key then passes through unchanged.
        If AscVal = 13 Or AscVal = 27 Then
            Select Case MyBox.Name
                Case "txtPZ0"
                    If txtPZ1.Visible = True Then
                        txtPZ1.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ1"
                    If txtPZ2.Visible = True Then
                        txtPZ2.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ2"
                    If txtPZ3.Visible = True Then
                        txtPZ3.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ3"
                    If txtPZ4.Visible = True Then
                        txtPZ4.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ4"
                    If txtPZ5.Visible = True Then
                        txtPZ5.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ5"
                    If txtPZ6.Visible = True Then
                        txtPZ6.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ6"
                    If txtPZ7.Visible = True Then
                        txtPZ7.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ7"
                    If txtPZ8.Visible = True Then
                        txtPZ8.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ8"
                    If txtPZ9.Visible = True Then
                        txtPZ9.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ9"
                    If txtPZ10.Visible = True Then
                        txtPZ10.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ10"
                    If txtPZ11.Visible = True Then
                        txtPZ11.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ11"
                    If txtPZ12.Visible = True Then
                        txtPZ12.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case "txtPZ12"
                    If txtPZ12.Visible = True Then
                        txtPZ13.Focus()
                    Else
                        picGuard.Focus()
                    End If
                Case Else
                    picGuard.Focus()
            End Select
        ElseIf (AscVal < 48 Or AscVal > 57) And AscVal <> 44 And AscVal <> 8 Then
            RC = MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName)
            AscVal = 0
        End If
        eventArgs.KeyChar = Chr(AscVal)
        ' Marking the event handled stops the replaced character from reaching the box.
        If AscVal = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub txtPZ_Leave(ByVal Sender As Object, ByVal eventArgs As System.EventArgs) Handles _
txtPZ0.Leave, txtPZ1.Leave, txtPZ2.Leave, _
       txtPZ3.Leave, txtPZ4.Leave, txtPZ5.Leave, txtPZ6.Leave, _
       txtPZ7.Leave, txtPZ8.Leave, txtPZ9.Leave, txtPZ10.Leave, _
         txtPZ11.Leave, txtPZ12.Leave, txtPZ13.Leave

        Dim MyBox As TextBox = CType(Sender, TextBox)

        ' Val reads only up to the first character it cannot parse, and the comma is not its
        ' decimal separator, so "12,5" gives 12.
        If Val(MyBox.Text) > Short.MaxValue Then
            RC = MsgBox("Points cannot exceed " & Short.MaxValue & ".", MsgBoxStyle.OkOnly, GameName)
            MyBox.Text = "0"
        End If

        ' The value is stored padded to six digits. For example, "45" becomes "000045", and empty
        ' text becomes "000000".
        MyBox.Text = Format(Val(MyBox.Text), "000000")


        ' The whole singles or doubles table is rewritten from all boxes on every leave. Boxes 0-7
        ' are singles places 1-8, and boxes 0-13 are doubles places 1-14. A value above 32767
        ' is refused above before it reaches CShort.
        If RBsingle.Checked = True Then
            MyHall.HSP(1) = CShort(Val(txtPZ0.Text))
            MyHall.HSP(2) = CShort(Val(txtPZ1.Text))
            MyHall.HSP(3) = CShort(Val(txtPZ2.Text))
            MyHall.HSP(4) = CShort(Val(txtPZ3.Text))
            MyHall.HSP(5) = CShort(Val(txtPZ4.Text))
            MyHall.HSP(6) = CShort(Val(txtPZ5.Text))
            MyHall.HSP(7) = CShort(Val(txtPZ6.Text))
            MyHall.HSP(8) = CShort(Val(txtPZ7.Text))
        Else
            MyHall.HDP(1) = CShort(Val(txtPZ0.Text))
            MyHall.HDP(2) = CShort(Val(txtPZ1.Text))
            MyHall.HDP(3) = CShort(Val(txtPZ2.Text))
            MyHall.HDP(4) = CShort(Val(txtPZ3.Text))
            MyHall.HDP(5) = CShort(Val(txtPZ4.Text))
            MyHall.HDP(6) = CShort(Val(txtPZ5.Text))
            MyHall.HDP(7) = CShort(Val(txtPZ6.Text))
            MyHall.HDP(8) = CShort(Val(txtPZ7.Text))
            MyHall.HDP(9) = CShort(Val(txtPZ8.Text))
            MyHall.HDP(10) = CShort(Val(txtPZ9.Text))
            MyHall.HDP(11) = CShort(Val(txtPZ10.Text))
            MyHall.HDP(12) = CShort(Val(txtPZ11.Text))
            MyHall.HDP(13) = CShort(Val(txtPZ12.Text))
            MyHall.HDP(14) = CShort(Val(txtPZ13.Text))
        End If

    End Sub

    Private Sub lblHtml1_Click(sender As Object, e As EventArgs) Handles lblHtml1.Click

        'export header1, grid1 and grid2
        Dim J As Short
        Dim SW As Short
        Dim MyBox As ListBox
        'fill MainHead
        MainHead = Mid(lblHead0.Text, 1, InStr(lblHead0.Text, "Click") - 1)

        ' The header text decides the layout. "Listing all" means grid1 holds the tourney list;
        ' any other header means a single player's history.
        If Mid(lblHead0.Text, 1, 11) = "Listing all" Then


            ' ColHead(J) names column J, ColParse(J, 1) is its start character, and ColParse(J, 2)
            ' is its width. SW adds width plus gap, so Tourney starts at 1, Date at 42 and Status
            ' at 52.
            J = 0
            SW = 1

            J = J + 1
            ColHead(J) = "Tourney"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 40
            SW = SW + 40 + 1

            J = J + 1
            ColHead(J) = "Date"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 9
            SW = SW + 9 + 1

            J = J + 1
            ColHead(J) = "Status"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 9
            SW = SW + 9 + 1

            J = J + 1
            ' A start of 0 marks the end of the column list for DataOut.
            ColParse(J, 1) = 0

        Else
            J = 0
            SW = 1
            'Click for details
            J = J + 1
            ColHead(J) = "Player Name & Alias"
            ' A start of -1 marks a column that takes its value from ColStatic instead of from the
            ' row.
            ColParse(J, 1) = -1
            ' This reads Grid2.SelectedItem, so a Grid2 row must be selected. The name is taken
            ' from character 1 or 16, matching the two Grid2 layouts.
            ColStatic(1) = Trim(Mid(Grid2.SelectedItem.ToString, CInt(IIf(Mid(lblHead1.Text, 1, 5) = "Point", 1, 16)), 25)) & " / Alias: " & History.PadRight(12, " "c)

            J = J + 1
            ColHead(J) = "Tourney"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 40
            SW = SW + 40 + 1

            J = J + 1
            ColHead(J) = "Date"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 9
            SW = SW + 9 + 1

            J = J + 1
            ColHead(J) = "Rating"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 6
            SW = SW + 6 + 1

            J = J + 1
            ColHead(J) = "Position"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 14
            ' Wider gaps after Position and Prize give starts of 59 for Position, 75 for Prize and
            ' 88 for Points.
            SW = SW + 14 + 2

            J = J + 1
            ColHead(J) = "Prize"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 9
            SW = SW + 9 + 4

            J = J + 1
            ColHead(J) = "Points"
            ColParse(J, 1) = SW
            ColParse(J, 2) = 6
            SW = SW + 6 + 1

            J = J + 1
            ColParse(J, 1) = 0

        End If

        'now output to file
        MyBox = grid1
        ' Both layouts export grid1; only the column map and MainHead differ.
        DataOut(MyBox)

    End Sub

    Private Sub lblHtml2_Click(sender As Object, e As EventArgs) Handles lblHtml2.Click

        Dim MyBox As ListBox
        Dim SW As Short = 1
        Dim J As Short = 0

        ' In the "Point" layout, MainHead is the header text before the word "only".
        If Mid(lblHead1.Text, 1, 5) = "Point" Then
            'fill MainHead
            MainHead = Mid(lblHead1.Text, 1, InStr(lblHead1.Text, "only") - 1)
            J = 0
            SW = 1

            J = J + 1
            ColHead(J) = "Player Name"
            ColParse(J, 1) = 1
            ColParse(J, 2) = 25

            J = J + 1
            ColHead(J) = "Online"
            ColParse(J, 1) = 26
            ColParse(J, 2) = 1

            J = J + 1
            ColHead(J) = "Alias"
            ColParse(J, 1) = 27
            ColParse(J, 2) = 12

            J = J + 1
            ColHead(J) = "Points"
            ' Fixed starts follow that layout: name in 1-25, online in 26, alias in 27-38, points
            ' from 48 and money from 62.
            ColParse(J, 1) = 48
            ColParse(J, 2) = 6

            J = J + 1
            ColHead(J) = "Money"
            ColParse(J, 1) = 62
            ColParse(J, 2) = 9

            J = J + 1
            ColParse(J, 1) = 0

        Else
            'fill MainHead
            MainHead = Mid(lblHead1.Text, 1, Math.Max(InStr(lblHead1.Text, "Click") - 1, 0))
            ' These starts match the offsets of the rows Grid2Load writes. Math.Max above keeps
            ' the Mid length at 0 when the header has no "Click", for example when it is empty.
            J = 0
            SW = 1
            J = J + 1
            ColHead(J) = "Position"
            ColParse(J, 1) = 1
            ColParse(J, 2) = 14

            J = J + 1
            ColHead(J) = "Full Name"
            ColParse(J, 1) = 16
            ColParse(J, 2) = 25

            J = J + 1
            ColHead(J) = "Online"
            ColParse(J, 1) = 41
            ColParse(J, 2) = 1

            J = J + 1
            ColHead(J) = "Alias"
            ColParse(J, 1) = 42
            ColParse(J, 2) = 12

            J = J + 1
            ColHead(J) = "Points"
            ColParse(J, 1) = 64
            ColParse(J, 2) = 6

            J = J + 1
            ColHead(J) = "Money"
            ColParse(J, 1) = 78
            ColParse(J, 2) = 9

            J = J + 1
            ColParse(J, 1) = 0

        End If
        'now output to file
        MyBox = Grid2
        DataOut(MyBox)

    End Sub

    Private Sub RBbyPoint_CheckedChanged(sender As Object, e As EventArgs) Handles RBbyPoint.CheckedChanged

        If RBbyPoint.Checked = False Then Exit Sub
        ' The guard sorts once per switch, when this button becomes checked.
        SortMePoint()

    End Sub

    Private Sub RBbyPrize_CheckedChanged(sender As Object, e As EventArgs) Handles RBbyPrize.CheckedChanged

        If RBbyPrize.Checked = False Then Exit Sub
        ' As with the point sort, this runs only when the button becomes checked.
        SortMePrizes()

    End Sub

    Private Sub lblHtml3_Click(sender As Object, e As EventArgs) Handles lblHtml3.Click

        ' ExportData runs with no column map set here, unlike the two grid exports above.
        ExportData()

    End Sub

    Private Sub labStop_Click(sender As Object, e As EventArgs) Handles labStop.Click
        ' The handler only sets the shared CutItOut flag, and nothing in this class clears it.
        CutItOut = True
    End Sub

End Class
