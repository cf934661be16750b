''' <summary>
''' Lists the tournament's players, one row each, sorted by alias, and lets the user pick a row or
''' type at least three characters to locate that player through Pool.FindPlayer. FindPlayer reports
''' success only through the shared FrmFindSuccess flag, which each search resets first; on success
''' the form closes. When the shared ShowAVG flag is set, the same list instead shows each player's
''' average game time, and clicking a row does nothing. Closing passes the form to DisposeLater.
''' </summary>
Public Class frmFindPlayer

    Private Sub frmFindPlayer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    Private Sub frmFindPlayer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form horizontally over Pool and puts its top a third of the way down the
        ' free height, e.g. Lheight 900 and Height 300 give Top 200.
        Me.Left = (Pool.Left + ((Pool.Width - Me.Width) / 2))
        Me.Top = (((Lheight) - Me.Height) / 3)
        Me.Icon = Pool.Icon
        LoadList()
        If ShowAVG Then
            Me.Text = MeText() & " / Individual Player Game-Time Average"
            labHeadAVG.Text = "Individual Game-Time Average / " & Trim(Tour.Tname)
            panAverage.Visible = True
            lblFindBottom.Visible = False
        Else
            Me.Text = MeText() & " / Find Player"
            panAverage.Visible = False
            lblFindBottom.Visible = True
            lstFind.SelectedIndex = -1
            txtFind.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The optional argument is replaced by ShowAVG before use, so the row format always follows
    ''' that flag.
    ''' </summary>
    Private Sub LoadList(Optional ByVal WithAVG As Boolean = False)
        Dim RndIndexwithAVG As New List(Of String)
        RndIndexwithAVG.Clear()
        Dim k As Int16
        k = 1
        If ShowAVG = True Then
            WithAVG = True
            labHead.Text = "ALIAS          FULL NAME             AVG.Game (Ttl.Mins/Games)"
        Else
            WithAVG = False
            labHead.Text = "ALIAS          FULL NAME                  "
        End If
        ' In this tournament setup each alias is listed once: nam holds the x names already added,
        ' and a repeat jumps to Nx without adding a row.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            Dim nam(128) As String
            Dim i As Int16, y As Int16
            Dim x As Int16
            x = 0
            ' Slots are read from 1 upward until the first slot whose Tsex is not positive, or
            ' past slot 128.
            While Tour.Tsex(k) > 0
                For i = 1 To x
                    If nam(i) = Tour.TPlayName(k) Then GoTo Nx
                Next
                x += 1
                nam(x) = Tour.TPlayName(k)
                If WithAVG = True Then
                    ' Alias padded to 12 and full name padded to 25 keep the columns under
                    ' labHead, e.g. "BOB" becomes "BOB" plus nine spaces, then " / ", then the
                    ' full name.
                    RndIndexwithAVG.Add(Trim(Tour.TPlayName(k)).PadRight(12, " ") & " / " & Trim(Tour.TPlayFullName(k)).PadRight(25, " ") & Pool.GetGuyAVG(Trim(Tour.TPlayName(k))))
                Else
                    ' The wager ID is added only when TRanMan is 4; otherwise the row ends after
                    ' the padded full name.
                    RndIndexwithAVG.Add(Trim(Tour.TPlayName(k)).PadRight(12, " ") & " / " & Trim(Tour.TPlayFullName(k)).PadRight(25, " ") & IIf(Tour.TRanMan = 4, " " & Trim(Tour.TWagerID(k)), ""))
                End If
Nx:
                k += 1
                If k > 128 Then GoTo TheEnd
            End While
            ' Skips the second loop, which would add every slot again with repeats kept.
            GoTo TheEnd
        End If
nxK:
        ' Every filled slot gets a row, so an alias held in several slots appears several times.
        While Tour.Tsex(k) > 0
            If WithAVG = True Then
                RndIndexwithAVG.Add(Trim(Tour.TPlayName(k)).PadRight(12, " ") & " / " & Trim(Tour.TPlayFullName(k)).PadRight(25, " ") & Pool.GetGuyAVG(Trim(Tour.TPlayName(k))))
            Else
                RndIndexwithAVG.Add(Trim(Tour.TPlayName(k)).PadRight(12, " ") & " / " & Trim(Tour.TPlayFullName(k)).PadRight(25, " ") & IIf(Tour.TRanMan = 4, " " & Trim(Tour.TWagerID(k)), ""))
            End If
Nu:
            k += 1
            If k > 128 Then GoTo TheEnd
        End While

TheEnd:

        ' Each row starts with the alias, so the sort orders by alias even when averages are
        ' shown.
        RndIndexwithAVG.Sort()
        '> I want small to large 
        For i As Int16 = 0 To RndIndexwithAVG.Count - 1
            lstFind.Items.Add(RndIndexwithAVG(i))
        Next
    End Sub

    Private Sub lstFind_Click(sender As Object, e As EventArgs) Handles lstFind.Click
        ' In average mode the list is for reading only, so a click starts no search.
        If ShowAVG Then
            'Nop
            GoTo SkipSearch
        End If
        If Tour.Tstatus = 0 Then
            RC = MsgBox("You can only use this feature when the brackets are loaded.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' Controls are disabled and DoEvents runs so the wait cursor shows and no second click can
        ' start another search while FindPlayer runs.
        txtFind.Enabled = False
        labSearch.Enabled = False
        lstFind.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FrmFindSuccess = False
        ' The whole row text is passed with False, unlike the typed search, which passes True.
        Pool.FindPlayer(lstFind.Text, False)
        If FrmFindSuccess Then
            ' Close ends the dialog (its FormClosing disposes it); a Dispose from inside the modal
            ' loop leaves Mono's message loop unable to end the program later.
            Me.Close()
        Else
            Me.Cursor = Cursors.Default
            txtFind.Enabled = True
            labSearch.Enabled = True
            lstFind.Enabled = True
            Application.DoEvents()
        End If
SkipSearch:
    End Sub

    Private Sub labSearch_Click(sender As Object, e As EventArgs) Handles labSearch.Click
        Dim i As Int16
        Dim TheTextUC As String
        If Tour.Tstatus = 0 Then
            RC = MsgBox("You can only use this feature when the brackets are loaded.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        txtFind.Text = Trim(txtFind.Text)
        ' The length is checked after trimming, so "  ab " is refused.
        If Len(txtFind.Text) < 3 Then
            RC = MsgBox("Please enter minimum 3 characters.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        txtFind.Enabled = False
        labSearch.Enabled = False
        lstFind.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FrmFindSuccess = False
        Pool.FindPlayer(UCase(Trim(txtFind.Text)), True)
        If FrmFindSuccess Then
            Me.Close()
            Exit Sub
        End If
        '> now try match name to select ...
        TheTextUC = UCase(Trim(txtFind.Text))
        For i = 0 To lstFind.Items.Count - 1
            If InStr(UCase(lstFind.Items(i)), UCase(TheTextUC)) Then
                Pool.FindPlayer(lstFind.Items(i), False)
                Me.Close()
                Exit Sub
            End If
        Next
        RC = MsgBox("Unable to find match.", MsgBoxStyle.OkOnly, GameName)
        Me.Cursor = Cursors.Default
        txtFind.Enabled = True
        labSearch.Enabled = True
        lstFind.Enabled = True
        Application.DoEvents()
    End Sub

    Private Sub txtFind_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFind.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' The Enter character is cleared so it is not added to the text box before the search
            ' runs.
            e.KeyChar = Chr(0)
            labSearch_Click(sender, e)
        End If
    End Sub

    Private Sub lblClip_Click(sender As Object, e As EventArgs) Handles lblClip.Click
        Dim sb As New System.Text.StringBuilder()
        For Each it In lstFind.Items
            sb.AppendLine(it.ToString)
        Next
        ' With an empty list the clipboard is left alone and no message appears.
        If sb.Length > 0 Then
            Clipboard.SetText(sb.ToString)
            RC = MsgBox("Listing copied to clipboard.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub


    Private Sub labHelp_Click(sender As Object, e As EventArgs) Handles labHelp.Click
        Topics = "average"
        Pool.HelpMe(False, "", False)
    End Sub


End Class
