''' <summary>
''' Shows a check-in list of the tournament's players, where a checked row marks the player as
''' present by storing "1" or "0" at character 35 of that player's Tour.TWagerNote. LoadList builds
''' fixed-width rows from the Tour arrays, sorts them, and checks those whose marker is "1". Later
''' handlers find the player again by reading the alias text at columns 28 to 39 of the selected
''' row. They compare it with Tour.TPlayName, scanning slots from 1 until Tsex is zero or less or
''' slot 128 is passed. LoadingAttend suppresses list events while loading, and each check change
''' refreshes the all-in/all-out marks here or on frmtour, depending on CheckInFromPool.
''' </summary>
Public Class frmAttend
    ''' <summary>
    ''' Trimmed alias of SelectedRecord at load, so a check change for that same player also flips
    ''' frmtour's checked-in labels.
    ''' </summary>
    Dim CurFullSelected As String = "" 'sent from tour, handles if coming
    Dim LoadingAttend As Boolean 'to set if we're loading to prevent control events
    ''' <summary>
    ''' True only while labOwed_Click runs, so that EditRecDat also calls SQLbase.ClickCard.
    ''' </summary>
    Dim RaiseCard As Boolean = False
    ''' <summary>
    ''' Row marker character: "." for checked in, " " otherwise, placed right after the 25-character
    ''' name field.
    ''' </summary>
    Dim MyChar As Char = Nothing


    Private Sub labCarrier_Click(sender As System.Object, e As System.EventArgs) Handles labCarrier.Click
        If UserFileLogged = False Then
            If SetStringVal = False Then
                RC = MsgBox("Text Messaging is only available with an active membership.  Text Messaging allows you to flag players when their table is ready." & vbCrLf & vbCrLf & "Would you like to proceed to the online subscription page now?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub
                ReachMem()
                Exit Sub
            End If
            RC = MsgBox("Text Messaging available with membership only.  Would you like to validate your membership?", vbYesNo, GameName)
            If RC = vbNo Then Exit Sub
            ShowMemberForm()
            If UserFileLogged = False Then Exit Sub
        End If

        ' SelectID returns 0 when the selected alias matches no slot.
        Dim RequestSpot As Short = SelectID()

        PassTextingRecord = Tour.TPlayNameMainID(RequestSpot)

        CheckSMS(Tour.TPlayName(RequestSpot), False)
        If SMScellOnly <> "" Then ' no smsgate or no number to send to
            SMS.lblSMS.Text = "Texting " & Tour.TPlayFullName(RequestSpot) & " at " & vbCrLf & SMScellOnly
            SMS.ShowDialog()
        End If
    End Sub

    Private Sub frmAttend_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    Private Sub frmAttend_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Centres horizontally over Pool and places the form a third of the way down Lheight.
        Me.Left = Pool.Left + (Pool.Width - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon

        Me.Text = MeText() & " / " & "Attendance Check-In Log"
        If SelectedRecord > 0 Then CurFullSelected = Trim(Tour.TPlayName(SelectedRecord))
        ' Rows are added with a checked state, which raises ItemCheck; the flag makes that handler
        ' exit during loading.
        LoadingAttend = True
        LoadList()
        lstAttend.SelectedIndex = -1
        LoadingAttend = False
    End Sub
    Private Sub LoadList()
        On Error GoTo GetOut
        Dim strarr As List(Of String) = New List(Of String)
        strarr.Clear()

        Dim Idx As Short = 1
        ' Stops at the first empty slot (Tsex zero or less) or after slot 128.
        Do Until Tour.Tsex(Idx) <= 0
            ' Pads short notes to 35 characters so character 35 exists for both the test below and
            ' the Mid(…,1,34) rewrite in ItemCheck; for example, "abc" gains 32 spaces and reads
            ' as not checked in.
            If Len(Tour.TWagerNote(Idx)) < 35 Then Tour.TWagerNote(Idx) = Trim(Tour.TWagerNote(Idx)).PadRight(35)

            ' File number 4 is closed before each open so reopening an already open number does
            ' not raise an error; it is closed again after the loop.
            FileClose(4)
            FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

            If Mid(Tour.TWagerNote(Idx), 35, 1) = "1" Then
                MyChar = "."
            Else
                MyChar = " "
            End If
            ' Layout: name in columns 1–25, marker at 26, then " alias " padded to 14 characters
            ' from 27, so the alias starts at column 28. For alias "Bob", Mid(row, 28, 12) trims
            ' back to "Bob". After that come the contact and the right-aligned amount due.
            strarr.Add(Make25Max(Tour.TPlayFullName(Idx), 25, False) & MyChar & (" " & Trim(Tour.TPlayName(Idx)) & " ").PadRight(14) & " | " & GetContact(Trim(Tour.TPlayName(Idx)), False, False, False, False, True, False, False) & " | " & (DolSign & Format(Mydue(Idx, False), "0.00")).PadLeft(8))

            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop
        FileClose(4)

        ' Sorting orders rows by full name, so list positions do not match Tour slots; this is why
        ' lookups go by alias text.
        strarr.Sort()
        For Idx = 0 To strarr.Count - 1
            ' The checked state comes from the column-26 marker written above.
            lstAttend.Items.Add(strarr(Idx), Mid(strarr(Idx), 26, 1) = ".")
        Next
        UpdateAllMark()
        Exit Sub

' Any error shows a message, releases file 4 and disposes the form.
GetOut:
        RC = MsgBox("Cannot open the attendance Check-In window.", , GameName)
        FileClose(4)
        Dispose()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Opens the player's database record in SQLbase by alias search, then rebuilds the selected
    ''' row so edited contact or due amounts show.
    ''' </summary>
    Private Sub EditRecDat(ByVal TheLine As Short)
        On Error GoTo ErrorRoutine
        ' 0 is what SelectID returns when no slot matched.
        If TheLine = 0 Then
            RC = MsgBox("Unable to resolve player's database record.", , GameName)
            Exit Sub
        End If

        Pool.CheckDatOpen()
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        SQLbase.radAlias.Checked = True
        SQLbase.TextBoxName.Text = Trim(Tour.TPlayName(TheLine))
        SQLbase.SearchData()

        ' One hit loads row 0; no hit leaves without the dialog; several hits only warn and still
        ' open the dialog.
        If SQLbase.SDGV.RowCount = 1 Then
            SQLbase.lblIDgrid.Text = SQLbase.SDGV.Rows(0).Cells(0).Value
            Application.DoEvents()
            SQLbase.GetIt(0)
        ElseIf SQLbase.SDGV.RowCount = 0 Then
            RC = MsgBox("Not able to retrieve " & Trim(Tour.TPlayName(TheLine)) & " record.", , GameName)
            GoTo GetOut
        ElseIf SQLbase.SDGV.RowCount > 1 Then
            RC = MsgBox("Multiple " & Trim(Tour.TPlayName(TheLine)) & " Alias record.", , GameName)
        End If

        If RaiseCard = True Then SQLbase.ClickCard(False)

        Application.DoEvents()
        Cursor = Cursors.Default
        SQLbase.ShowDialog()

        If Mid(Tour.TWagerNote(TheLine), 35, 1) = "1" Then MyChar = "." Else MyChar = " "
        ' Replaces the row in place with the same layout as LoadList; the list is not re-sorted.
        lstAttend.Items(lstAttend.SelectedIndex) = Make25Max(Tour.TPlayFullName(TheLine), 25, False) & MyChar & (" " & Trim(Tour.TPlayName(TheLine)) & " ").PadRight(14) & " | " & GetContact(Trim(Tour.TPlayName(TheLine)), False, False, False, False, True, False, False) & " | " & (DolSign & Format(Mydue(TheLine, False), "0.00")).PadLeft(8)
        ' Refreshes the name and skill-rank panel after the edit, as SelectedIndexChanged does.
        If FarGOenabled = True Then
            labName.Text = Trim(Tour.TPlayFullName(TheLine))
            labName.Visible = True
            lblMemFargo.Text = Pool.RTskillRankToShow(TheLine, "", True, False, True, False)
            panMemFargo.Visible = True
        End If


GetOut:
        Cursor = Cursors.Default

        Exit Sub
ErrorRoutine:
        ' Restores the cursor before reporting, because the error may occur after the wait cursor
        ' was set.
        Cursor = Cursors.Default
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub lstAttend_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstAttend.ItemCheck
        ' Ignores the check events raised by LoadList's Add calls.
        If LoadingAttend = True Then Exit Sub
        On Error GoTo Whatever

        Dim Idx As Short = 1
        Do Until Tour.Tsex(Idx) <= 0
            ' The player is taken from the currently selected row's alias, not from e.Index.
            If Trim(Mid(lstAttend.SelectedItem, 28, 12)) = Trim(Tour.TPlayName(Idx)) Then
                If Len(Tour.TWagerNote(Idx)) < 35 Then Tour.TWagerNote(Idx) = Trim(Tour.TWagerNote(Idx)).PadRight(35)
                If e.NewValue = CheckState.Checked Then
                    ' Keeps the first 34 characters and sets character 35 to "1"; the padding
                    ' above guarantees 34 exist.
                    Tour.TWagerNote(Idx) = Mid(Tour.TWagerNote(Idx), 1, 34) & "1"
                    If CheckInFromPool = False Then
                        ' The tour form's labels change only when this player was the one selected
                        ' there.
                        If Trim(Mid(lstAttend.SelectedItem, 28, 12)) = CurFullSelected Then
                            frmtour.labCheckedIn.Visible = True
                            frmtour.labCheckedOut.Visible = False
                        End If
                    Else
                        ' Updates Pool's check-in image only if its picture panel is showing this
                        ' slot.
                        If Pool.panPic.Visible = True And Pool.picTiny.Tag = Idx Then Pool.labCheckInOut.Image = Pool.labCheckedIn.Image
                    End If
                Else
                    Tour.TWagerNote(Idx) = Mid(Tour.TWagerNote(Idx), 1, 34) & "0"
                    If CheckInFromPool = False Then
                        If Trim(Mid(lstAttend.SelectedItem, 28, 12)) = CurFullSelected Then
                            frmtour.labCheckedIn.Visible = False
                            frmtour.labCheckedOut.Visible = True
                        End If
                    Else
                        If Pool.panPic.Visible = True And Pool.picTiny.Tag = Idx Then Pool.labCheckInOut.Image = Pool.labCheckedOut.Image
                    End If
                End If
                Exit Do
            End If
            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop

        UpdateAllMark()

        Exit Sub
' Resume Next continues after the failing line once the close has been requested.
Whatever:
        RC = MsgBox("Error recording Check-In/Out.  Closing attendance window.", , GameName)
        Close()
        Resume Next
    End Sub
    Private Sub UpdateAllMark()
        ' The mark lives on this form when opened from Pool, otherwise on frmtour.
        If CheckInFromPool = True Then SetAttendIcon() Else frmtour.SetAttendIcon(True)
    End Sub
    Private Sub SetAttendIcon()
        Dim Idx As Short = 1
        Dim AllIn As Boolean = True
        ' AllIn stays True when slot 1 is already empty, so an empty roster shows as all in.
        Do Until Tour.Tsex(Idx) <= 0
            If Mid(Tour.TWagerNote(Idx), 35, 1) <> "1" Then
                AllIn = False
                Exit Do
            End If
            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop

        If AllIn = True Then
            labAllIn.Visible = True
            labAllOut.Visible = False
        Else
            labAllOut.Visible = True
            labAllIn.Visible = False
        End If
    End Sub

    Private Sub labPrinter_Click(sender As System.Object, e As System.EventArgs) Handles labPrinter.Click
        If lstAttend.Items.Count = 0 Then
            RC = MsgBox("No registration yet.", , GameName)
            Exit Sub
        End If
        ' Printing goes through frmPrint with item set 23.
        frmPrint.SetItems(23)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns the Tour slot whose alias matches the selected row, or 0 if none does.
    ''' </summary>
    Private Function SelectID() As Short
        Dim Idx As Short = 1
        Do Until Tour.Tsex(Idx) <= 0
            If Trim(Mid(lstAttend.SelectedItem, 28, 12)) = Trim(Tour.TPlayName(Idx)) Then
                SelectID = Idx
                Exit Function
            End If
            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop
        Return 0
    End Function
    Private Sub labData_Click(sender As System.Object, e As System.EventArgs) Handles labData.Click
        If LoadingAttend = True Then Exit Sub
        ' Avoids EditRecDat's lookup when nothing is selected.
        If lstAttend.SelectedItem = Nothing Then
            RC = MsgBox("No record selected.", , GameName)
            Exit Sub
        End If
        Dim RequestSpot As Short = SelectID()
        EditRecDat(RequestSpot)
    End Sub
    Private Sub lstAttend_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAttend.SelectedIndexChanged
        If LoadingAttend = True Then Exit Sub
        ' Clearing the selection hides the per-player buttons and panel; the loop below then
        ' matches nothing.
        If lstAttend.SelectedItem = Nothing Then
            labData.Visible = False
            labOwed.Visible = False
            labCarrier.Visible = False
            labName.Visible = False
            labName.Text = ""
            panMemFargo.Visible = False
        End If
        Dim Idx As Short = 1
        Do Until Tour.Tsex(Idx) <= 0
            If Trim(Mid(lstAttend.SelectedItem, 28, 12)) = Trim(Tour.TPlayName(Idx)) Then
                labData.Visible = True
                labOwed.Visible = True
                ' The texting button appears only when an SMS gateway is configured.
                labCarrier.Visible = IIf(MySMSgateway <> "", True, False)
                If FarGOenabled = True Then
                    labName.Text = Trim(Tour.TPlayFullName(Idx))
                    labName.Visible = True
                    lblMemFargo.Text = Pool.RTskillRankToShow(Idx, "", True, False, True, False) ' sex set to false to suppress short name when possible for better to fit string instead of just center
                    panMemFargo.Visible = True
                End If
                Exit Do
            End If
            Idx = Idx + 1
            If Idx > 128 Then Exit Do
        Loop
    End Sub
    Private Sub panMemFargo_Click(sender As System.Object, e As System.EventArgs) Handles panMemFargo.Click, lblMemFargo.Click
        RC = MsgBox("Click the Card icon to access the player's record if updates are required.", , GameName)
        Exit Sub
    End Sub
    Private Sub labOwed_Click(sender As System.Object, e As System.EventArgs) Handles labOwed.Click
        ' Reuses the data-edit path and sets the flag so the card opens too, then clears it so
        ' plain data clicks do not.
        RaiseCard = True
        labData_Click(sender, e)
        RaiseCard = False
        Exit Sub
    End Sub

    Private Sub labVid_Click(sender As System.Object, e As System.EventArgs) Handles labVid.Click, lavVidText.Click
        ' Opens help video 38.
        GoToVideo(38)
    End Sub
End Class
