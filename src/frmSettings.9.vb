' Settings-form handlers that validate typed numbers, reset payout tables to defaults, paint a
' preview background, and download and unpack a background image collection. Most handlers end by
' enabling cmdApply, so a change takes effect only when the user applies it. The three numeric
' text boxes filter keystrokes and swap '.' and ',' to match the Comma flag; Enter or leaving the
' box reformats the value and reruns SimPO. The background download goes through FTPSdownload,
' then BGunzip, which reports its result through the shared UnzipSuccess flag that labIM_Click
' reads afterwards.
Imports System.IO

Imports ICSharpCode.SharpZipLib.Zip

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub LabResetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabResetDefault.Click
        Dim i As Short, j As Short
        ' Only the radio buttons are checked, so if none of RB1, RB2 or RB3 is set, nothing is
        ' reset, but the reload steps after End If still run.
        If RB1.Checked Or RB2.Checked Then
            RC = CShort(MsgBox("Reset current " & IIf(OFS = 10, "single", "double") & " table as per " & GameName & " default?", MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.No Then Exit Sub
            ' OFS = 10 resets index 0, which the prompt calls the single table; any other OFS
            ' value resets index 1, the double table.
            ResetPayout(CShort(IIf(OFS = 10, 0, 1)))
            ' Copies the freshly reset 17 x 8 payout grid from MyHall into SDblTable so the form's
            ' working copy matches what SaveHall writes.
            For i = 1 To 17
                For j = 1 To 8
                    SDblTable(i, j) = MyHall.PayOut(i, j)
                Next j
            Next i
            SaveHall()
        ElseIf RB3.Checked Then
            RC = CShort(MsgBox("Reset current CHIP table as per " & GameName & " default?", MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.No Then Exit Sub
            ResetNewPayoutArray1()
            ' The CHIP table is a 12 x 12 grid copied from Newset after ResetNewPayoutArray1
            ' refills it.
            For i = 1 To 12
                For j = 1 To 12
                    CHIPTable(i, j) = Newset.PayoutArray1(i, j)
                Next j
            Next i
            SaveNewSet()
        End If
        ' Reloads the grid and recomputes the column and play totals so the display shows the
        ' reset values.
        LoadCommon()
        LoadTable()
        CheckPer(CurCol, False)
        CheckPlay()
        cmdApply.Enabled = True
    End Sub

    Private Sub txtPerP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerP.Click
        ' Selects the whole text (Home, then Shift+End) so the next keystroke replaces the old
        ' value.
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtPerP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerP.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtPerP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPerP.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' Maps the separator key to the current locale: with Comma set, '.' (46) becomes ',' (44);
        ' without it, ',' becomes '.'. Either key therefore yields the expected separator.
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        ' Enter (13) commits the value and must lie between 1 and 100. An out-of-range value puts
        ' the previous SprizeAll back into the box, so the next step re-reads that restored text
        ' and effectively keeps the old value.
        If KeyAscii = 13 Then
            If Pool.FixC((txtPerP.Text)) < 1 Or Pool.FixC((txtPerP.Text)) > 100 Then
                RC = CShort(MsgBox("The percentage of registrations allocated to prize must be between 1 and 100.  Now resetting previous value...", MsgBoxStyle.OkOnly, GameName))
                txtPerP.Text = Format(SprizeAll, "00.0")
                txtPerP.Focus()
                SendKeys.Send("{home}+{end}")
            Else
                picGuard.Focus()
            End If
            ' Rounds to one decimal and shows at least two integer digits, e.g. 5 becomes "05.0".
            SprizeAll = System.Math.Round(Pool.FixC((txtPerP.Text)), 1)
            txtPerP.Text = Format(SprizeAll, "00.0")
            If fraSim.Visible Then SimPO()
        ElseIf Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8) Then
            RC = CShort(MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName))
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtPerP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerP.Leave
        ' On leaving the box, the accepted range is 0 to 100. Out of range, the old value is
        ' restored and focus is forced back, and the early exit leaves SprizeAll unchanged.
        If Pool.FixC((txtPerP.Text)) < 0 Or Pool.FixC((txtPerP.Text)) > 100 Then
            RC = CShort(MsgBox("The percentage of registrations allocated to prize must be between 0 and 100.  Now resetting previous value...", MsgBoxStyle.OkOnly, GameName))
            txtPerP.Text = Format(SprizeAll, "00.0")
            txtPerP.Focus()
            SendKeys.Send("{home}+{end}")
            Exit Sub
        End If
        ' Unlike the Enter path, the value is stored without rounding. Only the display is cut to
        ' one decimal by the format.
        SprizeAll = Pool.FixC((txtPerP.Text))
        txtPerP.Text = Format(SprizeAll, "00.0")
        If fraSim.Visible Then SimPO()
    End Sub

    Private Sub txtPerP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerP.TextChanged

    End Sub

    Private Sub txtSP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSP.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub txtSP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSP.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        ' Enter reformats the amount with two decimals (e.g. 12.5 becomes "12.50") and reruns
        ' SimPO. Focus then moves to picGuard so the box loses its caret.
        If KeyAscii = 13 Then
            txtSP.Text = Format(Pool.FixC((txtSP.Text)), "###0.00")
            SimPO()
            picGuard.Focus()
        ElseIf Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8) Then
            RC = CShort(MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName))
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtSP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSP.Leave
        ' SimPO is rerun on leave only while fraSim is shown. On Enter it runs regardless.
        If fraSim.Visible Then
            txtSP.Text = Format(Pool.FixC((txtSP.Text)), "###0.00")
            SimPO()
        End If
    End Sub

    Private Sub txtAD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If Comma And KeyAscii = 46 Then
            KeyAscii = 44
        ElseIf Not Comma And KeyAscii = 44 Then
            KeyAscii = 46
        End If
        ' Same key filter and separator swap as txtSP. Enter formats with two decimals, reruns
        ' SimPO and moves focus away.
        If KeyAscii = 13 Then
            txtAD.Text = Format(Pool.FixC((txtAD.Text)), "###0.00")
            SimPO()
            picGuard.Focus()
        ElseIf Not (KeyAscii > 47 And KeyAscii < 58 Or KeyAscii = 46 Or KeyAscii = 44 Or KeyAscii = 8) Then
            RC = CShort(MsgBox("Only Digits and the decimal separator are accepted in this field.", MsgBoxStyle.OkOnly, GameName))
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub TBspeed2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBspeed2.Scroll
        ' Shows the slider value in seconds in the label, e.g. value 5 shows "(5 secs)".
        labAutoScrollSpeed.Text = "Bracket Auto-Scroll (" & TBspeed2.Value & " secs)"
        cmdApply.Enabled = True
    End Sub

    Private Sub TBspeed1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBspeed1.Scroll
        cmdApply.Enabled = True
    End Sub

    Private Sub picBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBack.Click

    End Sub

    Private Sub picBack_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picBack.Paint
        ' Nothing is drawn unless PaintIt is set. The old brush is disposed before a new one
        ' replaces it, so repeated repaints do not pile up GDI brushes.
        If PaintIt Then
            If baseBackground IsNot Nothing Then baseBackground.Dispose()
            ' Indexes 8 to 11 pick the gradient's start colour, and any other index falls back to
            ' the same DarkRed as index 9. Each gradient runs diagonally from the top-left corner
            ' to Black at the bottom-right, sized to the current picBack dimensions.
            If cmbback.SelectedIndex = 8 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(picBack.Width, picBack.Height), System.Drawing.Color.DarkOliveGreen, System.Drawing.Color.Black)
            ElseIf cmbback.SelectedIndex = 9 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(picBack.Width, picBack.Height), System.Drawing.Color.DarkRed, System.Drawing.Color.Black)
            ElseIf cmbback.SelectedIndex = 10 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(picBack.Width, picBack.Height), System.Drawing.Color.DarkMagenta, System.Drawing.Color.Black)
            ElseIf cmbback.SelectedIndex = 11 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(picBack.Width, picBack.Height), System.Drawing.Color.DarkSlateGray, System.Drawing.Color.Black)
            Else
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(picBack.Width, picBack.Height), System.Drawing.Color.DarkRed, System.Drawing.Color.Black)
            End If
            e.Graphics.FillRectangle(baseBackground, picBack.ClientRectangle)
        End If
    End Sub

    Private Sub chkDSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmdApply.Enabled = True
    End Sub

    Private Sub chkSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmdApply.Enabled = True
    End Sub

    ''' <summary>
    ''' One handler for all five txtAI boxes selects the whole text on entry.
    ''' </summary>
    Private Sub txtAI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAI5.Enter, txtAI4.Enter, txtAI3.Enter, txtAI2.Enter, txtAI1.Enter
        SendKeys.Send("{home}+{end}")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        panInfo.Visible = False
    End Sub

    Private Sub txtAID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAI5.TextChanged, txtAI4.TextChanged, txtAI3.TextChanged, txtAI2.TextChanged, txtAI1.TextChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub txtGridPay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridPay.Leave
        ' The Visible test stops a second write when the box is already hidden. MyX = 1 writes
        ' through PlayWrite, and any other column through CellWrite.
        If txtGridPay.Visible Then
            If MyX = 1 Then
                PlayWrite()
                txtGridPay.Visible = False
            Else
                CellWrite()
                txtGridPay.Visible = False
            End If
        End If
    End Sub

    Private Sub chkGotOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGotOff.CheckedChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub chkAlready_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlready.CheckedChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub lblFeature_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFeature.Click
        panInfo.Visible = Not panInfo.Visible
    End Sub

    ''' <summary>
    ''' Walks the tree iteratively with a stack instead of recursion, collecting every file path.
    ''' For each subfolder it creates the matching folder under GamePath.
    ''' </summary>
    Private Function GetFilesRecursive(ByVal initial As String) As List(Of String)
        Dim result As List(Of String) = New List(Of String)()
        Dim dirStack As Stack(Of String) = New Stack(Of String)()
        Dim NewDir As String
        dirStack.Push(initial)
        Do Until dirStack.Count = 0
            Dim [next] As String = dirStack.Pop()
            Try
                result.AddRange(Directory.GetFiles([next], "*.*"))
                For Each subDir As String In Directory.GetDirectories([next])
                    ' Takes the part of the path after the first "GameName\", e.g.
                    ' "...\Name\Img\A" with GameName "Name" gives "Img\A". InStr finds the 1-based
                    ' start of the marker, and adding Len(GameName)+1 skips past the backslash.
                    NewDir = Mid$(subDir, InStr(subDir, GameName & "\") + Len(GameName) + 1)
                    If Directory.Exists(GamePath & NewDir) = False Then Directory.CreateDirectory(GamePath & NewDir)
                    dirStack.Push(subDir)
                Next
            Catch ex As Exception
            End Try
        Loop
        Return result
    End Function

    Private Sub chkMDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMDay.CheckedChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub cmbExceed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExceed.SelectedIndexChanged
        cmdApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Extracts every entry of the zip into targetdir, which must end with a separator because
    ''' paths are built by plain concatenation. UnzipSuccess is set True only after the loop
    ''' completes. On an exception, the Finally block closes the streams and the exception reaches
    ''' the caller with the flag still False.
    ''' </summary>
    Private Sub BGunzip(ByVal filename As String, ByVal targetdir As String, Optional ByVal overwrite As Boolean = True)
        UnzipSuccess = False
        Dim zipped As New ZipInputStream(File.OpenRead(filename))
        Dim z As ZipEntry
        Dim outStream As FileStream = Nothing
        Try
        z = zipped.GetNextEntry()
        While Not z Is Nothing
            ' Entries whose resolved path would fall outside targetdir are skipped without being
            ' written.
            If Not IsInsideFolder(targetdir, targetdir + z.ToString()) Then
                z = zipped.GetNextEntry()
                Continue While
            End If
            ' In VB the bound 2048 gives a 2049-byte buffer. Each entry is copied chunk by chunk
            ' until Read returns 0.
            Dim data(2048) As Byte
            Dim bytesRead As Integer = -1
            ' With overwrite, existing files are replaced (FileMode.Create). Without it, CreateNew
            ' throws if the file already exists, which ends the whole extraction.
            If overwrite Then
                outStream = New FileStream(targetdir + z.ToString(), FileMode.Create)
            Else
                outStream = New FileStream(targetdir + z.ToString(), FileMode.CreateNew)
            End If
            Do
                bytesRead = zipped.Read(data, 0, data.Length)
                If bytesRead <= 0 Then
                    Exit Do
                End If
                outStream.Write(data, 0, bytesRead)
            Loop
            outStream.Flush()
            outStream.Close()
            z = zipped.GetNextEntry()
        End While
        Finally
            If outStream IsNot Nothing Then outStream.Close()
            zipped.Close()
        End Try
        UnzipSuccess = True
    End Sub

    Private Function IsInsideFolder(ByVal baseDir As String, ByVal candidate As String) As Boolean
        ' Appending "x" and taking the directory name yields the folder itself whether or not
        ' baseDir ends with a separator. The separator is then re-added so that "bg" does not
        ' match "bgold".
        Dim root As String = Path.GetDirectoryName(Path.GetFullPath(baseDir & "x"))
        If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then root &= Path.DirectorySeparatorChar
        ' GetFullPath resolves ".." segments, so "root\..\a.txt" becomes a path above root and
        ' fails the prefix test. The comparison ignores case.
        Dim full As String = Path.GetFullPath(candidate)
        Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub labIM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labIM.Click, picHelp44.Click
        On Error GoTo PROC_ERR

        Dim WillDownload As Short

        WillDownload = 1
        ' When seldatobgd.txt already exists in the background folder, the download offer is
        ' skipped and the image picker opens directly.
        If Not File.Exists(GamePath & BackgdPath & "seldatobgd.txt") Then
            RC = CShort(MsgBox(PubWebName & " offers a free collection of ready-to-use images to use as bracket backgrounds. Would you like to download the collection?" & vbCrLf & vbCrLf & "Once the collection is downloaded, you’ll be able to make your selection. You can also create your own custom image, or revert to our standard background schemes at any time using the drop down listing.", _
                MsgBoxStyle.YesNo, GameName))
            If RC = MsgBoxResult.Yes Then
                If Not IsConnectionAvailable() Then
                    RC = CShort(MsgBox("No Internet connection detected, unable to download background image collection.", _
                        MsgBoxStyle.OkOnly, GameName))
                    OpenImage()
                    Exit Sub
                End If
                frmWait.lblTell.Text = "Downloading Background Collection..."
                frmWait.Show()
                Application.DoEvents()
                frmWait.PGB.Value = 0
                frmWait.PGB.Visible = True
                ' DownloadDone is set to 1 here only on success. On failure its value picks the
                ' message: 0 shows the not-found notice, above 1 shows FTPSdownloadErrmessage, and
                ' 1 shows nothing.
                If FTPSdownload(ServerRoot & "/download/rrimage.zip", GamePath & BackgdPath & "rrimage.zip", frmWait.PGB) Then
                    DownloadDone = 1
                    frmWait.lblTell.Text = "Extracting Background Images..."
                    Application.DoEvents()
                    ' While WillDownload is 10, the error handler resumes at the next statement.
                    ' If BGunzip throws, control therefore continues to the UnzipSuccess test,
                    ' which reports the failure.
                    WillDownload = 10
                    BGunzip(GamePath & BackgdPath & "rrimage.zip", GamePath & BackgdPath, True)
                    Application.DoEvents()
                    wait(500)
                    If Not UnzipSuccess Then
                        RC = CShort(MsgBox("An error occurred while extracting the collection, please try downloading again in a few minutes.  Contact support if the error persist.", MsgBoxStyle.OkOnly, GameName))
                        WillDownload = 10
                        ' Deleting the zip runs under WillDownload 10, so a failed Kill is
                        ' ignored. Setting it to 11 afterwards sends later errors to ErrorNotice.
                        Kill(GamePath & BackgdPath & "rrimage.zip")
                        WillDownload = 11
                        BusyShuffling = False
                        frmWait.Dispose()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    WillDownload = 10
                    Kill(GamePath & BackgdPath & "rrimage.zip")
                    WillDownload = 11
                ElseIf DownloadDone = 0 Then
                    RC = CShort(MsgBox("Cannot locate the collection online.  Contact support@" & PubWebsite & ".", MsgBoxStyle.OkOnly, GameName))
                ElseIf DownloadDone > 1 Then
                    RC = CShort(MsgBox(FTPSdownloadErrmessage, MsgBoxStyle.OkOnly, GameName))
                End If
                ' Clears the busy flag, closes the wait form and restores the cursor after any
                ' outcome, then opens the image picker.
                BusyShuffling = False
                frmWait.Dispose()
                Me.Cursor = Cursors.Default
                OpenImage()
            Else
                OpenImage()
            End If
        Else
            OpenImage()
            Exit Sub
        End If
Exit Sub
PROC_ERR:
        ' Errors are resumed past only in the extraction and deletion steps (WillDownload 10). In
        ' all other steps they are reported and the handler ends.
        If WillDownload = 10 Then Resume Next
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    Private Sub chkJoeFlag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJoeFlag.CheckedChanged
        ' LoadingSet ignores changes made while settings are being loaded. SkipCode ignores the
        ' programmatic uncheck done just below, so no message or re-entry follows.
        If LoadingSet Then Exit Sub
        If SkipCode Then Exit Sub
        If chkJoeFlag.Checked Then
            ' With TRanMan 4 and a Tstatus above 0, flags cannot be turned on. The box is
            ' unchecked again and cmdApply is left untouched.
            If Tour.TRanMan = 4 And Tour.Tstatus > 0 Then
                RC = CShort(MsgBox("Player's flags cannot be turned ON during a " & DoubleID & " event.", MsgBoxStyle.OkOnly, GameName))
                SkipCode = True
                chkJoeFlag.Checked = False
                SkipCode = False
                Exit Sub
            Else
                ' Flags and pictures are exclusive: checking one clears the other. Clearing it
                ' runs the other handler, which only enables cmdApply because its box is now
                ' unchecked.
                Me.chkJoePic.Checked = False
            End If
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub chkJoePic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJoePic.CheckedChanged
        If LoadingSet Then Exit Sub
        If SkipCode Then Exit Sub
        ' Mirror of chkJoeFlag: same TRanMan/Tstatus block, and checking pictures clears flags.
        If chkJoePic.Checked Then
            If Tour.TRanMan = 4 And Tour.Tstatus > 0 Then
                RC = CShort(MsgBox("Player's pictures cannot be turned ON during a " & DoubleID & " event.", MsgBoxStyle.OkOnly, GameName))
                SkipCode = True
                chkJoePic.Checked = False
                SkipCode = False
                Exit Sub
            Else
                Me.chkJoeFlag.Checked = False
            End If
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub LabREADME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabREADME.Click
        ' Worked example shown to the user: $35 x 2 plus $25 x 2 gives $120, split over four
        ' players gives $30 each.
        RC = CShort(MsgBox("The default Prize/Positions for the Modified-formats are adjusted using the ""Double"" format payout, but will vary based on the bracket size in use, which in turn is based on the number of participants.  Seldato will automatically make the proper adjustments for you." & vbCrLf & vbCrLf & _
                            "For example; Position 5->8 on a 32-Modified are at the same level, while on a 16-Modified 5->6 and 7->8 are at two different level.  In a scenario where your payout-settings are granting position 5->6 " & DolSign & "35 each, and 7->8 " & DolSign & "25 each, participants holding a final positions of 5->8 on a 32-Modified will each receive " & DolSign & "30 (" & DolSign & "120 total / 4)." & vbCrLf & vbCrLf & _
                            "These adjustments already took place when looking at the report ""Player's Ranking"" and at other various screen positions.  Any prize-amount displayed by Seldato, always represents the amount granted to individual player.", MsgBoxStyle.OkOnly, GameName))
        Exit Sub
    End Sub

    Private Sub labReset_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labReset.DoubleClick
        ' Needs two separate Yes answers. Either No leaves all settings untouched.
        RC = CShort(MsgBox("This action will reset all custom-settings to their default values.  Use only if you suspect a setting-file to be corrupted, and preventing normal usage.  Continue?", MsgBoxStyle.YesNo, GameName))
        If RC = MsgBoxResult.No Then Exit Sub
        RC = CShort(MsgBox("Please re-confirm the reset of all custom settings...", MsgBoxStyle.YesNo, GameName))
        If RC = MsgBoxResult.No Then Exit Sub
        ' Writes the defaults to both settings stores, closes open files, then ends the process
        ' with End, so the defaults load on the next start.
        LoadDefaultSettings()
        SaveSettings(True)
        InitNewSet(False)
        SaveNewSet()
        FileClose()
        RC = CShort(MsgBox("Default settings restored.  Seldato will now shut-down.  Restart Seldato to load the new settings.", MsgBoxStyle.OkOnly, GameName))
        End
        Exit Sub
    End Sub

End Class
