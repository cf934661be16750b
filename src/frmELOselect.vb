''' <summary>
''' Lets the user set a minimum match count and a top-N limit for the ELO standings HTML report,
''' then run it. The two values are stored in Newset.ShortVar(6) and ShortVar(7), where 0 means no
''' limit and is shown as a blank field. Load fills the text boxes from those slots, and any text
''' change sets NeedNewsetSave. Running the report closes the form, and FormClosing then writes both
''' fields back and calls SaveNewSet.
''' </summary>
Public Class frmELOselect
    ''' <summary>
    ''' Set by every TextChanged on either box, including changes made in code, so closing saves
    ''' whenever a field's text has changed.
    ''' </summary>
    Private NeedNewsetSave As Boolean = False

    Private Sub frmELOselect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If NeedNewsetSave Then
            ' Val("") is 0, so a blank field is stored as 0 and shows as blank again on the next
            ' Load.
            Newset.ShortVar(6) = Val(txtMatchNum.Text)
            Newset.ShortVar(7) = Val(txtTopDisplay.Text)
            SaveNewSet()
        End If
        DisposeLater(Me)
        Pool.Focus()
    End Sub

    Private Sub frmELOselect_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Centres the form horizontally over Pool and places it a third of the way down Lheight.
        Left = Pool.Left + (Pool.Width - Width) / 2
        Top = (Lheight - Me.Height) / 3

        Me.Icon = My.Forms.Pool.Icon
        Me.Text = MeText() & " / ELO Standing"
        Me.TopMost = True

        txtMatchNum.Text = IIf(Newset.ShortVar(6) > 0, Newset.ShortVar(6), "")
        txtTopDisplay.Text = IIf(Newset.ShortVar(7) > 0, Newset.ShortVar(7), "")

        ' Starts with focus on the guard panel, so neither text box shows a caret or selection.
        panGuard.Focus()

        Application.DoEvents()
    End Sub

    Private Sub lblRunReport_Click(sender As Object, e As EventArgs) Handles lblRunReport.Click
        'block against multiple clicking into this process:
        If lblRunReport.Text = "Creating ELO report..." Then Exit Sub

        Cursor = Windows.Forms.Cursors.WaitCursor
        lblRunReport.Text = "Creating ELO report..."
        ' Repaints the wait cursor and label text before the report call blocks the UI thread.
        Application.DoEvents()

        If chkBoxAll.Checked Then
            ' Passes no limits while leaving the text boxes unchanged, so the saved settings
            ' survive the closing save.
            EloAllPlayerToHTML(0, 0)
        Else
            EloAllPlayerToHTML(Val(txtMatchNum.Text), Val(txtTopDisplay.Text))
        End If

        Cursor = Windows.Forms.Cursors.Default
        ' Closing raises FormClosing, which saves the fields if they were edited.
        Me.Close()
    End Sub

    Private Sub txtNum_Click(sender As Object, e As EventArgs) Handles txtMatchNum.Click, txtTopDisplay.Click
        ' Home followed by Shift+End selects the whole entry, so typing replaces it.
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtMatchNum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMatchNum.KeyPress
        Const BSp As Short = 8
        Dim K As Short
        ' Enter or Esc moves focus to the panel and is swallowed. Codes 48–57 (digits) and
        ' backspace pass through; for example '7' is 55. Any other key shows a message and is
        ' discarded.
        K = Asc(e.KeyChar)
        ' "Enter" or "Esc" key exit:
        If K = 13 Or K = 27 Then
            panGuard.Focus()
            K = 0
        Else
            ' Allow to modify digits and BS or DEL
            If K > 47 And K < 58 Or K = BSp Then
                ' acceptable key - exit
                Exit Sub
            Else
                RC = MsgBox("Only Digits are accepted in this field.", , GameName)
                K = 0
            End If
        End If
        e.KeyChar = Chr(K)
        If K = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same key filter as txtMatchNum_KeyPress.
    ''' </summary>
    Private Sub txtTopDisplay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTopDisplay.KeyPress
        Const BSp As Short = 8
        Dim K As Short
        K = Asc(e.KeyChar)
        ' "Enter" or "Esc" key exit:
        If K = 13 Or K = 27 Then
            panGuard.Focus()
            K = 0
        Else
            ' Allow to modify digits and BS or DEL
            If K > 47 And K < 58 Or K = BSp Then
                ' acceptable key - exit
                Exit Sub
            Else
                RC = MsgBox("Only Digits are accepted in this field.", , GameName)
                K = 0
            End If
        End If
        e.KeyChar = Chr(K)
        If K = 0 Then e.Handled = True
    End Sub

    Private Sub txtNum_TextChanged(sender As Object, e As EventArgs) Handles txtMatchNum.TextChanged, txtTopDisplay.TextChanged
        ' Clears any entry whose value is 0; for example, typing "0" leaves the field blank,
        ' meaning no limit.
        If Val(txtMatchNum.Text) = 0 Then txtMatchNum.Text = ""
        If Val(txtTopDisplay.Text) = 0 Then txtTopDisplay.Text = ""
        NeedNewsetSave = True
    End Sub

    Private Sub chkBoxAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkBoxAll.CheckedChanged
        ' Dims the limit fields while "all" is checked to show they are ignored.
        If chkBoxAll.Checked Then
            chkBoxAll.ForeColor = Color.Black
            lblMinimum.ForeColor = Color.DarkGray
            lblTopDisplay.ForeColor = Color.DarkGray
            txtTopDisplay.ForeColor = Color.DarkGray
            txtMatchNum.ForeColor = Color.DarkGray
        Else
            chkBoxAll.ForeColor = Color.DarkGray
            lblMinimum.ForeColor = Color.WhiteSmoke
            lblTopDisplay.ForeColor = Color.WhiteSmoke
            txtTopDisplay.ForeColor = Color.WhiteSmoke
            txtMatchNum.ForeColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub picHelp34_Click(sender As Object, e As EventArgs) Handles picHelp34.Click
        RC = MsgBox("Leaving a field blank clears the limitation.  To quickly get ALL entries without clearing your settings, checkmark ""Show All Entries"" and run the report." & vbCrLf & vbCrLf & "The report header will reflect the selected settings.", , GameName)
    End Sub
End Class
