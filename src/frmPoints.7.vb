' Handles the points form's erase, back, grid-pick and league-toggle events, working on shared
' tournament state in Tour and Newset. Picking a row in GridPlaySGL finds the GridTour row with
' the same 25-character name, reads the tournament index stored after "IX:" in that row, and opens
' the matching lstTMN file before refreshing the flyer panel. Toggling the league box saves the
' choice and reruns the compute button handler.
Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    Private Structure SQL
        Public Name As String
        Public MyDate As String
        Public Time As String
        Public Game As String
        Public EntryFee As String
        Public ProFee As String
        Public ProCut As String
        Public GreenFee As String
        Public Status As String
        Public Format As String
        Public KickOut As String
        Public KnockOut As String
        Public SglTeam As String
        Public Gender As String
        Public Level As String
        Public Regist As String
        Public Handicap As String
        Public Table As String
        Public Calcutta As String
        Public BreakPool As String
        Public BreakFee As String
        Public BreakSold As String
        Public BreakDraw As String
        Public BreakPot As String
        Public BreakWin As String
        Public MaxIn As String
        Public MinIn As String
        Public RanType As String
        Public RaceType As String
    End Structure

    Private Sub picErase_Click(sender As System.Object, e As System.EventArgs) Handles picErase.Click
        RC = MsgBox("Clear all previously logged " & Tour.Tweb & " participation-tickets from current tournament?", MsgBoxStyle.YesNo, GameName)
        ' A MsgBox result of 7 means No, so nothing is cleared.
        If RC = 7 Then Exit Sub
        Dim I As Short = 1
        ' Walks the entries from 1 while Tsex is positive, stopping after entry 128.
        Do While Tour.Tsex(I) > 0
            ' Keeps the first 25 characters and puts five spaces after them, so any ticket text
            ' stored past column 25 is blanked.
            Tour.TWagerCity(I) = Mid(Tour.TWagerCity(I), 1, 25) & "     "
            I = I + 1 : If I > 128 Then Exit Do
        Loop
        picErase.Visible = False : RC = MsgBox("All participation-ticket have been cleared from the current tournament.", MsgBoxStyle.OkOnly, GameName)
    End Sub
    Private Sub labBack_Click(sender As System.Object, e As System.EventArgs) Handles labBack.Click
        If GridPlaySGL.Visible Then
            CloseGridSGL()
            If Participation Then panFlyer.Visible = False
        Else
            CrashStop = True
        End If
    End Sub
    Private Sub GridPlaySGL_Click(sender As Object, e As System.EventArgs) Handles GridPlaySGL.Click
        If GridPlaySGL.SelectedIndex = -1 Then Exit Sub
        ' The first 25 characters of a row are the key shared with GridTour rows.
        Dim Chose As String = Mid(GridPlaySGL.Items(GridPlaySGL.SelectedIndex), 1, 25)
        Dim J As Short, hit As Short = -1
        For J = 0 To GridTour.Items.Count - 1
            If Chose = Mid(GridTour.Items(J), 1, 25) Then hit = J : Exit For
        Next J : If hit = -1 Then Exit Sub              'should never happen
        Dim reel As Short = 0
        Dim S As String = GridTour.Items(hit)
        ' Val reads the digits after "IX:", so a row ending in "IX:4" opens lstTMN item 4.
        reel = Val(Mid(S, InStr(S, "IX:") + 3))
        OpenTourFile(lstTMN.Items(reel))
        HowMany = PlayList()                            'Override HowMany
        GridTour.SelectedIndex = -1
        LoadTourInfo()
        panFlyer.Visible = True
    End Sub
    Private Sub CBleague_CheckedChanged(sender As Object, e As System.EventArgs) Handles CBleague.CheckedChanged
        If SkipCode Then Exit Sub
        ' Exits when ShortVar(22) already matches the box, so a redundant event does not rerun the
        ' computation.
        If (CBleague.Checked And Newset.ShortVar(22) = 1) Or (Not CBleague.Checked And Newset.ShortVar(22) = 0) Then Exit Sub
        Newset.ShortVar(22) = IIf(CBleague.Checked = True, 1, 0)
        ShowLeague = CBleague.Checked
        ' SkipRC is raised only for the duration of the butComp_Click call.
        SkipRC = True
        butComp_Click(sender, e)
        SkipRC = False
    End Sub
End Class
