' Automates dispatch texting for the two players on a card slot: SMSgo checks each player's record
' in player.ipp for eligibility, SetTextIcon turns its result code into icon images and label
' Tags, and DispatchAutoText sends a message to each eligible side through TextDirect and reports
' the outcome. The label Tags carry state between these calls: 1 means eligible, 3 means sent, and
' 0 means not sendable or failed. SMSgo also fills the shared CleanCell1 and CleanCell2 digit
' strings that DispatchAutoText hands to TextDirect, so SetTextIcon must run for a slot before
' DispatchAutoText. TextDirect posts the message as form values to the web gateway and reads
' success or a reason from the reply text.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Net
Imports Microsoft.Win32

Partial Module Module1


#Region "Broad Increment + FCA"

    ''' <summary>
    ''' Sends to each side whose label Tag is 1, as set by SetTextIcon, and rewrites that Tag to 3
    ''' on success or 0 on failure. When WasDropped is False nothing happens at all.
    ''' </summary>
    Public Sub DispatchAutoText(GangIndex As Int16, Optional WasDropped As Boolean = False)
        Dim N1 As String = FDC(GangIndex).CardDat.Alias1, N2 As String = FDC(GangIndex).CardDat.Alias2, Failed As Boolean = False
        If WasDropped Then
            FDC(GangIndex).lblText1.Visible = False
            FDC(GangIndex).lblText2.Visible = False
            FDC(GangIndex).lblTexting.Visible = True
            FDC(GangIndex).lblTexting.BringToFront()
            FDC(GangIndex).lblHandDesc.Enabled = False
            FDC(GangIndex).Timer1.Enabled = True
            ' Lets the form repaint the "texting" label before the web calls in TextDirect block
            ' the UI thread.
            Application.DoEvents()
            Dim DispatchText As String = ""
            ' Side 1 gets the opponent's name from lblCA2, while side 2 below uses lblCA1, so each
            ' player is told who they face.
            If FDC(GangIndex).lblText1.Tag = 1 Then
                If NewSpotHandling Then
                    DispatchText = SMSbuilder(1, FDC(GangIndex).lblRaceTo.Text, FDC(GangIndex).lblCA1.Text, FDC(GangIndex).lblCA2.Text,
                                                 FDC(GangIndex).lblSpot1.Text, FDC(GangIndex).lblSpot2.Text, FDC(GangIndex).lblWT.Text)
                    ' An "ERROR" result leaves the whole sub at once. The second side is not
                    ' attempted, and the closing summary message is not shown.
                    If DispatchText = "ERROR" Then
                        RC = MsgBox("Dispatch information incomplete. Auto-Texting aborted.", , GameName) : Exit Sub
                    End If
                Else
                    ' Without NewSpotHandling, the wait text is flattened to one line because the
                    ' gateway message is built as plain text.
                    DispatchText = "Opp: " + FDC(GangIndex).lblCA2.Text + " " + FDC(GangIndex).lblWT.Text.Replace(vbCrLf, " ") + ". Playtime!!"
                End If
                ' Removes "#" and spells out "&". For example, "A & B #3" becomes "A and B 3".
                DispatchText = DispatchText.Replace("#", "") : DispatchText = DispatchText.Replace("&", "and")
                ' CleanCell1 is the digits-only number that SMSgo left behind for this side.
                If Not (TextDirect(FDC(GangIndex).CardDat.FileID1, DispatchText, CleanCell1)) Then
                    FDC(GangIndex).lblText1.Image = FDC(GangIndex).lblTB.Image : FDC(GangIndex).lblText1.Tag = 0 : Failed = True
                Else
                    FDC(GangIndex).lblText1.Image = FDC(GangIndex).lblTUP.Image : FDC(GangIndex).lblText1.Tag = 3
                End If
            End If
            If FDC(GangIndex).lblText2.Tag = 1 Then
                If NewSpotHandling Then
                    DispatchText = SMSbuilder(2, FDC(GangIndex).lblRaceTo.Text, FDC(GangIndex).lblCA1.Text, FDC(GangIndex).lblCA2.Text,
                                                 FDC(GangIndex).lblSpot1.Text, FDC(GangIndex).lblSpot2.Text, FDC(GangIndex).lblWT.Text)
                    If DispatchText = "ERROR" Then
                        RC = MsgBox("Dispatch information incomplete. Auto-Texting aborted.", , GameName) : Exit Sub
                    End If
                Else
                    DispatchText = "Opp: " + FDC(GangIndex).lblCA1.Text + " " + FDC(GangIndex).lblWT.Text.Replace(vbCrLf, " ") + ". Playtime!!"
                End If
                DispatchText = DispatchText.Replace("#", "") : DispatchText = DispatchText.Replace("&", "and")
                If Not (TextDirect(FDC(GangIndex).CardDat.FileID2, DispatchText, CleanCell2)) Then
                    FDC(GangIndex).lblText2.Image = FDC(GangIndex).lblTB.Image : FDC(GangIndex).lblText2.Tag = 0 : Failed = True
                Else
                    FDC(GangIndex).lblText2.Image = FDC(GangIndex).lblTUP.Image : FDC(GangIndex).lblText2.Tag = 3
                End If
            End If
            ' Appended only when Failed is True, meaning a TextDirect call actually returned
            ' False.
            Dim FailExplanation As String = vbCrLf + vbCrLf +
            "(A Blue icon indicates a process error, or your internet connection was interrupted.  Click to try manual texting.  Contact support if the error persist.)"
            ' Both Tags at 3 needs no message. A side that was never eligible keeps Tag 0, so it
            ' is reported as not texted in the messages below even though no send was attempted
            ' for it.
            If FDC(GangIndex).lblText1.Tag = 3 And FDC(GangIndex).lblText2.Tag = 3 Then
            ElseIf (FDC(GangIndex).lblText1.Tag = 3 And FDC(GangIndex).lblText2.Tag = 0) Then
                RC = MsgBox("Only " + N1 + " was texted.  Click " + N2 + "'s texting icon to view the issue." & IIf(Failed, FailExplanation, ""), MsgBoxStyle.OkOnly, GameName + " / AUTO-TEXTING FAIL")
            ElseIf (FDC(GangIndex).lblText1.Tag = 0 And FDC(GangIndex).lblText2.Tag = 3) Then
                RC = MsgBox("Only " + N2 + " was texted.  Click " + N1 + "'s texting icon to view the issue." & IIf(Failed, FailExplanation, ""), MsgBoxStyle.OkOnly, GameName + " / AUTO-TEXTING FAIL")
            ElseIf (FDC(GangIndex).lblText1.Tag = 0 And FDC(GangIndex).lblText2.Tag = 0) Then
                RC = MsgBox("Neither " + N1 + " or " + N2 + " were texted.  Click their respective texting icon to view the issue." & IIf(Failed, FailExplanation, ""), MsgBoxStyle.OkOnly, GameName + " / AUTO-TEXTING FAIL")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the SMSgo code to icons: 0 none eligible, 1 first only, 2 second only, 3 both, 4 error,
    ''' 5 setup missing, 6 user file not logged. Only codes 1 to 3 set any Tag to 1.
    ''' </summary>
    Public Sub SetTextIcon(TheGang As Int16)
        ' In this mode SMSgo is skipped, and the Tags keep whatever values they already had.
        If Tour.TRanMan = 4 Then
            FDC(TheGang).lblText1.Image = FDC(TheGang).lblTY.Image
            FDC(TheGang).lblText2.Image = FDC(TheGang).lblTY.Image
            Exit Sub
        End If
        Dim SMSependCode As Int16 = SMSgo(FDC(TheGang).CardDat.Alias1, FDC(TheGang).CardDat.FileID1, FDC(TheGang).CardDat.Alias2, FDC(TheGang).CardDat.FileID2)
        ' Both Tags are reset first, so any earlier 3 (sent) status is cleared on every call.
        FDC(TheGang).lblText1.Tag = 0 : FDC(TheGang).lblText2.Tag = 0
        Select Case SMSependCode
            Case 0
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTO.Image : FDC(TheGang).lblText2.Image = FDC(TheGang).lblTO.Image
            Case 1
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTG.Image : FDC(TheGang).lblText1.Tag = 1
                FDC(TheGang).lblText2.Image = FDC(TheGang).lblTO.Image
            Case 2
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTO.Image
                FDC(TheGang).lblText2.Image = FDC(TheGang).lblTG.Image : FDC(TheGang).lblText2.Tag = 1
            Case 3
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTG.Image : FDC(TheGang).lblText1.Tag = 1
                FDC(TheGang).lblText2.Image = FDC(TheGang).lblTG.Image : FDC(TheGang).lblText2.Tag = 1
            Case 4
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTB.Image : FDC(TheGang).lblText2.Image = FDC(TheGang).lblTB.Image
            Case 5
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTR.Image : FDC(TheGang).lblText2.Image = FDC(TheGang).lblTR.Image
            Case 6
                FDC(TheGang).lblText1.Image = FDC(TheGang).lblTY.Image : FDC(TheGang).lblText2.Image = FDC(TheGang).lblTY.Image
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only when the gateway reply signals success. Any exception, such as a network
    ''' failure, jumps to TextIsNOTOK and returns False.
    ''' </summary>
    Public Function TextDirect(OutLineID As Int16, HotText As String, CellBoth As String) As Boolean
        Dim SMScontent, SuffixText As String
        ' The DESKTEST user counts a success in Tour.TRaceArr(3, 17) without contacting the
        ' gateway.
        If UCase(SessionUser) = "DESKTEST" Then
            Tour.TRaceArr(3, 17) += 1 : Return True 'Debug Only
        End If

        On Error GoTo TextIsNOTOK
        TextDirect = False
        SMScellOnly = CellBoth
        ' Final message layout: a "(From site / hall)" line, a line break, the text, then the
        ' no-reply/STOP suffix.
        SMScontent = "(From " + PubWebName + " / " + Trim(MyHall.Hall) + ")"
        SuffixText = " (No-Reply) Text STOP To unsubscribe"
        SMScontent = SMScontent + vbCrLf + HotText + SuffixText

        myNameValueCollection.Clear()
        ' Str pads positive numbers with a leading space, and Trim removes it before the ID is
        ' posted.
        myNameValueCollection.Add("SMS_UserID", Trim(Str(SOFTIDV3)))
        myNameValueCollection.Add("SMScontent", SMScontent)
        myNameValueCollection.Add("SMScellOnly", SMScellOnly)

        'Send the text via the internet if user have internet connection
        Using x As New System.Net.WebClient
            TempURL = "https://" + PubWebsite + "smstw/send"

            Dim RetBytes() As Byte = Nothing

            ' The three name/value pairs are sent as an HTTP POST form, and the reply bytes are
            ' decoded as UTF-8.
            RetBytes = x.UploadValues(TempURL, "POST", myNameValueCollection)
            ShootUpResponse = New System.Text.UTF8Encoding().GetString(RetBytes)
            ' Checks run in order and the first match wins, so an error phrase is caught even if
            ' the reply also contains "200".
            If InStr(ShootUpResponse, "invalid user") <> 0 Then
                RC = MsgBox("You are not authorize to send text-message.  Please contact support.", , GameName)
            ElseIf InStr(ShootUpResponse, "blacklisted") <> 0 Then
                RC = MsgBox("Recipient blocked from receiving Seldato text.", , GameName)
            ElseIf InStr(ShootUpResponse, "SMScontent not provided") <> 0 Then
                RC = MsgBox("Failed / No content provided", , GameName)
            ElseIf InStr(ShootUpResponse, "SMScellOnly not provided") <> 0 Then
                RC = MsgBox("Failed / No Cell number", , GameName)
            ElseIf (InStr(ShootUpResponse, "201") Or InStr(ShootUpResponse, "200")) <> 0 Then
                TextDirect = True : Tour.TRaceArr(3, 17) += 1
            Else
                ' Shows the 4 characters after "<result>". If that tag is absent, InStr gives 0
                ' and characters 8 to 11 of the reply are shown instead.
                RC = MsgBox("Sending Failed, Error:" + Mid(ShootUpResponse, InStr(ShootUpResponse, "<result>") + 8, 4), , GameName)
            End If
            x.Dispose()
        End Using

        Exit Function
TextIsNOTOK:
        Return False
    End Function

    ''' <summary>
    ''' Line1 and line2 are record numbers in player.ipp, and each record must match its alias.
    ''' Guard failures return 5 or 6 before any file access, and any runtime error returns 4 through
    ''' Issue.
    ''' </summary>
    Public Function SMSgo(Alia1 As String, Line1 As Int16, Alia2 As String, line2 As Int16) As Int16
        Dim HasGo1 As Boolean = False, HasGo2 As Boolean = False, C1 As String = "", CC As Int16 = 0, CountryAddOn As Int16 = 0,
        HP1 As String = ""
        On Error GoTo Issue
        If Trim(MyHall.Hall) = "" Then
            HasGo1 = False : HasGo2 = False : Return 5
        End If
        If Trim(MyHall.UserLink) <> SessionUser Then HasGo1 = False : HasGo2 = False : Return 5
        If UserFileLogged = False Then HasGo1 = False : HasGo2 = False : Return 6
        If LoadedParametersOK = False Then HasGo1 = False : HasGo2 = False : Return 5
        If MySMSgateway = "" Then HasGo1 = False : HasGo2 = False : Return 5

        ' Closing handle 4 first lets it be reopened here. Records are read in Random mode, with
        ' the record length taken from PlayM.
        FileClose(4) : FileOpen(4, GamePath + DataPath + "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        ' Record numbers run from 1 to HowManyRecordInDatabase. Zero or past the end makes that
        ' side ineligible.
        If Line1 > HowManyRecordInDatabase Or Line1 = 0 Then
            HasGo1 = False
        Else
            FileGet(4, PlayM, Line1)
            If Trim(PlayM.NickName) <> Alia1 Then
                HasGo1 = False
            Else
                C1 = Trim(PlayM.Country)
                If C1 = "" Then
                    HasGo1 = False
                Else
                    ' The player's country must appear somewhere in SMSserving, or the side is
                    ' ineligible. If "#" is missing after that point, Mid gets a negative length,
                    ' raises an error, and the function returns 4.
                    CC = InStr(SMSserving, C1)
                    If CC > 0 Then
                        CountryAddOn = InStr(CC, SMSserving, "/") + 1
                        HP1 = Mid(SMSserving, CountryAddOn, InStr(CountryAddOn, SMSserving, "#") - CountryAddOn)
                    Else
                        HasGo1 = False : GoTo TwoNd
                    End If
                    If Not PlayM.TourAdvise Then
                        HasGo1 = False
                    Else
                        ' Keeps only the digits of the stored number. For example, "(555)
                        ' 123-4567" becomes "5551234567".
                        HP1 = Trim(PlayM.Hnumber) : CleanCell1 = ""
                        Dim CLFT As Int16
                        For CLFT = 1 To Len(HP1)
                            Select Case Mid(HP1, CLFT, 1)
                                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                                    CleanCell1 += Mid(HP1, CLFT, 1)
                            End Select
                        Next
                        ' Needs at least 7 digits. "12-34" gives "1234", which has 4 digits, so
                        ' that side is not eligible.
                        If Trim(CleanCell1) = "" Or Len(Trim(CleanCell1)) < 7 Then
                            HasGo1 = False
                        Else
                            HasGo1 = True
                        End If
                    End If
                End If
            End If
        End If
' The second player is checked the same way, filling CleanCell2. Side 1's failures jump here so
' side 2 is still checked.
TwoNd:
        If line2 > HowManyRecordInDatabase Or line2 = 0 Then HasGo2 = False : GoTo Ender
        FileGet(4, PlayM, line2)
        If Trim(PlayM.NickName) <> Alia2 Then
            HasGo2 = False
        Else
            C1 = Trim(PlayM.Country)
            If C1 = "" Then
                HasGo2 = False
            Else
                CC = InStr(SMSserving, C1)
                If CC > 0 Then
                    CountryAddOn = InStr(CC, SMSserving, "/") + 1
                    HP1 = Mid(SMSserving, CountryAddOn, InStr(CountryAddOn, SMSserving, "#") - CountryAddOn)
                Else
                    HasGo2 = False : GoTo Ender
                End If
                If Not PlayM.TourAdvise Then
                    HasGo2 = False
                Else
                    HP1 = Trim(PlayM.Hnumber) : CleanCell2 = ""
                    Dim CLFT As Int16
                    For CLFT = 1 To Len(HP1)
                        Select Case Mid(HP1, CLFT, 1)
                            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                                CleanCell2 += Mid(HP1, CLFT, 1)
                        End Select
                    Next
                    If Trim(CleanCell2) = "" Or Len(Trim(CleanCell2)) < 7 Then
                        HasGo2 = False
                    Else
                        HasGo2 = True
                    End If
                End If
            End If
        End If
' Combines the two flags into 0 to 3, with bit 1 for side 1 and bit 2 for side 2.
Ender:
        If Not HasGo1 And Not HasGo2 Then
            Return 0
        ElseIf HasGo1 And Not HasGo2 Then
            Return 1
        ElseIf HasGo2 And Not HasGo1 Then
            Return 2
        ElseIf HasGo2 And HasGo1 Then
            Return 3
        End If
        Exit Function
Issue:
        Return 4
    End Function

#End Region


End Module
