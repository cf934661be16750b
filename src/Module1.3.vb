' Runs remote file work over explicit-TLS FTP on port 21, opening a new client connection for each
' call. It can find a user's backup zip, pick the newest "BU_" backup, download, test whether a
' file exists and upload. Results come back through return values and through shared module fields
' such as FTPSLastModified, PassingDate, PassingSize, DownloadDone and FTPSnewUpdate, which
' callers read right after the call. A transfer with progress first stores the ProgressBar in
' FtpProgressBar and then passes DownUploadProgress as the callback. Other routines log an SMS
' count and upload it, re-check SMS access, render QR codes, zip or unzip a single file, request a
' logo, and build a match text message.
Imports FluentFTP

Partial Module Module1

    ''' <summary>
    ''' Returns the first zip whose name, trimmed and without the eight characters before ".zip",
    ''' equals SessionUser, ignoring case. For "SMITH12345678.zip", ".ZIP" is at 14, so Mid takes 14
    ''' - 9 = 5 characters and gives "SMITH". The result is "NONE" when nothing matches and "ERROR"
    ''' on any exception. A zip name with ".ZIP" before position 9 gives Mid a negative length,
    ''' which raises an exception and so returns "ERROR" for the whole call.
    ''' </summary>
    Public Function FTPSdbUserStatus(_DirURL As String) As String
        FTPSdbUserStatus = "NONE"   'key word for no back up exist of inactive user
        Dim CompareName As String
        ' Stays "XXX" unless a matching file sets it, so callers can tell a match from no match.
        FTPSLastModified = "XXX" 'Reset

        Using ftp As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3), 21)
            Try
                ftp.Config.EncryptionMode = FluentFTP.FtpEncryptionMode.Explicit
                ftp.Config.ValidateAnyCertificate = False
                ftp.Connect()
                Dim MyFiles As FtpListItem() = ftp.GetListing(_DirURL)
                For Each item As FtpListItem In MyFiles
                    If item.Type = FtpObjectType.File Then
                        'Check that it is not the deleted backup and that it is a zip file 
                        CompareName = Mid$(UCase$(item.Name), 1, 3)
                        ' Keeps names that do not start with "DEL" and that contain ".ZIP"
                        ' anywhere, not only at the end.
                        If Not (CompareName = "DEL" Or InStr(UCase(item.Name), ".ZIP") = 0) Then
                            If Trim$(UCase$(Mid$(item.Name, 1, InStr(UCase$(item.Name), ".ZIP") - 9))) = UCase$(SessionUser) Then
                                FTPSdbUserStatus = item.Name
                                FTPSLastModified = item.Modified
                                Exit For
                            End If
                        End If
                    End If
                Next
                ftp.Disconnect()
                ' Leaving from inside the Using block still disposes the client.
                Exit Function
            Catch ex As Exception
                FTPSdbUserStatus = "ERROR"
                ftp.Disconnect()
                Exit Function
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the newest matching "BU_" zip by Modified time, or "XXX" when none matches or an
    ''' error occurs. dtDeadline starts at the default Date, so the first match wins unless a later
    ''' one is strictly newer, and among equal times the earliest listed is kept. PassingDate,
    ''' PassingSize and FTPSLastModified describe the chosen file.
    ''' </summary>
    Public Function FTPSlatestDBbackup(_DirURL As String, _UserName As String) As String
        Dim dtDeadline As Date
        Dim dtTemp As Date
        Dim CompareName As String
        FTPSLastModified = "XXX" 'Reset
        Dim MyFiles As FtpListItem()
        FTPSlatestDBbackup = "XXX"
        ' The client is not in a Using block, and the Finally below disposes it even after Exit
        ' Function.
        Dim ftp As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3), 21)

        Try
            ftp.Config.EncryptionMode = FluentFTP.FtpEncryptionMode.Explicit
            ftp.Config.ValidateAnyCertificate = False
            ftp.Connect()
            MyFiles = ftp.GetListing(_DirURL)

            For Each item As FtpListItem In MyFiles    'Check Date On All zip Files
                If item.Type = FtpObjectType.File Then
                    'Check that it is a backup (BU_) file of this user
                    CompareName = Mid$(UCase$(item.Name), 1, 3)
                    If CompareName = "BU_" Then
                        ' Skips "BU_" and drops the eight characters before ".zip". For
                        ' "BU_ABC12345678.zip", ".zip" is at 15, so 15 - 12 = 3 and the result is
                        ' "ABC". A name too short for that is skipped.
                        If InStr(UCase$(item.Name), ".ZIP") >= 12 AndAlso Trim$(UCase$(Mid$(item.Name, 4, InStr(UCase$(item.Name), ".ZIP") - 12))) = UCase$(_UserName) Then
                            dtTemp = item.Modified
                            If dtTemp > dtDeadline Then
                                PassingDate = item.Modified
                                PassingSize = item.Size
                                dtDeadline = dtTemp
                                FTPSlatestDBbackup = item.Name
                                FTPSLastModified = item.Modified
                            End If
                        End If
                    End If
                End If
            Next
            ftp.Disconnect()
            Exit Function
        Catch ex As Exception
            ftp.Disconnect()
            Exit Function
        Finally
            If Not ftp Is Nothing Then
                ftp.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' DownloadDone reports the outcome: 0 when the remote file is missing, 1 when downloaded, 2 on
    ''' an exception. DownloadFile takes the local path first and the remote path second. The
    ''' progress bar is used only when one is passed.
    ''' </summary>
    Public Function FTPSdownload(ByVal _DownURL As String, ByVal _DestLocal As String, Optional ByVal MyProgress As ProgressBar = Nothing) As Boolean
        FTPSdownloadErrmessage = ""
        Using ftp As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3), 21)
            Try
                ftp.Config.EncryptionMode = FluentFTP.FtpEncryptionMode.Explicit
                ftp.Config.ValidateAnyCertificate = False
                ftp.Connect()
                If ftp.FileExists(_DownURL) Then
                    If IsNothing(MyProgress) Then
                        ftp.DownloadFile(_DestLocal, _DownURL) 'No Progress bar
                    Else
                        FtpProgressBar = MyProgress
                        ftp.DownloadFile(_DestLocal, _DownURL, , , AddressOf DownUploadProgress)
                    End If
                Else
                    'the FTP file does not exist
                    ftp.Disconnect()
                    DownloadDone = 0
                    Return False
                End If
                DownloadDone = 1
                ftp.Disconnect()
                Return True
            Catch ex As Exception
                DownloadDone = 2
                ftp.Disconnect()
                Return False
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The return is True only when the file is found. FTPSnewUpdate is True only when the server
    ''' answered and the file is absent. A connection failure also returns False, but leaves
    ''' FTPSnewUpdate False and sets SplashWarning, which tells the two False cases apart. The
    ''' modified time is fetched only on request.
    ''' </summary>
    Public Function FTPSfileexist(ByVal FileURL As String, Optional ByVal GetModifiedTime As Boolean = False) As Boolean
        FTPSLastModified = "XXX" 'Reset
        Using ftp As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3), 21)
            Try
                ftp.Config.EncryptionMode = FluentFTP.FtpEncryptionMode.Explicit
                ftp.Config.ValidateAnyCertificate = False
                ftp.Connect()
                If ftp.FileExists(FileURL) Then
                    If GetModifiedTime = True Then
                        FTPSLastModified = ftp.GetModifiedTime(FileURL)
                    End If
                    ftp.Disconnect()
                    FTPSnewUpdate = False
                    Return True
                Else
                    ftp.Disconnect()
                    FTPSnewUpdate = True
                    Return False
                End If
            Catch ex As Exception
                ftp.Disconnect()
                SplashWarning = "Unable To connect To " + PubWebName + " server."
                FTPSnewUpdate = False
                Return False
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The remote path is DestURL joined directly to the local file's name, so DestURL needs its
    ''' trailing slash: "/up/" plus "a.txt" gives "/up/a.txt". An existing remote file is
    ''' overwritten. If RenameMe is given, the upload is then renamed to that name in the same
    ''' directory. Any exception returns False.
    ''' </summary>
    Public Function FTPSupload(_FileUp As String, DestURL As String, Optional ByVal RenameMe As String = "", Optional ByVal MyProgress As ProgressBar = Nothing) As Boolean
        Dim FileToUp As String
        FileToUp = New System.IO.FileInfo(_FileUp).Name
        Using ftp As New FluentFTP.FtpClient(PubWebName, decrypt(MainAss, 3), decrypt(MainSer, 3), 21)
            Try
                ftp.Config.EncryptionMode = FluentFTP.FtpEncryptionMode.Explicit
                ftp.Config.ValidateAnyCertificate = False
                ftp.Connect()
                If IsNothing(MyProgress) Then
                    ftp.UploadFile(_FileUp, DestURL + FileToUp, FtpRemoteExists.Overwrite, False) 'No Progress bar
                Else
                    FtpProgressBar = MyProgress
                    ftp.UploadFile(_FileUp, DestURL + FileToUp, FtpRemoteExists.Overwrite, False, , AddressOf DownUploadProgress)
                End If
                If RenameMe <> "" Then
                    ftp.Rename(DestURL + FileToUp, DestURL + RenameMe)
                End If
                ftp.Disconnect()
                Return True
            Catch ex As Exception
                ftp.Disconnect()
                Return False
            End Try
        End Using
    End Function
    Public Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFileInfo = New System.IO.FileInfo(MyFilePath)
        GetFileSize = MyFileInfo.Length
    End Function
    ''' <summary>
    ''' Writes one comma-separated line (day number, event name, count, cost) to a per-user file
    ''' under GamePath + EloLogPath, then uploads it when FluentUp is set. Nothing happens when the
    ''' count in TRaceArr(3, 17) is 0. Any error shows the same support message and then exits
    ''' through L0.
    ''' </summary>
    Public Sub SMScountUP(Optional ByVal ClearCount As Boolean = False)
        Dim NowTimeHour As String
        Dim fullpath As String
        Dim FileNAMe As String
        Dim EventName As String
        Dim tow As String
        On Error GoTo L1

        NowTimeHour = Format$(Now, "HHmmss")
        If Tour.TRaceArr(3, 17) = 0 Then Exit Sub   'No SMS just Exit
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then    'Session
            ' Commas in the tournament name become spaces so the name stays a single field in the
            ' line.
            EventName = Trim$(Tour.Tname.Replace(",", " ")) & " Session"
        Else
            EventName = Trim$(Tour.Tname.Replace(",", " ")) & IIf(Tour.Tsingle = 5, " / Round " + CStr(RoundInPlay), "")
        End If
        tow = Trim(Str(TodayNum)) + "," + EventName + "," + Str(Tour.TRaceArr(3, 17)) + "," + TextCost
        ' The name carries TodayNum and the current time to the second, so each call usually makes
        ' a new file. The Exists check below appends only when two calls fall in the same second.
        FileNAMe = "att_" + SessionUser + "_" + Trim(Str(TodayNum)) + NowTimeHour + ".txt"
        fullpath = GamePath + EloLogPath + FileNAMe
        ' The line above already holds the count, so it records the value from before this reset.
        ' The reset happens even if the upload later fails.
        If ClearCount = True Then Tour.TRaceArr(3, 17) = 0
        If Not System.IO.File.Exists(fullpath) Then
            Using MySW As System.IO.StreamWriter = System.IO.File.CreateText(fullpath)
                MySW.WriteLine(tow)
                MySW.Close()
            End Using
        Else
            Using StreamW As System.IO.StreamWriter = System.IO.File.AppendText(fullpath)
                StreamW.WriteLine(tow)
                StreamW.Close()
            End Using
        End If
        If FluentUp = True Then
            ' A successful upload exits quietly. A failed one falls through to the message.
            If FTPSupload(fullpath, ServerRoot + "/buattfiles/") Then
                Exit Sub
            End If
            RC = MsgBox("Unable to log Auto-Text count online. Please contact support to ensure the Auto-Text feature continues to be available for your account.", MsgBoxStyle.OkOnly, GameName)
        End If
L0:
        Exit Sub
L1:
        RC = MsgBox("Unable to log Auto-Text count online. Please contact support to ensure the Auto-Text feature continues to be available for your account.", MsgBoxStyle.OkOnly, GameName)
        Resume L0
    End Sub

    ''' <summary>
    ''' Reloads parameters if they are not loaded, re-checks the user quietly, then reads
    ''' AddInfoRegis. Access is granted only when MySMSgateway is empty, SMSkeyID equals the key
    ''' checked here and the reply contains "GATEWAY". Every other combination, including a gateway
    ''' that is already set, ends at the "unavailable" message and returns False.
    ''' </summary>
    Public Function ReConfirmSMS() As Boolean
        '***************************
        'RE-LOAD PARAMETER
        '***************************
        If LoadedParametersOK = False Then
            GetParameters()
            If LoadedParametersOK = False Then
                RC = MsgBox("Unable To retrieve SMS parameters, check your internet connection.", MsgBoxStyle.OkOnly, GameName)
                Return False
            End If
        End If
        'Check for Twilio Account Again
        StartupCheckUser(False, False, True)    'Recheck Quietly

        If AddInfoRegis = "no response" Then
            RC = MsgBox("Unable To retrieve SMS access for this subscribers.  Please contact support.", MsgBoxStyle.OkOnly, GameName)
            Return False
        End If
        If MySMSgateway = "" And SMSkeyID = "twiliotest" Then
            ' "GATEWAY+" is tested first because the plain "GATEWAY" test also matches it. Only
            ' the "+" form sets MySMSadvanced.
            If InStr(AddInfoRegis, "GATEWAY+") <> 0 Then
                MySMSadvanced = True
                MySMSgateway = "Twilio"
                Return True
            ElseIf InStr(AddInfoRegis, "GATEWAY") <> 0 Then
                MySMSgateway = "Twilio"
                Return True
            Else
                RC = MsgBox("Unable To confirm SMS access For this subscribers.  Please contact support.", MsgBoxStyle.OkOnly, GameName)
                Return False
            End If
        End If
        RC = MsgBox("SMS service Is currently unavailable.", MsgBoxStyle.OkOnly, GameName)
        Return False

    End Function

    ''' <summary>
    ''' The Tag on Pool.picQRcode records the state: 0 disabled, 1 not published, 2 error, 3 code
    ''' shown. Only ForPrint, ForSheet and Huge return an image. The flags are checked in that
    ''' order, then ShowLarge, so ForPrint wins when several are set. Every other path returns
    ''' Nothing.
    ''' </summary>
    Public Function GetQRcode(ByVal QRurl As String, Optional ByVal ShowLarge As Boolean = False, Optional ByVal ForPrint As Boolean = False, Optional ByVal ForSheet As Boolean = False, Optional ByVal Huge As Boolean = False) As Image
        On Error GoTo L1
        If QRurl = "" Then  'Empty QR
            If Pool.TourON Then
                Pool.picQRcode.Image = Pool.lblNotPublished.Image
                Pool.picQRcode.Tag = 1
                Exit Function
            Else
                Pool.picQRcode.Image = Pool.lblQRdisabled.Image
                Pool.picQRcode.Tag = 0
                Exit Function
            End If
        End If
        Dim qrgen As QRCoder.QRCodeGenerator = New QRCoder.QRCodeGenerator
        ' Error-correction level Q, and GetGraphic's argument below is pixels per module: 3 for
        ' print, 4 for sheet, 10 for huge, 4 in the dialog and 2 in the pool form.
        Dim qrcode As QRCoder.QRCodeData = qrgen.CreateQrCode(QRurl, QRCoder.QRCodeGenerator.ECCLevel.Q)
        Dim qrimg As QRCoder.QRCode = New QRCoder.QRCode(qrcode)
        If ForPrint = True Then
            Return qrimg.GetGraphic(3)
        ElseIf ForSheet = True Then
            Return qrimg.GetGraphic(4)
        ElseIf Huge = True Then
            Return qrimg.GetGraphic(10)
        ElseIf ShowLarge = True Then
            frmHhelp.lblClip.Visible = False
            frmHhelp.lblMain.Visible = False
            frmHhelp.lblHead.Text = "Event QR-Code"
            frmHhelp.lblHelp.Image = qrimg.GetGraphic(4)
            frmHhelp.lblHelp.Text = ""
            frmHhelp.labPrinter.Visible = True
            frmHhelp.ShowDialog()
            PlaySound("nb1.wav", False)
            Exit Function
        Else
            Pool.picQRcode.Image = qrimg.GetGraphic(2)
            Pool.picQRcode.Tag = 3
        End If
L0:
        Exit Function
' Any error from the generator or the forms shows the error image instead.
L1:     Pool.picQRcode.Tag = 2
        Pool.picQRcode.Image = Pool.lblQRerror.Image
        Resume L0
    End Function

    ''' <summary>
    ''' Builds a zip with a single entry holding FileToZip under its bare file name, at compression
    ''' level 9. The whole file is read into memory, and its CRC and size are set on the entry
    ''' before writing. Returns True on success. On any error the streams are closed quietly and the
    ''' result is False.
    ''' </summary>
    Public Function ZipIPP(ByVal FileToZip As String, ByVal ZipToFile As String) As Boolean
        On Error GoTo L0
        Dim crc As New ICSharpCode.SharpZipLib.Checksum.Crc32()
        Dim ZipFileStream As System.IO.FileStream = System.IO.File.Create(ZipToFile)
        Dim ZipStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(ZipFileStream)
        ZipStream.SetLevel(9)

        Dim fi As New System.IO.FileInfo(FileToZip)
        Dim str As System.IO.FileStream = System.IO.File.OpenRead(FileToZip)
        ' The upper bound is Length - 1, so the array holds exactly the file's bytes. An empty
        ' file gives an empty array.
        Dim MyByteCount(str.Length - 1) As Byte
        str.Read(MyByteCount, 0, MyByteCount.Length)

        Dim EntryTemp As ICSharpCode.SharpZipLib.Zip.ZipEntry
        EntryTemp = New ICSharpCode.SharpZipLib.Zip.ZipEntry(fi.Name)
        EntryTemp.DateTime = fi.CreationTime
        EntryTemp.Size = fi.Length
        str.Close()
        crc.Reset()
        crc.Update(MyByteCount)
        EntryTemp.Crc = crc.Value
        ZipStream.PutNextEntry(EntryTemp)
        ZipStream.Write(MyByteCount, 0, MyByteCount.Length)
        ZipStream.Finish()
        ZipStream.Close()
        Return True

' Any of the three streams may still be Nothing here, which CloseQuietly tolerates.
L0:     CloseQuietly(str)
        CloseQuietly(ZipStream)
        CloseQuietly(ZipFileStream)
        Return False
    End Function

    ''' <summary>
    ''' Ignores Nothing and swallows errors on close, so one failed close does not stop the next one
    ''' in ZipIPP's cleanup.
    ''' </summary>
    Private Sub CloseQuietly(ByVal st As System.IO.Stream)
        If st Is Nothing Then Exit Sub
        Try
            st.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies each entry's data into a file at the path targetdir, in chunks of 2049 bytes (the
    ''' array bounds run 0 to 2048). With overwrite False, FileMode.CreateNew throws if that file
    ''' already exists, and the exception reaches the caller.
    ''' </summary>
    Public Sub unzip(ByVal filename As String, ByVal targetdir As String, Optional ByVal overwrite As Boolean = True)
        Using s As New ICSharpCode.SharpZipLib.Zip.ZipInputStream(System.IO.File.OpenRead(filename))
        Dim theEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry = s.GetNextEntry
        Do Until theEntry Is Nothing
            Dim stream As System.IO.FileStream
            Dim data(2048) As Byte
            Dim size As Integer = -1
            If overwrite Then
                stream = New System.IO.FileStream(targetdir, System.IO.FileMode.Create)
            Else
                stream = New System.IO.FileStream(targetdir, System.IO.FileMode.CreateNew)
            End If
            Do
                ' Read returns 0 at the end of the current entry, which ends this inner loop.
                ' GetNextEntry then moves to the next entry.
                size = s.Read(data, 0, data.Length)
                If size <= 0 Then Exit Do
                stream.Write(data, 0, size)
            Loop
            stream.Flush()
            stream.Close()
            theEntry = s.GetNextEntry
        Loop
        End Using
    End Sub
    ''' <summary>
    ''' Resets LogoFromPoolHall, then exits unless the startup connection was up and TokenShake
    ''' returned no "ERROR". Otherwise it fills the shared name/value collection with a SHA-1 key
    ''' derived from the token, a UserID made of MAINVERSION followed by SOFTIDV3, and the session
    ''' user, then calls ShootUp("LOGO"). Errors leave LogoFromPoolHall empty.
    ''' </summary>
    Public Sub GetHallLogo()
        Dim TokenToUse As String
        On Error GoTo L0
        LogoFromPoolHall = ""
        If IsConnectedAtStartup = False Then Exit Sub
        TokenToUse = TokenShake(True, True)    'SILENT Test Connection And need for ACCESS TOKEN Returned
        If InStr(UCase(TokenToUse), "ERROR") Then Exit Sub
        'Read Logo From Api
        myNameValueCollection.Clear()   '***Must Clear Name/Value collection
        myNameValueCollection.Add("key", EncryptSha1(TokenToUse + "YOUR_API_KEY_SALT"))
        myNameValueCollection.Add("UserID", CStr(MAINVERSION) + Trim$(Str(SOFTIDV3)))
        myNameValueCollection.Add("username", SessionUser)
        ShootUp("LOGO", False, False, False)
Exit Sub
L0:     LogoFromPoolHall = ""
    End Sub
    ''' <summary>
    ''' Returns "ERROR" when either spot is "ERROR" or "NOT SET", or GoalTo is one of three marker
    ''' strings. Texting1_2 picks the viewpoint: 1 pairs SPT1 with opponent P2Guy and 2 pairs SPT2
    ''' with P1Guy. Any other value leaves the result Nothing.
    ''' </summary>
    Public Function SMSbuilder(Texting1_2 As Short, GoalTo As String, P1Guy As String, P2Guy As String, SPT1 As String, SPT2 As String, TBLon As String) As String


        If UCase(SPT1) = "ERROR" Or UCase(SPT2) = "ERROR" Or UCase(SPT1) = "NOT SET" Or UCase(SPT2) = "NOT SET" Or GoalTo = "HCP ERROR" Or GoalTo = "RACE TBD" Or GoalTo = "NO RATING" Then
            SMSbuilder = "ERROR"
            Exit Function
        End If
        If BelveNix = True Then
            ' When either spot contains "*", each spot keeps only the text after its first "*",
            ' and a spot without one becomes empty. So "7*5" and "6" become "5" and "".
            Dim n1 As Short = InStr(SPT1, "*")
            Dim n2 As Short = InStr(SPT2, "*")
            If (n1 Or n2) <> 0 Then
                If n1 > 0 Then
                    SPT1 = Mid(SPT1, n1 + 1)
                Else
                    SPT1 = ""
                End If
                If n2 > 0 Then
                    SPT2 = Mid(SPT2, n2 + 1)
                Else
                    SPT2 = ""
                End If
            End If
        End If
        P1Guy = Trim(P1Guy)
        P2Guy = Trim(P2Guy)

        Dim yourText As String = ""
        Dim oppText As String = ""
        Dim NoSPT As String = ""
        ' When the handicap is not race-driven and TPassTable is not one of the listed cases, both
        ' labels stay empty.
        If Pool.RaceDrivenHandicap = True Then
            If Tour.TPassTable <> 0 And (SPT1 = "" And SPT2 = "") Then
                NoSPT = " (No Spot)"
            End If
            yourText = " Your "
            oppText = ""
        Else
            Select Case Tour.TPassTable
                Case 3, 8, 9, 10
                    yourText = " Your "
                    oppText = ""
                Case 11, 12, 13
                    yourText = " Your Hdc:"
                    oppText = " Hdc:"
            End Select
        End If
        TBLon = Trim(TBLon.Replace(vbCrLf, " "))
        Select Case Texting1_2
            Case 1
                ' For GoalTo "Race to 7", SPT1 "2", SPT2 "", opponent X, TBLon "T4" and label "
                ' Your ", this gives "Race to 7 / Your 2 / Opp: X / T4".
                SMSbuilder = GoalTo + NoSPT + " /" & IIf(SPT1 <> "", yourText + SPT1 + " /", "") & " Opp: " & P2Guy & IIf(SPT2 <> "", " " + oppText + SPT2, "") & " / " & TBLon
            Case 2
                SMSbuilder = GoalTo + NoSPT + " /" & IIf(SPT2 <> "", yourText + SPT2 + " /", "") & " Opp: " & P1Guy & IIf(SPT1 <> "", " " + oppText + SPT1, "") & " / " & TBLon
        End Select

    End Function

End Module
