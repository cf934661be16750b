' Coordinates a single shared online Master-Copy of the local player database among several PCs
' under one account. GetUserDataStatus reads which PC ID currently owns the account's zip on the
' FTP server. It then sets labGetDatabase's Tag to HOLD, RELEASE, MIRROR or MASTER and colours the
' edit buttons to match. labGetDatabase_Click dispatches on that Tag to fetch, release, mirror or
' create the Master-Copy, and refreshes the status afterwards. Because each action changes the
' Tag, the status refresh must run after every transfer for the next click to pick the right
' branch.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frees the Master-Copy from the server side without the holding PC's local changes, so other
    ''' PCs can take it; the status is refreshed afterwards so the button reflects the new owner.
    ''' </summary>
    Private Sub EmergencyDBrelease()
        BusyShuffling = True
        Cursor = Cursors.WaitCursor
        labGetDatabase.Enabled = False
        frmWait.Show()
        frmWait.lblTell.Text = "Remote releasing Master Copy..."
        Application.DoEvents()
        ' The lock lives in the remote file name: the user name is trimmed and padded to 12
        ' characters, then the 8-character owner ID follows. For example, user JOE held by
        ' 12345678 becomes "JOE         12345678.zip", and it is renamed to "JOE
        ' 00000000.zip", the ID GetUserDataStatus reads as available.
        If FTPSrenameFile((ServerRoot & "/userdatabase/"), (Trim(SessionUser).PadRight(12, CType(" ", Char)) & DatabaseIDwith & ".zip"), (Trim(SessionUser).PadRight(12, CType(" ", Char)) & "00000000.zip")) Then
            RC = CType(MsgBox("The online database copy has been remote release.  Any unreleased changes made on PC #" & DatabaseIDwith & " will not be recorded", MsgBoxStyle.OkOnly, GameName), Short)
        Else
            RC = CType(MsgBox("Unable to remote release from " & DatabaseIDwith & ".", MsgBoxStyle.OkOnly, GameName), Short)
        End If
        frmWait.lblTell.Text = "Updating Master-Copy Status..."
        Application.DoEvents()
        ' Passing False lets GetUserDataStatus rewrite the header label with the fresh status
        ' text.
        GetUserDataStatus(False)
        labGetDatabase.Enabled = True
        BusyShuffling = False
        frmWait.Dispose()
        Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action chosen by the Tag last set by GetUserDataStatus. The labels DoItAgain and
    ''' MirrorAgian let one branch fall into another's steps without repeating them.
    ''' </summary>
    Private Sub labGetDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labGetDatabase.Click
        Dim RT As Boolean
        On Error GoTo ErrorHandler

        ' Only one running copy may touch the shared database; this avoids two instances on one PC
        ' racing over the same local file and remote lock.
        If CountInstance() > 1 Then
            RC = CType(MsgBox("""Shared WEB Database"" operations are not available when multiple instances are running on the same PC.", MsgBoxStyle.OkOnly, GameName), Short)
            Exit Sub
        End If

        RefreshArrow = False
        ' Releasing uploads the local database and creating a Master-Copy does too, so any unsaved
        ' edit, pending new entry or open team window must be closed first; ClearRecord then
        ' empties the detail view.
        If labGetDatabase.Tag = "RELEASE" Or labGetDatabase.Tag = "MASTER" Then
            If btnUpdate.Enabled Then
                RC = CType(MsgBox("Please save any changes, or hit ""Clear Detail"".", MsgBoxStyle.OkOnly, GameName), Short)
                Exit Sub
            ElseIf btnNew.Text = "Cancel" Then
                RC = CType(MsgBox("You must first complete the new entry, or hit ""Cancel"".", MsgBoxStyle.OkOnly, GameName), Short)
                Exit Sub
            ElseIf picMember.Visible Then
                RC = CType(MsgBox("You must first close the ""Team/Member window .", MsgBoxStyle.OkOnly, GameName), Short)
                Exit Sub
            Else
                ClearRecord()
            End If
        End If
        ' Disabled for the whole operation to stop re-entry while DoEvents pumps messages; TheEnd
        ' and both error paths turn it back on.
        labGetDatabase.Enabled = False
        Select Case labGetDatabase.Tag
            Case "HOLD"
                RC = CType(MsgBox("Do you want exclusivity on the Master-Copy in order to make updates?", MsgBoxStyle.YesNoCancel, GameName), Short)
                If RC = MsgBoxResult.Cancel Then GoTo TheEnd
                ' Choosing No only mirrors a read-only copy; after confirmation it reuses the
                ' MIRROR branch's code.
                If RC = MsgBoxResult.No Then
                    RC = CType(MsgBox("Mirror your local database with the online Master-Copy?", MsgBoxStyle.OkCancel, GameName), Short)
                    If RC <> MsgBoxResult.Cancel Then GoTo MirrorAgian
                    GoTo TheEnd
                Else
                    BusyShuffling = True
                    Cursor = Cursors.WaitCursor
                    frmWait.Show()
                    frmWait.lblTell.Text = "Verifying Master Copy Status..."
                    Application.DoEvents()
' Also reached from the MIRROR branch when the Master-Copy turns out to be free and the user wants
' it.
DoItAgain:
                    Cursor = Cursors.WaitCursor
                    lblOffSQLdate.ForeColor = System.Drawing.Color.SaddleBrown
                    lblOffSQLdate.Text = "SETTING EXCLUSIVITY, PLEASE WAIT..."
                    Application.DoEvents()
                    ' Passing True leaves the "SETTING EXCLUSIVITY" text in the header; a False
                    ' result means no zip for this user was found on the server.
                    RT = GetUserDataStatus(True)
                    Application.DoEvents()
                    If RT = False Then
                        lblOffSQLdate.ForeColor = System.Drawing.Color.DarkRed
                        lblOffSQLdate.Text = "MASTER-COPY MISSING"
                        Cursor = Cursors.Default
                        RefreshArrow = False
                        Application.DoEvents()
                        RC = CType(MsgBox("Master-Copy missing. Please ensure the Master-Copy has not been deleted by a co-user under this account." & vbCrLf & vbCrLf & "If you no longer wish to use the ""Shared WEB Database"" feature, all users should turn the option OFF in menu ""Setup""-""Settings"".", MsgBoxStyle.OkOnly, GameName), Short)
                    Else
                        frmWait.lblTell.Text = "Retrieving Master Copy..."
                        Application.DoEvents()
                        ' Retrieves the online copy to the local machine.
                        FetchDatabase(False)
                    End If
                End If
            Case "RELEASE"
                If Pool.TourON Then
                    ' A Round-Robin tournament using the point system cannot be open while
                    ' releasing; the message states this rule.
                    If Tour.Tsingle = 5 And TourRR.TScoringSystem = 1 Then
                        RC = CType(MsgBox("You may not release the Master-copy while a Round-Robin event using the point-system is open.", MsgBoxStyle.OkOnly, GameName), Short)
                        GoTo TheEnd
                    End If
                End If

                BusyShuffling = True
                Cursor = Cursors.WaitCursor
                frmWait.Show()
                frmWait.lblTell.Text = "Releasing Master Copy..."
                Application.DoEvents()
                lblOffSQLdate.ForeColor = System.Drawing.Color.SaddleBrown
                lblOffSQLdate.Text = "RELEASING DATABASE, PLEASE WAIT..."
                Application.DoEvents()
                ReleaseDatabase(True) 'release the ZIPs, implied, copying the local database
                frmWait.lblTell.Text = "Updating Master Copy Status..."
                Application.DoEvents()
                ' Refreshes the Tag, so the next click offers the action matching the new owner.
                GetUserDataStatus(False)
            Case "MIRROR"
                RC = CType(MsgBox("Mirror your local database with the online Master-Copy?", MsgBoxStyle.OkCancel, GameName), Short)
                If RC <> MsgBoxResult.Ok Then GoTo TheEnd
MirrorAgian:
                RefreshArrow = True
                Cursor = Cursors.WaitCursor
                BusyShuffling = True
                Cursor = Cursors.WaitCursor
                frmWait.Show()
                frmWait.lblTell.Text = "Verifying Master Copy Status..."
                Application.DoEvents()
                ' Holding the previous Tag also tells us the user arrived through MIRROR, not
                ' through HOLD's No answer.
                Dim itemp As String = labGetDatabase.Tag  'need to hold tag since GetUserDataStatus will change it again
                RT = GetUserDataStatus()
                ' The Master-Copy was held elsewhere when the button was drawn but has been freed
                ' since, so the user is offered the chance to take it instead of just mirroring.
                If itemp = "MIRROR" And labGetDatabase.Tag = "HOLD" Then
                    RC = CType(MsgBox("The Master-Copy is now available.  Would you like to retrieve the Master-Copy for editing?", MsgBoxStyle.YesNoCancel, GameName), Short)
                    If RC = MsgBoxResult.Cancel Then GoTo TheEnd
                    If RC = MsgBoxResult.Yes Then
                        RefreshArrow = False
                        GoTo DoItAgain
                    End If
                End If

                lblOffSQLdate.ForeColor = System.Drawing.Color.SaddleBrown
                lblOffSQLdate.Text = "SYNCING WITH MASTER-COPY, PLEASE WAIT..."
                Application.DoEvents()
                If RT = False Then
                    lblOffSQLdate.ForeColor = System.Drawing.Color.DarkRed
                    lblOffSQLdate.Text = "MASTER-COPY MISSING"
                    RefreshArrow = False
                    Application.DoEvents()
                    RC = CType(MsgBox("Master-Copy missing. Please ensure the Master-Copy has not been deleted by a co-user under this account." & vbCrLf & vbCrLf & "If you no longer wish to use the ""Shared WEB Database"" feature, all users should turn the option OFF in menu ""Setup""-""Settings"".", MsgBoxStyle.OkOnly, GameName), Short)
                Else
                    frmWait.lblTell.Text = "Mirroring Master Copy..."
                    Application.DoEvents()
                    FetchDatabase(False)
                    frmWait.lblTell.Text = "Updating Master Copy Status..."
                    Application.DoEvents()
                    GetUserDataStatus(False)
                End If
            Case "MASTER"
                RC = CType(MsgBox("(ALL USERS MUST BE RUNNING 4057H OR HIGHER)" & vbCrLf & vbCrLf & "This action will create a Master-copy of your database online.  All logged-in users under this same account will then be able to mirror their local-copy with the Master-Copy, and/or grab the Master-Copy to perform new entries & updates, then release it back." & vbCrLf & vbCrLf & "This system ensures that only 1 user at the time can modify the database, keeping all users in synch with the Master-Copy kept on the WEB.  Continue?" & vbCrLf & vbCrLf & "(More detail in our tutorial video ""Sharing a WEB database"")", MsgBoxStyle.OkCancel, GameName), Short)
                If RC <> MsgBoxResult.Ok Then GoTo TheEnd
                BusyShuffling = True
                Cursor = Cursors.WaitCursor
                frmWait.Show()
                frmWait.lblTell.Text = "Verifying Master Copy Status..."
                Application.DoEvents()
                ' Checks again that no Master-Copy exists, in case another device created one
                ' after the button was drawn; True aborts the upload.
                RT = GetUserDataStatus(True)
                If RT = True Then
                    RC = CType(MsgBox("A Master-Copy already exist online, most likely created by another device under your account, operation aborted.", MsgBoxStyle.OkOnly, GameName), Short)
                    GetUserDataStatus()
                Else
                    frmWait.lblTell.Text = "Uploading Master Copy..."
                    Application.DoEvents()
                    lblOffSQLdate.ForeColor = System.Drawing.Color.SaddleBrown
                    lblOffSQLdate.Text = "UPLOADING, PLEASE WAIT..."
                    Application.DoEvents()
                    ' False uploads a brand-new Master-Copy, where the RELEASE branch passes True.
                    ReleaseDatabase(False)
                    frmWait.lblTell.Text = "Updating Master Copy Status..."
                    Application.DoEvents()
                    GetUserDataStatus()
                End If
        End Select
' Common exit for every branch and cancelled prompt; it restores the button, the busy flag, the
' wait form and the cursor.
TheEnd:
        labGetDatabase.Enabled = True
        BusyShuffling = False
        frmWait.Dispose()
        Cursor = Cursors.Default
        Application.DoEvents()
        Exit Sub
ErrorHandler:
        ' These two runtime errors are treated as the local database file being locked by another
        ' process, so the program restarts through Restart3 after showing the message.
        If Err.Number = 55 Or Err.Number = 57 Then
            RC = CType(MsgBox("Unable to exclusively access the local player database.  Please close any other instance of Seldato using the same database, and retry.", MsgBoxStyle.OkOnly, GameName), Short)
            GetUserDataStatus(False)
            labGetDatabase.Enabled = True
            BusyShuffling = False
            frmWait.Dispose()
            Cursor = Cursors.Default
            Restart3()
        Else
            ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
            labGetDatabase.Enabled = True
            BusyShuffling = False
            frmWait.Dispose()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Clicking the header re-checks the Master-Copy status. It first requires an active
    ''' membership, the default database path and a working connection, and does nothing while an
    ''' operation has the button disabled.
    ''' </summary>
    Private Sub lblOffSQLdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOffSQLdate.Click
        If labGetDatabase.Enabled = False Then Exit Sub
        ' Without a logged membership, the user is sent either to the subscription page or to
        ' membership validation, depending on SetStringVal; after validation the check continues
        ' only if the login succeeded.
        If UserFileLogged = False Then
            If SetStringVal = False Then
                RC = CType(MsgBox("Keeping a database Master-Copy on the WEB is one of the features only available with an active membership.  A Master-Copy ensures that multiple users under the same account remain in sync while running tournaments in multiple locations.  See the video ""Sharing a WEB database"" for more detail." & vbCrLf & vbCrLf & "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName), Short)
                If RC = MsgBoxResult.No Then Exit Sub
                Call ReachMem()
                Exit Sub
            Else
                RC = CType(MsgBox("Keeping a database Master-Copy on the WEB is one of the many features available with a membership.  A Master-Copy ensures that multiple users under the same account remain in sync while running tournaments in multiple locations.  See the video ""Sharing a WEB database"" for more detail." & vbCrLf & vbCrLf & "Would you like to validate your membership?", MsgBoxStyle.YesNo, GameName), Short)
                If RC = MsgBoxResult.No Then Exit Sub
                Call ShowMemberForm()
                If UserFileLogged = False Then Exit Sub
            End If
        End If

        ' Only the database in CoreGamePath can be shared, because the remote file is keyed to the
        ' user alone and not to the path.
        If GamePath <> CoreGamePath Then
            RC = CType(MsgBox("The database Master-Copy feature is only available for the main database residing in the default path " & CoreGamePath & ".", MsgBoxStyle.OkOnly, GameName), Short)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        lblOffSQLdate.Text = UCase("REFRESHING DATABASE STATUS...")
        Application.DoEvents()
        ' Offline, no status can be read, so the header becomes a clickable "WEB connection N/A"
        ' prompt to retry later.
        If IsConnectionAvailable() Then
            HasConnectionToUserDatabase = True
        Else
            HasConnectionToUserDatabase = False
            lblOffSQLdate.ForeColor = System.Drawing.Color.DarkRed
            labGetDatabase.Text = ""
            lblOffSQLdate.Text = UCase("WEB connection N/A")
            lblOffSQLdate.Cursor = System.Windows.Forms.Cursors.Hand
            ' For a valid member, the warning is shown once per WarnDataUserOnce. The edit buttons
            ' are set to neutral grey and delete is enabled, so editing is not blocked while the
            ' lock state is unknown.
            If SetStringVal = True And UserFileLogged = True And WarnDataUserOnce = False Then
                RC = CType(MsgBox("Internet connection N/A.  You have a valid membership, but Seldato cannot verify if you are maintaining a database Master-Copy online.  The ""Update"" buttons will be enabled by default to ensure functionality." & vbCrLf & vbCrLf & "Click ""WEB CONNECTION N/A"" at the top of your database when your connection is back on.", MsgBoxStyle.OkOnly, GameName), Short)
                WarnDataUserOnce = True
                btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                lblDel.Enabled = True
                lblDelete.ForeColor = System.Drawing.Color.Black
            End If
            Cursor = Cursors.Default
            Application.DoEvents()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        GetUserDataStatus(False)
        Cursor = Cursors.Default
    End Sub

    Private Sub labVideoMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labVideoMaster.Click
        GoToVideo("18")
    End Sub

    ''' <summary>
    ''' Returns True when a Master-Copy zip exists for SessionUser, and False when none exists or
    ''' the query fails. Along the way it sets DatabaseIDwith, IHaveMasterDatabaseCopy, the
    ''' labGetDatabase Tag and text, and the edit-button colours. LeaveLblAlone=True keeps the
    ''' caller's own header message in place.
    ''' </summary>
    Public Function GetUserDataStatus(Optional ByVal LeaveLblAlone As Boolean = False) As Boolean
        Dim RT As Boolean
        Dim Display As String = ""
        On Error GoTo ErrorHandler
        labDat.Visible = False
        Pool.picDial.Image = Pool.imaDatLocal.Image
        Dim HasMasterFlag As Boolean = False
        If LeaveLblAlone = False Then
            Cursor = Cursors.WaitCursor
            lblOffSQLdate.ForeColor = System.Drawing.Color.MediumBlue
            lblOffSQLdate.Text = UCase("REFRESHING DATABASE STATUS...")
            Application.DoEvents()
        End If
        ' Two ways to find the zip: FTPSdbUserStatus returns "NONE", "ERROR" or the matching file
        ' name, while the other path lists the directory itself with FtpWebRequest over SSL.
        If FluentUp Then
            DatabaseIDwith = ""
            DatabaseIDwith = FTPSdbUserStatus((ServerRoot & "/userdatabase/"))
            Select Case DatabaseIDwith
                Case "NONE"
                    HasMasterFlag = False
                Case "ERROR"
                    ' The "ERROR" answer goes to the same handler as a thrown error.
                    GoTo ErrorHandler
                Case Else
                    ' Takes the 8-character ID just before ".zip". For a 24-character name such as
                    ' "JOE         00000000.zip", Len-11 is 13, so characters 13 to 20 give
                    ' "00000000".
                    DatabaseIDwith = Mid(DatabaseIDwith, (Len(DatabaseIDwith) - 11), 8)
                    HasMasterFlag = True
            End Select
        Else
            Dim Rq As Net.FtpWebRequest = CType(Net.WebRequest.Create("ftp://ftp." & PubWebName), Net.FtpWebRequest)
            Rq.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Rq.Credentials = New Net.NetworkCredential(Decser(), Decass())
            Rq.EnableSsl = True
            Rq.KeepAlive = False
            Rq.Timeout = 10000
            Dim Resp As Net.FtpWebResponse = CType(Rq.GetResponse(), Net.FtpWebResponse)
            Dim LS As IO.Stream = Resp.GetResponseStream
            Dim ReadList As New IO.StreamReader(LS)
            ' The listing is split on carriage returns; leftover line feeds are stripped per entry
            ' below, so the name comparisons see clean file names.
            Dim DirectoryList() As String = ReadList.ReadToEnd().Split(Chr(13))
            ReadList.Close()
            Resp.Close()
            For l As Integer = 0 To DirectoryList.Length - 1
                If InStr(UCase(DirectoryList(l)), ".ZIP") Then
                    DirectoryList(l) = Replace(DirectoryList(l), Chr(10), "")
                    DirectoryList(l) = Replace(DirectoryList(l), Chr(13), "")
                    ' Entries starting with "DEL", or shorter than 24 characters (12 for the name
                    ' plus 8 for the ID plus ".zip"), are skipped as not being a valid Master-Copy
                    ' file.
                    If Mid(DirectoryList(l), 1, 3) = "DEL" Or DirectoryList(l).Length < 24 Then
                    Else
                        'for example, JOE5490872000032.zip
                        'converted to JOE     5491372000032.zip
                        If Trim(Mid(DirectoryList(l), 1, (Len(DirectoryList(l)) - 12))) = SessionUser Then 'if match username
                            ' The first entry whose trimmed name part equals SessionUser wins, and
                            ' the loop stops.
                            DatabaseIDwith = Mid(DirectoryList(l), (Len(DirectoryList(l)) - 11), 8)
                            HasMasterFlag = True
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        ' Delete is allowed only when no Master-Copy exists; the no-master branch below turns it
        ' back on.
        lblDel.Enabled = False
        lblDelete.ForeColor = System.Drawing.Color.Gray
        If HasMasterFlag Then
            RT = True
            ' Three owner cases: all zeros means free, this PC's ID means held here, and any other
            ' ID means held by another device. The buttons are red in the first and third cases,
            ' where this PC doesn't hold the lock.
            Select Case DatabaseIDwith
                Case "00000000" ' master is available
                    Display = "The Master-copy is currently available"
                    IHaveMasterDatabaseCopy = False
                    labGetDatabase.Visible = True
                    labGetDatabase.Text = "Get database Master-Copy"
                    labGetDatabase.Tag = "HOLD"
                    labMCdel.Enabled = False
                    labMCdelIcon.Enabled = False
                    btnUpdate.BackColor = System.Drawing.Color.Red
                    btnNew.BackColor = System.Drawing.Color.Red
                ' Str puts a leading space before a positive number, so Trim is needed for this to
                ' match the 8-character ID read from the file name.
                Case (Trim(Str(SOFTIDV3))) ' local is holding master
                    Display = "You are currently holding the Master-copy"
                    IHaveMasterDatabaseCopy = True
                    labDat.Visible = True
                    Pool.picDial.Image = Pool.imaDatMaster.Image
                    labGetDatabase.Visible = True
                    labGetDatabase.Text = "Release Master-Copy"
                    labGetDatabase.Tag = "RELEASE"
                    labMCdel.Enabled = True
                    labMCdelIcon.Enabled = True
                    btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                    btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                Case Else
                    Display = "The Master-copy is currently with ID# " & DatabaseIDwith
                    IHaveMasterDatabaseCopy = False
                    labGetDatabase.Visible = True
                    labGetDatabase.Text = "Mirror Master-Copy"
                    labGetDatabase.Tag = "MIRROR"
                    labMCdel.Enabled = False
                    labMCdelIcon.Enabled = False
                    btnUpdate.BackColor = System.Drawing.Color.Red
                    btnNew.BackColor = System.Drawing.Color.Red
            End Select

        Else
            ' No Master-Copy yet, so local editing stays unrestricted with grey buttons, and the
            ' button offers to create one.
            RT = False
            lblDel.Enabled = True
            lblDelete.ForeColor = System.Drawing.Color.Black
            Display = "NO MASTER-COPY ONLINE FOR USER " & SessionUser
            labGetDatabase.Visible = True
            labGetDatabase.Text = "Create a Master-copy online"
            labGetDatabase.Tag = "MASTER"
            labMCdel.Enabled = False
            labMCdelIcon.Enabled = False
            btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        End If
        ' With LeaveLblAlone set, the header keeps whatever progress message the caller put there.
        If LeaveLblAlone = False Then
            lblOffSQLdate.BackColor = labGetDatabase.BackColor
            lblOffSQLdate.ForeColor = System.Drawing.Color.MediumBlue
            lblOffSQLdate.Text = UCase(Display)
        End If
        Cursor = Cursors.WaitCursor
        lblOffSQLdate.Cursor = System.Windows.Forms.Cursors.Hand
        Application.DoEvents()
        Return RT
' Reached for thrown errors and for the "ERROR" status. Here RT has not been assigned yet, so the
' function returns False, and the header becomes a click-to-retry prompt.
ErrorHandler:
        HasConnectionToUserDatabase = False
        labMCdel.Enabled = False
        labMCdelIcon.Enabled = False
        lblOffSQLdate.ForeColor = System.Drawing.Color.DarkRed
        lblOffSQLdate.Cursor = System.Windows.Forms.Cursors.Hand
        labGetDatabase.Text = ""
        Cursor = Cursors.Default
        Application.DoEvents()
        ' A timeout gets its own retry wording, separate from other failures.
        If InStr(UCase(Err.Description), "TIMED OUT") Then
            lblOffSQLdate.Text = UCase("MASTER QUERY TIMED OUT / CLICK TO RETRY")
            RC = CType(MsgBox("MASTER-COPY QUERY FAILED" & vbCrLf & vbCrLf & "CAUSE:" & Err.Description & vbCrLf & vbCrLf & "CLICK HEADER TO RETRY", MsgBoxStyle.OkOnly, GameName), Short)
        Else
            lblOffSQLdate.Text = UCase("MASTER-COPY STATUS ERROR / CLICK TO RETRY")
            RC = CType(MsgBox("MASTER-COPY STATUS N/A" & vbCrLf & vbCrLf & "CAUSE:" & Err.Description, MsgBoxStyle.OkOnly, GameName), Short)
        End If
        Return RT
    End Function

    ''' <summary>
    ''' Saves or deletes the current player's picture file named by ToAlias, then refreshes any
    ''' tournament card showing that player. When IsFlag is True, the file step is skipped and only
    ''' the card refresh runs.
    ''' </summary>
    Private Sub NewInPic(ByVal ToAlias As String, Optional ByVal IsFlag As Boolean = False)
        Dim t As UInt32
        Dim PicFile As String

        Try
            If IsFlag = False Then
                ' An empty lblPicSize means no picture is loaded or recorded, so there is nothing
                ' to save or delete.
                If lblPicSize.Text = "" Then Exit Sub
                PicFile = GamePath & PicPath & ToAlias & ".jpg"
                ' With the delete box checked, the jpg is removed if present. t stays 0 in either
                ' case, so the picture display is reset below even when no file existed.
                If chkDelete.Checked Then
                    If File.Exists(PicFile) Then
                        CropBitmap.Image = Nothing
                        picPLay.Image = picNot.Image
                        File.Delete(PicFile)
                        lblPicSize.Text = ""
                        t = 0
                    End If
                Else
                    picPLay.Refresh()
                    Application.DoEvents()
                    ' Any nonzero t marks that a picture now exists; the value is what lblPicSize
                    ' displays afterwards.
                    t = 2000
                    Dim Fs As New FileStream(PicFile, FileMode.Create)
                    picPLay.Image.Save(Fs, System.Drawing.Imaging.ImageFormat.Jpeg) : Fs.Close()
                    CropBitmap.Image = picPLay.Image
                End If
                chkDelete.Checked = False
                ' Zero clears the picture box and hides the delete option; nonzero keeps it
                ' offered for the saved picture.
                If t = 0 Then
                    chkDelete.Visible = False
                    CropBitmap.Image = Nothing
                    picPLay.Image = picNot.Image
                    lblPicSize.Text = ""
                Else
                    chkDelete.Visible = True
                    lblPicSize.Text = CStr(t)
                End If
            End If
            ' The card is refreshed only when the matching display option is on: PicUp with
            ' MiscBool(9) or FlagUp with MiscBool(13).
            If (PicUp = True And Setting.MiscBool(9) = True) Or (FlagUp = True And Setting.MiscBool(13) = True) Then
                If picCard.Visible = True Then
                    ' Used when the tournament is not type 5 and Tstatus is 1: the player is found
                    ' by nickname in the tournament list and their picture is reloaded there.
                    If Tour.Tsingle <> 5 And Tour.Tstatus = 1 Then
                        Pool.panPic.Visible = False
                        Dim i As Short = 1
                        ' The search stops at the first zero TPlayNameMainID, at the first
                        ' nickname match, or after index 128.
                        While Tour.TPlayNameMainID(i) <> 0
                            If Trim(Tour.TPlayName(i)) = Trim(txtNickName.Text) Then
                                Call Pool.LoadJoePic(i, False, False)
                                Exit While
                            End If
                            i = CType(i + 1, Short)
                            If i > 128 Then Exit While
                        End While
                    End If
                    If IsTourUp() = True Then ClickCard(True) ' this forces the dataset variable to reload en sequence
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
