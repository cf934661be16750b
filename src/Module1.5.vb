' Decides whether a player can be texted and builds the gateway-prefixed cell number. It also
' loads online parameters, resets payout tables, looks up a phone's carrier, refreshes a player's
' Fargo rating, and logs and reports runtime errors. CheckSMS relies on GetParameters having
' filled the shared MySMSgateway, SMSserving and LoadedParametersOK values, and it can call
' GetParameters itself to retry. GetParameters falls back to BlankParameters whenever the online
' read or the parse fails. ErrorNotice sets TheStack before calling LogIssue, which writes that
' stack after the message, and then lets the user save, continue or quit.
Imports System
Imports System.AppDomain
Imports System.Threading
Imports System.Environment
Imports System.IO
Imports System.Net
Imports Microsoft.VisualBasic.FileIO
Imports FluentFTP
Imports System.Math
Imports System.Text
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Checksum
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.Devices
Imports System.Media.SoundPlayer
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml
Imports QRCoder

Partial Module Module1

    '--------------------------------

    Public Sub CheckSMS(ByVal PAlias As String, Optional ByVal DoQuiet As Boolean = False)
        Dim MyGateway As String = ""
        Dim GatePointer As Int16 = 0
        ' Clearing these shared results first lets a caller treat an empty SMScellOnly as failure,
        ' whichever exit is taken, and read the reason from CheckSMSMsgReturn when one was set.
        SMScellOnly = ""
        CheckSMSMsgReturn = ""
        SMScountry = ""
        On Error GoTo ErTrap

        ' Without a logged membership, SetStringVal picks between offering the subscription page
        ' and offering validation. After validation, the check continues only if ShowMemberForm
        ' left UserFileLogged true.
        If Not UserFileLogged Then
            If Not SetStringVal Then
                RC = MsgBox("Text Messaging is only available with an active membership.  Text Messaging allows you to flag players when their table is ready." & vbCrLf & vbCrLf & "Would you like to proceed to the online subscription page now?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub
                ReachMem()
                Exit Sub
            Else
                RC = MsgBox("Text Messaging available with membership only.  Would you like to validate your membership?", vbYesNo, GameName)
                If RC = vbNo Then Exit Sub
                ShowMemberForm()
                If Not UserFileLogged Then Exit Sub
            End If
        End If

        ' Unlike most later checks, this prompt is shown even when DoQuiet is set.
        If Not IsConnectionAvailable() Then
            RC = MsgBox("Active Internet connection required to send Text Message.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Active Internet connection required to send Text Message."
            Exit Sub
        End If

        ' GetParameters sets LoadedParametersOK, so a retry can still fail. Parameters can also
        ' load with an empty gateway, which is tested separately.
        If Not LoadedParametersOK Then
            RC = MsgBox("The SMS Gateway service is currently unavailable.  Click OK to retry.", vbOKCancel, GameName)
            If RC = vbCancel Then Exit Sub
            If IsConnectionAvailable() Then
                GetParameters()
                If Not LoadedParametersOK Then Exit Sub
                If MySMSgateway = "" Then
                    If Not DoQuiet Then RC = MsgBox("The SMS Gateway service is currently unavailable.", vbOKOnly, GameName)
                    CheckSMSMsgReturn = "The SMS Gateway service is currently unavailable."
                    Exit Sub
                Else
                    RC = MsgBox("SMS Gateway has been enabled.", MsgBoxStyle.OkOnly, GameName)
                End If
            Else
                If Not DoQuiet Then RC = MsgBox("Unable to start SMS Gateway service, no internet connection detected.", vbOKOnly, GameName)
                CheckSMSMsgReturn = "Unable to start SMS Gateway service, no internet connection."
                Exit Sub
            End If
        End If

        If MySMSgateway = "" Then
            If Not DoQuiet Then RC = MsgBox("The SMS Gateway service is currently unavailable.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "The SMS Gateway service is currently unavailable."
            Exit Sub
        End If


        ' Channel 4 is closed before it is reopened, so a file left open there does not make
        ' FileOpen fail. Records are fixed-length at Len(PlayM), and PassTextingRecord must be set
        ' by the caller to a value from 1 to HowManyRecordInDatabase.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        If PassTextingRecord > HowManyRecordInDatabase Or PassTextingRecord = 0 Then
            If Not DoQuiet Then RC = MsgBox("Not able to retrieve " & PAlias & "'s SMS info from the current database.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Not able to retrieve " & PAlias & "'s SMS info from the current database."
            Exit Sub
        End If
        FileGet(4, PlayM, PassTextingRecord)

        ' The alias is compared against the stored nickname so that a stale record number cannot
        ' send a text to a different player.
        If Trim(PlayM.NickName) <> PAlias Then
            If Not DoQuiet Then RC = MsgBox("Not able to retrieve " & PAlias & "'s SMS info from the current database.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Not able to retrieve " & PAlias & "'s SMS info from the current database."
            Exit Sub
        End If

        'CHECK IF PLAYER'S COUNTRY IS LISTED IN AVAILABLE SERVING AREA FOR SMS GATEWAY
        SMScountry = Trim(PlayM.Country)
        If SMScountry = "" Then
            If Not DoQuiet Then RC = MsgBox("Text-message requires the player's country of residence.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Text-message requires the player's country of residence."
            Exit Sub
        End If

        ' InStr finds the first occurrence of the country anywhere in SMSserving. The gateway code
        ' is the text between the next "/" and the following "#": for a segment "Canada/1#",
        ' MyGateway becomes "1". If no "#" follows, the negative length passed to Mid raises an
        ' error that goes to ErTrap.
        Dim PosiR As Int16 = InStr(SMSserving, SMScountry)
        If PosiR > 0 Then
            GatePointer = InStr(PosiR, SMSserving, "/") + 1
            MyGateway = Mid(SMSserving, GatePointer, InStr(GatePointer, SMSserving, "#") - GatePointer)
        Else
            If Not DoQuiet Then RC = MsgBox("Text-messaging to country """ & SMScountry & """ is not available at this time.", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Text-messaging to country """ & SMScountry & """ is not available at this time."
            Exit Sub
        End If

        ' Only digits are kept, so "(555) 123-4567" becomes "5551234567".
        Dim Mnumber As String = Trim(PlayM.Hnumber)
        Dim Z As Int16
        Dim newnum As String = ""
        For Z = 1 To Len(Mnumber)
            Select Case Mid(Mnumber, Z, 1)
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    newnum = newnum & Mid(Mnumber, Z, 1)
            End Select
        Next Z

        ' Numbers with fewer than seven digits are rejected before the gateway prefix is added.
        If Trim(newnum) = "" Or Len(Trim(newnum)) < 7 Then
            If Not DoQuiet Then RC = MsgBox("Invalid Cell number in " & PAlias & "'s database record", vbOKOnly, GameName)
            CheckSMSMsgReturn = "Invalid Cell number in " & PAlias & "'s database record"
            Exit Sub
        End If

        Dim NumbA As Int16 = Len(MyGateway)
        ' The gateway code is prepended only when the number does not already start with it. With
        ' gateway "1", "5551234567" becomes "15551234567", while "15551234567" is left as is.
        If Mid(newnum, 1, NumbA) <> MyGateway Then newnum = MyGateway & newnum
        ' TourAdvise holds the player's opt-in flag. SMScellOnly is filled only when that flag is
        ' set, which makes this the single success path.
        If PlayM.TourAdvise = False Then
            If Not DoQuiet Then RC = MsgBox("You must checkmark ""Opt-In SMS"" besides " & PAlias & "'s cell # in your database if this customer agrees to receive ""Text"".", vbOKOnly, GameName)
            CheckSMSMsgReturn = "You must checkmark ""Opt-In SMS"" besides " & PAlias & "'s cell # in your database if this customer agrees to receive ""Text""."
            Exit Sub
        Else
            SMScellOnly = newnum
        End If
        Exit Sub
' Any runtime error lands here with SMScellOnly still empty and CheckSMSMsgReturn still cleared.
ErTrap:
        If Not DoQuiet Then RC = MsgBox("An error occurred while retrieving texting info, or the SMS Gateway service is currently down, please contact support if the error persist.", vbOKOnly, GameName)
    End Sub

    Public Sub GetParameters()
        On Error GoTo ErTrap
        Dim TextB As String = "XXX"
        ' The read result is parsed only when it differs from "XXX". That value, or an error
        ' during the read, leads to BlankParameters.
        TextB = FTPSReadOnline(ServerRoot & "/license/parameters.txt")
        If TextB <> "XXX" Then
            ' The text is read as label,value pairs, and only the odd indexes (the values) are
            ' stored, 1-based. For "a,X,b,Y", ingParam(1) is "X" and ingParam(2) is "Y".
            Dim B() As String = TextB.Split(",")
            Dim n As Int16 = 0
            For C = 1 To B.Length - 1 Step 2
                n = n + 1
                ingParam(n) = Trim(B(C))
            Next C
            VersionForSubmit = Trim(ingParam(1))
            VersionNote = Trim(ingParam(2))
            VersionStop = Trim(ingParam(3))
            ' Only the exact text "TRUE" turns the promotion on; "true" or "Yes" leave it off.
            PromoOn = IIf(Trim(ingParam(4)) = "TRUE", True, False)
            MySMSgateway = Trim(ingParam(5))
            SMSkeyID = Trim(ingParam(6))
            SMSserving = Trim(ingParam(7))
            ' Val yields 0 for a non-numeric entry instead of raising an error.
            MinPlayerForSubmission = Val(Trim(ingParam(8)))
            FargoLink = Trim(ingParam(9))
            FRQAtestedTO = Trim(ingParam(10))
            SMSkeyID2WUSA = decrypt(Trim(ingParam(11)), "3")
            TextCost = Trim(ingParam(12))
            REVIEWPROMOTION = Trim(ingParam(13))
            ' This flag is set only after every field is assigned. An error midway goes through
            ' ErTrap to BlankParameters, which leaves it False.
            LoadedParametersOK = True
            Exit Sub
        End If
SetBlank:
        BlankParameters()
        Exit Sub
ErTrap:
        ' Resume SetBlank clears the error state and then resets every parameter to its default.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume SetBlank
    End Sub

    ''' <summary>
    ''' These defaults leave MySMSgateway and SMSserving empty, so CheckSMS refuses to text until a
    ''' later load succeeds.
    ''' </summary>
    Public Sub BlankParameters()
        VersionForSubmit = 0
        VersionNote = ""
        VersionStop = "XXXX"
        PromoOn = False
        MySMSgateway = ""
        SMSkeyID = ""
        SMSserving = ""
        PARAMFREE8 = ""
        FargoLink = "N/A"
        FRQAtestedTO = ""
        SMSkeyID2WUSA = ""
        TextCost = ".01"
        REVIEWPROMOTION = "none"
        LoadedParametersOK = False
    End Sub


    ''' <summary>
    ''' Zeroes the full 12 by 12 grid of all fifteen payout arrays, then fills rows 1 to 9 and
    ''' columns 1 to 8 of PayoutArray1. In each column from 2 to 8, rows 2 to 9 add up to 100. For
    ''' example, column 5 gives 65+20+10+5 = 100 and column 8 gives 50+15+10+8+6+5+4+2 = 100.
    ''' </summary>
    Public Sub ResetNewPayoutArray1()
        Dim n As Int16
        Dim n2 As Int16
        For n = 1 To 12
            For n2 = 1 To 12
                Newset.CalcPayoutArray1(n, n2) = 0
                Newset.CalcPayoutArray2(n, n2) = 0
                Newset.CalcPayoutArray3(n, n2) = 0
                Newset.PayoutArray1(n, n2) = 0
                Newset.PayoutArray2(n, n2) = 0
                Newset.PayoutArray3(n, n2) = 0
                Newset.PayoutArray4(n, n2) = 0
                Newset.PayoutArray5(n, n2) = 0
                Newset.PayoutArray6(n, n2) = 0
                Newset.PayoutArray7(n, n2) = 0
                Newset.PayoutArray8(n, n2) = 0
                Newset.PayoutArray9(n, n2) = 0
                Newset.PayoutArray10(n, n2) = 0
                Newset.PayoutArray11(n, n2) = 0
                Newset.PayoutArray12(n, n2) = 0
            Next n2
        Next n

        Newset.PayoutArray1(1, 1) = 0
        ' Row 1 holds one increasing value per column, from 8 in column 2 up to 64 in column 8.
        ' Column 1 stays zero in every row.
        Newset.PayoutArray1(1, 2) = 8
        Newset.PayoutArray1(1, 3) = 12
        Newset.PayoutArray1(1, 4) = 16
        Newset.PayoutArray1(1, 5) = 24
        Newset.PayoutArray1(1, 6) = 32
        Newset.PayoutArray1(1, 7) = 48
        Newset.PayoutArray1(1, 8) = 64
        Newset.PayoutArray1(2, 1) = 0
        Newset.PayoutArray1(2, 2) = 100
        Newset.PayoutArray1(2, 3) = 80
        Newset.PayoutArray1(2, 4) = 70
        Newset.PayoutArray1(2, 5) = 65
        Newset.PayoutArray1(2, 6) = 60
        Newset.PayoutArray1(2, 7) = 55
        Newset.PayoutArray1(2, 8) = 50
        Newset.PayoutArray1(3, 1) = 0
        Newset.PayoutArray1(3, 2) = 0
        Newset.PayoutArray1(3, 3) = 20
        Newset.PayoutArray1(3, 4) = 20
        Newset.PayoutArray1(3, 5) = 20
        Newset.PayoutArray1(3, 6) = 20
        Newset.PayoutArray1(3, 7) = 15
        Newset.PayoutArray1(3, 8) = 15
        Newset.PayoutArray1(4, 1) = 0
        Newset.PayoutArray1(4, 2) = 0
        Newset.PayoutArray1(4, 3) = 0
        Newset.PayoutArray1(4, 4) = 10
        Newset.PayoutArray1(4, 5) = 10
        Newset.PayoutArray1(4, 6) = 10
        Newset.PayoutArray1(4, 7) = 10
        Newset.PayoutArray1(4, 8) = 10
        Newset.PayoutArray1(5, 1) = 0
        Newset.PayoutArray1(5, 2) = 0
        Newset.PayoutArray1(5, 3) = 0
        Newset.PayoutArray1(5, 4) = 0
        Newset.PayoutArray1(5, 5) = 5
        Newset.PayoutArray1(5, 6) = 6
        Newset.PayoutArray1(5, 7) = 8
        Newset.PayoutArray1(5, 8) = 8
        Newset.PayoutArray1(6, 1) = 0
        Newset.PayoutArray1(6, 2) = 0
        Newset.PayoutArray1(6, 3) = 0
        Newset.PayoutArray1(6, 4) = 0
        Newset.PayoutArray1(6, 5) = 0
        Newset.PayoutArray1(6, 6) = 4
        Newset.PayoutArray1(6, 7) = 6
        Newset.PayoutArray1(6, 8) = 6
        Newset.PayoutArray1(7, 1) = 0
        Newset.PayoutArray1(7, 2) = 0
        Newset.PayoutArray1(7, 3) = 0
        Newset.PayoutArray1(7, 4) = 0
        Newset.PayoutArray1(7, 5) = 0
        Newset.PayoutArray1(7, 6) = 0
        Newset.PayoutArray1(7, 7) = 4
        Newset.PayoutArray1(7, 8) = 5
        Newset.PayoutArray1(8, 1) = 0
        Newset.PayoutArray1(8, 2) = 0
        Newset.PayoutArray1(8, 3) = 0
        Newset.PayoutArray1(8, 4) = 0
        Newset.PayoutArray1(8, 5) = 0
        Newset.PayoutArray1(8, 6) = 0
        Newset.PayoutArray1(8, 7) = 2
        Newset.PayoutArray1(8, 8) = 4
        Newset.PayoutArray1(9, 1) = 0
        Newset.PayoutArray1(9, 2) = 0
        Newset.PayoutArray1(9, 3) = 0
        Newset.PayoutArray1(9, 4) = 0
        Newset.PayoutArray1(9, 5) = 0
        Newset.PayoutArray1(9, 6) = 0
        Newset.PayoutArray1(9, 7) = 0
        Newset.PayoutArray1(9, 8) = 2
    End Sub

    ''' <summary>
    ''' Posts the phone number as a form, then walks the XML reply while remembering the last
    ''' element name, so each text node is assigned to sms_address, carrier_name or wless.
    ''' </summary>
    Public Function DATA247(ByVal MyPhone As String) As String
        Dim ReqContent As String = "https://api.data24-7.com/v/2.0"
        Try
            Dim rek As WebRequest = WebRequest.Create(ReqContent)
            Dim thrm As String = "user=YOUR_USER&pass=YOUR_PASSWORD&api=T&p1=" & MyPhone & "&fields=wless,sms_address,carrier_name"
            rek.Method = "POST"
            rek.Timeout = HTTPTimeOut
            Dim post As String = thrm
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(post)
            rek.ContentType = "application/x-www-form-urlencoded"
            rek.ContentLength = byteArray.Length
            Using dataStream As Stream = rek.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using
            Dim responseFromServer As String
            Using response As WebResponse = rek.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream())
                    responseFromServer = reader.ReadToEnd()
                End Using
            End Using
            Dim SMSaddress As String = ""
            Dim MyCarrier As String = ""
            Dim IsWireless As String = "N"

            Dim stringReader As TextReader = New StringReader(responseFromServer)
            Dim xmlDoc As XmlDocument = New XmlDocument()
            ' With no resolver, the XML load does not fetch external DTDs or entities named in the
            ' reply.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(stringReader)
            Dim xmlReader As XmlNodeReader = New XmlNodeReader(xmlDoc)
            Dim Mytext As String = ""
            While (xmlReader.Read())
                Select Case xmlReader.NodeType
                    Case XmlNodeType.Element
                        Mytext = xmlReader.Name
                    Case XmlNodeType.Text
                        Select Case Mytext
                            Case "sms_address"
                                SMSaddress = xmlReader.Value
                            Case "carrier_name"
                                MyCarrier = xmlReader.Value
                            Case "wless"
                                IsWireless = xmlReader.Value
                        End Select
                End Select
            End While
            ' A wireless number ("Y" in any case) returns sms_address from its "@" onward, so
            ' "number@host" gives "@host", and the carrier is stored in PassCar_Name. An address
            ' without "@" makes Mid get start 0, which raises an error and returns "ERROR".
            If UCase(IsWireless) = "Y" Then
                PassCar_Name = MyCarrier
                Return Mid(SMSaddress, InStr(SMSaddress, "@"))
            Else
                Return "NOT WIRELESS"
            End If
        Catch ex As Exception
            ' Any failure in the request, the timeout, the response or the XML parse returns
            ' "ERROR", with the error text left in CheckFailMessage.
            CheckFailMessage = ErrorToString()
            Return "ERROR"
        End Try
    End Function

    ''' <summary>
    ''' Returns -2 or -1 after an error message. Any other value is taken as the current rating and
    ''' compared with the rating stored in characters 126 to 128 of the player's GameComment.
    ''' </summary>
    Public Function FargoCall(ByVal ForAlias As String, Optional ByVal ForLineID As Int16 = 0,
                               Optional ByVal ForAll As Boolean = False, Optional ByVal BeQuiet As Boolean = False) As Int16

        Dim FuName As String = ""
        Dim FuID As String = ""
        ' Any runtime error, including one in GetContact, jumps to ManualEntry, which sets Fres to
        ' -1 and resumes at Check. The user then sees the communication message and gets -1 back.
        On Error GoTo ManualEntry
        ' When GetContact does not return "XXX", it fills FargoCSV, and the player's ID and name
        ' are taken from there. Otherwise both stay empty.
        If GetContact(ForAlias, False, False, True, False, False, False, False) <> "XXX" Then   '---PLAYER EXISTS
            FuID = FargoCSV.Player1ID
            FuName = FargoCSV.Player1Name
        End If

        Dim NewRate As String = ""
        Dim OldRate As Int16 = 0

        Dim Fres As Int16 = FetchFargoWWW(FuName, FuID)
Check:  Select Case Fres

            Case -2 'AMBIGOUS OR MULTIPLE NAME
                RC = MsgBox("Unable to locate player in the Fargo database.  Please ensure full-name and ID are accurate and retry.", vbOKOnly, GameName)
                Return -2

            Case -1
                RC = MsgBox("An error occurred while communicating with Fargo.  Try again in a few minutes.  If the error persist, contact support.", vbOKOnly, GameName)
                Return -1

        End Select

        ' A blank comment is padded to 135 spaces so that the fixed positions read and rewritten
        ' below exist.
        If Trim(Tour.GameComment(ForLineID)) = "" Then Tour.GameComment(ForLineID) = StrDup(135, " ")

        'READ INITIAL FARGO RATE (SAVED IN GAMECOMMENT)
        OldRate = Val(Trim(Mid(Tour.GameComment(ForLineID), 126, 3)))

        'CHECK IF FARGO RATE CHANGED SINCE TOURNAMENT REGISTRATION
        If OldRate <> Fres Then
            'FARGO RATE CHANGED, SAVE NEW VALUE
            Tour.GameComment(ForLineID) = Mid(Tour.GameComment(ForLineID), 1, 125) & Trim(Str(Fres)).PadRight(3, " ") & "F " & Mid(Tour.GameComment(ForLineID), 131, 5)

            ' Characters 126 to 130 are rewritten as the rating padded to three places plus "F ",
            ' and characters 131 to 135 are kept. With Fres 512 and a blank comment, OldRate is 0
            ' and positions 126 to 130 become "512F ". The skill value is updated only when
            ' TcalcRando is 5.
            If Tour.TcalcRando = 5 Then Tour.Tskill(ForLineID) = Val(Fres)

            ' NewRate stays empty when the rating is unchanged, and that emptiness selects which
            ' message is shown below.
            NewRate = NewRate & "from " & OldRate & " to " & Fres
        End If

        'END OF STANDARD ROUTINE =========================

        If Not BeQuiet Then
            If NewRate <> "" Then
                RC = MsgBox(Tour.TPlayFullName(ForLineID) & "'s Fargo Rating value has evolved since registration " & NewRate & ".  The event has been updated.", vbOKOnly, GameName)
            Else
                RC = MsgBox(Tour.TPlayFullName(ForLineID) & "'s Fargo Rating value did not changed since registration.", vbOKOnly, GameName)
            End If
        End If

        Return Fres
ManualEntry:
        Fres = -1
        Resume Check

    End Function

    Public Function FetchFargoWWW(ByVal FuName As String, ByVal FuID As String) As Int16
        'NOT ALLOWED ANYMORE>>fargoRatingsList
        On Error GoTo ErTrap2
        ' As shown, the function returns -1, which FargoCall treats as a failed exchange.
        Return -1
ErTrap2:
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates the log with a header line if it does not exist, then appends a blank line, the
    ''' date, the message and TheStack. Any file error jumps to the final label, so logging never
    ''' raises to the caller.
    ''' </summary>
    Public Sub LogIssue(ByVal ErrInfo As String)
        On Error GoTo ErTrapLog
        Dim LogPath As String = GamePath & DataPath & "errorlog.txt"
        If Not File.Exists(LogPath) Then
            Using sw As StreamWriter = File.CreateText(LogPath)
                sw.WriteLine("SELDATO ERROR LOG")
            End Using
        End If
        'Write To Info To File.
        Using sw As StreamWriter = File.AppendText(LogPath)
            sw.WriteLine(Chr(13) & Chr(10) & MakeDate(TodayNum, True, False, False) & Chr(13) & Chr(10) & ErrInfo & Chr(13) & Chr(10) & TheStack)
        End Using
ErTrapLog:
    End Sub


    ''' <summary>
    ''' Reads the active Err object for the number, description and source, and uses ErrText as the
    ''' name of the failing procedure.
    ''' </summary>
    Public Sub ErrorNotice(ByRef Errnum As Int32, ByRef ErrText As String)
        Application.DoEvents()
        Dim MyCR As String = "(Visit the ""Installation"" section of our FAQ page at " & PubWebName & " for information regarding the cause of this error, and possible solutions.)"
        ' An assembly-load failure during startup shows the error and ends the process at once,
        ' before any logging or saving.
        If ErrText = "Pool_Load" And InStr(Err.Description, "Could not load file or assembly") Then
            RC = MsgBox("The following error occured during statup:" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Err.Description & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Seldato will now shut down to avoid corrupting any data." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & MyCR, vbOKOnly, GameName)
            End
        End If
        ' Error 53 during startup is reported with the install folder. Every other case adds the
        ' bracket label from the Pool form.
        If Err.Number = 53 And ErrText = "Pool_Load" Then
            EmailError = "Procedure: " & ErrText & ". " & Chr(13) _
            & Chr(10) & "Description: " & Err.Description & ". " _
            & Chr(13) & Chr(10) & "Source: " & Err.Source & " / Error # " & Err.Number & " Install Dir: " & PoolPath & " Platform: " & GetOSVersion(False)
        Else
            EmailError = "Procedure: " & ErrText & "_(TU). " & Chr(13) _
            & Chr(10) & "Bracket: " & Pool.labMC.Text & ". " _
            & Chr(13) & Chr(10) & "Description: " & Err.Description & ". " _
            & Chr(13) & Chr(10) & "Source: " & Err.Source & " / Error # " & Err.Number & " Platform: " & GetOSVersion(False)
        End If
        ' TheStack must be set before LogIssue runs, because LogIssue writes it after the message.
        TheStack = ErrorStack()
        LogIssue(EmailError)
        ' From here on, any error resumes at the next line, so a failure while showing the notice
        ' or saving does not raise again.
        On Error GoTo ErrorHold
        ' MyMsg returns the user's choice. 503 saves, where possible, and ends the process. 501
        ' and 502 return to the caller without further action here.
        RC = MyMsg(EmailError, 10, False, False, 0, 1)
        Select Case RC
            Case 503   'SAVE CURRENT TOURNAMENT BEFORE EXIT
                ' An untitled tournament is saved only if the user agrees. A titled one is saved
                ' when Pool.TourON is set, except when SaveTour itself failed, in which case the
                ' process ends without repeating that save.
                If InStr(UCase(Trim(Tour.TourName)), "UNTITLED") <> 0 Then
                    RC = MsgBox("Would you like to save this new tournament before closing?", vbYesNo, GameName)
                    If RC = vbYes Then Call Pool.SaveTour(False, False, False)
                Else
                    If Pool.TourON Then
                        If ErrText = "SaveTour" Then
                            End
                        End If
                        Call Pool.SaveTour(False, False, False)
                    End If
                End If
                End
            Case 501  'CONTINUE APPLICATION WITHOUT SAVING
            Case 502   'SHUT DOWN WITHOUT SAVING
        End Select
        Exit Sub
ErrorHold:
        Resume Next
    End Sub
End Module
