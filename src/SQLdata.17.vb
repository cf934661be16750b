' Code behind the member-database form: exporting stored emails to a text file, starting an email
' to the loaded member, registering members, filtering keystrokes in the name, ID, rating and
' phone boxes, and laying out the results grid with its in-memory table. Much of it works through
' shared module-level values such as RC, GameName, GamePath, HTMLPath, PlayM, GoodRegister,
' UniString and Table1 rather than through parameters or return values. The grid is bound to
' Table1 only after GridViewFormat builds both, and the HTML export runs only once the form has no
' pending edit, new entry or open member window.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.IO
Imports System.Data.OleDb

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Private Sub EmailList()
        On Error GoTo ErrorHandler
        RC = MsgBox("This will create a CSV list (Comma Separated Value format) of all emails (no team) in your database.  Exporting to file """ & "mailing.txt" & """ in " & GamePath & HTMLPath & ".  The file can then be loaded using a mass-mailer utility.  Continue?", MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim pt As String = ""
        ' test records the stage reached so the error handler can tell a failed delete (2) from
        ' later failures (3).
        Dim test As Short = 1
        Dim ct As Short = 0
        Dim FileName As String = "mailing.txt"
        Dim SBuffer As String = ""
        ' The old export is deleted first; if Kill fails, test is still 2 and the handler reports
        ' that the file can't be written, then leaves.
        If File.Exists(GamePath & HTMLPath & FileName) Then
            test = 2
            Kill(GamePath & HTMLPath & FileName)
        End If
        Dim fptr As StreamWriter
        test = 3
        ' File number 4 is closed first because FileOpen raises an error if that number is still
        ' open.
        FileClose(4)
        ' The record length is Len(PlayM), so each FileGet fills PlayM with exactly one record.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
' Target of Resume ReadLoop in the handler, so an error 5 during reading goes back to the EOF test
' and the loop carries on.
ReadLoop:
        While Not EOF(4)
            FileGet(4, PlayM)
            ' The empty Then branch skips any record flagged Used or IsAteam; only records with
            ' both flags false reach the email test.
            If PlayM.Used Or PlayM.IsAteam Then
            ElseIf Trim(PlayM.Email) <> "" And Trim(PlayM.Email) <> StrDup(75, Chr(0)) Then
                SBuffer = SBuffer & Trim(PlayM.Email) & ","
                ct = ct + 1
            End If
        End While
        FileClose(4) ' Close input file.
        If ct > 0 Then
            pt = CStr(ct) & " record(s) were found in your local database with a valid email address. "
        Else
            pt = "No records were found in your local database with a valid email address. "
        End If
        pt = pt & vbCrLf & vbCrLf
        ' CreateText overwrites any existing file, and the old one should already be gone because
        ' of the Kill above.
        fptr = File.CreateText(GamePath & HTMLPath & FileName)
        fptr.Write(SBuffer)
        fptr.Close()

        RC = MsgBox(pt, , GameName)
        ' Hands the file to the shell so it opens in whatever application is associated with .txt
        ' files.
        RunShellExecute("open", GamePath & HTMLPath & FileName, 0, 0, 1)
        Exit Sub

' Error 53 (file not found) resumes at the next statement and error 5 resumes at ReadLoop. Any
' other error is reported through ErrorNotice, and the routine then continues with the statement
' after the one that failed.
ErrorHandler:
        If test = 2 Then
            RC = MsgBox("Not able to write to " & GamePath & HTMLPath & FileName & ".  Please ensure the file is not already open and retry.", , GameName)
            Exit Sub
        End If
        If Err.Number = 53 Then Resume Next
        If Err.Number = 5 Then Resume ReadLoop

        ErrorNotice(Err.Number, "EmailList")
        Resume Next

    End Sub

    ''' <summary>
    ''' Opens the user's mail program for the loaded member. Val turns an empty or non-numeric lblID
    ''' into 0, which counts as "no record loaded". The trimmed address must be non-blank and pass
    ''' ValidateEmail before OpenEmail is called with the subject "News from " plus the trimmed hall
    ''' name.
    ''' </summary>
    Private Sub OpenLocEmail()
        On Error GoTo ErrorHandler
        If Val(lblID.Text) < 1 Then
            RC = MsgBox("No record loaded.", , GameName)
            Exit Sub
        End If
        If Trim(txtEmail.Text) = "" Then
            RC = MsgBox("Cannot start Email...  invalid email address.", , GameName)
            Exit Sub
        End If

        If Not ValidateEmail(Trim(txtEmail.Text)) Then
            RC = MsgBox("Cannot start Email...  invalid email address.", , GameName)
            Exit Sub
        End If

        OpenEmail(Trim(txtEmail.Text), "News from " & Trim(MyHall.Hall), "")
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, "SQL OpenLocEmail")
        Exit Sub
    End Sub

    Private Sub picEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEmail.Click
        OpenLocEmail()
    End Sub

    ''' <summary>
    ''' If labGetDatabase is disabled, the routine beeps and does nothing. After RegisterMe it reads
    ''' GoodRegister to choose between the success sound and label and an early exit. Tip 9 is
    ''' offered only after a success, and only when Registering is false and that tip has not
    ''' already been learned.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        ' Register New member, or TEAM.
        If Not labGetDatabase.Enabled Then
            Beep()
            Exit Sub
        End If
        RegisterMe()

        If GoodRegister Then
            PlaySound("sl1.wav", False)
            labGoodRegister.Visible = True
        Else
            Exit Sub
        End If
        If Not Registering And Not Setting.LearnFlag(9) Then
            Call DidYou.PrepMe(9, False, False, False)
        End If

    End Sub

    ''' <summary>
    ''' The keystroke filter works the same way as in the other boxes: a rejected key becomes Chr(0)
    ''' with Handled set, so the TextBox never receives it. When LongName is set and the team box is
    ''' checked, every key is refused and focus moves to picGuard.
    ''' </summary>
    Private Sub txtGivenName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGivenName.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If LongName AndAlso chkTeam.Checked = True Then
            RC = MsgBox("Do not use ""First Name"" field for TEAM record.", , GameName)
            picGuard.Focus()
            KeyAscii = 0
        ElseIf Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii > 64 And KeyAscii < 91 _
            Or KeyAscii > 96 And KeyAscii < 123 Or KeyAscii = 32 Or KeyAscii = Keys.Back _
            Or KeyAscii = 45 Or KeyAscii = 95 Or KeyAscii = 13 Or KeyAscii = 35 Or KeyAscii = 38 _
            Or KeyAscii = 47) Then
            RC = MsgBox("Only letters,digits, ""-"" and ""_"" are allowed in First Name.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same allowed set as the first-name box, but has no team check, so any member or
    ''' team record can type here.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii > 64 And KeyAscii < 91 _
            Or KeyAscii > 96 And KeyAscii < 123 Or KeyAscii = 32 Or KeyAscii = Keys.Back _
            Or KeyAscii = 45 Or KeyAscii = 95 Or KeyAscii = 13 Or KeyAscii = 35 Or KeyAscii = 38 _
            Or KeyAscii = 47) Then
            RC = MsgBox("Only letters,digits, ""-"" and ""_"" are allowed in Last Name.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, Backspace and Enter; spaces are refused here, unlike in the rating
    ''' boxes.
    ''' </summary>
    Private Sub txtFargoID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFargoID.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = Keys.Back Or KeyAscii = 13) Then
            RC = MsgBox("Only digits allowed.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, space, Backspace and Enter.
    ''' </summary>
    Private Sub txtNewRating_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNewRating.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 32 Or KeyAscii = Keys.Back Or KeyAscii = 13) Then
            RC = MsgBox("Only digits allowed.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the rating box above but also lets "." (46) through. Each key is judged on its
    ''' own, so the text as a whole is not checked here.
    ''' </summary>
    Private Sub txtGRating_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGRating.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 32 Or KeyAscii = Keys.Back Or KeyAscii = 13 Or KeyAscii = 46) Then
            RC = MsgBox("Only digits and decimal point allowed.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, space, "-", Backspace and Enter; the work extension box below uses the same
    ''' set.
    ''' </summary>
    Private Sub txtWorkN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWorkN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 32 Or KeyAscii = Keys.Back Or KeyAscii = 45 Or KeyAscii = 13) Then
            RC = MsgBox("Only digits and dashes are allowed for the phone's fields.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtWorkExtN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWorkExtN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 32 Or KeyAscii = Keys.Back Or KeyAscii = 45 Or KeyAscii = 13) Then
            RC = MsgBox("Only digits and dashes are allowed for the phone's fields.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A "1" typed while the box is empty, or holds only spaces, is refused as a country code, and
    ''' every other key goes through the usual phone filter. For example, "1" into an empty box is
    ''' rejected, but "555-1" is accepted because the box is no longer empty when the "1" arrives.
    ''' </summary>
    Private Sub txtHomeN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHomeN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 49 AndAlso Trim(txtHomeN.Text) = "" Then
            RC = MsgBox("Do not enter the country code.", , GameName)
            KeyAscii = 0
        ElseIf Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 32 Or KeyAscii = Keys.Back Or KeyAscii = 45 Or KeyAscii = 13) Then
            RC = MsgBox("Only digits and dashes are allowed for the phone's fields.", , GameName)
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets SDGV to a read-only, single-row selection grid. It then adds seven text columns and
    ''' two checkbox columns, builds a fresh Table1 with nine string columns and binds the grid to
    ''' it. Each grid column's DataPropertyName matches a Table1 ColumnName, which is how the cells
    ''' find their data.
    ''' </summary>
    Private Sub GridViewFormat()
        With SDGV
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AllowUserToOrderColumns = False
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ReadOnly = True
            .MultiSelect = False
            ' Clearing first means repeat calls don't stack duplicate columns.
            .Columns.Clear()

            Dim c0 As New DataGridViewTextBoxColumn()
            With c0
                .DataPropertyName = "id"
                .Name = "id"
                .HeaderText = "ID"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 35
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' ID is the only text column left unsortable; Name through League can be sorted by
                ' clicking the header.
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            .Columns.Add(c0)
            c0.Visible = True

            Dim c1 As New DataGridViewTextBoxColumn()
            With c1
                .DataPropertyName = "Name"
                .Name = "Name"
                .HeaderText = "First/Last Name"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 118
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c1)

            Dim c2 As New DataGridViewTextBoxColumn()
            With c2
                .DataPropertyName = "Nickname"
                ' The column's Name is "NickName" while the bound field is "Nickname"; code that
                ' looks up the column by name must use "NickName".
                .Name = "NickName"
                .HeaderText = "Alias"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 78
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c2)

            Dim c3 As New DataGridViewTextBoxColumn()
            With c3
                .DefaultCellStyle.BackColor = Color.White
                .DataPropertyName = "Street"
                .Name = "Street"
                .HeaderText = "Address"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 121
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c3)

            Dim c4 As New DataGridViewTextBoxColumn()
            With c4
                .DefaultCellStyle.BackColor = Color.White
                .DataPropertyName = "City"
                .Name = "City"
                .HeaderText = "City"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 88
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c4)

            Dim c5 As New DataGridViewTextBoxColumn()
            With c5
                .DataPropertyName = "State"
                .Name = "State"
                .HeaderText = "State"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 68
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c5)

            Dim c6 As New DataGridViewTextBoxColumn()
            With c6
                .DataPropertyName = "League"
                .Name = "League"
                .HeaderText = "Lg"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 35
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            .Columns.Add(c6)

            Dim ch0 As New DataGridViewCheckBoxColumn()
            With ch0
                .DataPropertyName = "male"
                .Name = "male"
                .HeaderText = "Male"
                .ThreeState = False
                ' The checkbox shows ticked for a cell value of 1 and clear for 0, and it has no
                ' third state.
                .TrueValue = 1
                .FalseValue = 0
                ' Sizing to the header keeps these columns as narrow as "Male" and "Fem" allow.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            .Columns.Add(ch0)

            Dim ch1 As New DataGridViewCheckBoxColumn()
            With ch1
                .DataPropertyName = "female"
                .Name = "female"
                .HeaderText = "Fem"
                .ThreeState = False
                .TrueValue = 1
                .FalseValue = 0
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            .Columns.Add(ch1)

            'this creates a new table in Memory
            Table1 = New DataTable
            Dim Col1 As DataColumn
            Col1 = New DataColumn()
            Col1.DataType = Type.GetType("System.String")
            Col1.ColumnName = "id"
            Table1.Columns.Add(Col1)

            Dim Col2 As DataColumn
            Col2 = New DataColumn()
            Col2.DataType = Type.GetType("System.String")
            Col2.ColumnName = "Name"
            Table1.Columns.Add(Col2)

            Dim Col2a As DataColumn
            Col2a = New DataColumn()
            Col2a.DataType = Type.GetType("System.String")
            Col2a.ColumnName = "Nickname"
            Table1.Columns.Add(Col2a)

            Dim Col3 As DataColumn
            Col3 = New DataColumn()
            Col3.DataType = Type.GetType("System.String")
            Col3.ColumnName = "Street"
            Table1.Columns.Add(Col3)

            Dim Col3a As DataColumn
            Col3a = New DataColumn()
            Col3a.DataType = Type.GetType("System.String")
            Col3a.ColumnName = "City"
            Table1.Columns.Add(Col3a)

            Dim Col3b As DataColumn
            Col3b = New DataColumn()
            Col3b.DataType = Type.GetType("System.String")
            Col3b.ColumnName = "State"
            Table1.Columns.Add(Col3b)

            Dim Col4 As DataColumn
            Col4 = New DataColumn()
            Col4.DataType = Type.GetType("System.String")
            Col4.ColumnName = "League"
            Table1.Columns.Add(Col4)

            Dim Col5 As DataColumn
            Col5 = New DataColumn()
            Col5.DataType = Type.GetType("System.String")
            Col5.ColumnName = "male"
            Table1.Columns.Add(Col5)

            Dim Col6 As DataColumn
            Col6 = New DataColumn()
            Col6.DataType = Type.GetType("System.String")
            Col6.ColumnName = "female"
            Table1.Columns.Add(Col6)

            ' The binding is set after both the grid columns and the table columns exist, so the
            ' grid uses the columns defined above.
            SDGV.DataSource = Table1

        End With
    End Sub

    ''' <summary>
    ''' Clicking the caption selects its radio button; Label17 below does the same for radAlias.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        radName.Checked = True
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        radAlias.Checked = True
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged

    End Sub

    Private Sub txtUser_TextChanged(sender As Object, e As EventArgs) Handles txtUser.TextChanged

    End Sub

    ''' <summary>
    ''' The shared Topics value is set to skill.html before Pool.HelpMe is called, and HelpMe
    ''' receives no topic argument of its own.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Topics = "skill.html"
        Call Pool.HelpMe(False, "", False)
    End Sub

    ''' <summary>
    ''' Refuses to export while edits are unsaved (btnUpdate enabled), while a new entry is open
    ''' (btnNew reads "Cancel") or while picMember is showing. It also refuses when the grid has no
    ''' rows, and otherwise asks for confirmation before ToHTML runs.
    ''' </summary>
    Private Sub lblHtmlSQL_Click(sender As Object, e As EventArgs) Handles lblHtmlSQL.Click
        If btnUpdate.Enabled Then
            RC = MsgBox("Please save any changes prior to exporting, or hit ""Clear Detail"".", , GameName)
            Exit Sub
        End If
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete the new entry prior to exporting, or hit ""Cancel"".", , GameName)
            Exit Sub
        End If
        If picMember.Visible Then
            RC = MsgBox("Please close the ""Team/Member window prior to exporting.", , GameName)
            Exit Sub
        End If

        If SDGV.RowCount = 0 Then
            RC = MsgBox("No data in current view.", , GameName)
            Exit Sub
        End If

        RC = MsgBox("Export current listing to HTML?", MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.No Then
            Exit Sub
        End If
        ToHTML()
    End Sub

    ''' <summary>
    ''' Enter runs SearchData with the current text and then clears the box; any other key is left
    ''' to the TextBox.
    ''' </summary>
    Private Sub TextBoxName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxName.KeyPress
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        If keyAscii = 13 Then
            SearchData()
            TextBoxName.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The trimmed alias must be at least 3 characters, so "Al" is refused before any check runs.
    ''' AliasOK(False) is then called, and UniString is shown only when it is not empty afterwards.
    ''' </summary>
    Private Sub lblAliasH_Click(sender As Object, e As EventArgs) Handles lblAliasH.Click
        Dim K As Integer
        Dim Shrt As Boolean
        Shrt = False
        K = Len(Trim(txtNickName.Text))
        If K < 3 Then Shrt = True
        If Shrt Then
            RC = MsgBox("Alias must be at least 3 characters long", , GameName)
            Exit Sub
        End If
        AliasOK(False)
        If UniString <> "" Then
            RC = MsgBox(UniString, , GameName)
        End If
    End Sub

End Class
