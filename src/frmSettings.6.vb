' Reads every control on the settings form and writes the choices into the shared settings records
' (`Setting`, `Newset`, `MyHall`), then refreshes the main `Pool` form so the change takes effect
' at once. `SaveSetup` runs in one fixed order. First it saves the payout tables, then the
' display, tournament and web-database options, then the `Newset` values. It ends by persisting
' everything with `SaveNewSet` (only when something in `Newset` changed) and `SaveSettings`
' (always). The web-database part contacts the server over FTPS and can rename the online copy. If
' the user declines, or the server fails, that part jumps to one label and the checkbox is put
' back.
Imports System.IO

Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub SaveSetup()
        ' Any runtime error goes to `localerror`, which reports it through `ErrorNotice` and then
        ' resumes at the statement after the one that failed. A single failing step therefore does
        ' not stop the rest of the save.
        On Error GoTo localerror
        ' `SaveNew` collects whether any `Newset` value changed, so `SaveNewSet` runs once at the
        ' end instead of once per option.
        Dim SaveNew As Boolean = False
        Dim DatabaseResult As String
        Dim redoBracket As Boolean = False
        Dim Xa, Ya As Short
        Dim CrampReset As Boolean = False

        Dim WassModulo As Boolean

        'if there are errors in the tables, don't update MyHall
        Pool.CustToBlack(True)

        ' If any of the three payout labels is shown in dark red, none of the payout or CHIP
        ' tables are copied and this block leaves `SaveNew` False. All later options are still
        ' saved.
        If RB1.ForeColor = Color.DarkRed Or RB2.ForeColor = Color.DarkRed Or RB3.ForeColor = Color.DarkRed Then
            RC = MsgBox("There are errors in your Payout distribution tables.  All payout tables must be balanced, otherwise your payout updates cannot be saved.",, GameName)
        Else

            '=========================LOGISTIC UPDATE FIRST

            MyHall.PrizeAll = SprizeAll

            ' Copies the 17 by 8 working table into `MyHall.PayOut` with both indices starting at
            ' 1. The copy must come before `SaveHall` so the hall record that gets written holds
            ' the new values.
            For Xa = 1 To 17
                For Ya = 1 To 8
                    MyHall.PayOut(Xa, Ya) = SDblTable(Xa, Ya)
                Next
            Next

            SaveHall()

            ' The 12 by 12 CHIP table goes into `Newset` only in memory. It is written later by
            ' `SaveNewSet`, because `SaveNew` is set True at the end of this block.
            For Xa = 1 To 12
                For Ya = 1 To 12
                    Newset.PayoutArray1(Xa, Ya) = CHIPTable(Xa, Ya)
                Next
            Next

            Newset.ShortVar(5) = TBspeed2.Value

            ' The speed slider is stored in seconds and the timer needs milliseconds. A slider
            ' value of 4 gives an interval of 4000.
            Pool.TimerAutoScroll.Interval = Newset.ShortVar(5) * 1000

            SaveNew = True
        End If

        ' Each radio button maps to the `GameStyle` number of the same index, from 0 to 13. If
        ' none is checked, the stored style is left as it was.
        If RadioButton0.Checked Then
            Setting.GameStyle = 0
        ElseIf RadioButton1.Checked Then
            Setting.GameStyle = 1
        ElseIf RadioButton2.Checked Then
            Setting.GameStyle = 2
        ElseIf RadioButton3.Checked Then
            Setting.GameStyle = 3
        ElseIf RadioButton4.Checked Then
            Setting.GameStyle = 4
        ElseIf RadioButton5.Checked Then
            Setting.GameStyle = 5
        ElseIf RadioButton6.Checked Then
            Setting.GameStyle = 6
        ElseIf RadioButton7.Checked Then
            Setting.GameStyle = 7
        ElseIf RadioButton8.Checked Then
            Setting.GameStyle = 8
        ElseIf RadioButton9.Checked Then
            Setting.GameStyle = 9
        ElseIf RadioButton10.Checked Then
            Setting.GameStyle = 10
        ElseIf RadioButton11.Checked Then
            Setting.GameStyle = 11
        ElseIf RadioButton12.Checked Then
            Setting.GameStyle = 12
        ElseIf RadioButton13.Checked Then
            Setting.GameStyle = 13
        End If

        ' Only style 5 takes its seven colors from the `lblColor` labels, stored as ARGB integers.
        ' Every other style keeps the colors already held in `Setting`.
        If Setting.GameStyle = 5 Then
            Setting.ByePlayer = lblColor(0).BackColor.ToArgb()
            Setting.MatchToCome = lblColor(1).BackColor.ToArgb()
            Setting.MatchInProgress = lblColor(2).BackColor.ToArgb()
            Setting.Waiting = lblColor(3).BackColor.ToArgb()
            Setting.Finished = lblColor(4).BackColor.ToArgb()
            Setting.NoDraw = lblColor(5).BackColor.ToArgb()
            Setting.ByeGuy = lblColor(6).BackColor.ToArgb()
        End If

        SetScheme(Setting.GameStyle)

        ' `ColHolder` entries 0 to 6 are copied into `SchemeCol` after `SetScheme` has been called
        ' for the chosen style.
        For Xa = 0 To 6
            SchemeCol(Xa) = ColHolder(Xa)
        Next

        ' `Modifier` can only become True inside the tournament block below. There it is set when
        ' pacing or the odds index differs from the stored value while `TPassTable` is 16.
        Dim Modifier As Boolean = False

        'Quick solution... but the data structure allows for flexibility on this, so lean toward this if too cumbersome.
        If chkBuyBack.Checked = False Then
            ' Flag 41 follows the buy-back checkbox. It is written before the tournament block,
            ' which reads it to color `lblBBP`.
            Setting.LearnFlag(41) = False
        Else
            Setting.LearnFlag(41) = True
        End If

        ' This block runs only while a tournament is on or simulated. Its comparisons must run
        ' before flags 39 and 42 and `MemExp` are overwritten further down, or no change would
        ' ever be detected.
        If Pool.TourON Or Pool.TourSim = True Then
            If Tour.Tstatus > 0 Then
                ' `PrepLabel` is called only when the full-name choice actually changes during an
                ' active tournament. The flag itself is stored again unconditionally further down,
                ' so it is saved outside tournaments too.
                If Setting.LearnFlag(42) <> chkUploadFullName.Checked Then
                    Setting.LearnFlag(42) = IIf(chkUploadFullName.Checked, True, False)
                    Pool.PrepLabel(True, False)
                End If
            End If

            ' `lblBBP` turns dark green when flag 41 is False and silver when it is True. This
            ' happens only when all three conditions on `Tour` hold.
            If Tour.Flow >= MinBuyBack And Tour.Tsingle > 1 And Tour.Tstatus > 0 Then
                If Setting.LearnFlag(41) = False Then
                    Pool.lblBBP.ForeColor = Color.DarkGreen
                Else
                    Pool.lblBBP.ForeColor = Color.Silver
                End If
            End If

            If PlayedWithColor = True And Tour.Tstatus > 0 Then
                ' With a style below 6 and the waiting list hidden, the user is told and
                ' `HideWaiter(True)` is called. `UpdateColor` then gets whatever value
                ' `WaitIsHidden` holds afterwards.
                If Setting.GameStyle < 6 Then
                    If WaitIsHidden = True Then
                        RC = MsgBox("The CHIP hidden waiting-list feature only works with bracket-style ""G1""to""G8"" and is being turned OFF.",, GameName)
                        Pool.HideWaiter(True)
                    End If
                End If
                UpdateColor(WaitIsHidden)
                ' Clearing `PlayedWithColor` makes this color refresh run only once per change
                ' made on the form.
                PlayedWithColor = False
            End If

            If Setting.LearnFlag(39) <> chkPacing.Checked Then
                If Tour.TPassTable = 16 Then
                    Modifier = True
                End If
            End If

            ' The odds combo has five entries. Subtracting 2 maps indices 0 to 4 onto -2 to +2, so
            ' index 3 compares as +1.
            If cmbODDS.SelectedIndex - 2 <> Setting.MemExp Then
                If Tour.TPassTable = 16 Then  'no need to update flow-rate if no table exceed timer is active
                    Modifier = True
                End If
            End If

        End If

        Setting.LearnFlag(44) = IIf(chkShowBid.Checked, True, False)

        Setting.LearnFlag(45) = IIf(chkDatBack.Checked, True, False)

        Setting.LearnFlag(42) = IIf(chkUploadFullName.Checked, True, False)
        ' The same minus-2 scaling is stored here, so the comparison above and the stored value
        ' always use one scale.
        Setting.MemExp = cmbODDS.SelectedIndex - 2  '"-2" to scale to "-2, -1, 0, +1, +2" index

        Setting.LearnFlag(39) = IIf(chkPacing.Checked, True, False)

        ' The table time and race are recalculated only after the new pacing and odds values have
        ' been stored, so the update reads the new settings.
        If Modifier = True Then
            Pool.UpdateTableTime(0, False)
            Pool.LoadRace(False, True)
        End If

        ' Skill index 0 is stored as `ProCut` 1, index 1 as 2, and so on.
        Setting.ProCut = cmbSkill.SelectedIndex + 1

        If cmbback.SelectedIndex <> Setting.BackCol Then
            Setting.BackCol = cmbback.SelectedIndex
        End If

        ' Background 19 needs `backtemp.jpeg` in the media folder. When the file is missing, the
        ' setting falls back to 7, the combo is reset to match, and focus moves to `picGuard`.
        ' Otherwise the image is loaded into `picBack14`.
        If Setting.BackCol = 19 Then
            If Not File.Exists(GamePath + MediaPath + "backtemp.jpeg") Then

                RC = MsgBox("You have selected a custom image background, but no image is specified.  While ""Custom"" is selected, click the image Icon to the right of the drop-down selection to select an image to use for background." & vbCrLf & vbCrLf & "Returning the drop-down selection setting to default Black-Background.",, GameName)

                Setting.BackCol = 7
                cmbback.SelectedIndex = Setting.BackCol
                Me.picGuard.Focus()
            Else
                Pool.picBack14.Image = SafeImageFromFile(GamePath + MediaPath + "backtemp.jpeg")
            End If
        End If

        ' The background is reapplied when its index changed, or whenever it is 19, because the
        ' custom image file may have been replaced under the same index. Nothing is applied while
        ' `TempBlack` is True.
        If (CurrentBackGround <> Setting.BackCol Or Setting.BackCol = 19) And TempBlack = False Then
            Pool.Enjoy(Setting.BackCol)
            CurrentBackGround = Setting.BackCol
        End If

        Setting.SchedOn = IIf(chkSched.Checked, True, False)

        Setting.Announce = IIf(chkAutoAnnounce.Checked, True, False)

        Setting.MiscBool(1) = IIf(chkTabScroll.Checked, True, False)

        Setting.MiscBool(2) = IIf(chkLineUp.Checked, True, False)

        Setting.MiscBool(12) = IIf(chkAlias.Checked, True, False)

        Dim msgWebDat1 As String = "Please ensure all devices under this account are upgraded to version 4.0.5.7H or higher."
        Dim msgWebDat2 As String = ""
        ' Assigning 0 to this String gives "0". If the server check below does not run, for
        ' example when `FluentUp` is False, the result therefore reads as no copy on the server.
        DatabaseResult = 0

        ' The server is queried only when the web-database checkbox differs from stored flag 30,
        ' that is, when the user toggled it in either direction.
        If Not Setting.LearnFlag(30) And chkWEBdat.Checked = True Or Setting.LearnFlag(30) And chkWEBdat.Checked = False Then

            ' Turning the option on needs a connection. `SkipCode` is raised only around the
            ' programmatic uncheck and lowered right after it. The jump to `BeenDone` skips all
            ' remaining web logic, so flag 30 is then stored as False.
            If Not Setting.LearnFlag(30) And chkWEBdat.Checked = True Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                If IsConnectionAvailable() = False Then
                    RC = MsgBox("You must have an Internet connection in order to turn ON option ""Enable Shared WEB Database""." & vbCrLf & vbCrLf & "Please check your Internet connection and retry.",, GameName)
                    SkipCode = True
                    chkWEBdat.Checked = False
                    SkipCode = False
                    Me.Cursor = Cursors.Default
                    GoTo BeenDone
                End If
            End If

            If FluentUp = True Then
                ' Unless the server answers "NONE" or "ERROR", the reply is cut to the 8
                ' characters that sit 12 to 5 places from its end. These are the ID placed before
                ' the 4-character ".zip" in the file name. For a 30-character reply, `Mid` starts
                ' at character 19 and takes characters 19 to 26.
                DatabaseIDwith = FTPSdbUserStatus(ServerRoot & "/userdatabase/")
                If DatabaseIDwith <> "NONE" And DatabaseIDwith <> "ERROR" Then
                    DatabaseIDwith = Mid(DatabaseIDwith, Len(DatabaseIDwith) - 11, 8)
                End If

                msgWebDat2 = FTPSLastModified

                ' The reply becomes a result code. "999" means the check failed, "0" means no
                ' copy, "1" means a copy with the all-zero ID, "2" means a copy held by this
                ' device's ID, and "3" means a copy held by another ID.
                Select Case DatabaseIDwith
                    Case "ERROR"
                        DatabaseResult = "999"    'Ignore "ERROR" waiting to process
                    Case "NONE"
                        DatabaseResult = "0"    'No Database on Server
                    Case "00000000"
                        DatabaseResult = "1"    'DatabaseOnServer without ID
                    Case Trim(Str(SOFTIDV3))
                        DatabaseResult = "2"    'DatabaseOnServer with ID from same computer
                    Case Else
                        DatabaseResult = "3"
                End Select

            End If

            Me.Cursor = Cursors.Default
            Application.DoEvents()

        End If

        ' Turning the option on. A failed check ("999") reverts the checkbox. Any other code
        ' either warns about an existing copy or explains how to create one.
        If Not Setting.LearnFlag(30) And chkWEBdat.Checked = True Then    'option is wish to create

            If DatabaseResult = "999" Then
                RC = MsgBox("You have turned ON option  ""Enable Shared WEB Database""." & vbCrLf & vbCrLf & "Seldato is unable to check if an online Master-Copy already exist, please check your internet connection or FTP functions and retry setting the option ON.",, GameName)
                SkipCode = True
                chkWEBdat.Checked = False
                SkipCode = False
            Else
                ' Codes "1", "2" and "3" all mean a master copy exists. `msgWebDat1` is cleared
                ' and then gets only the suffix that names who holds the copy.
                If DatabaseResult <> "0" Then   'Master on web or waiting to be processed
                    msgWebDat1 = ""
                    Select Case DatabaseResult
                        Case "1"
                            msgWebDat1 = ""    'DatabaseOnServer without ID
                        Case "2"
                            msgWebDat1 = " (currently on hold by this device)"   'DatabaseOnServer with ID from same computer
                        Case "3"
                            msgWebDat1 = " (currently on hold with ID# " & DatabaseIDwith & ")"
                    End Select

                    ' The yes/no question is asked only when the last-modified text is not "XXX".
                    If msgWebDat2 <> "XXX" Then
                        RC = MsgBox("You have turned ON option ""Enable Shared WEB Database (all devices sharing the database must be from separate PC, and running version 4.0.5.7H or higher)." & vbCrLf & vbCrLf & "Note that a Master-Copy (Created: " & msgWebDat2 & ") already exist online for this account" & msgWebDat1 & ", is this online copy up to date?" & vbCrLf & vbCrLf & "(In doubt, answer ""NO"" to delete the current online copy, you can then create a new one.)", vbYesNo, GameName)
                    End If

                    If RC = vbNo Then
                        RC = MsgBox("The current online copy will be deleted.  To create a new Master-Copy, start the database, and click ""Create Master-Copy"" at the top-left.",, GameName)
                        If FluentUp = True Then
                            ' The online copy is renamed with a "DEL" prefix. The file name is the
                            ' trimmed user name padded with spaces to 12 characters, then the
                            ' 8-character ID, then ".zip". A user "ABC" gives "ABC" followed by 9
                            ' spaces, the ID and ".zip", 24 characters in all.
                            OkRename = FTPSrenameFile(ServerRoot & "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip", "DEL" & Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip")
                        End If
                        ' If the rename fails, the option is unchecked again and the jump to
                        ' `BeenDone` stores it as off.
                        If OkRename = False Then
                            RC = MsgBox("Unable to delete the outdated Master-Copy, please ensure you have a valid internet  connection and retry in a few minutes.",, GameName)
                            SkipCode = True
                            chkWEBdat.Checked = False
                            SkipCode = False
                            GoTo BeenDone
                        Else
                            RC = MsgBox("Existing Master-Copy deleted.",, GameName)
                        End If
                    End If
                Else
                    RC = MsgBox("Please ensure that all users sharing the database are from separate PC, and running version 4.0.5.7H or higher." & vbCrLf & vbCrLf & "To create the online Master-Copy, start the database on the PC with the most current database, and click ""Create Master-Copy"" at the top-left.",, GameName)
                End If

                ' Flag 48 is cleared on every path that keeps the option on, whether or not an
                ' online copy was found.
                Setting.LearnFlag(48) = False

            End If

        ElseIf Setting.LearnFlag(30) And chkWEBdat.Checked = False Then    'option is wish to delete

            ' Turning the option off. A copy with no ID or with this device's ID can be deleted
            ' once the user confirms with OK. Cancel or a failed rename rechecks the box and jumps
            ' to `BeenDone`, so flag 30 stays True.
            If DatabaseResult = "1" Or DatabaseResult = "2" Then
                RC = MsgBox("You have turned OFF option ""Enable Shared WEB Database""." & vbCrLf & vbCrLf & "A database Master-Copy currently exist online for this account.  Turning this option OFF will results in Seldato deleting the online Master-Copy.  Continue?", MsgBoxStyle.OkCancel, GameName)
                If RC = MsgBoxResult.Cancel Then
                    RC = MsgBox("The option will remain checked at this time.",, GameName)
                    SkipCode = True
                    chkWEBdat.Checked = True
                    SkipCode = False
                    GoTo BeenDone
                End If
                If FluentUp = True Then
                    OkRename = FTPSrenameFile(ServerRoot & "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip", "DEL" & Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip")
                End If
                If OkRename = False Then
                    RC = MsgBox("Unable to delete the Master-Copy, please ensure you have a valid internet connection and retry in a few minutes, or contact support." & vbCrLf & vbCrLf & "The option will remain checked at this time.",, GameName)
                    SkipCode = True
                    chkWEBdat.Checked = True
                    SkipCode = False
                    GoTo BeenDone
                Else
                    RC = MsgBox("Master-Copy deleted.",, GameName)
                End If
            ElseIf DatabaseResult = "999" Then
                ' When the server could not be checked, the user decides. Answering No rechecks
                ' the box. Answering Yes lets the option turn off without touching the server.
                RC = MsgBox("You have turned OFF option ""Enable Shared WEB Database"" but Seldato is unable to verify if a Master-Copy exist online at this time." & vbCrLf & vbCrLf & "You can retry later or contact support to ensure no unused/outdated Master Copy exist online." & vbCrLf & vbCrLf & "Do you still want to turn the option OFF?", vbYesNo, GameName)
                If RC = vbNo Then
                    SkipCode = True
                    chkWEBdat.Checked = True
                    SkipCode = False
                    GoTo BeenDone
                End If
            ElseIf DatabaseResult = "0" Then
                ' With no copy online there is nothing to delete, so turning off goes ahead.
                RC = MsgBox("The online Master Copy was either remotely deleted, or never created to start with.  No Master straggler to worry about, all is good.  Shared WEB Database now turned OFF",, GameName)
            ElseIf DatabaseResult = Trim(Str(SOFTIDV3)) Then
                RC = MsgBox("You have turned OFF option ""Enable Shared WEB Database""." & vbCrLf & vbCrLf & "The Master-Copy is currently on hold with your ID#.  Turning this option OFF will results in Seldato deleting the online Master-Copy.  Continue?", MsgBoxStyle.OkCancel, GameName)
                If RC = MsgBoxResult.Cancel Then
                    RC = MsgBox("The option will remain checked at this time.",, GameName)
                    SkipCode = True
                    chkWEBdat.Checked = True
                    SkipCode = False
                Else
                    If FluentUp = True Then
                        OkRename = FTPSrenameFile(ServerRoot & "/userdatabase/", Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip", "DEL" & Trim(SessionUser).PadRight(12, " "c) & DatabaseIDwith & ".zip")
                    End If
                    If OkRename = False Then
                        RC = MsgBox("Unable to delete the Master-Copy, please ensure you have a valid internet connection and retry in a few minutes, or contact support." & vbCrLf & vbCrLf & "The option will remain checked at this time.",, GameName)
                        SkipCode = True
                        chkWEBdat.Checked = True
                        SkipCode = False
                    Else
                        RC = MsgBox("Master-Copy deleted.",, GameName)
                    End If
                End If
            Else
                ' All remaining codes land here, that is, a copy held by another ID. The option
                ' cannot be turned off, and the box is rechecked.
                RC = MsgBox("You have turned OFF option ""Enable Shared WEB Database""." & vbCrLf & vbCrLf & "In order to turn this option off, the online database Master-Copy must first be deleted.  The Master-Copy is currently on hold with ID# " & DatabaseIDwith & " and cannot be deleted until released.  Please have ID " & DatabaseIDwith & " release the Master-Copy and retry." & vbCrLf & vbCrLf & "The option will remain checked at this time.",, GameName)

                SkipCode = True
                chkWEBdat.Checked = True
                SkipCode = False
            End If

        End If

' Every early exit of the web-database logic lands here. Flag 30 is then copied from the checkbox,
' including any revert made above.
BeenDone:

        Setting.LearnFlag(30) = IIf(chkWEBdat.Checked, True, False)

        ' Custom placement is cleared for call windows 1 to `MaxCallWindow` only when the reset
        ' option goes from off to on. Leaving it checked on later saves does not clear placement
        ' again.
        If chkResetDispatch.Checked And Setting.LearnFlag(32) = False Then
            For Xa = 1 To MaxCallWindow
                FDC(Xa).IAmCustomPlaced = False
            Next
        End If
        Setting.LearnFlag(32) = IIf(chkResetDispatch.Checked, True, False)

        ' The red flag label is hidden when flag 38 goes from off to on. It is shown again and
        ' `RaiseEloFlag(False)` is called when it goes from on to off. When nothing changed, only
        ' the flag is rewritten.
        If chkEloMonitorStop.Checked And Setting.LearnFlag(38) = False Then   'going from OFF to ON
            Setting.LearnFlag(38) = IIf(chkEloMonitorStop.Checked, True, False)
            Pool.labRedFlag.Visible = False
        ElseIf chkEloMonitorStop.Checked = False And Setting.LearnFlag(38) = True Then    'from ON to OFF
            Setting.LearnFlag(38) = IIf(chkEloMonitorStop.Checked, True, False)
            Pool.labRedFlag.Visible = True
            Pool.RaiseEloFlag(False)
        Else
            Setting.LearnFlag(38) = IIf(chkEloMonitorStop.Checked, True, False)
        End If

        Setting.LearnFlag(35) = IIf(chkFRenable.Checked, True, False)
        ' When flag 35 goes from on to off, the bullet icon is switched to its off image with tag
        ' 0, and `BattleUpdate` is called if `OptStat` is checked. Going from off to on reruns the
        ' status check and, during a tournament, forces the info checkbox on before `UpTime`.
        If FarGOenabled = True And Setting.LearnFlag(35) = False Then
            FarGOenabled = False
            If Pool.OptStat.Checked = True Then Pool.BattleUpdate()
            Pool.labFBullet.Image = Pool.lblFGoff.Image
            Pool.labFBullet.Tag = 0
        ElseIf FarGOenabled = False And Setting.LearnFlag(35) = True Then   'ON again, resume match info check.
            FarGOenabled = True
            Fargo.QuickCheckStatus(False, False, False, False)
            If Pool.TourON Or Pool.TourSim = True Then
                chkInfo.Checked = True
                Pool.UpTime()
            End If
        End If

        ' This triggers only when the box for the currently stored table choice (1, 2 or 3) has
        ' been unchecked. The first checked box, in order 1, 2, 3, becomes the new choice. If none
        ' is checked, `ShortVar(8)` keeps its old value, but `SaveNew` is still set.
        If (Newset.ShortVar(8) = 1 And ckTable1.Checked = False) Or (Newset.ShortVar(8) = 2 And ckTable2.Checked = False) Or (Newset.ShortVar(8) = 3 And ckTable3.Checked = False) Then
            If ckTable1.Checked = True Then
                Newset.ShortVar(8) = 1
            ElseIf ckTable2.Checked = True Then
                Newset.ShortVar(8) = 2
            ElseIf ckTable3.Checked = True Then
                Newset.ShortVar(8) = 3
            End If
            ' With the `mnuBil` menu item checked, the sport is set back to "Bil" and the sport
            ' and table displays are rebuilt for the new table choice.
            If Pool.mnuBil.Checked Then
                SportAcro = "Bil"
                Pool.SetSport(SportAcro)
                Pool.UpSport()
                Pool.UpTableTwin(0, False) 'has no status variable in this case, but is expecting one
            End If
            SaveNew = True
        End If

        If Setting.MiscBool(19) <> chkLetter.Checked Then
            Setting.MiscBool(19) = IIf(chkLetter.Checked, True, False)
            Pool.UpdateRankSkillDisplay(False, False)
            SQLbase.UpdateCMBskill()
        End If

        ' Storage is inverted: a checked box is stored as 0 and an unchecked box as 1. The
        ' condition is therefore True exactly when the stored value disagrees with the box.
        ' `ShowIndividualAvg` then follows the box.
        If (Newset.ShortVar(28) = 1 And chkAVG.Checked = True) Or (Newset.ShortVar(28) = 0 And chkAVG.Checked = False) Then
            Newset.ShortVar(28) = IIf(chkAVG.Checked = True, 0, 1)    'yes I know... reversed,

            ShowIndividualAvg = IIf(Newset.ShortVar(28) = 0, True, False)

            Pool.setPanStat(True)
        End If

        'correct the Mod-Shuffling flag in the match box.  Removal of all match-box items for flagged players MUST be performed by hand.
        'if auto-bracket is ON while this occurs, players not returning in order to seed will not be seeded correctly, unless take was made by hand.

        If Setting.MiscBool(SPI_SETDESKWALLPAPER) <> chkModMix.Checked Then
            ' The first warning is used when a tournament is open and `TRaceArr(8, 21)` is 999.
            ' Otherwise the general warning is shown whenever shuffling is unchecked. Turning
            ' shuffling on shows no message.
            If (Pool.TourON Or Pool.TourSim) And Tour.TRaceArr(8, 21) = 999 And chkModMix.Checked = False Then
                RC = MsgBox("Even though you are removing the shuffling option for the ""Modified"" format, any existing tournament where the returning-positions were already shuffled, will still show the ""SHUFFLE"" box and position #.  This is the case for the tournament currently open.",, GameName)
            ElseIf chkModMix.Checked = False Then
                RC = MsgBox("Even though you are removing the shuffling option for the ""Modified"" format, any existing tournament where the returning-positions were already shuffled, will still show the ""SHUFFLE"" box and position #.",, GameName)
            End If
            Setting.MiscBool(SPI_SETDESKWALLPAPER) = IIf(chkModMix.Checked, True, False)
            Pool.UpdateStatus(False, False, False)
        Else
            Setting.MiscBool(SPI_SETDESKWALLPAPER) = IIf(chkModMix.Checked, True, False)
        End If

        Setting.MiscBool(3) = IIf(chkFast.Checked, True, False)

        Setting.MiscBool(14) = IIf(chkTB.Checked, True, False)

        ' The three exceed entries map to flags 49 and 50 as off/off, on/off and on/on. `timeAt`
        ' becomes 1, 2 or 3 to match.
        If cmbExceed.SelectedIndex = 0 Then
            Setting.LearnFlag(49) = False
            Setting.LearnFlag(50) = False
        ElseIf cmbExceed.SelectedIndex = 1 Then
            Setting.LearnFlag(49) = True
            Setting.LearnFlag(50) = False
        ElseIf cmbExceed.SelectedIndex = 2 Then
            Setting.LearnFlag(49) = True
            Setting.LearnFlag(50) = True
        End If
        timeAt = cmbExceed.SelectedIndex + 1   'max value is 3, minium is 1

        ' Toggling match info during an active bracket in condensed mode forces condensed mode off
        ' first. `redoBracket` also forces the picture and flag section further down to run.
        If Setting.MiscBool(16) <> chkInfo.Checked Then
            If Tour.Tstatus > 0 And InSqueezeMode = True Then
                If chkInfo.Checked = True Then
                    RC = MsgBox("Match-Info cannot be turned ON when an active bracket is in condensed mode.  Bracket will be returned to regular mode...",, GameName)
                    Pool.SetCramp(False)
                    CrampReset = True
                End If
            End If

            redoBracket = True

            Setting.MiscBool(16) = IIf(chkInfo.Checked, True, False)
            Me.Cursor = Cursors.WaitCursor
            Pool.lblWAIT.Visible = True
            Application.DoEvents()
            If Tour.Tstatus > 0 Then
                ' The bracket is rebuilt only when scheduling is off, or when condensed mode was
                ' just reset here. `CrampReset` is then cleared, so the reset is never carried
                ' into a later save.
                If Tour.EnableScheduling = False Or CrampReset = True Then Pool.Bracket(True, True)
            End If
            CrampReset = False
            Pool.UpTime()
            Me.Cursor = Cursors.Default
            Pool.lblWAIT.Visible = False
            Application.DoEvents()
        End If

        If Setting.MiscBool(4) <> chkTime.Checked Then
            Setting.MiscBool(4) = IIf(chkTime.Checked, True, False)
            ' Turning the time display off also clears flag 47. `HideTableNumOnSched` then gets
            ' the result of comparing that flag with False, which is True at this point.
            If Setting.MiscBool(4) = False Then
                Setting.LearnFlag(47) = False
                HideTableNumOnSched = Setting.LearnFlag(47) = False
            End If
            If Pool.TourON Or Pool.TourSim And Tour.EnableScheduling = True And Tour.TimeLock < 2 Then
                Pool.UpTime()
            End If
        Else
            Setting.MiscBool(4) = IIf(chkTime.Checked, True, False)
        End If

        If Setting.MiscBool(6) <> chkMDay.Checked Then
            Setting.MiscBool(6) = IIf(chkMDay.Checked, True, False)
            If Pool.TourON Or Pool.TourSim And Tour.EnableScheduling = True And Tour.TimeLock < 2 Then
                Pool.UpTime()
            End If
        Else
            Setting.MiscBool(6) = IIf(chkMDay.Checked, True, False)
        End If

        Setting.NotPassive = IIf(chkGotOff.Checked, True, False)

        Setting.AlreadyTable = IIf(chkAlready.Checked, True, False)

        Setting.DKO = IIf(chkKO.Checked, True, False)

        Setting.SoundOn = IIf(chkPlaySound.Checked, True, False)
        Setting.BleepAnnounce = IIf(chkSbleepdispatch.Checked, True, False)
        Setting.Buzzer = IIf(chkSbuzzexceed.Checked, True, False)
        Setting.Applause = IIf(chkSapplause.Checked, True, False)

        ' The speed slider is scaled by 25, so a value of 4 stores a scroll speed of 100.
        Setting.ScrollSpeed = TBspeed1.Value * 25

        Dim ConfirmNote As String
        ' Turning confirmation off also stops score and game recording for the current tournament.
        ' The message shown depends on which of the two was being recorded, and gets the FargoRate
        ' note when `FarGO_ON` is set.
        If chkConfirm.Checked = False And Setting.Confirm = True Then
            ConfirmNote = ""
            If FarGO_ON Then
                ConfirmNote = vbCrLf & vbCrLf & "(You must also record the Games Won & Lost if you intend to submit the results of this event to FargoRate.)"
            End If
            If Tour.TRecordScore And Tour.TRecordGame Then
                RC = MsgBox("The recording of 'Games Won & Lost' and 'Scores' from the confirmation window has been turned OFF.  Note that Seldato will not be able to update your player's Elo-Rating without results data, and the game-time average cannot be compiled either." & ConfirmNote,, "Turning OFF winner confirmation")
            ElseIf Tour.TRecordScore Then
                RC = MsgBox("The recording of 'Scores' from the confirmation window has been turned OFF.",, "Turning OFF winner confirmation")
            ElseIf Tour.TRecordGame Then
                RC = MsgBox("The recording of 'Games Won & Lost' from the confirmation window has been turned OFF.  Note that Seldato will not be able to update your player's Elo-Rating without results data, and the game-time average cannot be compiled either." & ConfirmNote,, "Turning OFF winner confirmation")
            End If
            Tour.TRecordScore = False
            Tour.TRecordGame = False
            Setting.Confirm = False
            If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
            If Pool.TourON Or IsTourSim Then
                Pool.UpTime()
                Pool.UpdateStatus(False, False, False)
            End If
            Pool.AVGmimutesDisplay()
        ElseIf chkConfirm.Checked And Setting.Confirm = False Then
            Setting.Confirm = True
            Pool.ScoreANDrace()
            If FarGOenabled Then Fargo.QuickCheckStatus(False, False, False, False)
            If Pool.TourON Or IsTourSim Then
                Pool.UpTime()
                Pool.UpdateStatus(False, False, False)
            End If
        End If

        If Setting.MiscBool(2) = False And Not Tour.Tsingle = 5 Then
            For Xa = 1 To 21
                If PosiMODT(Xa) > 0 AndAlso Pool.PlayRoot(PosiMODT(Xa)).Enabled Then
                    Pool.lblLine(Xa).Visible = True
                Else
                    Pool.lblLine(Xa).Visible = False
                End If
            Next
        Else
            For Xa = 1 To 21
                Pool.lblLine(Xa).Visible = False
            Next
        End If

        'time increment on lines/caret and Joe etc
        If Setting.MiscBool(3) = True Then   'faster refresh on lines/caret and Joe etc,
            ' The fast option only swaps `Timer21` between 3000 and 2000 ms. An interval of 10000,
            ' or any other value, is left untouched.
            If Pool.Timer21.Interval <> 10000 Then
                If Pool.Timer21.Interval = 3000 Then Pool.Timer21.Interval = 2000
            End If
        Else
            If Pool.Timer21.Interval <> 10000 Then
                If Pool.Timer21.Interval = 2000 Then Pool.Timer21.Interval = 3000
            End If
        End If

        'This section does not depend on those settings, but must run when auto-bracket is ON and a tournament is status>0
        If (IsTourSim Or Pool.TourON = True) And Tour.Tstatus > 0 Then
            ' The bracket pictures are refreshed only when one of the two picture options changed
            ' or match info was toggled above. Otherwise both options are simply stored.
            If chkJoePic.Checked <> Setting.MiscBool(9) Or chkJoeFlag.Checked <> Setting.MiscBool(13) Or redoBracket = True Then
                Setting.MiscBool(9) = IIf(chkJoePic.Checked, True, False)
                Setting.MiscBool(13) = IIf(chkJoeFlag.Checked, True, False)

                If chkJoePic.Checked = True Or chkJoeFlag.Checked = True Then
                    Pool.GoJoePic(False)
                    Pool.BracketChange()
                Else

                    ' With both options off, all 128 `JoePic` slots are hidden and their tags
                    ' reset. `panPic` stays visible only for `Tsingle` 5.
                    For Xa = 1 To 128
                        Pool.JoePic(Xa).Visible = False
                        Pool.JoePic(Xa).Tag = 0
                    Next
                    If Tour.Tsingle <> 5 Then Pool.panPic.Visible = False
                End If

                If Tour.Tsingle < 4 Then   'not US or Blackball
                    ' Indices 257 to 505 step 2 cover 125 odd positions. Each rack image sits left
                    ' of its `PlayRoot`: by the picture width, its own width and 2 pixels when
                    ' pictures are on, otherwise by 22 pixels.
                    For Ya = 257 To 505 Step 2
                        If Setting.MiscBool(9) Then
                            Pool.ImaRack(Ya).Left = Pool.PlayRoot(Ya).Left - JoeWidth - Pool.ImaRack(Ya).Width - 2
                        Else
                            Pool.ImaRack(Ya).Left = Pool.PlayRoot(Ya).Left - (22)
                        End If
                    Next
                Else   'print lines on odd-winner position only... skipping even-loser platerRoot
                    For Ya = 257 To MODLast2 Step 2
                        If Setting.MiscBool(9) Then
                            Pool.ImaRack(Ya).Left = Pool.PlayRoot(Ya).Left - JoeWidth - Pool.ImaRack(Ya).Width - 2
                        Else
                            Pool.ImaRack(Ya).Left = Pool.PlayRoot(Ya).Left - (22)
                        End If
                    Next
                End If
            End If
        Else
            Setting.MiscBool(9) = IIf(chkJoePic.Checked, True, False)
            Setting.MiscBool(13) = IIf(chkJoeFlag.Checked, True, False)
        End If

        Setting.Hrules(1) = Trim(txtAI1.Text)

        Setting.Hrules(2) = Trim(txtAI2.Text)

        Setting.Hrules(3) = Trim(txtAI3.Text)

        Setting.Hrules(4) = Trim(txtAI4.Text)

        Setting.Hrules(5) = Trim(txtAI5.Text)

        ' The trimmed texts are compared, so changes in spacing alone do not trigger a save. The
        ' hall is saved a second time here because this value lives in `MyHall`.
        If Trim(txtAuction.Text) <> Trim(MyHall.HdatePosted) Then
            MyHall.HdatePosted = Trim(txtAuction.Text)
            MyAuction = Trim(MyHall.HdatePosted)
            SaveHall()
            Pool.UpdateMyAuction()
        End If

        ' Volatility index 0 is stored as 1. A change also clears any pending Elo alarm flag.
        If cmbVolatility.SelectedIndex + 1 <> Newset.ShortVar(1) Then
            Newset.ShortVar(1) = cmbVolatility.SelectedIndex + 1
            SaveNew = True
            Pool.RaiseEloFlag(False)   'remove the big flag in case there was an alarm still waiting there in monitor mode
        End If

        ' The in-a-row combo starts at 2, so index 0 stores 2 and index 3 stores 5.
        If cmbInRow.SelectedIndex + 2 <> Newset.ShortVar(10) Then
            Newset.ShortVar(10) = cmbInRow.SelectedIndex + 2
            SaveNew = True
        End If

        ' This and the blocks below follow one pattern: the 0/1 value in `Newset` changes only
        ' when it disagrees with its checkbox, and only then is `SaveNew` set.
        If chkCHIPbacktoback.Checked = True Then
            If Newset.ShortVar(11) = 0 Then
                Newset.ShortVar(11) = 1
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(11) = 1 Then
                Newset.ShortVar(11) = 0
                SaveNew = True
            End If
        End If

        ' `WassModulo` becomes True when the move-up and in-a-row options are both checked and one
        ' of them was just switched on. It triggers the note shown after saving.
        WassModulo = False

        If chkMoveWinUp.Checked = True Then
            If Newset.ShortVar(14) = 0 Then
                Newset.ShortVar(14) = 1
                If chkCHIPInaRow.Checked = True Then WassModulo = True
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(14) = 1 Then
                Newset.ShortVar(14) = 0
                SaveNew = True
            End If
        End If

        If chkAutoText.Checked = True Then
            If Newset.ShortVar(16) = 0 Then
                Newset.ShortVar(16) = 1
                Pool.labTwit.Image = Pool.labSMSgreen.Image
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(16) = 1 Then
                Newset.ShortVar(16) = 0
                Pool.labTwit.Image = Pool.labSMSGray.Image
                SaveNew = True
            End If
        End If

        If chkCHIPcount.Checked = True Then
            If Newset.ShortVar(15) = 0 Then
                Newset.ShortVar(15) = 1
                ' The CHIP count display is refreshed right away only in a running tournament with
                ' status 1 and the race entries checked here.
                If (Pool.TourON Or IsTourSim) And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) And Tour.Tstatus = 1 Then Pool.ChipUpdate("", 0)
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(15) = 1 Then
                Newset.ShortVar(15) = 0
                If (Pool.TourON Or IsTourSim) And Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) And Tour.Tstatus = 1 Then Pool.ChipUpdate("", 0)
                SaveNew = True
            End If
        End If

        If chkCHIPRoundUp.Checked = True Then
            If Newset.ShortVar(19) = 0 Then
                Newset.ShortVar(19) = 1
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(19) = 1 Then
                Newset.ShortVar(19) = 0
                SaveNew = True
            End If
        End If

        If chkDon.Checked = True Then
            If Newset.ShortVar(25) = 0 Then
                Newset.ShortVar(25) = 1
                ' In a tournament, the table display is refreshed unless `Tsingle` is 5 with
                ' `TRaceArr(3, 1)` at 0. The reminder about timers appears only when status is
                ' below 2 and `Timer5` is off.
                If Pool.TourON Or Pool.TourSim = True Then
                    If Not Tour.Tsingle = 5 Or Tour.TRaceArr(3, 1) <> 0 Then
                        Pool.UpTableTwin(0, False)    'to make sure
                        If Tour.Tstatus < 2 And Pool.Timer5.Enabled = False Then RC = MsgBox("Don't forget to turn the timers ON to show live timer values on bracket! (Top-left icon at the top of the " & GameApparatus & "s column)",, GameName)
                    End If
                End If
                Pool.UpdateUploadTimer(False)   'correct time shift if allow to show overtime is also ON
                Pool.UpTime()            'only kicks if already on exceed time
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(25) = 1 Then
                Newset.ShortVar(25) = 0
                If Pool.TourON Or Pool.TourSim = True Then
                    If Not Tour.Tsingle = 5 Or Tour.TRaceArr(3, 1) <> 0 Then
                        Pool.UpTableTwin(0, False)    'to make sure
                    End If
                End If
                Pool.UpdateUploadTimer(False)   're-correct time shift in case overttime is also ON
                Pool.UpTime()            'only kicks if already on exceed time
                SaveNew = True
            End If
        End If

        If chkCHIPInaRow.Checked = True Then
            If Newset.ShortVar(9) = 0 Then
                Newset.ShortVar(9) = 1
                If chkMoveWinUp.Checked = True Then WassModulo = True
                SaveNew = True
            End If
        Else
            If Newset.ShortVar(9) = 1 Then
                Newset.ShortVar(9) = 0
                SaveNew = True
            End If
        End If

        ' `SaveNewSet` runs only if a `Newset` value changed or the payout tables were accepted.
        ' `SaveSettings` runs on every call.
        If SaveNew = True Then SaveNewSet()

        SaveSettings(True)

        ' The note is shown after both saves, so the in-a-row setting is already stored when the
        ' user reads it.
        If WassModulo = True Then RC = MsgBox("Note: Your CHIP ""Win-in-a-row"" default setting will be saved as ""ON"", but is inactive and bypassed when the loser stays at the " & GameApparatus & " (as per the next setting).",, GameName) : WassModulo = False

        ' Undoes the `CustToBlack(True)` call made at the start of the method, so it runs on every
        ' path, including after an error has been resumed.
        Pool.CustToBlack(False)

        Exit Sub
localerror:
        ErrorNotice(Err.Number, "SaveSetup")
        Resume Next
    End Sub

End Class
