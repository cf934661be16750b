''' <summary>
''' The team line-up of the scorecard open in frmLGscore: each team's members in slot order, read
''' from the team record in file 6, which the scorecard keeps open. Slots whose Street flag is not
''' "/" or "\" do not play and are marked "(out)". While the card's line-up is not confirmed, Up
''' and Down move the selected member one slot and write the order back, as UpdatingFileOrder does
''' for a drag on the card.
''' </summary>
Public Class frmLineUp

    ''' <summary>
    ''' True once the order was changed while shown, so the scorecard builds its grid again.
    ''' </summary>
    Friend Changed As Boolean

    Private Sub frmLineUp_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' A default instance is hidden, not disposed, when closed, so the lists are read again
        ' each time it is shown.
        If Not Me.Visible Then Exit Sub
        Changed = False
        labTeam1.Text = CardData.Alias1
        labTeam2.Text = CardData.Alias2
        FillList(lstTeam1, CardData.Line1)
        FillList(lstTeam2, CardData.Line2)
        butUp.Enabled = Not (frmLGscore.chkRosterConfirmed.Checked Or TourRR.IsClose)
        butDown.Enabled = butUp.Enabled
    End Sub

    Private Function ReadTeam(ByVal Line As Short) As Short()
        FileGet(6, PlayM, Tour.TPlayNameMainID(Line))
        Return New Short() {0, PlayM.TL1, PlayM.TL2, PlayM.TL3, PlayM.TL4, PlayM.TL5, PlayM.TL6, PlayM.TL7, PlayM.TL8, PlayM.TL9, PlayM.TL10}
    End Function

    Private Sub FillList(ByVal lst As ListBox, ByVal Line As Short)
        On Error GoTo PROC_ERR
        Dim I As Short
        Dim TL() As Short = ReadTeam(Line)
        Dim Bu As String = PlayM.Street
        lst.Items.Clear()
        For I = 1 To 10
            If TL(I) = 0 Then Exit For
            FileGet(6, PlayM, TL(I))
            lst.Items.Add(I & ". " & IIf(Mid(Bu, I, 1) = "/" Or Mid(Bu, I, 1) = "\", "", "(out) ") & Trim(PlayM.NickName) & " / " & RTFName(1, False))
        Next I
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub MoveMember(ByVal Way As Short)
        On Error GoTo PROC_ERR
        Dim lst As ListBox = lstTeam1, Line As Short = CardData.Line1
        If lstTeam2.SelectedIndex >= 0 Then lst = lstTeam2 : Line = CardData.Line2
        Dim A As Short = lst.SelectedIndex + 1
        Dim B As Short = A + Way
        If A < 1 Or B < 1 Or B > lst.Items.Count Then Exit Sub
        Dim TL() As Short = ReadTeam(Line)
        Dim TMP As Short = TL(A)
        TL(A) = TL(B)
        TL(B) = TMP
        ' Each character of Street belongs to the slot at the same position, so it moves with
        ' the member.
        Dim Bu As String = PlayM.Street.PadRight(10)
        Dim CA As String = Mid(Bu, A, 1)
        Mid(Bu, A, 1) = Mid(Bu, B, 1)
        Mid(Bu, B, 1) = CA
        PlayM.Street = Bu
        PlayM.TL1 = TL(1) : PlayM.TL2 = TL(2) : PlayM.TL3 = TL(3) : PlayM.TL4 = TL(4) : PlayM.TL5 = TL(5)
        PlayM.TL6 = TL(6) : PlayM.TL7 = TL(7) : PlayM.TL8 = TL(8) : PlayM.TL9 = TL(9) : PlayM.TL10 = TL(10)
        FilePut(6, PlayM, Tour.TPlayNameMainID(Line))
        Changed = True
        FillList(lst, Line)
        lst.SelectedIndex = B - 1
        Exit Sub
PROC_ERR:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub lstTeam1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTeam1.Click
        lstTeam2.ClearSelected()
    End Sub

    Private Sub lstTeam2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTeam2.Click
        lstTeam1.ClearSelected()
    End Sub

    Private Sub butUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp.Click
        MoveMember(-1)
    End Sub

    Private Sub butDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown.Click
        MoveMember(1)
    End Sub

    Private Sub butClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

End Class
