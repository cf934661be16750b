' Captures and saves screenshots, checks full-name input, posts name-value data to a web
' publishing service, keeps the publishing host name in a local file, and writes an Elo ranking of
' players to an HTML page. ShootUp posts the shared myNameValueCollection and passes each reply to
' VerifyHTTPresponse; a relocation reply calls GetPublishingURL, which rewrites the host file and
' the PubWebName and PubWebsite globals, and the upload is then retried against the new host.
' EloAllPlayerToHTML reads the player records on file channel 4, while OpenFile3 keeps the same
' player file open on channel 3. The report collects rows in a DataTable first, so it can sort
' them before writing any HTML.
Imports System.IO
Imports System.Data.OleDb
Imports System.Text
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Net
Imports System.Net.Mail
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports ICSharpCode
Imports QRCoder
Imports System.Collections.Specialized

Partial Module Module1



#Region "Player ALIAS & Full Name Support & Validation"
    '*****************************************************************
    '* Validate Full Name Format only.
    '*****************************************************************
    Public Function ValidateFullName(FName As String) As Boolean
        ' Any runtime error ends in False. One such error is a sixth name part, which indexes past
        ' the end of CountSpaces.
        On Error GoTo Error2
        Dim I As Int16
        ' Slot N counts the letters and digits in the Nth name part; slot 0 is never used.
        Dim CountSpaces(5) As Int16
        For I = 1 To 5
            CountSpaces(I) = 0
        Next

        ' Each space or hyphen moves counting on to the next part, so "Ab Cd-Ef" fills slots 1, 2
        ' and 3 with 2 each.
        Dim WhichName As Int16 = 1
        Dim C, ValidCnt As Int16
        For I = 1 To Len(FName)
            C = Asc(Mid(FName, I, 1))
            ' ASCII ranges: 65-90 uppercase letters, 97-122 lowercase letters, 48-57 digits, 32
            ' space, 45 hyphen; any other character rejects the whole name.
            If C > 64 And C < 91 Or C > 96 And C < 123 Or C > 47 And C < 58 Or C = 32 Or C = 45 Then
                If C = 32 Or C = 45 Then
                    WhichName += 1
                Else
                    CountSpaces(WhichName) += 1
                End If
            Else
                Return False
            End If
        Next

        ' A part counts as a name only if it has at least two characters, so runs of separators
        ' add nothing.
        ValidCnt = 0
        For I = 1 To 5
            If CountSpaces(I) >= 2 Then ValidCnt += 1
        Next I

        ' At least two real parts are required: "Ab Cde" gives slots 2 and 3, so it passes, while
        ' "A Bcd" has only one qualifying part and fails.
        If ValidCnt >= 2 Then Return True Else Return False

Error2:
        Return False
    End Function

#End Region

#Region "Uploading to new pool Hall webInterface with DataValues (name-pair)"

    Sub TakeShotPNG()

    End Sub

    Private Sub ZoomDown(ByRef MyImage As Bitmap, ByVal scale_factor As Single)
        ' Get the source image.
        Dim bm_source As New Bitmap(MyImage)

        ' Make a tiny version.
        Dim wid As Integer = bm_source.Width * scale_factor
        ' Sizes are rounded to whole pixels: 800x600 at 0.5 gives 400x300, and a factor of 1 keeps
        ' the size unchanged.
        Dim hgt As Integer = bm_source.Height * scale_factor
        Dim bm_tiny As New Bitmap(wid, hgt)
        Dim gr_tiny As Graphics = Graphics.FromImage(bm_tiny)
        ' The destination rectangle is one pixel wider and taller than the canvas; the extra pixel
        ' falls outside the bitmap.
        gr_tiny.DrawImage(bm_source, 0, 0, wid + 1, hgt + 1)
        gr_tiny.Dispose()
        ' The working copy is released here. The bitmap the caller passed in is not disposed; the
        ' caller must do that.
        bm_source.Dispose()

        ' Display the result.
        MyImage = bm_tiny
    End Sub


    ''' <summary>
    ''' A non-empty TourTidName saves a tour image to the media folder without prompting. Otherwise
    ''' the image is saved to the desktop and a message is shown.
    ''' </summary>
    Public Sub TakeAShot(Optional ByVal TourTidName As String = "")
        On Error GoTo Error2

        ' Because the PRT-SC key is already used in the upload process, seems it is queued thus calling twice ensure it works:
        Application.DoEvents()
        ' Alt+PrintScreen asks Windows to place an image of the active window on the clipboard;
        ' the 500 ms wait below gives that time to finish before the clipboard is read.
        SendKeys.Send("%{PRTSC}")
        Application.DoEvents()
        SendKeys.Send("%{PRTSC}")
        wait(500)

        Application.DoEvents()

        ' If the clipboard holds no image, the following steps fail and Error2 reports the
        ' failure.
        Dim objImage As Image = Clipboard.GetImage()
        Dim FileName, Path0 As String

        If TourTidName <> "" Then
            FileName = TourTidName & ".jpg"    ' 2 lines for TOURSHOTS.
            Path0 = GamePath & MediaPath
            ' RESIZE AUTOMATIC (TOUR)
            Dim bm_source As New Bitmap(objImage)
            objImage.Dispose()
            ' bm_copy keeps the original bitmap so it can be disposed once ZoomDown has swapped
            ' bm_source for the redrawn one.
            Dim bm_copy As Bitmap = bm_source
            ' A factor of 1 redraws the image at the same size, producing a new Bitmap that does
            ' not depend on the clipboard image.
            ZoomDown(bm_source, 1)
            bm_copy.Dispose()
            objImage = CType(bm_source, Image)
        Else
            FileName = MAINPOSTFIX & MAINVERSION & SOFTIDV3 & "IPSS.jpg"
            Path0 = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If

        ' Any existing file of the same name is deleted first, so the save replaces it.
        If File.Exists(Path0 & "\" & FileName) Then Kill(Path0 & "\" & FileName)
        objImage.Save(Path0 & "\" & FileName, ImageFormat.Jpeg)
        If TourTidName <> "" Then Exit Sub
        RC = MsgBox("The screenshot has been copied to your clipboard.  You may paste it into any application, or in an HTML email.  The file has also been saved on your desktop as """ & FileName & """ which can be used as an attachment." & ControlChars.NewLine & ControlChars.NewLine & "(This utility is strictly to make your life easier when asked to send a screenprint by Seldato support)", , GameName)
        Exit Sub

Error2:
        If TourTidName = "" Then
            RC = MsgBox("Screen capture failed, please try again.", , GameName)
        Else
            RC = MsgBox("Screen capture for upload failed.", , GameName)
        End If
    End Sub

    ''' <summary>
    ''' A reply containing "XXX" means the service has moved. The text after the first three
    ''' characters is taken as the new host name.
    ''' </summary>
    Private Function VerifyHTTPresponse(ByVal TheResponse As String, Optional ByVal DoItQuietly As Boolean = False) As Boolean
        Dim SubStr As String = ""
        If InStr(TheResponse, "XXX") Then
            SubStr = Trim(Mid(TheResponse, 4))
            ' If the reply names the current host, it returns False. Otherwise ShootUp would retry
            ' against the same host forever.
            If PubWebName = SubStr Then Return False
            ' Saves the new host to the publishing file and updates PubWebsite, so the GoTo
            ' UpAgain in ShootUp reaches the new address.
            GetPublishingURL(SubStr)
            'NOW EXTRACT THE NEW WEBSITE AND APPLY OF COURSE!
            wait(1000)
            If DoItQuietly = False Then RC = MsgBox("Seldato-Pro has a new home! All your past and present uploads are now hosted at www." & SubStr & ".  Surfing to hallpublisher.example will automatically redirect once the WEB propagation is complete.  Do not hesitate to contact if you have any questions.  Thank you.", , GameName & " now with " & SubStr & "!")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True on success and leaves the trimmed server reply in ShootUpResponse. On failure,
    ''' ShootUpResponse holds a user-facing message built at Error2.
    ''' </summary>
    Public Function ShootUp(ByVal ShootType As String, Optional ByVal QuickStartupCheck As Boolean = False, Optional ByVal GetEmail As Boolean = False, Optional ByVal GetAddInfo As Boolean = False) As Boolean
        On Error GoTo Error2
        Dim ResponseData As String
        ' Only the three publishing types are stopped during maintenance; LOGO and EXPIRY requests
        ' still go out.
        If ServerUnderMaintenance Then
            Select Case ShootType
                Case "BannerAd", "TOUR", "HALL"
                    ShootUpResponse = "MAINTENANCE"  ' TEMPORARY
                    GoTo Error2
            End Select
        End If
UpAgain:
        ' Resetting here also clears state left by an earlier pass when a relocation reply loops
        ' back to this label.
        ShootUp = False
        ShootUpResponse = ""
        Select Case ShootType
            Case "BannerAd"
                Using client As New WebClient()
                    TempURL = "https://" & PubWebsite & "seldato/publishhall"
                    ' Each request posts the shared myNameValueCollection, so the caller must fill
                    ' it before calling.
                    Dim data As Byte() = client.UploadValues(TempURL, "POST", myNameValueCollection)
                    ResponseData = New UTF8Encoding().GetString(data)
                    ShootUpResponse = ResponseData
                    If VerifyHTTPresponse(ShootUpResponse) Then GoTo UpAgain
                    ShootUpResponse = Trim(ShootUpResponse)
                    ' A reply containing "error" anywhere, or an empty reply, counts as failure.
                    If InStr(ResponseData, "error") Or Trim(ResponseData) = "" Then GoTo Error2
                    ShootUp = True
                End Using
            Case "TOUR"
                Using client As New WebClient()
                    TempURL = "https://" & PubWebsite & "seldato/publishtournament"
                    Dim data As Byte() = client.UploadValues(TempURL, "POST", myNameValueCollection)
                    ResponseData = New UTF8Encoding().GetString(data)
                    ShootUpResponse = ResponseData
                    If VerifyHTTPresponse(ShootUpResponse) Then GoTo UpAgain
                    ShootUpResponse = Trim(ShootUpResponse)
                    If InStr(ResponseData, "error") Or Trim(ResponseData) = "" Then GoTo Error2
                    ShootUp = True
                End Using
            Case "HALL"
                Using client As New WebClient()
                    TempURL = "https://" & PubWebsite & "seldato/publishhall"
                    Dim data As Byte() = client.UploadValues(TempURL, "POST", myNameValueCollection)
                    ResponseData = New UTF8Encoding().GetString(data)
                    ShootUpResponse = ResponseData
                    If VerifyHTTPresponse(ShootUpResponse) Then GoTo UpAgain
                    ShootUpResponse = Trim(ShootUpResponse)
                    If InStr(ResponseData, "error") Or Trim(ResponseData) = "" Then GoTo Error2
                    ShootUp = True
                End Using
            ' The logo reply is stored in LogoFromPoolHall as received. It is not checked for a
            ' relocation.
            Case "LOGO"
                Using client As New WebClient()
                    TempURL = "https://" & PubWebsite & "seldato/logo"
                    Dim data As Byte() = client.UploadValues(TempURL, "POST", myNameValueCollection)
                    ResponseData = New UTF8Encoding().GetString(data)
                    ShootUpResponse = Trim(ResponseData)
                    If InStr(ShootUpResponse, "error") Or Trim(ShootUpResponse) = "" Then
                        ShootUp = False
                        LogoFromPoolHall = ""
                    Else
                        ShootUp = True
                        LogoFromPoolHall = ShootUpResponse
                    End If
                End Using
            ' The flags pick the endpoint: QuickStartupCheck with GetEmail, then QuickStartupCheck
            ' with GetAddInfo, then QuickStartupCheck alone. Without QuickStartupCheck the plain
            ' expiry endpoint is used.
            Case "EXPIRY"
                Using client As New WebClient()
                    If QuickStartupCheck Then
                        If GetEmail Then
                            TempURL = "https://" & PubWebsite & "seldato/retrieveemailreg"
                        ElseIf GetAddInfo Then
                            TempURL = "https://" & PubWebsite & "seldato/retrieveaddinfo"
                        Else
                            TempURL = "https://" & PubWebsite & "seldato/retrieveexpirynew"
                        End If
                    Else
                        TempURL = "https://" & PubWebsite & "seldato/retrieveexpiry"
                    End If
                    Dim data As Byte() = client.UploadValues(TempURL, "POST", myNameValueCollection)
                    ResponseData = New UTF8Encoding().GetString(data)
                    ShootUpResponse = ResponseData
                    If VerifyHTTPresponse(ShootUpResponse) Then GoTo UpAgain
                    ' Only an empty reply fails here; a reply containing "error" still returns
                    ' True, leaving the caller to read ShootUpResponse.
                    If Trim(ResponseData) = "" Then GoTo Error2
                    ShootUp = True
                End Using
            Case Else
                ' An unknown ShootType returns False, the value set at UpAgain.
                Exit Function
        End Select
        Exit Function

Error2:
        ShootUp = False

        ' Reply texts are turned into user messages in a fixed order. An unregistered hall keeps
        ' its raw text, and any other reply falls back to the runtime error description.
        If ShootType = "LOGO" Then
            LogoFromPoolHall = ""
        ElseIf ShootUpResponse = "error: Hall not registered" Then
            ShootUpResponse = "error: Hall not registered"
        ElseIf InStr(UCase(ShootUpResponse), "SQL SYNTAX") Then
            ShootUpResponse = "Server Error; SQL Syntax.  Please contact support (see menu ""Help"")."
        ElseIf InStr(UCase(ShootUpResponse), "KEY PROVIDED") Then
            ShootUpResponse = "Server Error; Cannot validate your instance of Seldato with the ID# provided, please contact support (see menu ""Help"")."
        ElseIf InStr(UCase(ShootUpResponse), "MAINTENANCE") Then
            ShootUpResponse = "The " & PubWebName & " server is currently under maintenance.  Uploads cannot be processed at this time.  Try again later."
        ElseIf Trim(ShootUpResponse) = "" Then
            ShootUpResponse = "Unable to validate membership for ID# " & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & ". Contact support (see menu ""Help"")."
        Else
            ShootUpResponse = Err.Description
        End If
    End Function

#End Region

#Region "Online PUBLISHING WEB-SITE SPECIAL numeric Access-Control with insertion in message function"

    ''' <summary>
    ''' With no argument, it loads the host name from the media-folder file, creating the file with
    ''' a default host if it is missing. With an argument, it overwrites the file with the new name.
    ''' </summary>
    Public Sub GetPublishingURL(Optional ByVal UpdateWith As String = "")
        Dim Pname As String = ""
        If UpdateWith = "" Then
            If Not File.Exists(GamePath & MediaPath & "publishingurl.txt") Then
                'NEW DEFAULT URL FILE CREATION
                Dim FileOut As StreamWriter = File.CreateText(GamePath & MediaPath & "publishingurl.txt")
                Pname = "hallpublisher.example"
                FileOut.WriteLine(encrypt(Pname, 3))
                FileOut.Close()
            Else
                Dim FileIn As New StreamReader(GamePath & MediaPath & "publishingurl.txt")
                Pname = decrypt(FileIn.ReadLine, 3)
                FileIn.Close()
            End If
        Else
            Dim FileOut As StreamWriter = File.CreateText(GamePath & MediaPath & "publishingurl.txt")
            Pname = UpdateWith
            FileOut.WriteLine(encrypt(Pname, 3))
            FileOut.Close()
        End If
        PubWebName = Pname
        PubWebsite = "www." & Pname & "/"
    End Sub

#End Region

    Public Function Decser() As String
        ' The key is given as the string "3", while GetPublishingURL passes the number 3.
        Decser = decrypt(colser, "3")
    End Function

    Public Function Decass() As String
        Decass = decrypt(colass, "3")
    End Function

    Public Sub OpenFile3()
        Try
            ' Closing channel 3 first lets this be called again while the file is already open.
            FileClose(3)
            ' The record length comes from PlayMan, so every record read on this channel must use
            ' that structure's layout.
            FileOpen(3, GamePath & DataPath & "player.ipp", OpenMode.Random, , OpenShare.Shared, Len(PlayMan))
        Catch ex As Exception
            ' Error 57 or a device-not-ready or I/O message means the player file cannot be
            ' reached. The user is told, and End stops the whole program; any other error is shown
            ' and execution goes on.
            If Err.Number = 57 Or InStr(UCase(Err.Description), "THE DEVICE IS NOT READY") Or InStr(UCase(ex.Message), "DEVICE I/O ERROR") Then
                RC = MsgBox("Seldato is unable to open the player database " & GamePath & DataPath & """player.ipp"". Please ensure the path is valid and accessible and restart.", , GameName)
                End
            End If
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "Generate Web HTML of Players & Elo-Rating"

    ''' <summary>
    ''' MinMatch sets the lowest number of logged games a player needs to be listed; at 0, everyone
    ''' with Elo data is included. MaxEntry limits how many ranks are written, and 0 means no limit.
    ''' </summary>
    Public Sub EloAllPlayerToHTML(Optional ByVal MinMatch As Int16 = 0, Optional ByVal MaxEntry As Int16 = 0)
        On Error GoTo Error1

        Dim EntryNum As Int16 = 0
        Dim SimpleInt As Integer
        Dim EloStr As String
        Dim EloDT As DataTable = New DataTable
        Dim EloHasData As Boolean = False

        Dim StreamIn As System.IO.StreamWriter
        Dim EOLHTML As String = ""
        Dim TableColor As String = "#FFFFC0"
        Dim HTMLTitle As String = ""

        ' The title describes the filter, e.g. MinMatch 3 with MaxEntry 10 gives " / Top 10 / 3+
        ' Match Logged".
        If MinMatch = 0 And MaxEntry = 0 Then
            HTMLTitle = " / All Players / 1+ Match Logged"
        ElseIf MinMatch > 0 And MaxEntry = 0 Then
            HTMLTitle = " / All Players / " & MinMatch & "+ Match Logged"
        ElseIf MinMatch = 0 And MaxEntry > 0 Then
            HTMLTitle = " / " & "Top " & MaxEntry & " / 1+ Match Logged"
        ElseIf MinMatch > 0 And MaxEntry > 0 Then
            HTMLTitle = " / " & "Top " & MaxEntry & " / " & MinMatch & "+ Match Logged"
        End If

        'DO SORTING:
        EloDT.Columns.Add("Alias", GetType(String))
        EloDT.Columns.Add("FullName", GetType(String))
        EloDT.Columns.Add("EloRating", GetType(Int32))
        EloDT.Columns.Add("Skill-A", GetType(Int32))
        EloDT.Columns.Add("GamesLog", GetType(Int32))
        EloDT.Columns.Add("LastLog", GetType(Int32))
        EloDT.Columns.Add("LastEvent", GetType(String))

        ' FIRST PASS TO STORE DATA IN TEMP TABLE:

        FileClose(4)
        ' Channel 4 is opened separately from channel 3, with a record length taken from PlayM.
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

        Do While Not EOF(4)
            ' Record number -1 reads the next record in sequence, so the loop walks the file from
            ' start to end.
            FileGet(4, PlayM, -1)
            If PlayM.Used = False And PlayM.IsAteam = False Then
                If PlayM.SpareBool3 = True Then ' Elo ENABLED
                    ' These globals are cleared so a player's row cannot show values left from the
                    ' previous player when the call does not set them.
                    EloGamesLogged = 0 : EloLastGameLogged = 0 : EloLastEvent = ""
                    EloStr = EloCurrentFromCSV(Trim(PlayM.NickName), PlayM.Handicap, False, False, False, False, 0)
                    ' An Elo string containing NewEloChar skips the player entirely.
                    If InStr(EloStr, NewEloChar) Then GoTo SkipPlayer
                    EloHasData = True
                    SimpleInt = Val(EloStr)
                    ' Val takes the leading number of the Elo string for sorting, while Skill-A is
                    ' converted from the full string.
                    If EloGamesLogged >= MinMatch Then EloDT.Rows.Add(PlayM.NickName, RTFName(1, False), SimpleInt, pool.EloToSKA(EloStr), EloGamesLogged, EloLastGameLogged, EloLastEvent)
                End If ' ELO ENABLED*******************
            End If
SkipPlayer:
        Loop
        FileClose(4)

        Dim View As DataView = New DataView(EloDT)
        ' Highest rating first; equal ratings are ordered by alias.
        View.Sort = "EloRating DESC, Alias"

        ' This check runs before the output file is created, so no empty report is written.
        If EloHasData = False Then
            RC = MsgBox("No completed event logged yet since the introduction of Elo-Rating.", , GameName)
            Exit Sub
        End If

        EolHTML = "<HTML><HEAD><style>"
        EOLHTML = EOLHTML + "table {border-collapse:collapse;}"
        EOLHTML = EOLHTML + "TR {border:none;}"
        EOLHTML = EOLHTML + "H3 {color: maroon;}"
        EOLHTML = EOLHTML + "TD {font-size: 11px; border-right: solid 1px #76080B; border-left: solid 1px #76080B;}"
        EOLHTML = EOLHTML + "</style></HEAD><BODY>" & ControlChars.NewLine
        EOLHTML = EOLHTML + "<meta http-equiv='cache-control' content='no-cache'>"
        EolHTML = EolHTML + "<TABLE BORDER=1 FONTSIZE=1 CELLPADDING=2 align='center'>" & ControlChars.NewLine

        EolHTML = EolHTML + "<TR bgcolor='" & TableColor & "'>"
        EOLHTML = EOLHTML + "<TD nowrap colspan=4 align ='left' valign='top'>ELO Standing" & HTMLTitle & "</TD>" & ControlChars.NewLine
        EOLHTML = EOLHTML + "<TD nowrap colspan=4 align ='right' valign='top'>Report Created on : " & Format(Now, "MMMM-dd-yyyy") & "</TD>" & ControlChars.NewLine
        EolHTML = EolHTML + "</TR>" & ControlChars.NewLine

        'OPEN A NEW TRANSFER.TXT FILE:
        Dim CsvFile As String = GamePath & HTMLPath & "temp.html"
        ' The file is recreated on every run, replacing the previous report.
        StreamIn = System.IO.File.CreateText(CsvFile)

        'PREPARE COLUMN TITLES
        EolHTML = EolHTML + "<TR bgcolor='" & TableColor & "'><TD>Rank</TD><TD>Elo-Rate</TD><TD>Alias</TD><TD>Full Name</TD><TD align='center'>1->10<br>Conversion*</TD><TD align='center'># of Match<br>Logged</TD><TD>Last Log</TD><TD>Last Event</TD></TR>" & ControlChars.NewLine
        StreamIn.WriteLine(EolHTML)


        Dim drv As DataRowView
        For Each drv In View
            EntryNum += 1

            ' With MaxEntry 10, the eleventh row stops the loop, so exactly ten ranks appear.
            If MaxEntry > 0 And EntryNum > MaxEntry Then Exit For

            ' Each rank is the row's position in the sorted view, so tied ratings still get
            ' different ranks.
            StringToPrint = "<TR><TD align='center'>" & EntryNum & "-</TD><TD align='center'>" & drv.Item("EloRating") & "</TD><TD>" & drv.Item("Alias") & "</TD><TD>" & drv.Item("FullName") & "</TD><TD align='center'>" & drv.Item("Skill-A") & "</TD><TD align='center'>" & drv.Item("GamesLog") & "</TD><TD>" & MakeDate(Val(drv.Item("LastLog")), True, False, False) & "</TD><TD>" & drv.Item("LastEvent") & "</TD></TR>" & ControlChars.NewLine
            StreamIn.WriteLine(StringToPrint)
        Next

        EolHTML = "<TR bgcolor='" & TableColor & "'>"
        EOLHTML = EOLHTML + "<TD nowrap colspan=8 align ='left' valign='top'>(Does not include ""Startup"" rating from inactive players)</TD>" & ControlChars.NewLine
        EOLHTML = EOLHTML + "</TR>" & ControlChars.NewLine

        EolHTML = EolHTML + "<TR bgcolor='" & TableColor & "'>"
        EolHTML = EolHTML + "<TD nowrap colspan=8 align ='left' valign='top'>*Straight conversion for reference only. Actual player's Skill-A may differ due to volatility factor.</TD>" & ControlChars.NewLine
        EolHTML = EolHTML + "</TR>" & ControlChars.NewLine

        StreamIn.WriteLine(EolHTML)
        StreamIn.WriteLine("</TABLE></BODY></HTML>")
        StreamIn.Close()
        View.Dispose()
        EloDT.Dispose()
        ' Opens the finished page with whatever program Windows has registered for HTML files.
        RunShellExecute("open", CsvFile, 0, 0, 1)
        Exit Sub

Error1:
        ' After the notice, Resume Next continues with the next statement, so one failing record
        ' does not stop the report.
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

#End Region
End Module
