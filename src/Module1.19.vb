Imports System
Imports System.Text
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Text.RegularExpressions
Imports WeldeRa.Pool
Imports System.Diagnostics.FileVersionInfo
Imports Microsoft.Win32
Imports SCS = System.Windows.Forms.Clipboard
Imports Microsoft.VisualBasic.Devices
Imports ICSharpCode.SharpZipLib
Imports QRCoder
Partial Module Module1


    Public Sub DataOut(TheGrid As ListBox,Optional ByVal Mainhead As String = "")

        ' Takes a 1-based array of info from the active Tourny data, and builds it into a printable page in the HTML subfolder
        Dim Outfile As StreamWriter
        Dim TempString As String
        Dim PNum As Integer
        Dim Ctr As Integer
        Dim FileOnly As String

        Dim ColCount As Short = 0   ' Number of columns in the html
        Dim IsSpace As String        ' Used for placing spaces in when column is blank
        Dim ActString As String


        FileOnly = "temp" & ".html"
        IsSpace = "&nbsp"

        Try
            RC = MsgBox("This report will output as " & FileOnly & VB.vbCrLf & VB.vbCrLf & "Select " & Chr(34) & "File" & Chr(34) & "-" & Chr(34) & "Save as" & Chr(34) & " to save permanently with a meaningful name)", , GameName)

            Outfile = File.CreateText(GamePath & HTMLPath & FileOnly)

            ' A start position of 0 (Nothing for Short) marks the end of the column list. The
            ' column count is the index before it, e.g. columns 1–4 set and 5 empty gives 4.
            For PNum = 1 To 15
                If ColParse(PNum, 1) = Nothing Then
                    ColCount = PNum - 1
                    Exit For
                End If
            Next

            TempString = "<HTML><HEAD></HEAD><BODY>"
            Outfile.WriteLine(TempString)

            TempString = "<TABLE BORDER=0 FONTSIZE=2 CELLPADDING=2>"

            Outfile.WriteLine(TempString)

            If Trim(Mainhead) <> "" Then
                TempString = "<TR>" & VB.vbCrLf

                TempString = TempString & " " & "<TD nowrap colspan=" & ColCount & " align='center'" & "><font size='3'>Tournament: " & Trim(Mainhead) & "</FONT></TD>" & VB.vbCrLf

                TempString = TempString & "</TR>"
                Outfile.WriteLine(TempString)
            End If

            ActString = " "

            ' Sneak a look to see if a dot line is the first line displayed.  May need to add col head for subsequent data
            If TheGrid.Items.Count > 0 Then
                ActString = Mid(TheGrid.Items.Item(0), 1, 1)
            End If

            ' The header row is written here only when the first line is not a divider, because a
            ' "-" first line writes its own header right after itself.
            If ActString <> "-" And ActString <> "*" Then
                TempString = "<TR>" & VB.vbCrLf
                For PNum = 1 To ColCount
                    TempString = TempString & "  " & "<TH nowrap align='center'" & "><font size='3'>" & ColHead(PNum) & "</FONT></TH>" & VB.vbCrLf
                Next

                TempString = TempString & "</TR>"
                Outfile.WriteLine(TempString)
            End If

            For Ctr = 0 To TheGrid.Items.Count - 1
                TempString = "<TR>" & VB.vbCrLf

                ' Turn off underline feature for short lines
                ActString = Mid(TheGrid.Items.Item(Ctr), 1, 1)
                ' Lines starting with "-" or "*" span every column as one centered cell. Only "-"
                ' lines are followed by a fresh header row for the data below.
                If (ActString = "-") Or (ActString = "*") Then        ' * will perforce override -.  See Yell/tell Ops

                    TempString = TempString & " " & "<TD nowrap colspan=" & ColCount & " align='center'" & "><font size='3'>" & TheGrid.Items.Item(Ctr) & "</FONT></TD>" & VB.vbCrLf

                    TempString = TempString & "</TR>"
                    Outfile.WriteLine(TempString)

                    If ActString = "-" Then
                        TempString = "<TR>" & VB.vbCrLf
                        For PNum = 1 To ColCount
                            TempString = TempString & "  " & "<TH nowrap align='center'" & "><font size='3'>" & ColHead(PNum) & "</FONT></TH>" & VB.vbCrLf
                        Next

                        TempString = TempString & "</TR>"
                        Outfile.WriteLine(TempString)
                    End If
                Else

                    ' Build a chunk of HTML out of the data line
                    For PNum = 1 To ColCount

                        ' Use static if flagged
                        If ColParse(PNum, 1) = -1 Then
                            ' A start position of -1 marks a fixed column whose text comes from
                            ' ColStatic, not from the line.
                            TempString = TempString & " " & "<TD nowrap align='center'" & "><font size='3'>" & ColStatic(PNum) & "</FONT></TD>" & VB.vbCrLf
                        Else

                            ' for null lines, force a space
                            If Mid(TheGrid.Items.Item(Ctr), 1, 10) = "" Then
                                TempString = TempString & " " & "<TD nowrap align='center'" & "><font size='3'>" & IsSpace & "</FONT></TD>" & VB.vbCrLf
                            Else
                                ' Look for space in component
                                If Trim(Mid(TheGrid.Items.Item(Ctr), ColParse(PNum, 1), ColParse(PNum, 2))) = "" Then
                                    ' Blank slices get &nbsp so the cell is still drawn.
                                    TempString = TempString & " " & "<TD nowrap align='center'" & "><font size='3'>" & IsSpace & "</FONT></TD>" & VB.vbCrLf
                                Else
                                    ' ColParse(PNum, 1) is the start and ColParse(PNum, 2) the
                                    ' width. For example, start 5 and width 3 takes characters 5
                                    ' to 7. Mid returns "" when the start is past the end of the
                                    ' line.
                                    TempString = TempString & " " & "<TD nowrap align='center'" & "><font size='3'>" & Mid(TheGrid.Items.Item(Ctr), ColParse(PNum, 1), ColParse(PNum, 2)) & "</FONT></TD>" & VB.vbCrLf
                                End If


                            End If
                        End If
                    Next
                    TempString = TempString & "</TR>"
                    Outfile.WriteLine(TempString)

                End If
            Next

            TempString = "</TABLE></BODY></HTML>"
            Outfile.WriteLine(TempString)

            Outfile.Close()

            ' The file is closed before opening so the browser sees the complete page. The report
            ' is rewritten to the same temp.html on every run.
            RunShellExecute("open", GamePath & HTMLPath & FileOnly, 0L, 0L, 1)

            ' Unstick weirdo scroll bar
            Application.DoEvents()
            ' Erase section header line
            Mainhead = ""

        Catch ex As Exception
            ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub

    Public Function URLEncode(ByVal sRawURL As String) As String

        Dim iLoop As Integer
        Dim sRtn As String = ""
        Dim sTmp As String

        URLEncode = ""

        If Len(sRawURL) > 0 Then

            For iLoop = 1 To Len(sRawURL)

                sTmp = Mid(sRawURL, iLoop, 1)

                ' Characters in this list pass through unchanged, including & ? = and /. An
                ' already assembled query string therefore keeps its separators.
                If InStr(1, "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz:/.?=_-$(){}~&", sTmp) = 0 Then

                    ' Asc gives the character's code in the system ANSI code page.
                    sTmp = Hex(Asc(sTmp))
                    ' A space becomes "+", as in form encoding, not "%20".
                    If sTmp = "20" Then
                        sTmp = "+"
                    Else
                        If Len(sTmp) = 1 Then
                            ' Single hex digits are zero padded, e.g. a tab (9) becomes "%09".
                            sTmp = "%" & Trim("0" & sTmp)
                        Else
                            sTmp = "%" & sTmp
                        End If
                    End If

                End If

                sRtn = sRtn & sTmp

            Next

            URLEncode = sRtn

        End If

    End Function
    Public Function TestPostCapability() As Boolean

        ' Tries to push a No-Op packet to the server and check the return

        If HandShake(False, True) = "ERROR" Then
            TestPostCapability = False
            Exit Function

        End If

        TestPostCapability = True

    End Function
    Public Function EncryptSha1(ByVal strToHash As String) As String
        'Create The Provider
        Dim x As New System.Security.Cryptography.SHA1CryptoServiceProvider

        'Turn the Password into an array of bytes
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)

        'get the has bytes
        bytesToHash = x.ComputeHash(bytesToHash)

        'since the hash bytes can't go into a textbox get a string rep
        Dim strResult As String = ""

        For Each b As Byte In bytesToHash
            ' Two lowercase hex digits per byte, so the SHA-1 result is always 40 characters.
            strResult = strResult & b.ToString("x2")
        Next

        'never forget to return the result
        Return strResult

    End Function
    ''' <summary>
    ''' Returns the server's reply text, or the marker "ERROR" on any failure, with the error text
    ''' left in CheckFailMessage. A reply that is itself "ERROR" looks the same as a failure.
    ''' </summary>
    Private Function PHP(ByVal url As String, ByVal method As String, ByVal data As String)

        Try
            'Construct The Request
            Dim request As System.Net.WebRequest
            request = System.Net.WebRequest.Create(url)
            request.Method = method

            'Write the data containing the values you wish to send to the PHP File.

            Dim writeStream As String = data
            ' ContentLength must be the UTF-8 byte count, not the character count. For example,
            ' "é" is 1 character but 2 bytes.
            Dim bytesToWrite() As Byte = System.Text.Encoding.UTF8.GetBytes(writeStream)

            'Set The Content Type
            request.ContentType = "application/x-www-form-urlencoded"

            'Set The Content Length.
            request.ContentLength = bytesToWrite.Length

            ' WebRequest.Timeout is in milliseconds. As a Short, HTTPTimeOut can be at most 32767.
            request.Timeout = HTTPTimeOut

            'Get the request stream and write the POST data to it.
            Dim requestStream As System.IO.Stream
            requestStream = request.GetRequestStream()
            requestStream.Write(bytesToWrite, 0, bytesToWrite.Length)
            requestStream.Close()

            'Now Grab The Response
            Dim response As System.Net.WebResponse
            response = request.GetResponse()

            'Get The Response Stream Into A Reader
            requestStream = response.GetResponseStream()
            Dim reader As New StreamReader(requestStream)

            'Read The Response To The End
            Dim res As String
            res = reader.ReadToEnd()

            'Closing
            reader.Close()
            requestStream.Close()
            response.Close()

            Return res

        Catch e As Exception
            CheckFailMessage = ErrorToString()
            Return "ERROR"

        End Try

    End Function
    Public Function BuildLinks(ByVal LTYPE As String, Optional ByVal HallOwner As String = "", Optional ByVal DoTell As String = "", Optional ByVal NoHTTP As Boolean = False) As String

        Dim HallFix As String
        Dim ReturnString As String = ""

        On Error GoTo L29

        'Calls here may come as Player Hall, strip off 'X
        If InStr(MyHall.Hall, "'") <> 0 Then
            ' Only the first apostrophe is removed, e.g. "Joe's Hall" becomes "Joes Hall".
            HallFix = Mid(MyHall.Hall, 1, InStr(MyHall.Hall, "'") - 1) & Mid(MyHall.Hall, InStr(MyHall.Hall, "'") + 1)
        Else
            HallFix = Trim(MyHall.Hall)
        End If
L0:
        HallFix = Trim(HallFix)

        Select Case LTYPE

            Case "BUY"
                ' Str puts a leading space before non-negative numbers, hence Trim. The email is
                ' added only when it is set and is not the placeholder address.
                ReturnString = PubWebsite & "product/buy?package=registration&softid=" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & "&client=" & _
                    HallFix & " " & Trim(MyHall.HCity) & " " & Trim(MyHall.HState) & IIf(Trim(MyHall.Hemail) <> "" And Trim(MyHall.Hemail) <> "tourmanager@yoursite.com", "&email=" & Trim(MyHall.Hemail), "")

            Case "MEM"
                ReturnString = PubWebsite & "product/buy?package=membership&softid=" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & "(" & strIPVersionShort & PostStripVersion & ")&client=" & _
                    HallFix & " " & Trim(MyHall.HCity) & " " & Trim(MyHall.HState) & IIf(Trim(MyHall.Hemail) <> "" And Trim(MyHall.Hemail) <> "tourmanager@yoursite.com", "&email=" & Trim(MyHall.Hemail), "")

            Case "PRO"
                ReturnString = PubWebsite & "promotion?iclient=" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & "&ihall=" & HallFix & _
                "&ilocation=" & Trim(MyHall.HCity) & " " & Trim(MyHall.HState) & _
                "&iname=" & Trim(MyHall.Inquiry) & _
                "&iemail=" & Trim(MyHall.Hemail) & _
                "&iweb=" & Trim(MyHall.HWeb)

            Case "TES"
                ReturnString = PubWebsite & "contactus/feedback?iclient=" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & "&ihall=" & HallFix & _
                "&ilocation=" & Trim(MyHall.HCity) & " " & Trim(MyHall.HState) & _
                "&iname=" & Trim(MyHall.Inquiry) & _
                "&iemail=" & Trim(MyHall.Hemail) & _
                "&iweb=" & Trim(MyHall.HWeb)

            Case "SUP"
                ' DoTell is appended as given, after the optional manager name and email.
                ReturnString = PubWebsite & "contactus?client=(" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & " " & strIPVersion & PostStripVersion & " " & GetOSVersion(False) & ") " & _
                    Uri.EscapeDataString(HallFix) & " / " & Uri.EscapeDataString(Trim(MyHall.HCity)) & " " & Uri.EscapeDataString(Trim(MyHall.HState)) & IIf(Trim(MyHall.Inquiry) <> "", "&tourmgr=" & Uri.EscapeDataString(Trim(MyHall.Inquiry)), "") & IIf(Trim(MyHall.Hemail) <> "" And Trim(MyHall.Hemail) <> "tourmanager@yoursite.com", "&email=" & Uri.EscapeDataString(Trim(MyHall.Hemail)), "") & _
                     IIf(DoTell <> "", "&message=" & Uri.EscapeDataString(DoTell), "")

            Case "NEW"
                ReturnString = PubWebsite & "news?email="

            Case "MOL"
                ReturnString = PubWebsite

            Case "DON"
                ReturnString = PubWebsite & "download/ipool400.zip"

            Case "UPD"
                ReturnString = PubWebsite & "product/updates"

            Case "FAQ"
                ReturnString = PubWebsite & "faq"

            Case "TUT"
                ReturnString = PubWebsite & "tutorials"

            Case "TOR"
                ReturnString = PubWebsite & "letsroll?tid=" & Pool.RTtheTID("")

            Case "HAL"
                ReturnString = PubWebsite & "letsroll?member=" & HallOwner
            Case "LEG"
                ReturnString = PubWebsite & "terms"

        End Select

        If NoHTTP = True Then
            BuildLinks = ReturnString

        Else
            BuildLinks = "https://" & ReturnString

        End If

        Exit Function

' On any error while cleaning the hall name, fall back to the plain trimmed name and carry on
' building the link.
L29:
        HallFix = Trim(MyHall.Hall)
        Resume L0

    End Function
    Public Sub SaveNewSet()

        'Purpose To save the most recent prog defaults
        ' These differ from the actual most recent saved out in the .ipo file, such that when a new
        ' prog-level default event occurrs, it can be updated here just in case of a crash

        On Error GoTo L0

        ' Closing number 13 first releases it in case an earlier call left it open. The same
        ' number is shared with GetNewSet.
        FileClose(13)
        ' The defaults are one record at position 1, so each save overwrites the previous one.
        FileOpen(13, GamePath & DataPath & "IPROXDefault.ipp", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(Newset))

        'Seek to Record
        Seek(13, 1)
        FilePut(13, Newset)

        FileClose(13)

        Exit Sub

L0:
        ' Resume Next continues after the failing statement, so a failed open or write still
        ' reaches FileClose.
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub
    Public Sub GetSponsorSet()

        'Purpose To get the currently saved sponsor group defaults
        '          If no file, default to no sponsors (safest)

        On Error GoTo L0

        FileClose(15)
        FileOpen(15, GamePath & DataPath & "IPSponsors.sps", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(SponsorSet))

        'Seek to Sponsor Set Record, or fall through to last set saved
        If EOF(15) Then
            FileClose(15)
            Exit Sub

        Else

            Seek(15, 1)
            FileGet(15, SponsorSet)

        End If

        FileClose(15)

        Exit Sub

L0:
        ' Error number 5 is passed over without a notice. Any other is reported, and both continue
        ' at the next statement.
        If Err.Number = 5 Then
            Resume Next

        End If

        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub
    Public Sub SaveSponsorSet()

        'Purpose To save the most recent sponsor default
        ' These differ from the actual most recent saved out in the .ipo file, such that when a new
        ' prog-level default event occurrs, it can be updated here just in case of a crash

        On Error GoTo L0

        FileClose(15)

        FileOpen(15, GamePath & DataPath & "IPSponsors.sps", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(SponsorSet))

        'And save it
        Seek(15, 1)
        FilePut(15, SponsorSet)

        FileClose(15)

        Exit Sub

L0:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub
    Public Sub GetNewSet()

        'Purpose To get the currently saved prog defaults

        On Error GoTo L0

        FileClose(13)
        FileOpen(13, GamePath & DataPath & "IPROXDefault.ipp", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(Newset))

        ' An empty file leaves Newset as it is.
        If EOF(13) Then
            FileClose(13)
            Exit Sub

        Else

            Seek(13, 1)
            FileGet(13, Newset)

        End If

        FileClose(13)

        Exit Sub

L0:
        If Err.Number = 5 Then
            Resume Next

        End If

        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

End Module
