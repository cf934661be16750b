' Copies the visible contact fields of one player record into the shared CopyRec structure and
' writes them back into the form for another record, with the context-menu captions tracking
' whether a copy exists. OnDownloadComplete swaps the local player.ipp database for a downloaded
' backup zip: it saves a timestamped copy, deletes the live file, unzips the backup in its place,
' optionally mirrors both files to CoreGamePath, then reopens file 3 and refreshes the grid. The
' Stp counter records how far that swap got, so the error handler can restore the timestamped
' copy, retry the unzip or only report.
Imports System.IO
Imports System.ComponentModel

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Public WithEvents lblXtra As System.Windows.Forms.Label
    Public WithEvents txtXtra As System.Windows.Forms.TextBox
    Public WithEvents picXtra As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The caption is rebuilt on every opening so it names the record selected at that moment.
    ''' </summary>
    Private Sub ContextCP_Opening(sender As Object, e As CancelEventArgs) Handles ContextCP.Opening
        CopyInfoToolStripMenuItem.Text = "Copy " & RTFName(2, False) & "'s Contact Info"
    End Sub

    Private Sub CopyInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyInfoToolStripMenuItem.Click
        PlaymCopy()
    End Sub

    Private Sub PasteInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteInfoToolStripMenuItem.Click
        ' The paste caption stays at its default until PlaymCopy renames it, so an unchanged
        ' caption means CopyRec holds nothing yet.
        If PasteInfoToolStripMenuItem.Text = "Paste Contact Info" Then
            RC = MsgBox("Nothing to paste.  You must first select a record and right-click the same icon to copy a record's info.", , GameName)
        Else
            PlaymPaste()
        End If
    End Sub

    Private Sub PlaymCopy()
        ' For team records the street is not copied and an empty string is stored instead.
        CopyRec.CHKTM = chkTeam.Checked
        If CopyRec.CHKTM = False Then CopyRec.Street = Trim(txtStreet.Text) Else CopyRec.Street = ""
        CopyRec.City = Trim(txtCity.Text)
        CopyRec.SKA = cmbSkill.SelectedIndex
        CopyRec.SKB = cmbSkillB.SelectedIndex
        CopyRec.BAVG = Trim(txtGRating.Text)
        CopyRec.RTG = Trim(txtNewRating.Text)
        CopyRec.Country = Trim(txtCountry.Text)
        CopyRec.State = Trim(txtState.Text)
        CopyRec.Postal = Trim(txtPostal.Text)
        CopyRec.WorkN = Trim(txtWorkN.Text)
        CopyRec.WExtn = Trim(txtWorkExtN.Text)
        CopyRec.HomeN = Trim(txtHomeN.Text)

        CopyRec.SMScheck = chkEmail.Checked
        CopyRec.Email = Trim(txtEmail.Text)
        CopyRec.Group = Trim(txtGroup.Text)
        CopyRec.FargoID = Trim(txtFargoID.Text)
        CopyRec.AddInfo = Trim(txtAddInfo.Text)
        CopyRec.CHKTM = chkTeam.Checked
        CopyRec.Male = radMale.Checked
        CopyRec.Female = radFemale.Checked
        CopyRec.Mix = radMix.Checked
        ' Renaming the paste item is what enables PlaymPaste through the caption test in the Click
        ' handler.
        PasteInfoToolStripMenuItem.Text = "Paste " & RTFName(2, False) & "'s Contact Info"
    End Sub

    Private Sub PlaymPaste()
        txtStreet.Text = CopyRec.Street
        txtCity.Text = CopyRec.City
        txtState.Text = CopyRec.State
        txtCountry.Text = CopyRec.Country
        txtPostal.Text = CopyRec.Postal
        txtWorkN.Text = CopyRec.WorkN
        txtWorkExtN.Text = CopyRec.WExtn
        txtHomeN.Text = CopyRec.HomeN
        txtEmail.Text = CopyRec.Email
        txtGroup.Text = CopyRec.Group
        txtFargoID.Text = CopyRec.FargoID
        chkTeam.Checked = CopyRec.CHKTM
        ' A team record hides and clears chkTemp and PictureBox6; any other record shows them
        ' again.
        If chkTeam.Checked = True Then
            chkTemp.Checked = False
            PictureBox6.Visible = False
            chkTemp.Visible = False
        Else
            PictureBox6.Visible = True
            chkTemp.Visible = True
        End If
        radMale.Checked = CopyRec.Male
        radFemale.Checked = CopyRec.Female
        radMix.Checked = CopyRec.Mix
        cmbSkill.SelectedIndex = CopyRec.SKA
        cmbSkillB.SelectedIndex = CopyRec.SKB
        txtNewRating.Text = CopyRec.RTG
        txtGRating.Text = CopyRec.BAVG
        txtAddInfo.Text = CopyRec.AddInfo
        ' The SMS opt-in is cleared on every paste; the reminder only appears when the copied
        ' record had it set.
        If CopyRec.SMScheck = True Then
            RC = MsgBox("Note that the SMS text authorization must be reconfirmed." & vbNewLine & vbNewLine & "(" & ChrW(34) & "Opt-In SMS" & ChrW(34) & " box to the right of Cell #).", , GameName & "SMS Opt-In")
            chkEmail.Checked = False
        Else
            chkEmail.Checked = False
        End If
        ' WarnELOcopied keeps this notice to the first paste of the session.
        If WarnELOcopied = False Then
            WarnELOcopied = True
            RC = MsgBox("The ELO rating is NOT included in a record copy/paste.  The new record is treated as a new player since no game log exist for this new Alias." & vbNewLine & vbNewLine & "Click the green ELO box for more detail on this rating.  This warning pops up once per session.", , GameName)
        End If
        ' Called last, after the country and state fields have been filled from CopyRec.
        LoadCountState()
    End Sub
    Private Sub labFennerenImport_Click(sender As Object, e As EventArgs) Handles labFennerenImport.DoubleClick
        ' Acts only for the DEVADMIN session user, compared case-insensitively through UCase: it
        ' saves, reopens file 3 and refreshes the grid.
        If UCase(SessionUser) = "DEVADMIN" Then SavePLayMan() : OpenFile3() : RefreshGrid("", False, False)
    End Sub

    Public Sub OnDownloadComplete()                                                     'Database - player.ipp download complete
        On Error GoTo ErrorHandler
        Dim Stp As Short = 0, fname As String, toname As String

        ' File numbers 3 and 4 are closed first so player.ipp can be copied and deleted.
        FileClose(3) : FileClose(4)


        ' The backup name uses only the time of day, e.g. 14:05:09 gives "140509_player.ipp" in
        ' the same data folder.
        Dim myNow As String = Format(Now, "HHmmss")                                             'Create save/restore file
        Stp = 0
        fname = GamePath & DataPath & "player.ipp"
        toname = GamePath & DataPath & myNow & "_player.ipp"
        FileCopy(fname, toname)

        Stp = 1
        ' If this delete fails (Stp 1), the handler renames the backup back only when player.ipp
        ' is already gone.
        Kill(GamePath & DataPath & "player.ipp")                                                'Acquire ownership of file    
        Application.DoEvents() : wait(500)

        Stp = 2
        ' The zip name is "BU_", the trimmed user name padded to 12 characters, then SOFTIDV3; for
        ' user "bob" that is "BU_bob" plus nine spaces before the number.
        unzip(GamePath & DataPath & "BU_" & Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".ZIP", GamePath & DataPath & "player.ipp", True)
        Application.DoEvents() : wait(500)

        Stp = 3
        ' Mirroring runs only when the working path differs from CoreGamePath; a failure here (Stp
        ' 3) is reported and resumes at MirrorDone, so the new database is kept.
        If GamePath <> CoreGamePath Then
            fname = GamePath & DataPath & myNow & "_player.ipp"
            toname = CoreGamePath & DataPath & myNow & "_player.ipp"
            FileCopy(fname, toname)

            fname = GamePath & DataPath & "player.ipp"
            toname = CoreGamePath & DataPath & "player.ipp"
            FileCopy(fname, toname)
        End If

MirrorDone:
        Stp = 5


        frmWait.PGB.Visible = False : frmWait.PGB.Value = 0
        frmWait.Dispose() : Me.Cursor = Cursors.Default
        BusyShuffling = False : Application.DoEvents()


        ' The record count is taken from the freshly unzipped file before the StopBUretrieve
        ' check.
        HowManyRecordInDatabase = RecInDatabase(False, True)

        ' When set, the unzipped file is discarded and the timestamped copy is renamed back to
        ' player.ipp.
        If StopBUretrieve = True Then
            LoadLongUpgradeForce = False
            RC = MsgBox("The database BU being retrieved was handled by a more recent Seldato version, and features the NEW extended First & Last name fields.  You must upgrade to Version " & LongNameFirstRelease & " or higher to safely connect to this database.  Restart Seldato with an internet connection to trigger the auto-update or contact support." & vbNewLine & vbNewLine & "Reverting to local database...", , GameName)
            Kill(GamePath & DataPath & "player.ipp")
            Rename(GamePath & DataPath & myNow & "_player.ipp", GamePath & DataPath & "player.ipp")
        End If

        OpenFile3()
        SQLbase.RefreshGrid("", False, False) : Me.Cursor = Cursors.Default


        If StopBUretrieve = False Then
            RC = MsgBox("Your online database backup was successfully downloaded and is now the active database." & vbNewLine & vbNewLine & "Should you need to revert to your previous database, the original " & ChrW(34) & "player.ipp" & ChrW(34) & " database file has been backed up in " & GamePath & DataPath & " as " & myNow & "_player.ipp", , GameName)
        End If

        Exit Sub

ErrorHandler:
        Select Case Stp
            Case 0
                RC = MsgBox("An error occurred, reverting to local database. (Error:" & Stp.ToString & ")", , GameName)

            Case 1
                If File.Exists(GamePath & DataPath & "player.ipp") = False Then
                    Rename(GamePath & DataPath & myNow & "_player.ipp", GamePath & DataPath & "player.ipp")
                    RC = MsgBox("An error occurred, reverting to local database. (Error:" & Stp.ToString & ")", , GameName)
                End If

            Case 2
                ' A first unzip failure waits four seconds, sets Stp to 4 and Resume re-runs the
                ' same unzip; a second failure lands in Case 4, which restores the backup.
                wait(4000)
                Stp = 4
                Resume
            Case 4
                Rename(GamePath & DataPath & myNow & "_player.ipp", GamePath & DataPath & "player.ipp")
                RC = MsgBox("An error occurred, reverting to local database. (Error:" & Stp.ToString & ")", , GameName)

            Case 5
                ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
                FileClose(3) : FileClose(4)
                ' After stage 5 the backup is restored only if player.ipp is missing and the
                ' backup exists, so a good database is never overwritten.
                If File.Exists(GamePath & DataPath & "player.ipp") = False AndAlso File.Exists(GamePath & DataPath & myNow & "_player.ipp") Then
                    Rename(GamePath & DataPath & myNow & "_player.ipp", GamePath & DataPath & "player.ipp")
                End If


            Case 3
                RC = MsgBox("The database was retrieved, but it could not be copied to " & CoreGamePath & DataPath & " (Error:" & Stp.ToString & ")", , GameName)
                Resume MirrorDone

            Case Else
                ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Select
        ' Cases 0, 1, 4, 5 and Else end here; Cases 2 and 3 resume instead. Whichever file is now
        ' in place is reopened as file 3.
        frmWait.Dispose() : Me.Cursor = Cursors.Default
        BusyShuffling = False

        OpenFile3()

    End Sub


End Class
