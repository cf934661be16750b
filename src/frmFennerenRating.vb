' Shows and edits two chip distribution tables laid out as a 4-by-10 grid of labels. Row 2 holds
' chips per skill column, row 3 holds rating upper bounds, and row 4 holds chips per rating band.
' LoadPayout builds the labels. LoadTable fills them either from Newset.ShortVar slots 81–120 or
' from inherited event values in Tour.TRaceArr row 4, and parses them into TempTable, the working
' copy. Clicking a cell opens the txtGridPay overlay through FillPay, and CellWrite validates the
' typed value back into TempTable. CheckForChanges compares TempTable with ShortVar, marks
' differing cells and enables Save/Undo; Save writes TempTable back and persists it. Radio buttons
' choose the eliminated-player icon, stored in ShortVar(21).
Option Strict Off
Option Explicit On

Partial Public Class frmFennerenRating
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and column of the active cell, parsed from a four-digit "RRCC" tag; shared by the click,
    ''' key and write handlers, each of which re-parses the tag before using them.
    ''' </summary>
    Dim MyX As Short, MyY As Short
    ''' <summary>
    ''' Starts with no elements and is resized to (4,10) by LoadPayout; index 0 in either dimension
    ''' is never used.
    ''' </summary>
    Dim PY(,) As Label = New Label(-1, -1) {}
    ''' <summary>
    ''' gridXY holds the tag string most recently read from a label or the editor.
    ''' </summary>
    Dim gridXY As String, TempIn As String
    Dim DumDbl As Double
    Dim GridHeight, GridWidth As Short
    Dim CurCol, CurRow As Short

    ''' <summary>
    ''' Numeric working copy of the grid, indexed like PY. Cell (r,k) pairs with ShortVar(80 +
    ''' 10*(r-1) + k), so (3,4) pairs with slot 104.
    ''' </summary>
    Dim TempTable(4, 10) As Double

    Dim mCol As Short, Mrow As Short

    ''' <summary>
    ''' An open edit is committed first so it counts as a pending change. Save is enabled only while
    ''' TempTable differs from the stored values, and a MsgBox result of 7 (No) cancels the close.
    ''' </summary>
    Private Sub frmFennerenRating_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If txtGridPay.Visible Then
            CellWrite()
            txtGridPay.Visible = False
        End If
        System.Windows.Forms.Application.DoEvents()
        If cmdSaveChipChange.Enabled = True Then
            RC = CShort(MsgBox("You made some changes to the CHIP distribution table (shown in blue) which have not been saved.  Continue closing?", MsgBoxStyle.YesNo, GameName))
            If RC = 7 Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        DisposeLater(Me)
    End Sub

    Private Sub frmFennerenRating_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centers the form horizontally within PrimeWidth and places it one third of the way down
        ' PrimeHeight.
        Me.Left = CInt((PrimeWidth - Me.Width) / 2)
        Me.Top = CInt((PrimeHeight - Me.Height) / 3)
        Me.Icon = Pool.Icon
        Me.Text = MeText() + " / Elo-Rating Starter and Conversion table"

        ' Checking a radio here raises the shared CheckedChanged handler, so loading also rewrites
        ' ShortVar(21) and calls SaveNewSet. A stored value outside 0–3 leaves no radio checked.
        Select Case Newset.ShortVar(21)
            Case 0
                radE.Checked = True
            Case 1
                radF.Checked = True
            Case 2
                radS.Checked = True
            Case 3
                radW.Checked = True
        End Select

        If TodayNum < 8919 Then Label3.Visible = True

        If Pool.TourON = True And Tour.Tstatus > 0 Then
            labTellIfInprogress.Text = "CHIPS ARE DISTRIBUTED BASED ON THESE TABLES AT THE TIME AN EVENT IS STARTED.  ANY SUBSEQUENT CHANGES WILL NOT AFFECT TOURNAMENTS ALREADY IN PROGRESS."
            labTellIfInprogress.Visible = True
        End If

        If BATTLEready = False Then
            Me.Height = 455
        End If

        Dim MyTip As String = ""

        ' From the database form, the explanation is shown only when the displayed Elo text
        ' contains NewEloChar; in Insert mode and all other cases it is cleared.
        If FromDataB = True Then
            If SQLbase.btnUpdate.Text = "Insert" Then
                labERtext.Text = ""
            ElseIf InStr(SQLbase.labELO.Text, NewEloChar) <> 0 Then
                MyTip = "New entries are initialized at skill level 4 / 370 for men, or 3 / 280 for women.  You may adjust skills based on your personal knowledge of the player's ability as long as they haven't registered to any event yet."
                labERtext.Text = SQLbase.txtName.Text + "'s Elo-starter-Rating of " + SQLbase.labELO.Text + " has been estimated by Seldato based on his/her Skill-A value of " + SQLbase.cmbSkill.Text + "." + vbCrLf + vbCrLf + MyTip
            Else
                labERtext.Text = ""
            End If
        End If

        ' LoadPayout must run first because LoadTable writes into the PY labels it creates.
        LoadPayout()
        LoadTable()

    End Sub

    ''' <summary>
    ''' Labels are 60 px wide but placed 59 px apart, and 18 px high but 17 px apart, so
    ''' neighbouring borders overlap by one pixel. Rows 3–4 are pushed down a further 20 px to
    ''' separate the two tables. For example, PY(3,2) sits at Left 59, Top 2*17+20 = 54, with Tag
    ''' "0302".
    ''' </summary>
    Private Sub LoadPayout()
        Dim j, k, AddOn As Short
        ReDim Preserve PY(4, 10)
        AddOn = 0
        For j = 1 To 4
            If j = 3 Then AddOn = 20
            For k = 1 To 10
                PY(j, k) = New Label
                With PY(j, k)
                    .Name = "BetLbl"
                    .Parent = PicGrid
                    Select Case j
                        Case 1
                            .BackColor = Color.SeaGreen
                        Case 2
                            .BackColor = Color.DarkSeaGreen
                        Case 3
                            .BackColor = Color.DarkKhaki
                        Case 4
                            .BackColor = Color.Khaki
                    End Select
                    .Font = FontA8B
                    .ForeColor = Color.Black
                    .BorderStyle = BorderStyle.FixedSingle
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Left = (k - 1) * 59
                    .Top = (j - 1) * 17 + AddOn
                    .Visible = True
                    .Width = 60
                    .Height = 18
                    .Tag = Format(j, "00") + Format(k, "00")
                    .Visible = True
                End With
                AddHandler PY(j, k).Click, AddressOf PYD_Click
                PicGrid.Controls.Add(PY(j, k))
            Next k
        Next j

    End Sub

    ''' <summary>
    ''' Under PhilCHIP, inherited event values are used only when the event matches the checked
    ''' settings, TRaceArr(3,20) is nonzero and the event has not started. TRaceArr(4,21) = 2 takes
    ''' rows 1–2 from TRaceArr(4,1..20) and rows 3–4 from ShortVar; 3 does the reverse. A flag of 1
    ''' or less falls through to the defaults, and any other value skips filling.
    ''' </summary>
    Private Sub LoadTable()
        On Error GoTo ErrorHandler

        Dim j, k As Short

        If PhilCHIP Then
            Label1.Text = "Fargo Rating"
            labBCA.Text = "Skill-A/B (1-10)"
            lblGreenTele.Visible = False
            lblOranTele.Visible = False
            If Pool.TourON = True And Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) > 0 Then
                If Tour.TRaceArr(3, 20) = 0 Then GoTo LoadDefault
                If Tour.Tstatus > 0 Then GoTo LoadDefault
                If Tour.TRaceArr(4, 21) > 1 Then
                    Select Case Tour.TRaceArr(4, 21)
                        Case 2 'green- coming from hall default
                            lblGreenTele.Visible = True
                            labBCA.Text = "Skill-A/B (1-10) (Inherited)"
                            Label1.Text = "Fargo Rating (Hall Defaults)"
                            If Tour.Tstatus = 0 Then
                                cmdUndoChipChange.Text = "Reset to Hall defaults"
                                cmdUndoChipChange.Enabled = True
                            End If
                            For k = 1 To 10
                                PY(1, k).Text = CStr(Tour.TRaceArr(4, k))
                                PY(2, k).Text = CStr(Tour.TRaceArr(4, k + 10))
                                PY(3, k).Text = CStr(Newset.ShortVar(k + 100))
                                PY(4, k).Text = CStr(Newset.ShortVar(k + 110))
                            Next k
                            GoTo GoCONTINUE
                        Case 3 'Orange -coming from template
                            lblOranTele.Visible = True
                            Label1.Text = "Fargo Rating (Inherited)"
                            labBCA.Text = "Skill-A/B (1-10) (Hall Defaults)"
                            If Tour.Tstatus = 0 Then
                                cmdUndoChipChange.Text = "Reset to Hall defaults"
                                cmdUndoChipChange.Enabled = True
                            End If
                            For k = 1 To 10
                                PY(1, k).Text = CStr(Newset.ShortVar(k + 80))
                                PY(2, k).Text = CStr(Newset.ShortVar(k + 90))
                                PY(3, k).Text = CStr(Tour.TRaceArr(4, k))
                                PY(4, k).Text = CStr(Tour.TRaceArr(4, k + 10))
                            Next k
                            GoTo GoCONTINUE
                        Case Else
                            GoTo GoCONTINUE
                    End Select
                End If
            End If
        End If

        'Conditions above not met: load the shared defaults.


LoadDefault:
        ' Default path: all four rows come from ShortVar 81–120, ten per row, and Undo stays
        ' disabled until an edit is made.
        cmdUndoChipChange.Text = "Undo change"
        cmdUndoChipChange.Enabled = False
        For k = 1 To 10
            PY(1, k).Text = CStr(Newset.ShortVar(k + 80))
            PY(2, k).Text = CStr(Newset.ShortVar(k + 90))
            PY(3, k).Text = CStr(Newset.ShortVar(k + 100))
            PY(4, k).Text = CStr(Newset.ShortVar(k + 110))
        Next k


' At this point the labels hold bare numbers. They are parsed into TempTable and then redrawn with
' units, for example 1 becomes "1 chip", 3 becomes "3 chips", and a row 3 value of 500 becomes "<=
' 500". After this the label text can no longer be parsed, so TempTable is the source of values.
GoCONTINUE:
        For j = 1 To 4
            For k = 1 To 10
                TempTable(j, k) = CDbl(PY(j, k).Text)
                If j = 2 Or j = 4 Then
                    PY(j, k).Text = CStr(TempTable(j, k) & IIf(TempTable(j, k) > 1, " chips", " chip"))
                ElseIf j = 3 Then
                    PY(j, k).Text = "<= " & Format(TempTable(j, k), "#0")
                Else
                    PY(j, k).Text = Format(TempTable(j, k), "#0")
                End If
            Next k
        Next j

        Exit Sub

ErrorHandler:
        ' Resume Next continues after the failing statement; for instance, a non-numeric label
        ' leaves that TempTable cell unchanged.
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Any open editor is committed first. A tag of "0307" gives MyX 3 and MyY 7. Under PhilCHIP,
    ''' rows 2–4 are blocked while an inherited table is shown. Row 1 is never editable, and row 3
    ''' column 10 is a fixed top band.
    ''' </summary>
    Private Sub PYD_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If txtGridPay.Visible Then
            txtGridPay_Leave(sender, e)
        End If
        gridXY = CStr(CType(sender, System.Windows.Forms.Label).Tag)
        MyX = CShort(Val(Mid(gridXY, 1, 2)))
        If PhilCHIP Then
            If MyX > 1 And (lblGreenTele.Visible Or lblOranTele.Visible) Then TeleportWarning() : Exit Sub '***YOU CAN'T LEAVE THIS ROW
        End If
        MyY = CShort(Val(Mid(gridXY, 3, 2)))


        If MyX = 1 Then Exit Sub
        If MyX = 3 And MyY = 10 Then Exit Sub
        FillPay(MyX, MyY)

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Shows a transient message; Timer1_Tick hides it after one interval and stops the timer
    ''' again.
    ''' </summary>
    Private Sub Warner(ByVal MyText As String)
        labWarn.Text = MyText
        Timer1.Enabled = True
        labWarn.Visible = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        labWarn.Visible = False
    End Sub

    ''' <summary>
    ''' Rows 2 and 4 accept 1 to MaxChip, and row 3 accepts up to 999. A rejected value shows a
    ''' warning and the label is redrawn from the unchanged TempTable cell. Val("") is 0, so an
    ''' empty entry is rejected in rows 2/4 but stored as 0 in row 3. Row 3 column 10 ignores any
    ''' input.
    ''' </summary>
    Private Sub CellWrite()

        On Error GoTo ErrorHandler

        If txtGridPay.Visible = True Then
            gridXY = CStr(txtGridPay.Tag)
            MyX = CShort(Val(Mid(gridXY, 1, 2)))
            MyY = CShort(Val(Mid(gridXY, 3, 2)))

            Select Case MyX
                Case 2, 4
                    If Val(txtGridPay.Text) > MaxChip Then
                        Warner("A maximum of " & CStr(MaxChip) & " chips can be allocated, update cancelled.")
                    ElseIf Val(txtGridPay.Text) < 1 Then
                        Warner("A minimum of 1 chip must be allocated, update cancelled.")
                    Else
                        TempTable(MyX, MyY) = Val(txtGridPay.Text)
                    End If
                    PY(MyX, MyY).Text = CStr(TempTable(MyX, MyY) & IIf(TempTable(MyX, MyY) > 1, " chips", " chip"))
                Case 3
                    If MyY = 10 Then
                        '***permanently at <999
                    ElseIf Val(txtGridPay.Text) > 999 Then
                        Warner("Fargo rating can not exceed 999, update cancelled.")
                    Else
                        TempTable(MyX, MyY) = Val(txtGridPay.Text)
                    End If
                    PY(MyX, MyY).Text = "<=" & Format(TempTable(MyX, MyY), "#0")
            End Select
        Else
            txtGridPay.Visible = True
        End If

        ' Runs after every write so cell colours and the Save/Undo buttons track the working copy.
        CheckForChanges()

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Overlays the editor one or two pixels inside the target label and copies the cell's
    ''' coordinates into its Tag, which CellWrite later reads. A zero value opens as an empty box.
    ''' Home then Shift+End selects the whole text so typing replaces it.
    ''' </summary>
    Private Sub FillPay(ByVal XX As Short, ByVal YY As Short)

        txtGridPay.Left = PY(XX, YY).Left + 1
        txtGridPay.Top = PY(XX, YY).Top + 2
        txtGridPay.Text = CStr(IIf(TempTable(XX, YY) > 0, TempTable(XX, YY), ""))
        txtGridPay.Tag = Format(XX, "00") + Format(YY, "00")
        txtGridPay.Visible = True
        txtGridPay.Focus()
        SendKeys.Send("{home}+{end}")

    End Sub

    ''' <summary>
    ''' Enter and Escape both commit; Escape does not discard. Arrow keys commit, then move with
    ''' wraparound. Right from column 10 goes to 1, and Left from 1 goes to 10. Down cycles rows
    ''' 2→3→4→2; from row 4, MyX is set to 1, so FillPay gets row 2. Up from row 2 sets MyX to 5, so
    ''' FillPay gets row 4. Row 1 is never reached.
    ''' </summary>
    Private Sub txtGridPay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGridPay.KeyDown

        On Error GoTo ErrorHandler

        gridXY = CStr(txtGridPay.Tag)
        MyX = CShort(Val(Mid(gridXY, 1, 2)))
        MyY = CShort(Val(Mid(gridXY, 3, 2)))

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Escape
                CellWrite()
                txtGridPay.Visible = False
            Case System.Windows.Forms.Keys.Right
                CellWrite()
                If MyY = 10 Then MyY = 0
                FillPay(MyX, CShort(MyY + 1))
            Case System.Windows.Forms.Keys.Left
                CellWrite()
                If MyY = 1 Then MyY = 11
                FillPay(MyX, CShort(MyY - 1))
            Case System.Windows.Forms.Keys.Down
                CellWrite()
                If MyX = 4 Then MyX = 1
                FillPay(CShort(MyX + 1), MyY)
            Case System.Windows.Forms.Keys.Up
                CellWrite()
                If MyX = 2 Then MyX = 5
                FillPay(CShort(MyX - 1), MyY)
        End Select

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Row 3 must be non-decreasing across columns 1–9, and equal neighbours pass. For example,
    ''' 100, 200, 150 fails at k = 3. Column 10 is not compared.
    ''' </summary>
    Private Function ValidateCalc() As Boolean

        On Error GoTo ErrorHandler

        Dim k As Short

        For k = 2 To 9
            If TempTable(3, k) < TempTable(3, k - 1) Then
                ValidateCalc = False
                Exit Function
            End If
        Next k

        ValidateCalc = True

        Exit Function

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Function

    ''' <summary>
    ''' The Visible guard stops a second write after Enter or Escape has already committed and
    ''' hidden the editor.
    ''' </summary>
    Private Sub txtGridPay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Leave
        If txtGridPay.Visible = True Then
            CellWrite()
            txtGridPay.Visible = False
        End If
    End Sub

    Private Sub txtGridPay_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    ''' <summary>
    ''' Only digits (48–57), Backspace (8), Enter (13) and Escape (27) pass. Any other key is turned
    ''' into Chr(0), marked handled and answered with a warning, so signs and decimals cannot be
    ''' typed.
    ''' </summary>
    Private Sub txtgridPay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGridPay.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 8 Or KeyAscii = 13 Or KeyAscii = 27) Then
            Warner("Only Digits are accepted in this field.")
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the twenty inherited values and the source flag in TRaceArr(4,1..21), plus
    ''' TRaceArr(3,20), which LoadTable tests. The next LoadTable therefore takes the default path.
    ''' </summary>
    Private Sub ClearCHIPmemory()
        For j As Short = 1 To 21
            Tour.TRaceArr(4, j) = 0
        Next
        Tour.TRaceArr(3, 20) = 0
        CHIPmemWarn = False
        If Pool.IsTourUp Then frmtour.lblTeleMain.Visible = False
    End Sub

    Private Sub cmdUndoChipChange_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdUndoChipChange.Click

        On Error GoTo ErrorHandler

        ' Moving focus away fires the editor's Leave handler, so a pending edit is committed
        ' before the table is reloaded.
        picGuard.Focus()
        System.Windows.Forms.Application.DoEvents()

        If PhilCHIP Then
            ' The reset path confirms once, clears the inherited memory and skips the ordinary
            ' reload prompt.
            If cmdUndoChipChange.Text = "Reset to Hall defaults" Then
                RC = CShort(MsgBox("This action will delete the inherited " & IIf(Tour.TRaceArr(4, 21) = 2, "Skill-A", "Fargo") & " CHIP Distribution template values from this event, and reload the " & IIf(Tour.TRaceArr(4, 21) = 2, "Skill-A", "Fargo") & " distribution Hall defaults.  You can then edit any of the 2 tables as needed." + vbCrLf + vbCrLf + "This action cannot be undone.   Proceed?", MsgBoxStyle.YesNo, GameName))
                If RC = 7 Then Exit Sub
                'clear the inherited chip memory, then reload the table below.
                ClearCHIPmemory()
                GoTo GoAhead
            End If
        End If


        RC = CShort(MsgBox("Reload CHIP distribution table as previously saved?", MsgBoxStyle.YesNo, GameName))
        If RC = 7 Then Exit Sub

GoAhead:
        ' The working copy is cleared before LoadTable refills it from whichever source now
        ' applies. CheckForChanges then recolours the cells and sets the buttons.
        Array.Clear(TempTable, 0, TempTable.Length)
        LoadTable()
        CheckForChanges()


        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub cmdSaveChipChange_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSaveChipChange.Click

        On Error GoTo ErrorHandler
        Dim k As Short

        ' Saving is refused unless the row 3 bounds are ordered; see ValidateCalc.
        If ValidateCalc() = False Then
            RC = CShort(MsgBox("Your Fargo rating scale is NOT properly ordered from low to high.  Cannot save a faulty table.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        RC = CShort(MsgBox("Set new CHIP distribution default?", MsgBoxStyle.YesNo, GameName))
        If RC = 7 Then Exit Sub

        ' The values are whole numbers already bounded by CellWrite (MaxChip or 999), so CShort
        ' receives integers. SaveNewSet then persists them, and CheckForChanges finds no
        ' differences and disables both buttons.
        For k = 1 To 10
            Newset.ShortVar(k + 80) = CShort(TempTable(1, k))
            Newset.ShortVar(k + 90) = CShort(TempTable(2, k))
            Newset.ShortVar(k + 100) = CShort(TempTable(3, k))
            Newset.ShortVar(k + 110) = CShort(TempTable(4, k))
        Next k

        SaveNewSet()
        CheckForChanges()

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Marks every cell that differs from its ShortVar slot in blue. Any single difference enables
    ''' both Save and Undo; otherwise both are disabled, which overrides the Undo state LoadTable
    ''' set.
    ''' </summary>
    Private Sub CheckForChanges()
        Dim k As Short, ChangeAtLeastOne As Boolean
        ChangeAtLeastOne = False
        For k = 1 To 10
            If Newset.ShortVar(k + 80) <> TempTable(1, k) Then
                PY(1, k).ForeColor = Color.Blue
                ChangeAtLeastOne = True
            Else
                PY(1, k).ForeColor = Color.Black
            End If
            If Newset.ShortVar(k + 90) <> TempTable(2, k) Then
                PY(2, k).ForeColor = Color.Blue
                ChangeAtLeastOne = True
            Else
                PY(2, k).ForeColor = Color.Black
            End If
            If Newset.ShortVar(k + 100) <> TempTable(3, k) Then
                PY(3, k).ForeColor = Color.Blue
                ChangeAtLeastOne = True
            Else
                PY(3, k).ForeColor = Color.Black
            End If
            If Newset.ShortVar(k + 110) <> TempTable(4, k) Then
                PY(4, k).ForeColor = Color.Blue
                ChangeAtLeastOne = True
            Else
                PY(4, k).ForeColor = Color.Black
            End If
        Next k

        If ChangeAtLeastOne Then
            cmdSaveChipChange.Enabled = True
            cmdUndoChipChange.Enabled = True
        Else
            cmdSaveChipChange.Enabled = False
            cmdUndoChipChange.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Blocked while an inherited table is shown. InitNewSet(True) runs before LoadTable, so the
    ''' reload reads whatever that call leaves in ShortVar.
    ''' </summary>
    Private Sub cmdRelodSeldato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRelodSeldato.Click

        On Error GoTo ErrorHandler

        picGuard.Focus()
        System.Windows.Forms.Application.DoEvents()

        If PhilCHIP Then
            If lblGreenTele.Visible = True Or lblOranTele.Visible = True Then TeleportWarning() : Exit Sub
        End If

        RC = CShort(MsgBox("Reset " + Chr(34) + "Hall" + Chr(34) + " default as per Seldato's buily-in default?" + vbCrLf + vbCrLf + "(This action cannot be undone)", MsgBoxStyle.YesNo, GameName))
        If RC = 7 Then Exit Sub

        Array.Clear(TempTable, 0, TempTable.Length)
        InitNewSet(True)
        LoadTable()
        CheckForChanges()

        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub TeleportWarning()


        ' In setup (Tstatus 0) the message points to the reset button and names Skill-A when the
        ' green marker is visible, Fargo otherwise. Once the event has started, it says the event
        ' must be closed first.
        If Tour.Tstatus = 0 Then
            RC = CShort(MsgBox("This event is in setup, and holds inherited " & IIf(lblGreenTele.Visible = True, "Skill-A", "Fargo") & " template values, as indicated by the " & Chr(34) & "Flying CHIP" & Chr(34) & " icon." & vbCrLf & vbCrLf & "If you wish to clear the inherited values from this event, hit " & Chr(34) & "Reset to Hall defaults" & Chr(34) & ", otherwise regular editing will resume once the final distribution data are locked-in following the draw.", MsgBoxStyle.OkOnly, GameName))
        Else
            RC = CShort(MsgBox("This event is in progress using template distribution values, as indicated by this " & Chr(34) & "Flying CHIP" & Chr(34) & " icon.  This events must first be closed in order to edit the defaults value.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

    End Sub

    Private Sub lblOranGreenTele_Click(sender As Object, e As EventArgs) Handles lblOranTele.Click, lblGreenTele.Click
        TeleportWarning()
    End Sub

    ''' <summary>
    ''' Copies the displayed label texts: row 2 prefixed by its column number, then row 3 : row 4
    ''' pairs, with units and "&lt;=" exactly as shown. The length test always passes because
    ''' headers are always appended.
    ''' </summary>
    Private Sub labClip_Click(sender As Object, e As EventArgs) Handles labClip.Click
        Dim ClipText As New System.Text.StringBuilder
        ClipText.AppendLine("SKILL A (1 to 10)")
        For k As Short = 1 To 10
            ClipText.AppendLine(CStr(k) & ":" & PY(2, k).Text)
        Next
        ClipText.AppendLine("")
        ClipText.AppendLine("FARGO RATING")
        For k As Short = 1 To 10
            ClipText.AppendLine(PY(3, k).Text & ":" & PY(4, k).Text)
        Next
        If ClipText.Length > 0 Then
            System.Windows.Forms.Clipboard.SetText(ClipText.ToString)
            RC = CShort(MsgBox("Current CHIP distribution view copied to clipboard.", 0, GameName))
        End If
    End Sub

    ''' <summary>
    ''' Shared by all four radios and raised for both the unchecked and the checked button. Each run
    ''' derives the value from whichever radio is checked, so repeated runs store the same
    ''' ShortVar(21) value (0–3) and icon before SaveNewSet.
    ''' </summary>
    Private Sub radE_CheckedChanged(sender As Object, e As EventArgs) Handles radE.CheckedChanged, radF.CheckedChanged, radS.CheckedChanged, radW.CheckedChanged
        If radE.Checked Then
            Newset.ShortVar(21) = 0
            Pool.PoolChipDead = Pool.labSword.Image
        ElseIf radF.Checked Then
            Newset.ShortVar(21) = 1
            Pool.PoolChipDead = Pool.labFish.Image
        ElseIf radS.Checked Then
            Newset.ShortVar(21) = 2
            Pool.PoolChipDead = Pool.labSwordY.Image
        ElseIf radW.Checked Then
            Newset.ShortVar(21) = 3
            Pool.PoolChipDead = Pool.labWing.Image
        End If
        SaveNewSet()
    End Sub

    ''' <summary>
    ''' Clicking an icon label checks its radio, which runs the shared handler above.
    ''' </summary>
    Private Sub labElim_Click(sender As Object, e As EventArgs) Handles labElim.Click
        radE.Checked = True
    End Sub

    Private Sub labFish_Click(sender As Object, e As EventArgs) Handles labFish.Click
        radF.Checked = True
    End Sub

    Private Sub labSword_Click(sender As Object, e As EventArgs) Handles labSword.Click
        radS.Checked = True
    End Sub

    Private Sub labSplit_Click(sender As Object, e As EventArgs) Handles labSplit.Click
        ' This label only shows help text and changes no setting.
        RC = CShort(MsgBox("Select the default icon to represent eliminated players.  If a CHIP event is in progress, the graphics will update at the next movement.", MsgBoxStyle.OkOnly, GameName))

    End Sub

    Private Sub labWing_Click(sender As Object, e As EventArgs) Handles labWing.Click
        radW.Checked = True
    End Sub


End Class
