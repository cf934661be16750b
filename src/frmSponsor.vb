''' <summary>
''' Edits per-table sponsor names under one of 12 schemes, keyed by scheme and table (1 to 64) in
''' SponsorSet. Load picks the starting table and scheme. Selecting the scheme triggers
''' SetCurrentTable, which copies the stored settings into the preview label lblName and its
''' editors. Each edit handler updates only the preview and enables Apply. butApply_Click then
''' copies the preview onto Pool's table label(s), writes SponsorSet and saves it. CurSetting is
''' raised while SetCurrentTable fills the controls, so the change events it causes do not enable
''' Apply. Closing the form saves both the scheme choice in Newset and SponsorSet.
''' </summary>
Public Class frmSponsor

    ''' <summary>
    ''' Table being edited. Every path that changes it keeps it within 1 to 64.
    ''' </summary>
    Dim CurTableSponsor As Short = 1
    Dim CurScheme As Short = 1
    ''' <summary>
    ''' True only while SetCurrentTable is loading controls; the edit handlers check it before
    ''' enabling Apply.
    ''' </summary>
    Dim CurSetting As Boolean = False
    Dim WithEvents Bcolor As New mkc_ColorCombobox
    Dim WithEvents Tcolor As New mkc_ColorCombobox
    ''' <summary>
    ''' Color-combo indexes last reported by the SelectedColorChanged handlers; Apply stores them
    ''' next to the ARGB colors so the combos can be restored later.
    ''' </summary>
    Dim BackIndex As Short = 8
    Dim ForeIndex As Short = 0
    Dim FontIndex As Short = 1
    ''' <summary>
    ''' Persists the chosen scheme and all sponsor settings whenever the form closes, whether or not
    ''' Apply was pressed.
    ''' </summary>
    Private Sub frmSponsor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveNewSet()
        SaveSponsorSet()
    End Sub

    Private Sub frmSponsor_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Centers horizontally on the primary area and places the form one third of the way down.
        Me.Left = (PrimeWidth - Me.Width) / 2
        Me.Top = (PrimeHeight - Me.Height) / 3
        Me.Icon = Pool.Icon
        Dim x As Short
        ' Item index 0 to 11 maps to scheme 1 to 12; cmbSPX_SelectedIndexChanged adds 1 back.
        For x = 1 To 12
            cmbSPX.Items.Add("Scheme " & x)
        Next
        panSet.BackgroundImage = Pool.picBoardOn.Image
        panCol.Controls.Add(Bcolor)
        panCol.Controls.Add(Tcolor)

        'Add handler for changed color
        AddHandler Bcolor.SelectedColorChanged, AddressOf bcolor_SelectedColorChanged
        AddHandler Tcolor.SelectedColorChanged, AddressOf Tcolor_SelectedColorChanged

        Bcolor.ColorType = mkc_ColorCombobox.ColorEnum.KnownColor

        Tcolor.ColorType = mkc_ColorCombobox.ColorEnum.KnownColor


        ' Stacks the back-color combo above the text-color combo inside panCol.
        Bcolor.Left = 0
        Bcolor.Top = 14
        Bcolor.Visible = True

        Tcolor.Left = 0
        Tcolor.Top = 52
        Tcolor.Visible = True
        ' bring our comboboxes to the front
        Bcolor.BringToFront()
        Tcolor.BringToFront()
        ' A table handed over through TableSponsorClick is used once and then reset to 0, so a
        ' later open falls back to the table in Pool.lblMark.Tag.
        If TableSponsorClick > 0 Then
            CurTableSponsor = TableSponsorClick
            TableSponsorClick = 0
        Else
            CurTableSponsor = Val(Pool.lblMark.Tag)
        End If
        ' Any out-of-range table falls back to 1, e.g. a tag value of 70 opens table 1.
        If CurTableSponsor < 1 Or CurTableSponsor > 64 Then CurTableSponsor = 1
        labTable.Text = Pool.CapIt(Trim(GameApparatus)) & "# " & CurTableSponsor
        ' A stored scheme of 0 is treated as scheme 1. Setting SelectedIndex (scheme 5 gives index
        ' 4) raises cmbSPX_SelectedIndexChanged, which sets CurScheme and loads the first table
        ' into the editors.
        If Val(Newset.SponsorName(1)) = 0 Then Newset.SponsorName(1) = 1
        cmbSPX.SelectedIndex = Val(Newset.SponsorName(1)) - 1
    End Sub
    ''' <summary>
    ''' Loads the stored entry for (CurScheme, CurTableSponsor) into the combos, checkbox, text box,
    ''' offset and preview, then disables Apply because nothing is edited yet.
    ''' </summary>
    Private Sub SetCurrentTable()
        CurSetting = True
        Bcolor.SetIndex(SponsorSet.TableIndexBack(CurScheme, CurTableSponsor))
        Tcolor.SetIndex(SponsorSet.TableIndexFore(CurScheme, CurTableSponsor))
        LabelNUm.Text = CurTableSponsor
        chkWidth.Checked = SponsorSet.TableWide(CurScheme, CurTableSponsor)
        txtName.Text = SponsorSet.TableName(CurScheme, CurTableSponsor)
        ' Changing NUD raises NUD_ValueChanged, which sets the preview's Top and Height from the
        ' offset.
        NUD.Value = SponsorSet.TableTopOffset(CurScheme, CurTableSponsor)
        lblName.Text = txtName.Text
        labelFont.Text = SponsorSet.TableFont(CurScheme, CurTableSponsor)
        ' The preview takes the font saved for this table, and labelFont shows the same stored
        ' string.
        lblName.Font = FC.ConvertFromString(SponsorSet.TableFont(CurScheme, CurTableSponsor))
        labTable.Text = Pool.CapIt(Trim(GameApparatus)) & "# " & CurTableSponsor
        ' Same layout as chkWidth_CheckedChanged, repeated here because that handler only runs
        ' when Checked actually changes.
        If chkWidth.Checked Then
            lblName.Left = -4
            lblName.Width = 93
        Else
            lblName.Left = 22
            lblName.Width = 68
        End If
        butApply.Enabled = False
        CurSetting = False
    End Sub

    ''' <summary>
    ''' Keeps the combo index for Apply and shows the color on the preview.
    ''' </summary>
    Private Sub bcolor_SelectedColorChanged(SelectedColor As System.Drawing.Color) Handles Bcolor.SelectedColorChanged
        BackIndex = Bcolor.IndexOn
        lblName.BackColor = SelectedColor
        If Not CurSetting Then butApply.Enabled = True
    End Sub
    Private Sub Tcolor_SelectedColorChanged(SelectedColor As System.Drawing.Color) Handles Tcolor.SelectedColorChanged
        ForeIndex = Tcolor.IndexOn
        lblName.ForeColor = SelectedColor
        If Not CurSetting Then butApply.Enabled = True
    End Sub

   
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        lblName.Text = txtName.Text
        If Not CurSetting Then butApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Wide layout spans 93 pixels from -4; narrow spans 68 from 22.
    ''' </summary>
    Private Sub chkWidth_CheckedChanged(sender As Object, e As EventArgs) Handles chkWidth.CheckedChanged
        If chkWidth.Checked Then
            lblName.Left = -4
            lblName.Width = 93
        Else
            lblName.Left = 22
            lblName.Width = 68
        End If
        If Not CurSetting Then butApply.Enabled = True
    End Sub

    ''' <summary>
    ''' With chkAll checked, the preview goes to every open table; otherwise it goes to
    ''' CurTableSponsor only. Both paths store into the current scheme, reload the editors and save.
    ''' </summary>
    Private Sub butApply_Click(sender As Object, e As EventArgs) Handles butApply.Click
        Dim x As Short
        Dim count As Short = 0
        Dim first As Short = 0
        ' Counts open tables and remembers the lowest-numbered one. A table is open when its
        ' TabNum label has the TabNumOn fore color.
        If chkAll.Checked Then
            For x = 1 To MaxTable
                If Pool.TabNum(x).ForeColor = TabNumOn Then
                    count = count + 1
                    If first = 0 Then first = x
                End If
            Next
            ' With no open table nothing is changed.
            If first = 0 Then
                RC = MsgBox("No open table.", vbOKOnly, GameName)
                Exit Sub
            End If

            ' A blank name means the apply will clear the entries, so the prompt asks about
            ' clearing instead of applying.
            If Trim(txtName.Text) = "" Then
                RC = MsgBox("This action will clear " & count & " table sponsors for the current scheme.  Continue?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub
            Else
                RC = MsgBox("Apply these settings to " & count & " open table(s)? (a table is open when the light is on)" & vbCrLf & vbCrLf _
                            & "Use the same process to clear all tables; Remove the sponsor name on a table and again select ""Apply to all open table"".", vbOKCancel, GameName)
                If RC = vbCancel Then Exit Sub
            End If
            ' Copies position, size, font and colors from the preview onto each open table's label
            ' in Pool, then records the same values and the offset in SponsorSet.
            For x = 1 To MaxTable
                If Pool.TabNum(x).ForeColor = TabNumOn Then
                    Pool.lblName(x).Text = lblName.Text
                    Pool.lblName(x).Left = lblName.Left
                    Pool.lblName(x).Width = lblName.Width
                    Pool.lblName(x).Font = lblName.Font
                    Pool.lblName(x).BackColor = lblName.BackColor
                    Pool.lblName(x).ForeColor = lblName.ForeColor
                    Pool.lblName(x).Top = lblName.Top
                    Pool.lblName(x).Height = lblName.Height

                    SponsorSet.TableWide(CurScheme, x) = chkWidth.Checked
                    SponsorSet.TableName(CurScheme, x) = lblName.Text
                    SponsorSet.TableFont(CurScheme, x) = FC.ConvertToString(lblName.Font)
                    SponsorSet.TableIndexBack(CurScheme, x) = BackIndex
                    SponsorSet.TableIndexFore(CurScheme, x) = ForeIndex
                    SponsorSet.TableForeColor(CurScheme, x) = lblName.ForeColor.ToArgb
                    SponsorSet.TableBackColor(CurScheme, x) = lblName.BackColor.ToArgb
                    SponsorSet.TableTopOffset(CurScheme, x) = Convert.ToInt16(NUD.Value)
                    ' A nonblank name shows the label on top. A blank one resets the entry to
                    ' defaults (white back, black text, indexes 0 and 8, the MyArial8B font, wide,
                    ' offset 0) and hides the label.
                    If Trim(SponsorSet.TableName(CurScheme, x)) <> "" Then
                        Pool.lblName(x).Visible = True
                        Pool.lblName(x).BringToFront()
                    Else
                        SponsorSet.TableName(CurScheme, x) = ""
                        SponsorSet.TableBackColor(CurScheme, x) = Color.White.ToArgb
                        SponsorSet.TableForeColor(CurScheme, x) = Color.Black.ToArgb
                        SponsorSet.TableIndexBack(CurScheme, x) = 0
                        SponsorSet.TableIndexFore(CurScheme, x) = 8
                        SponsorSet.TableFont(CurScheme, x) = FC.ConvertToString(MyArial8B)
                        SponsorSet.TableWide(CurScheme, x) = True
                        SponsorSet.TableTopOffset(CurScheme, x) = 0
                        Pool.lblName(x).Visible = False
                    End If
                End If
            Next
            ' Afterwards the editor shows the first open table, e.g. open tables 3, 7 and 9 leave
            ' table 3 displayed.
            CurTableSponsor = first
            SetCurrentTable()
        Else
            ' Single-table path: same copy, store and reset steps as the loop above, for
            ' CurTableSponsor only.
            Pool.lblName(CurTableSponsor).Text = lblName.Text
            Pool.lblName(CurTableSponsor).Left = lblName.Left
            Pool.lblName(CurTableSponsor).Width = lblName.Width
            Pool.lblName(CurTableSponsor).Font = lblName.Font
            Pool.lblName(CurTableSponsor).BackColor = lblName.BackColor
            Pool.lblName(CurTableSponsor).ForeColor = lblName.ForeColor
            Pool.lblName(CurTableSponsor).Top = lblName.Top
            Pool.lblName(CurTableSponsor).Height = lblName.Height


            SponsorSet.TableWide(CurScheme, CurTableSponsor) = chkWidth.Checked
            SponsorSet.TableName(CurScheme, CurTableSponsor) = lblName.Text
            SponsorSet.TableFont(CurScheme, CurTableSponsor) = FC.ConvertToString(lblName.Font)
            SponsorSet.TableIndexBack(CurScheme, CurTableSponsor) = BackIndex
            SponsorSet.TableIndexFore(CurScheme, CurTableSponsor) = ForeIndex
            SponsorSet.TableForeColor(CurScheme, CurTableSponsor) = lblName.ForeColor.ToArgb
            SponsorSet.TableBackColor(CurScheme, CurTableSponsor) = lblName.BackColor.ToArgb
            SponsorSet.TableTopOffset(CurScheme, CurTableSponsor) = Convert.ToInt16(NUD.Value)
            If Trim(SponsorSet.TableName(CurScheme, CurTableSponsor)) <> "" Then
                Pool.lblName(CurTableSponsor).Visible = True
                Pool.lblName(CurTableSponsor).BringToFront()
            Else
                ' x is reused as the table index so the reset lines match the loop above.
                x = CurTableSponsor
                SponsorSet.TableName(CurScheme, x) = ""
                SponsorSet.TableBackColor(CurScheme, x) = Color.White.ToArgb
                SponsorSet.TableForeColor(CurScheme, x) = Color.Black.ToArgb
                SponsorSet.TableIndexBack(CurScheme, x) = 0
                SponsorSet.TableIndexFore(CurScheme, x) = 8
                SponsorSet.TableFont(CurScheme, x) = FC.ConvertToString(MyArial8B)
                SponsorSet.TableWide(CurScheme, x) = True
                SponsorSet.TableTopOffset(CurScheme, x) = 0
                Pool.lblName(CurTableSponsor).Visible = False
            End If
            SetCurrentTable()
        End If
        ' Unchecking chkAll raises its handler, which re-enables Apply, so Apply is disabled only
        ' after that.
        SaveSponsorSet()
        chkAll.Checked = False
        butApply.Enabled = False
    End Sub

    Private Sub picR_Click(sender As Object, e As EventArgs) Handles picR.Click
        ' Stops at 64; at the edge the same table is simply reloaded.
        If CurTableSponsor < 64 Then CurTableSponsor += 1
        LabelNUm.Text = CurTableSponsor
        SetCurrentTable()
        txtName.Focus()
    End Sub

    Private Sub picL_Click(sender As Object, e As EventArgs) Handles picL.Click
        ' Stops at 1, mirroring picR_Click.
        If CurTableSponsor > 1 Then CurTableSponsor -= 1
        LabelNUm.Text = CurTableSponsor
        SetCurrentTable()
        txtName.Focus()
    End Sub

    Private Sub NUD_ValueChanged(sender As Object, e As EventArgs) Handles NUD.ValueChanged
        ' The offset lifts the preview and adds the same amount of height, so its bottom stays at
        ' 13. For example, offset 5 gives Top -5 and Height 18.
        lblName.Top = Convert.ToInt32(0 - NUD.Value)
        lblName.Height = Convert.ToInt32(13 + NUD.Value)
        If Not CurSetting Then butApply.Enabled = True
    End Sub

    Private Sub labFont_Click(sender As Object, e As EventArgs) Handles labFont.Click
        FontDialog1.Font = lblName.Font
        ' The font changes only when the dialog is not cancelled; the preview keeps its font
        ' otherwise.
        If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            lblName.Font = FontDialog1.Font
            ' Shows the font in the same string form that Apply stores in TableFont.
            labelFont.Text = FC.ConvertToString(lblName.Font)
            If Not CurSetting Then butApply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking the preview sends the user to the name box, where the text is actually edited.
    ''' </summary>
    Private Sub lblName_Click(sender As Object, e As EventArgs) Handles lblName.Click
        txtName.Focus()
    End Sub

    Private Sub lblWhere_Click(sender As Object, e As EventArgs) Handles lblWhere.Click
        ' Help text built around GameApparatus, so it names whatever item the game uses.
        RC = MsgBox("This utility allows you to identify your " & Trim(GameApparatus) & "s by name instead of numbers.  It is meant to support the sponsorship approach where each " & Trim(GameApparatus) & " bears its own sponsor colors.  You dispose of 12 different schemes, which can be selected regardless of the open events.  When a sponsorship name is in use, the dispatch window, text-messaging, scorecards, and any other live messages in use during tournament will refer to the " & Trim(GameApparatus) & " by its sponsor name." & vbCrLf & vbCrLf & _
                "You may enter up to 16 characters per table, and pick the font, including size and style, along with the back-color and text-colors, and this in order to match the sponsor colors and logo as closely as possible.  This ""visual-identity"" has the best impact when tournaments are displayed on the big screen. Any fonts installed on your PC can be used.  You can also download and install additional fonts available on the WEB free of charge for personal use." & vbCrLf & vbCrLf & _
                "The " & GameApparatus & "-timer is not visible when this option is in use, but moving your mouse over the " & GameApparatus & "-sponsor, or clicking on it will reveal timer information.  When the time at the " & GameApparatus & " is exceeded, the timer turns yellow & buzz as usual, and will have visual-priority over the sponsor-name until the " & GameApparatus & " is cleared.", vbOKOnly, GameName & " / Sponsorship")

    End Sub

    Private Sub LabVid_Click(sender As Object, e As EventArgs) Handles LabVid.Click
        GoToVideo("16")
    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        ' Toggling chkAll either way enables Apply, even when nothing else changed.
        butApply.Enabled = True
    End Sub

    Private Sub cmbSPX_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSPX.SelectedIndexChanged
        ' Stores the scheme in Newset so it is saved on close, calls Pool.SetTableName, then
        ' reloads the current table from the new scheme.
        CurScheme = cmbSPX.SelectedIndex + 1
        Newset.SponsorName(1) = CurScheme
        Pool.SetTableName()
        SetCurrentTable()
        ' Moves focus off the combo after a scheme change.
        panFocus.Focus()
    End Sub

    Private Sub lblClear_Click(sender As Object, e As EventArgs) Handles lblClear.Click
        ' Clearing the text raises txtName_TextChanged, which enables Apply. Applying a blank name
        ' then resets the entry to defaults.
        txtName.Text = ""
    End Sub
End Class
