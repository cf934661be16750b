' Builds the publishing form for the open tournament. It loads the upload-status radio buttons
' from tournament and round data, lets the user pick colors and a frame width, and turns them into
' an IFRAME script and an HTML listing link. Colors and width are kept in Setting.ProxyServer as a
' fixed-position string: Load reads it back by character offset, and butLink_Click writes it. The
' Stat radio buttons set WebStat through StatX_CheckedChanged, both when Load checks one and when
' the user clicks one. The search, prompt and link text boxes are chained through their
' TextChanged handlers, so editing one rebuilds the anchor tag.
Imports System.IO
Public Class frmIFrame
    Dim CurColOn As Short
    Dim Bground As String
    Dim CurrentStat As Short = -1
    ''' <summary>
    ''' These hold the list positions last chosen in the two color pickers; butLink_Click pads each
    ''' one to three digits when saving.
    ''' </summary>
    Dim IndexBack As Short
    Dim IndexText As Short
    ''' <summary>
    ''' These hold six-digit RRGGBB strings from GetHexColor for the chosen colors; they go after 0x
    ''' in the script URL and are also stored in the settings string.
    ''' </summary>
    Dim BackHex As String
    Dim TextHex As String
    ''' <summary>
    ''' True only while Load runs.
    ''' </summary>
    Dim LoadingIframe As Boolean

    ''' <summary>
    ''' Target of the listing anchor, rebuilt from PubWebsite and the trimmed SessionUser before the
    ''' anchor text is regenerated.
    ''' </summary>
    Dim URLlistLink As String
    ''' <summary>
    ''' The color pickers are created in code, so Load must add them to a panel, position them and
    ''' hook their change events before they show.
    ''' </summary>
    Private WithEvents Bcolor As New mkc_ColorCombobox, Tcolor As New mkc_ColorCombobox
    Private Sub frmIFrame_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes, which also disposes its child controls, including the
        ' code-built color pickers.
        Dispose()
    End Sub

    Private Sub frmIFrame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim I, J As Short

        ' Centers the form horizontally on PrimeWidth and places it a third of the way down
        ' PrimeHeight.
        Left = (PrimeWidth - Width) / 2
        Top = (PrimeHeight - Height) / 3
        Text = MeText() & " / Publishing"
        Icon = Pool.Icon
        LoadingIframe = True

        ' An empty settings string is seeded with a default in the fixed layout (three-digit
        ' background index, six hex digits, three-digit text index, six hex digits, then width)
        ' and saved, so the Mid offsets below find data.
        If Trim(Setting.ProxyServer) = "" Then
            Setting.ProxyServer = "000000000008FFFFFF1024"
            SaveSettings(False)
        End If
        ' The width starts at character 19. It is clamped to 800..1024, and a missing or zero
        ' value falls back to 1024; for example, 640 becomes 800 and 1280 becomes 1024.
        If Val(Mid(Setting.ProxyServer, 19)) = 0 Then
            txtWidth.Text = "1024"
        ElseIf Val(Mid(Setting.ProxyServer, 19)) < 800 Then
            txtWidth.Text = "800"
        ElseIf Val(Mid(Setting.ProxyServer, 19)) > 1024 Then
            txtWidth.Text = "1024"
        Else
            txtWidth.Text = Val(Mid(Setting.ProxyServer, 19))
        End If

        ' Only a tournament id containing WWW, in any case, becomes a clickable https link;
        ' otherwise the label is blank and LblTourTid_MouseDown exits at once.
        If InStr(UCase(Pool.LblTourTid.Text), "WWW") Then
            LblTourTid.Text = "https://" & Pool.LblTourTid.Text
            LblTourTid.Cursor = Cursors.Hand
        Else
            LblTourTid.Text = ""
            LblTourTid.Cursor = Cursors.Default
        End If
        txtLink.Text = ""

        'Count number of active entrants
        Dim NumberIn As Short = 0
        ' Entrants are slots 1 to 128 with a positive Tsex value; the count decides between Stat0
        ' (room left) and Stat1 (full).
        For I = 1 To 128
            If Tour.Tsex(I) > 0 Then NumberIn += 1
        Next I

        If Pool.TourON Then
            ' A positive TDefinition(1) is the FargoRate submission date; lblPublish_Click refuses
            ' to upload once it is set.
            If Tour.TDefinition(1) > 0 Then
                labFargoOut.Text = "Submitted to FargoRate on " & MakeDate(Tour.TDefinition(1), True, False, False)
            Else
                labFargoOut.Text = ""
            End If

            lblPublish.Text = "Upload"
            lblText.Text = Trim(Tour.Tname)
            'Load Stats

            If Tour.Tsingle = 5 Then
                If Tour.TRaceArr(3, 1) = 1 Then
                    Stat0.Text = " Open Session in planning"
                    Stat1.Text = " Not Applicable"
                    Stat1.Enabled = False
                    Stat3.Text = " Open Session in progress"
                    Stat4.Text = " Open Session Completed"
                    Stat5.Text = " Open Session Cancelled"
                    Stat6.Text = " Open Session Deleted"
                Else
                    If Tour.Tstatus = 0 Then
                        Stat4.Text = " Round-Robin Completed"
                        Stat5.Text = " Round-Robin Cancelled"
                        Stat6.Text = " Round-Robin Deleted"
                    Else
                        ' Once Tstatus is past 0, the labels name the round in play; for example,
                        ' round 3 gives Round #3 Completed.
                        Stat4.Text = " Round #" & RoundInPlay & " Completed"
                        Stat5.Text = " Round #" & RoundInPlay & " Cancelled"
                        Stat6.Text = " Round #" & RoundInPlay & " Deleted"
                    End If
                End If

                'load appropriate radio button
                Dim CurrentRoundStatus As Short = 0
                ' Each Checked assignment below raises StatX_CheckedChanged unless SkipCode is
                ' set, so WebStat ends up matching the preselected button.
                CurrentRoundStatus = Pool.RTroundStatus(RoundInPlay, False)
                If Tour.TRaceArr(3, 1) = 1 Then 'Open Session
                    If Tour.TDefinition(4) = 1 Then
                        Stat5.Checked = True
                    ElseIf Tour.TDefinition(4) = 2 Then   'Delete
                        Stat6.Checked = True
                    Else
                        If Tour.Tstatus = 0 Then  ' New, choose between open & Full   Registration is not Closed
                            Stat0.Checked = True
                        ElseIf Tour.Tstatus = 1 Then
                            Stat3.Checked = True
                        ElseIf Tour.Tclose = True Then
                            Stat4.Checked = True
                        End If
                    End If
                Else 'round-robin 
                    ' Round-robin cancel and delete flags are kept per round in
                    ' TPointsSysSPAREpointsValue(round, 1), with 1 for cancelled and 2 for
                    ' deleted, and they take priority over the round status.
                    If TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 1 Then 'Cancelled
                        Stat5.Checked = True
                    ElseIf TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) = 2 Then  'deleted
                        Stat6.Checked = True
                    ElseIf CurrentRoundStatus = 0 And NumberIn < Tour.Tmaxentry Then
                        Stat0.Checked = True
                    ElseIf CurrentRoundStatus = 0 And NumberIn >= Tour.Tmaxentry Then
                        Stat1.Checked = True
                    ElseIf CurrentRoundStatus = 1 Then
                        Stat3.Checked = True
                    ElseIf CurrentRoundStatus = 2 Then
                        Stat4.Checked = True
                    End If
                End If
            Else
                ' Outside Tsingle 5, TDefinition(4) carries the event's cancel (1) or delete (2)
                ' flag and overrides Tstatus.
                If Tour.TDefinition(4) = 1 Then   'Cancel
                    Stat5.Checked = True
                ElseIf Tour.TDefinition(4) = 2 Then   'Delete
                    Stat6.Checked = True
                Else
                    If Tour.Tstatus = 0 And NumberIn < Tour.Tmaxentry Then
                        Stat0.Checked = True
                    ElseIf Tour.Tstatus = 0 And NumberIn >= Tour.Tmaxentry Then
                        Stat1.Checked = True
                    ElseIf Tour.Tstatus = 1 Then
                        Stat3.Checked = True
                    ElseIf Tour.Tstatus = 2 Then
                        Stat4.Checked = True
                    End If
                End If
            End If
        Else
            ' With no tournament open, every status button is disabled and cleared, and
            ' lblPublish_Click refuses to upload.
            lblText.Text = "Your Tournament"
            lblPublish.Text = "Upload"
            Stat0.Enabled = False
            Stat0.Checked = False
            Stat1.Enabled = False
            Stat1.Checked = False
            Stat3.Enabled = False
            Stat3.Checked = False
            Stat4.Enabled = False
            Stat4.Checked = False
            Stat5.Enabled = False
            Stat5.Checked = False
            Stat6.Enabled = False
            Stat6.Checked = False
        End If



        Label1.Text = "Using the sample on the right, set the background & text color to match the look & feel of your site (ensure you pick colors in contrast with the bracket labels).  The ""Allocated space for script"" (min:800/max:1024) must also match your page format for proper bracket dragging, then hit ""Generate Script""." & vbCrLf & vbCrLf &
            "Copy & paste the script on your site where your tournament listings are to appear.  Your guest can then view all your tournaments without leaving your site. Settings are saved upon generating the script."

        butLink.Enabled = True
        ' A control has a single parent, so adding each picker to PanNew after panBR moves it into
        ' PanNew. The Left and Top values below are relative to that panel.
        panBR.Controls.Add(Bcolor) : panBR.Controls.Add(Tcolor)
        PanNew.Controls.Add(Bcolor) : PanNew.Controls.Add(Tcolor)
        AddHandler Bcolor.SelectedColorChanged, AddressOf bcolor_SelectedColorChanged
        AddHandler Tcolor.SelectedColorChanged, AddressOf Tcolor_SelectedColorChanged
        Bcolor.ColorType = mkc_ColorCombobox.ColorEnum.KnownColor
        Tcolor.ColorType = mkc_ColorCombobox.ColorEnum.KnownColor

        Bcolor.Left = 168 : Bcolor.Top = 120
        Bcolor.Visible = True
        Tcolor.Left = 168 : Tcolor.Top = 163
        Tcolor.Visible = True
        Bcolor.BringToFront() : Tcolor.BringToFront()
        ' Restores the saved list positions from characters 1-3 and 10-12 of the settings string.
        Bcolor.SetIndex(Val(Mid(Setting.ProxyServer, 1, 3)))
        Tcolor.SetIndex(Val(Mid(Setting.ProxyServer, 10, 3)))
        Bcolor.Font = FontA8

        ' Setting txtSearchLink fires its TextChanged handler, which writes a Browse prompt; the
        ' next line then replaces that prompt with the Consult all wording.
        If UserFileLogged And Trim(MyHall.Hall) <> "" Then
            txtSearchLink.Text = Trim(MyHall.Hall)
            txtListPrompt.Text = "Consult all " & Trim(MyHall.Hall) & "'s Tournament listing"    '#233
        Else
            ' A single space trims to empty in txtSearchLink_TextChanged, which gives the generic
            ' Browse Tournament listing prompt when that event fires.
            txtSearchLink.Text = " "
        End If

        lblText.Font = TimeFont
        lblSelBack.Font = TimeFontSM
        lblSelText.Font = TimeFontSM
        lblTest.Font = TimeFont
        lblTest.Text = "Click here to" & vbNewLine & "test the script"
        lblMember.Font = FontA7B
        lblMember.Text = "Membership " & Pool.lblMessExp.Text
        ' Moves focus to picGuard, the same control that Enter and Escape in the width box send
        ' focus to.
        picGuard.Focus()
        LoadingIframe = False

    End Sub

    ''' <summary>
    ''' Formats a color as six uppercase hex digits, padding each channel to two; for example, R
    ''' 255, G 165, B 0 gives FFA500. Alpha is ignored.
    ''' </summary>
    Private Function GetHexColor(colorObj As Color) As String
        'Color to Hex
        GetHexColor = Hex(colorObj.R).PadLeft(2, "0"c) _
                   & Hex(colorObj.G).PadLeft(2, "0"c) _
                   & Hex(colorObj.B).PadLeft(2, "0"c)
    End Function

    ''' <summary>
    ''' Records the picked background's list position and hex, then repaints the preview panel and
    ''' labels so the sample matches what the script will request.
    ''' </summary>
    Private Sub bcolor_SelectedColorChanged(ByVal SelectedColor As Color) Handles Bcolor.SelectedColorChanged
        IndexBack = Bcolor.IndexOn
        BackHex = GetHexColor(SelectedColor)
        panBR.BackColor = SelectedColor

        lblText.BackColor = SelectedColor
        lblSelBack.BackColor = SelectedColor
        lblSelText.BackColor = SelectedColor

    End Sub

    ''' <summary>
    ''' Works like the background handler, but for the text color, which is applied as ForeColor on
    ''' the preview labels.
    ''' </summary>
    Private Sub Tcolor_SelectedColorChanged(ByVal SelectedColor As Color) Handles Tcolor.SelectedColorChanged
        IndexText = Tcolor.IndexOn
        TextHex = GetHexColor(SelectedColor)
        lblText.ForeColor = SelectedColor
        lblSelBack.ForeColor = SelectedColor
        lblSelText.ForeColor = SelectedColor

    End Sub

    ''' <summary>
    ''' Membership is checked twice. The first failure opens the member form, which may log the user
    ''' in, and only a second failure stops the script.
    ''' </summary>
    Private Sub butLink_Click(sender As Object, e As EventArgs) Handles butLink.Click
        If Not UserFileLogged Then
            ShowMemberForm()
            lblMember.Text = Pool.lblMessExp.Text
        End If
        If Not UserFileLogged Then
            RC = MsgBox("Membership not validated, publishing feature N/A.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Dim TheNumber As String, SizeMe As Short
        ' TheNumber is fixed at 5, so num=5 goes in the query and the frame height is 887 + 5 * 25
        ' = 1012 pixels.
        TheNumber = "5"

        SizeMe = 887 + Val(TheNumber) * 25
        ' The same txtWidth value sets both the sw query parameter and the frame width, so the
        ' Leave clamp keeps both within 800..1024. BackHex and TextHex come from the color
        ' handlers.
        txtLink.Text = "<IFRAME class=brackets id=holder border=0 name=holder align=middle frameSpacing=0 src=" & Chr(34) & "https://" & PubWebsite & "bracketsExternal.php?member=" & SessionUser & "&num=" & TheNumber & "&bg=0x" & BackHex & "&fg=0x" & TextHex & "&sw=" & txtWidth.Text & Chr(34) & " frameBorder=NO width=" & txtWidth.Text & " scrolling=yes height=" & Trim(Str(SizeMe)) & "  allowTransparency></IFRAME>"

        'Bcolor & Tcolor setting AND Width
        Setting.ProxyServer = (Trim(IndexBack.ToString)).PadLeft(3, "0"c) & BackHex & (Trim(IndexText.ToString)).PadLeft(3, "0"c) & TextHex & Trim(txtWidth.Text)
        ' The settings string just built mirrors what Load parses; for example, indexes 7 and 12
        ' with colors 000000 and FFFFFF and width 900 give 007000000012FFFFFF900. It is written to
        ' disk only when SkipCode is off.
        If SkipCode = False Then SaveSettings(False)
        ' The test label appears only after a script is generated; lblTest_Click still checks
        ' txtLink for blank text.
        lblTest.Visible = True
    End Sub

    Private Sub lblPublish_Click(sender As Object, e As EventArgs) Handles lblPublish.Click

        ' Upload needs an open tournament and no FargoRate submission date.
        If Not Pool.TourON Then
            RC = MsgBox("No Open Tournament.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If Tour.TDefinition(1) > 0 Then
            RC = MsgBox("The results of this " & IIf(Tour.Tsingle = 5, "round", "tournament") & " were already submitted to FargoRate on " & MakeDate(Tour.TDefinition(1), True, False, False) & ".  It can no longer be modified/uploaded.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        lblPublish.ForeColor = Color.DarkMagenta
        ' UploadFromIFrame is true only while UploadTour runs; the membership label is refreshed
        ' afterwards.
        UploadFromIFrame = True
        Pool.UploadTour(False, False)
        UploadFromIFrame = False
        lblMember.Text = Pool.lblMessExp.Text
    End Sub

    Private Sub lblMember_Click(sender As Object, e As EventArgs) Handles lblMember.Click
        ShowMemberForm()
    End Sub

    Private Sub lblTest_Click(sender As Object, e As EventArgs) Handles lblTest.Click
        If Trim(txtLink.Text) = "" Then
            RC = MsgBox("You must first generate the script.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        ' The lesson 24 prompt is prepared only while its LearnFlag is still false.
        If Setting.LearnFlag(24) = False Then DidYou.PrepMe(24, False, False, False)
        ToHTML()
    End Sub
    ''' <summary>
    ''' Writes a standalone test page around the generated IFRAME to GamePath &amp; HTMLPath,
    ''' overwriting any earlier FrameTest.html. It then opens the page with the default handler so
    ''' the user sees the script as a site would show it.
    ''' </summary>
    Private Sub ToHTML()
        Dim Lin As String = ""
        Dim FileName As String = "FrameTest.html"

        Dim ykFile As StreamWriter = File.CreateText(GamePath & HTMLPath & FileName)
        Lin &= vbCrLf & "<!DOCTYPE html>"
        Lin &= vbCrLf & "<html lang='en'>"
        Lin &= vbCrLf & "<head><title>SeldaTo IFrame Test</title></head>"
        Lin &= vbCrLf & "<body style='color: rgb(255, 255, 255); background-color: black;'>"
        'allocate width & height  
        Lin &= vbCrLf & "<table style='width: 99%; height: 600px;' fontsize='-1' align='center' bgcolor='black' border='0'>"
        Lin &= vbCrLf & "<tbody>"
        Lin &= vbCrLf & "<tr><td align='center' height='131'><img src='http://" & PubWebsite & "images/club.jpg'></td></tr>"
        Lin &= vbCrLf & "<tr><td align='center'>"
        Lin &= vbCrLf & txtLink.Text
        Lin &= vbCrLf & "</td></tr>"
        Lin &= vbCrLf & "<tr><td align='center' FONTSIZE=-2>Copyright Billiard Club 2010 All Rights Reserved</td></tr>"
        Lin &= vbCrLf & "</tbody></table></body></html>"
        ' The whole page is written as one string, which starts with a line break because each
        ' piece is prefixed with vbCrLf. The file is closed before RunShellExecute so the page is
        ' complete when it is opened.
        ykFile.WriteLine(Lin)
        ykFile.Close()
        RunShellExecute("open", GamePath & HTMLPath & FileName, 0, 0, 1)
    End Sub

    ''' <summary>
    ''' This runs for both the button that becomes checked and the one that becomes unchecked, but
    ''' only the checked one does work. It maps Stat0, 1, 3, 4, 5 and 6 to WebStat 0, 1, 3, 4, 5 and
    ''' 6.
    ''' </summary>
    Private Sub StatX_CheckedChanged(sender As Object, e As EventArgs) Handles Stat5.CheckedChanged, Stat4.CheckedChanged, Stat3.CheckedChanged, Stat1.CheckedChanged, Stat0.CheckedChanged, Stat6.CheckedChanged
        If SkipCode Then Exit Sub
        Dim MyStatus As RadioButton = DirectCast(sender, RadioButton)

        If MyStatus.Checked Then
            'Reset webstat when changing status manually.
            If Tour.Tsingle = 5 Then Tour.TDefinition(4) = TourRR.TPointsSysSPAREpointsValue(RoundInPlay, 1) '0=active/1=cancel/2=deleted
            ' For Tsingle 5, TDefinition(4) has just been refreshed from the round's own cancel or
            ' delete flag, so the warnings below reflect the round in play.
            Select Case MyStatus.Name
                Case "Stat0"
                    ' Leaving Cancelled or Deleted asks for confirmation. On No, the matching
                    ' button is rechecked with SkipCode set so this handler does not run again,
                    ' and WebStat stays unchanged. Stat1, Stat3 and Stat4 repeat this check, and
                    ' the message says Round only for a non-Open-Session Tsingle 5 event.
                    If Tour.TDefinition(4) = 1 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Cancelled"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat5.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    ElseIf Tour.TDefinition(4) = 2 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Deleted"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat6.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    End If
                    WebStat = 0 '* New, choose between open & Full   Registration is not Closed
                    Stat0.Checked = True
                Case "Stat1"
                    If Tour.TDefinition(4) = 1 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Cancelled"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat5.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    ElseIf Tour.TDefinition(4) = 2 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Deleted"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat6.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    End If
                    WebStat = 1
                    Stat1.Checked = True
                Case "Stat3"
                    If Tour.TDefinition(4) = 1 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Cancelled"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat5.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    ElseIf Tour.TDefinition(4) = 2 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Deleted"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat6.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    End If
                    WebStat = 3
                    Stat3.Checked = True
                Case "Stat4"
                    If Tour.TDefinition(4) = 1 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Cancelled"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat5.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    ElseIf Tour.TDefinition(4) = 2 Then
                        RC = MsgBox("This " & IIf(Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0, "Round", "Event") & " was previously uploaded at status ""Deleted"", are you sure you wish to modify the status?", MsgBoxStyle.YesNo, GameName)
                        If RC = MsgBoxResult.No Then
                            SkipCode = True
                            Stat6.Checked = True
                            SkipCode = False
                            Exit Sub
                        End If
                    End If
                    WebStat = 4
                    Stat4.Checked = True
                ' Choosing Cancelled or Deleted needs no confirmation.
                Case "Stat5"
                    WebStat = 5
                    Stat5.Checked = True
                Case "Stat6"
                    WebStat = 6
                    Stat6.Checked = True
            End Select

        End If
    End Sub

    Private Sub LblTourTid_MouseDown(sender As Object, e As MouseEventArgs) Handles LblTourTid.MouseDown
        Dim MyWebSite As String
        On Error GoTo ErrorHandler
        ' If opening the link raises an error, it is reported and execution resumes after the
        ' failing line, which reaches Exit Sub.
        If Trim(LblTourTid.Text) = "" Then Exit Sub
        MyWebSite = LblTourTid.Text
        RunShellExecute("open", MyWebSite, 0, 0, 1)
        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, "LblTourTid_Click")
        Resume Next
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        ' Clicking Label3 acts as a second Upload button.
        lblPublish_Click(sender, e)
    End Sub
    Private Sub LblTourTid_Click(sender As Object, e As EventArgs) Handles LblTourTid.Click
        LblTourTid.ForeColor = Color.DarkMagenta
    End Sub

    Private Sub picCon_Click(sender As Object, e As EventArgs) Handles picCon.Click
        RC = MsgBox("This is a member-only feature." & vbNewLine & vbNewLine & Pool.lblMessExp.Text, MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub LabVid_Click(sender As Object, e As EventArgs) Handles LabVid.Click
        GoToVideo("8")
    End Sub

    Private Sub PictureBox14_Click(sender As Object, e As EventArgs) Handles PictureBox14.Click
        RC = MsgBox("Seldato uploads the brackets on a canvass 1024 pixels wide.  If the allocated space for the script on your site is less than 1024, enter the allocated space here and the ""mouse-down left-right"" dragging will adjust accordingly." & vbNewLine & vbNewLine & "The script is set by default to a maximum 1024 wide at this time.  This default will increase as the standard screen resolution increases.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub txtWidth_Click(sender As Object, e As EventArgs) Handles txtWidth.Click
        txtWidth.Focus()
        ' Home then Shift+End selects the whole value, so typing replaces it.
        SendKeys.Send("{home}+{end}")
    End Sub
    Private Sub txtWidth_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)


        ' Enter and Escape move focus away, which triggers txtWidth_Leave and its clamp; the key
        ' itself is swallowed.
        If KeyAscii = 13 Or KeyAscii = 27 Then
            picGuard.Focus()
            System.Windows.Forms.Application.DoEvents()
            KeyAscii = 0
        ElseIf KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii = 8 Then ' Numbers only are passed
            Exit Sub
        Else
            RC = MsgBox("Only Digits are accepted in this field.  Minimum resolution 800, Maximum 1024.", MsgBoxStyle.OkOnly, GameName)
            KeyAscii = 0
        End If

        ' Rejected keys become character 0 and are marked handled, so the box ignores them.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtWidth_Leave(sender As Object, e As EventArgs) Handles txtWidth.Leave
        ' Values outside 800..1024 are replaced; for example, 700 becomes 800, and an empty box
        ' evaluates to 0 and also becomes 800.
        If Val(txtWidth.Text) > 1024 Then
            RC = MsgBox("Maximum webpage width required for canvass: 1024, anything above is ignore.", MsgBoxStyle.OkOnly, GameName)
            txtWidth.Text = "1024"
        ElseIf Val(txtWidth.Text) < 800 Then
            RC = MsgBox("Minimum weppage width for bracket: 800.", MsgBoxStyle.OkOnly, GameName)
            txtWidth.Text = "800"
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub CreateLink()    '#233
        ' The listing URL is keyed only by the trimmed session user; unlike the IFRAME, it carries
        ' no colors or width.
        URLlistLink = "https://" & PubWebsite & "letsroll?member=" & Trim(SessionUser)
        txtListLink.Text = "<a href=" & Chr(34) & URLlistLink & Chr(34) & " target=" & Chr(34) & "_blank" & Chr(34) & ">" & txtListPrompt.Text & "</a>"
    End Sub

    Private Sub lblCreateLink_Click(sender As Object, e As EventArgs) Handles lblCreateLink.Click
        ' Offline, Anonymous or blank users count as not logged in. The member form gets one
        ' chance to log the user in before the feature is refused.
        If Not UserFileLogged Or (SessionUser = "Offline" Or SessionUser = "Anonymous" Or Trim(SessionUser) = "") Then
            ShowMemberForm()
        End If
        If Not UserFileLogged Or (SessionUser = "Offline" Or SessionUser = "Anonymous" Or Trim(SessionUser) = "") Then
            RC = MsgBox("This feature requires an active membership.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        CreateLink()
    End Sub

    Private Sub txtListPrompt_TextChanged(sender As Object, e As EventArgs) Handles txtListPrompt.TextChanged
        ' Keeps the anchor text in step with edits to the prompt, reusing whatever URLlistLink
        ' currently holds.
        txtListLink.Text = "<a href=" & Chr(34) & URLlistLink & Chr(34) & " target=" & Chr(34) & "_blank" & Chr(34) & ">" & txtListPrompt.Text & "</a>"
    End Sub

    Private Sub txtSearchLink_TextChanged(sender As Object, e As EventArgs) Handles txtSearchLink.TextChanged
        ' Rebuilding URLlistLink here keeps the anchor pointing at the current user. Setting
        ' txtListPrompt also fires its own handler, so the anchor is built twice.
        URLlistLink = "https://" & PubWebsite & "letsroll?member=" & Trim(SessionUser)
        If Trim(Trim(txtSearchLink.Text)) = "" Then
            txtListPrompt.Text = "Browse Tournament listing"
        Else
            txtListPrompt.Text = "Browse " & Trim(txtSearchLink.Text) & "'s Tournament listing"
        End If
        txtListLink.Text = "<a href=" & Chr(34) & URLlistLink & Chr(34) & " target=" & Chr(34) & "_blank" & Chr(34) & ">" & txtListPrompt.Text & "</a>"
    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        RC = MsgBox("The ""Online Space"" link retrieves all tournaments associated with your username.  The organization indicated here corresponds to the name entered in ""Setup""-""Organization Info"", and is only used to build up the PROMPT inserted on your site.  You may modify it as needed.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        RC = MsgBox("The URL will not show on your site, only the PROMPT as entered here.  You may modify it as needed.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        RC = MsgBox("Link to your ""Online Space"" from your site or Social Media, and give your customers a direct access to your events listing at " & PubWebsite & ".  The listing will open in a new browser page.  If you upload a banner from menu ""Setup-Organization"",  it will be displayed at the top of your listing." & vbNewLine & vbNewLine & "This utility helps you build an HTML link, or you may use URL: https://" & PubWebsite & "letsroll?member=" & Trim(SessionUser), MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        RC = MsgBox("The SCRIPT option keeps your customer on your page, but the presentation is more basic, and requires more scrolling action to view the entire bracket." & vbNewLine &
                    vbNewLine & "For this reason, we strongly recommend the use of the ""My Online Space"" URL LINK above, which links to " & PubWebsite & " where your events are displayed on a more efficient and robust platform.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        On Error GoTo ErrorHandler
        ' Errors from GoMySpace are reported under the LblTourTid_Click label and then skipped.
        Pool.GoMySpace("OK")

        Exit Sub
ErrorHandler:
        ErrorNotice(Err.Number, "LblTourTid_Click")
        Resume Next
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        RC = MsgBox("Seldato automatically selects the status when uploading an event.  Use this section if you need to override the automatic selection." & vbNewLine & vbNewLine &
                    "For example; If a planned event is cancelled for any reason, select ""Cancelled"", the event will still be listed but with a cancelled status.  You may later select ""Deleted"" which will remove the event from your listing all together.", MsgBoxStyle.OkOnly, GameName)
    End Sub
End Class
