' Manages twenty advertising banner slots. Each slot has an image path in Setting.Banner, a fill
' color stored as an ARGB value in Setting.BanFil, an upload flag in Setting.BanRatio (False means
' selected) and a click-through URL in Newset.StringVar at the slot number plus 20. LoadComp
' builds one row of runtime controls per slot, and each control is tagged with its slot number,
' which every row handler reads back. Load, delete, drag-swap and color actions change these
' shared settings and then call SetArrowUp to redraw the upload and link icons. Uploading runs
' lblBannerUp_Click, which has PrepareWebBanner choose up to two selected slots and AdBanner1UP
' encode each as Base64 JPEG text for frmUpload, while a timer rotates the banners in the preview.
Partial Public Class NewBanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised by AdBanner1UP when an image cannot be converted; PrepareWebBanner resets it before
    ''' each attempt.
    ''' </summary>
    Dim AbortTrying As Boolean = False

    ''' <summary>
    ''' Snapshot of the slot where a drag starts, taken in lblBanLocD_MouseDown and written into the
    ''' drop target by lblBanLocD_DragDrop so the two slots swap.
    ''' </summary>
    Private Structure Dragger
        Dim Banner As String
        Dim BanFil As Color
        Dim BanRatio As Boolean
        Dim URL1 As String
    End Structure

    Private Dragging As Dragger
    Dim Editing As Short
    ''' <summary>
    ''' Slot shown last by the rotation timer; it is 0 before the first tick, so the first increment
    ''' lands on slot 1.
    ''' </summary>
    Dim Counter As Short
    ''' <summary>
    ''' Slot currently highlighted by OptEditD_CheckedChanged; 0 means none has been highlighted
    ''' yet.
    ''' </summary>
    Dim CurIndex As Short
    ''' <summary>
    ''' Source slot of the drag in progress, read by the drop handler.
    ''' </summary>
    Dim LineDrag As Short
    ''' <summary>
    ''' These start as empty arrays. LoadComp resizes them to indices 0 to 20 and fills 1 to 20,
    ''' leaving index 0 unused so a slot number indexes its control directly.
    ''' </summary>
    Dim OptEdit(-1) As RadioButton, lblBanLoc(-1) As Label, cmdDelete(-1) As Button, ImaUp(-1) As Label
    Dim ImaLink(-1) As Label, cmdLoad(-1) As Button, lblBack(-1) As Label, lblMark(-1) As Label

    Private Sub lblCloudHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCloudHelp.Click
        ' Style 0 is an OK-only box; the text describes the two-slot limit that ImaUpD_Click and
        ' PrepareWebBanner enforce.
        RC = MsgBox("You can select any 2 banners to be displayed on your ""My Online Space"" and online brackets.  To make your selection, hit the ""Cloud"" icon on the right, and use the ""Link"" icon to edit the corresponding URL link.  If a URL link is provided, the banner will open a new browser window when clicked.  To clear your online banners, hit ""Upload Banner"" without selecting any banner.  Note that every time you hit ""Upload Banner"", you are refreshing the content of BOTH online ad positions." & vbCrLf & vbCrLf &
            "All aspects of banner management, including design, selection, rotation, insertion fee and campaign duration, is handled by the user. To exclude your online banners from your local banner rotation, leave an empty slot in between.", 0 + 0, GameName)
    End Sub
    ''' <summary>
    ''' Escape, Enter and character code 17 all end URL editing the same way: the typed text is
    ''' kept, not discarded, and the icons are refreshed.
    ''' </summary>
    Private Sub txtURL1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtURL1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Or KeyAscii = 17 Or KeyAscii = 13 Then
            Call CloseText1(True)
        End If
    End Sub
    Private Sub lblSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpace.Click
        ' Commits any open URL edit before opening the online space view.
        Call CloseText1(True)
        Pool.GoMySpace("OK")
    End Sub
    ''' <summary>
    ''' RemPass holds the summary written after the last successful upload; the load handler clears
    ''' any value that does not start with "Last".
    ''' </summary>
    Private Sub lblLastUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLastUp.Click
        Call CloseText1(True)
        If Trim(Setting.RemPass) <> "" Then
            RC = MsgBox(Trim(Setting.RemPass), 0 + 0, GameName)
        Else
            RC = MsgBox("No previous banner upload.", 0 + 0, GameName)
        End If
    End Sub
    ''' <summary>
    ''' The checks run in order. A logged-on user with no real session identity must pass the logon
    ''' form. A user who is not logged on is offered the subscription form (MsgBox style 4 is
    ''' Yes/No, and 7 is No). The published organization link must match the session user. Only then
    ''' is the upload prepared.
    ''' </summary>
    Private Sub lblBannerUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBannerUp.Click
        Call CloseText1(True)
        If UserFileLogged And (SessionUser = "Offline" Or SessionUser = "Anonymous" Or Trim(SessionUser) = "") Then
            RC = MsgBox("This feature requires a one time username/password logon for positive ID.  Logon form will now open...", 0 + 0, GameName)
            ' Read again after the logon form closes; if it is False, the upload stops.
            IDvalid = True
            ShowMemberForm()
            If Not IDvalid Then
                RC = MsgBox("Username/Password ID failed.", 0 + 0, GameName)
                Exit Sub
            End If
        End If
        If Not UserFileLogged Then
            RC = MsgBox("This menu item is only available to active subscribers.  Would you like to navigate to our subscription section?", 4 + 0, GameName)
            If RC = 7 Then Exit Sub
            ShowMemberForm()
            Exit Sub
        End If
        If MyHall.UserLink <> SessionUser Then
            RC = MsgBox("You must first publish your Organization info prior to uploading banners to your ""My Online Space"".  Use main menu item ""Setup""-""Organization Info"" to publish your information.", 0 + 0, GameName)
            Exit Sub
        End If
        ' PrepareWebBanner fills ImBanner1, ImBanner2, BannerPrep1 and BannerPrep2, which the
        ' lines below and frmUpload rely on. When both images are empty, the upload clears the
        ' online banners.
        If Not PrepareWebBanner() Then Exit Sub
        UploadID = "BannerAd"
        If ImBanner1 = "" And ImBanner2 = "" Then UploadHeader = "Clearing Online Banner(s)..." Else UploadHeader = "Uploading Banner(s)..."
        Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        If Trim(Newset.StringVar(BannerPrep1 + 20)) = "" Or Trim(Newset.StringVar(BannerPrep1 + 20)) = "https://" Or Trim(Newset.StringVar(BannerPrep1 + 20)) = "http://" Then Newset.StringVar(BannerPrep1 + 20) = ""
        If Trim(Newset.StringVar(BannerPrep2 + 20)) = "" Or Trim(Newset.StringVar(BannerPrep2 + 20)) = "https://" Or Trim(Newset.StringVar(BannerPrep2 + 20)) = "http://" Then Newset.StringVar(BannerPrep2 + 20) = ""
        frmUpload.SendUp(False)
        ' After success, the uploaded slots are deselected (BanRatio set back to True) and RemPass
        ' records a dated summary. SetArrowUp then gives the arrow icon variants to slots whose
        ' label text appears in that summary.
        If GoodUpload Then
            If ImBanner1 = "" And ImBanner2 = "" Then
                Setting.RemPass = ""
                RC = MsgBox("Online banner(s) removed.", 0 + 0, GameName)
            ElseIf ImBanner1 <> "" And ImBanner2 <> "" Then
                ' Both images are present here, so both slots were set and the nested IIf for ad 2
                ' always takes its first arm.
                Setting.RemPass = "Last successful banner upload: " & MakeDate(TodayNum, True, False, False) & " " & Format(Now, "hh:mm tt") & vbCrLf & vbCrLf & "Ad #1: " & Trim(lblBanLoc(BannerPrep1).Text) & IIf(Newset.StringVar(BannerPrep1 + 20) <> "", " / URL: " & Newset.StringVar(BannerPrep1 + 20), " / URL: NIL") & IIf(BannerPrep2 <> 0, vbCrLf & "Ad #2: " & Trim(lblBanLoc(BannerPrep2).Text) & IIf(Newset.StringVar(BannerPrep2 + 20) <> "", " / URL: " & Newset.StringVar(BannerPrep2 + 20), " / URL: NIL"), "")
                Setting.BanRatio(BannerPrep1) = True
                Setting.BanRatio(BannerPrep2) = True
            ElseIf ImBanner1 <> "" Then
                Setting.RemPass = "Last successful banner upload: " & MakeDate(TodayNum, True, False, False) & " " & Format(Now, "hh:mm tt") & vbCrLf & vbCrLf & "Ad #1: " & Trim(lblBanLoc(BannerPrep1).Text) & IIf(Newset.StringVar(BannerPrep1 + 20) <> "", " / URL: " & Newset.StringVar(BannerPrep1 + 20), " / URL: NIL") & vbCrLf & "Ad #2: NIL"
                Setting.BanRatio(BannerPrep1) = True
            End If
            Call SetArrowUp()
        End If
        Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Opens the inline URL editor over the slot's label. The editor's Tag stores the StringVar
    ''' index (slot plus 20), so CloseText1 knows where to save. Clicking the same slot's link icon
    ''' again saves and closes; clicking another slot's icon first saves the one that is open.
    ''' </summary>
    Private Sub ImaLinkD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Short = Val(CStr(CType(sender, Label).Tag))
        If txtURL1.Visible And txtURL1.Tag = Index + 20 Then Call CloseText1(True) : Exit Sub
        If txtURL1.Visible Then Newset.StringVar(CInt(txtURL1.Tag)) = Trim(txtURL1.Text)
        ' Only images re-saved by LoadLogo, whose paths contain "media\ING_", may carry a link.
        If InStr(Setting.Banner(Index), "media\ING_") = 0 Then RC = MsgBox("This banner cannot be selected for upload in its current format.  Please hit ""Load"" and reload the banner.", 0 + 0, GameName) : Exit Sub
        txtURL1.Top = lblBanLoc(Index).Top : txtURL1.Left = lblBanLoc(Index).Left : txtURL1.Visible = True
        txtURL1.Tag = Index + 20
        If Trim(Newset.StringVar(Index + 20)) <> "" Then txtURL1.Text = Newset.StringVar(Index + 20) Else txtURL1.Text = "https://"
        If txtURL1.Visible Then txtURL1.SelectionStart = Len(txtURL1.Text)
        txtURL1.Focus()
    End Sub
    ''' <summary>
    ''' Toggles a slot's upload selection. Selecting counts the slots already selected across all
    ''' twenty and refuses a third; deselecting always succeeds. Any runtime error ends the handler
    ''' silently at CatchIt.
    ''' </summary>
    Private Sub ImaUpD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim INDEX As Short
        Dim i As Short, Cnt As Short = 0
        INDEX = CShort(Val(CStr(CType(sender, Control).Tag)))
        StopTimer()
        On Error GoTo CatchIt
        If Setting.BanRatio(INDEX) Then
            If InStr(Setting.Banner(INDEX), "media\ING_") = 0 Then RC = MsgBox("This banner cannot be selected for upload in its current format.  Please hit ""Load"" and reload the banner.", 0 + 0, GameName) : Exit Sub
            ' Counts False flags. For example, with slots 3 and 7 selected Cnt is 2, so a click on
            ' slot 9 is refused.
            For i = 1 To 20
                If Setting.BanRatio(i) = False Then Cnt = Cnt + 1
            Next i
            If Cnt >= 2 Then RC = MsgBox("You already have 2 banners selected for upload.", 0 + 0, GameName) : Exit Sub
            Setting.BanRatio(INDEX) = False
        Else
            Setting.BanRatio(INDEX) = True
        End If
        ' Redraws the icons so the selection shows at once.
        Call SetArrowUp()
CatchIt:
    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms an upload or a clear. Every refusal, cancel, size
    ''' or URL failure, conversion failure or error falls off the end with the default False. Slots
    ''' are scanned from 1 to 20, and the first two that are selected, non-empty and not marked
    ''' ERROR are taken.
    ''' </summary>
    Private Function PrepareWebBanner() As Boolean
        On Error GoTo CatchIt
        Dim i As Short, FoundOne As Boolean = False
        Dim TestFile As String, KB1 As Double, KB2 As Double
        BannerPrep1 = 0 : BannerPrep2 = 0
        ' A Short holding True (-1) serves as the first-banner flag; the comparisons with True
        ' still match it.
        Dim FR As Short = True
        ImBanner1 = "" : ImBanner2 = ""
        AbortTrying = False
        For i = 1 To 20
            If Setting.BanRatio(i) = False And Trim(Setting.Banner(i)) <> "" And InStr(Setting.Banner(i), "ERROR") = 0 Then
                If FR = True Then
                    ' Size is measured on the file on disk in units of 1000 bytes, rounded to one
                    ' decimal. For example, 32000 bytes gives 32.0 and passes, while 33500 gives
                    ' 33.5 and is refused.
                    KB1 = Math.Round(GetFileSize(Setting.Banner(i)) / 1000, 1)
                    If KB1 > 32 Then RC = MsgBox("A half-banner must be 32K or less. " & lblBanLoc(i).Text & " cannot be uploaded.  Please reload the banner and retry.", 0 + 0, GameName) : FR = False : FoundOne = True : Exit Function
                    BannerPrep1 = i : FR = False : FoundOne = True
                    ' AdBanner1UP may fail and reset BannerPrep1 to 0, which sends the function to
                    ' the final Else branch and a False result.
                    AdBanner1UP(i, 1)
                Else
                    KB2 = Math.Round(GetFileSize(Setting.Banner(i)) / 1000, 1)
                    If KB2 > 32 Then RC = MsgBox("A half-banner must be 32K or less. " & lblBanLoc(i).Text & " cannot be uploaded.  Please reload the banner and retry.", 0 + 0, GameName) : FoundOne = True : Exit Function
                    BannerPrep2 = i : FoundOne = True
                    ' Exit For ends the scan once a second banner is taken, so any later selected
                    ' slots are ignored.
                    AdBanner1UP(i, 2) : Exit For
                End If
            End If
        Next i
        PicGuard.Focus()
        If BannerPrep1 <> 0 AndAlso Newset.StringVar(BannerPrep1 + 20) <> "" AndAlso UCase(Mid(Newset.StringVar(BannerPrep1 + 20), 1, 8)) <> "HTTPS://" And UCase(Mid(Newset.StringVar(BannerPrep1 + 20), 1, 7)) <> "HTTP://" Then RC = MsgBox("Banner " & lblBanLoc(BannerPrep1).Text & " URL link must start with ""http://"" or ""https://"", please correct and retry.", 0 + 0, GameName) : Exit Function
        If BannerPrep2 <> 0 AndAlso Newset.StringVar(BannerPrep2 + 20) <> "" AndAlso UCase(Mid(Newset.StringVar(BannerPrep2 + 20), 1, 8)) <> "HTTPS://" And UCase(Mid(Newset.StringVar(BannerPrep2 + 20), 1, 7)) <> "HTTP://" Then RC = MsgBox("Banner " & lblBanLoc(BannerPrep2).Text & " URL link must start with ""http://"" or ""https://"", please correct and retry.", 0 + 0, GameName) : Exit Function
        If BannerPrep1 <> 0 And BannerPrep2 <> 0 Then
            TestFile = vbCrLf & vbCrLf & "- " & (lblBanLoc(BannerPrep1).Text & " (" & KB1 & "k)").PadRight(18, " ") & " / URL: " & IIf(Newset.StringVar(BannerPrep1 + 20) <> "", Newset.StringVar(BannerPrep1 + 20), " NIL") & IIf(BannerPrep2 <> 0, vbCrLf & "- " & (lblBanLoc(BannerPrep2).Text & " (" & KB2 & "k)").PadRight(18, " ") & " / URL: " & IIf(Newset.StringVar(BannerPrep2 + 20) <> "", Newset.StringVar(BannerPrep2 + 20), " NIL"), "")
            If Len(Trim(Newset.StringVar(BannerPrep1 + 20))) < 12 And Len(Trim(Newset.StringVar(BannerPrep2 + 20))) < 12 Then
                RC = MsgBox("Selected banners #" & BannerPrep1 & " and #" & BannerPrep2 & " are ready for upload." & vbCrLf & vbCrLf & "Note: that both URL links are blank (click the link icons to edit)." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            ElseIf Len(Trim(Newset.StringVar(BannerPrep1 + 20))) < 12 Then
                RC = MsgBox("Selected banners #" & BannerPrep1 & " and #" & BannerPrep2 & " are ready for upload." & vbCrLf & vbCrLf & "Note: URL link is blank on banner #" & BannerPrep1 & " (click the link icon to edit)." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            ElseIf Len(Trim(Newset.StringVar(BannerPrep2 + 20))) < 12 Then
                RC = MsgBox("Selected banners #" & BannerPrep1 & " and #" & BannerPrep2 & " are ready for upload." & vbCrLf & vbCrLf & "Note: URL link is blank on banner #" & BannerPrep2 & " (click the link icon to edit)." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            Else
                RC = MsgBox("Selected banners #" & BannerPrep1 & " and #" & BannerPrep2 & " are ready for upload." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            End If
            If RC = 2 Then Exit Function Else Return True
        ElseIf BannerPrep1 <> 0 Then
            ' Builds the same one-line summary as in the two-banner case, for the first position
            ' only.
            TestFile = vbCrLf & vbCrLf & "- " & (lblBanLoc(BannerPrep1).Text & " (" & KB1 & "k)").PadRight(18, " ") & " / URL: " & IIf(Newset.StringVar(BannerPrep1 + 20) <> "", Newset.StringVar(BannerPrep1 + 20), " NIL")
            If Len(Trim(Newset.StringVar(BannerPrep1 + 20))) < 12 Then
                RC = MsgBox("Selected banner #" & BannerPrep1 & " ready for upload.  Ad position #2 will be blank." & vbCrLf & vbCrLf & "Note: that the banner URL link is missing (click the link icon to edit)." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            Else
                RC = MsgBox("Selected banner #" & BannerPrep1 & " ready for upload.  Ad position #2 will be blank." & TestFile & vbCrLf & vbCrLf & "Click OK to proceed with upload...", 1 + 0, GameName)
            End If
            If RC = 2 Then Exit Function Else Return True
        ElseIf Not FoundOne Then
            RC = MsgBox("No valid banner selected for upload.  Do you wish to clear any existing online banner(s)?", 4 + 0, GameName)
            If RC = 7 Then Exit Function Else Return True
        Else
            ' Reached when a banner was found but its conversion reset BannerPrep1; both exits
            ' return False.
            If AbortTrying Then Exit Function
            Exit Function
        End If
' Any runtime error in the scan ends here after the message, and the function returns False.
CatchIt:
        RC = MsgBox("An error occurred while preparing your banner(s) for upload, please try again.", 0 + 0, GameName)
    End Function

    ''' <summary>
    ''' Re-encodes the slot's image as JPEG in memory and stores its Base64 text in ImBanner1 (Ban12
    ''' = 1) or ImBanner2. Copying the image into a new Bitmap lets the file stream close right away
    ''' instead of staying open while the image is in use.
    ''' </summary>
    Private Sub AdBanner1UP(ByVal BannerIndex As Short, ByVal Ban12 As Short)
        Dim ms As System.IO.MemoryStream
        Dim Bmp As System.Drawing.Bitmap
        Dim FS As System.IO.FileStream
        Dim byteImage() As Byte
        Dim sBase64 As String
        On Error GoTo CatchIt
        Dim ImageData As Integer
        ' An empty or ERROR path clears both images, not only the one for this position.
        If Setting.Banner(BannerIndex) = "" Or InStr(Setting.Banner(BannerIndex), "ERROR") Then ImBanner1 = "" : ImBanner2 = "" : Exit Sub
        ms = New System.IO.MemoryStream
        FS = New System.IO.FileStream(Setting.Banner(BannerIndex), IO.FileMode.Open, IO.FileAccess.Read)
        Bmp = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(FS)) : FS.Close()
        Bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
        ' The buffer size comes from the stream length. The position is rewound to 0 before
        ' reading because Save leaves it at the end.
        ImageData = ms.Length
        ReDim byteImage(CInt(ImageData - 1))
        ms.Position = 0
        ms.Read(byteImage, 0, CInt(ms.Length))
        ms.Close()
        sBase64 = Convert.ToBase64String(byteImage)
        If Ban12 = 1 Then ImBanner1 = sBase64 Else ImBanner2 = sBase64
        Bmp.Dispose() : Exit Sub
' On failure, this position's image is emptied, its BannerPrep index is reset to 0, the slot is
' deselected and AbortTrying is raised.
CatchIt:
        If FS IsNot Nothing Then FS.Close()
        RC = MsgBox("Unable to load banner " & lblBanLoc(BannerIndex).Text & ".  Please try to reload the banner and try again.", 0 + 0, GameName)
        AbortTrying = True
        If Ban12 = 1 Then ImBanner1 = "" : BannerPrep1 = 0 Else ImBanner2 = "" : BannerPrep2 = 0
        Setting.BanRatio(BannerIndex) = True : Call SetArrowUp()
    End Sub
    ''' <summary>
    ''' Opens a notes file for reusable scrolling messages in Notepad, first creating it with a
    ''' header line if it is missing. Errors are reported and execution resumes at the next line.
    ''' </summary>
    Private Sub lblPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPad.Click
        Dim FILELOC As String
        On Error GoTo CatchIt
        FILELOC = GamePath & MediaPath & "ipscrolls.txt"
        If Not IO.File.Exists(FILELOC) Then
            Using sw As IO.StreamWriter = IO.File.CreateText(FILELOC)
                sw.WriteLine("Use this text-file to store any recurring scrolling messages for a quick copy/paste." & vbCrLf & StrDup(70, "_") & vbCrLf)
            End Using
        End If
        System.Diagnostics.Process.Start("notepad.exe", GamePath & MediaPath & "ipscrolls.txt")
        Exit Sub
CatchIt: ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name) : Resume Next
    End Sub
    ''' <summary>
    ''' Builds twenty control rows 18 pixels apart, starting at top 82, so row 20 lands at 82 + 19 ×
    ''' 18 = 424. Y1 (77) is a horizontal offset from which every column's Left is measured; for
    ''' example, the Load button sits at 377.
    ''' </summary>
    Private Sub LoadComp()
        Dim INDEX As Short, Y1 As Short = 77, Y2 As Short = 82
        ReDim Preserve OptEdit(20), lblBanLoc(20), cmdDelete(20), cmdLoad(20), ImaUp(20), ImaLink(20), lblBack(20), lblMark(20)
        For INDEX = 1 To 20
            ' Hidden radio buttons sharing one container hold the current slot: checking one
            ' unchecks the others, and IsOn reads which one is checked.
            OptEdit(INDEX) = New RadioButton
            With OptEdit(INDEX)
                .Top = 0 : .Left = 0 : .Tag = INDEX : .Visible = False
            End With
            Me.Controls.Add(OptEdit(INDEX))
            AddHandler OptEdit(INDEX).CheckedChanged, AddressOf Me.OptEditD_CheckedChanged
            lblMark(INDEX) = New Label
            With lblMark(INDEX)
                .Width = 20 : .Text = CStr(INDEX) & "-" : .Font = FontA7 : .BackColor = Color.Transparent : .ForeColor = Color.DarkBlue : .Height = 13
                .Top = Y2 : .Tag = INDEX : .Left = Y1 + 4 : .Visible = True
            End With
            Me.Controls.Add(lblMark(INDEX))
            lblBanLoc(INDEX) = New Label
            With lblBanLoc(INDEX)
                .Width = 225 : .AllowDrop = True : .Font = FontA7B : .Height = 13 : .AutoSize = False
                .Tag = INDEX : .Top = Y2 : .BackColor = Color.Tan : .Left = Y1 + 35 : .TextAlign = ContentAlignment.MiddleLeft : .Visible = True : Me.ForeColor = Color.FromArgb(64, 64, 64)
            End With
            Me.Controls.Add(lblBanLoc(INDEX))
            AddHandler lblBanLoc(INDEX).MouseDown, AddressOf Me.lblBanLocD_MouseDown
            AddHandler lblBanLoc(INDEX).DragEnter, AddressOf Me.lblBanLocD_DragEnter
            AddHandler lblBanLoc(INDEX).DragDrop, AddressOf Me.lblBanLocD_DragDrop
            AddHandler lblBanLoc(INDEX).TextChanged, AddressOf Me.lblBanLocD_TextChanged
            cmdDelete(INDEX) = New Button
            With cmdDelete(INDEX)
                .Width = 30 : .BackColor = Color.Silver : .Text = "Del" : .Font = FontA7 : .Tag = INDEX : .Height = 15
                .Top = Y2 : .Left = (Y1 + 265) : .Visible = True
            End With
            Me.Controls.Add(cmdDelete(INDEX))
            AddHandler cmdDelete(INDEX).Click, AddressOf Me.cmdDeleteD_Click
            cmdLoad(INDEX) = New Button
            With cmdLoad(INDEX)
                .Width = 35 : .Height = 15 : .BackColor = Color.Silver : .Font = FontA7 : .Text = "Load" : .Tag = INDEX : .Top = Y2 : .Left = (Y1 + 300) : .Visible = True
            End With
            Me.Controls.Add(cmdLoad(INDEX))
            AddHandler cmdLoad(INDEX).Click, AddressOf Me.cmdLoadD_Click
            lblBack(INDEX) = New Label
            With lblBack(INDEX)
                .Width = 20 : .Height = 14 : .Font = FontA7 : .BorderStyle = BorderStyle.Fixed3D : .Tag = INDEX : .Top = Y2 : .Left = (Y1 + 340) : .Visible = True
            End With
            Me.Controls.Add(lblBack(INDEX))
            AddHandler lblBack(INDEX).Click, AddressOf Me.lblBackD_Click
            ' The upload and link icons exist only when NewUp is set; otherwise those array
            ' entries stay Nothing.
            If NewUp Then
                ImaUp(INDEX) = New Label
                With ImaUp(INDEX)
                    .BackColor = Color.Transparent : .Width = 23 : .Height = 16 : .Text = "" : .Top = Y2 - 1 : .Left = (Y1 + 362) : .Tag = INDEX : .Image = lblImaGray.Image
                    .Visible = True : .Cursor = Cursors.Hand
                End With
                Me.Controls.Add(ImaUp(INDEX))
                AddHandler ImaUp(INDEX).Click, AddressOf Me.ImaUpD_Click

                ImaLink(INDEX) = New Label
                With ImaLink(INDEX)
                    .BackColor = Color.Transparent : .Width = 20 : .Height = 19 : .Text = "" : .Top = Y2 - 1 : .Left = (Y1 + 388) : .Tag = INDEX : .Image = lblLinkEmpty.Image
                    .Visible = True : .Cursor = Cursors.Hand
                End With
                Me.Controls.Add(ImaLink(INDEX))
                AddHandler ImaLink(INDEX).Click, AddressOf Me.ImaLinkD_Click

            End If
            Y2 = Y2 + 18
        Next
        ' Fills each row's name and fill swatch from the saved settings.
        For INDEX = 1 To 20
            Call SetBanLocText(INDEX) : lblBack(INDEX).BackColor = Color.FromArgb(Setting.BanFil(INDEX))
        Next INDEX
    End Sub
    ''' <summary>
    ''' Derives a slot's label text from its path, upper-cased: the part after the last "\ING_" if
    ''' there is one, otherwise the part after the last backslash, otherwise empty. For example,
    ''' "...\media\ING_promo.jpg" shows "PROMO.JPG", and a path with an ERROR prefix still shows its
    ''' file name. With LDrag set, slot INX's text is written to slot LDrag's label instead, as the
    ''' drag swap needs.
    ''' </summary>
    Private Sub SetBanLocText(ByVal INX As Short, Optional ByVal LDrag As Short = 0)
        If LDrag > 0 Then
            If InStr(Setting.Banner(INX), "\ING_") > 0 Then lblBanLoc(LDrag).Text = UCase(Mid(Trim(Setting.Banner(INX)), InStrRev(Trim(Setting.Banner(INX)), "\ING_") + 5)) : Exit Sub
            If InStr(Setting.Banner(INX), "\") > 0 Then lblBanLoc(LDrag).Text = UCase(Mid(Trim(Setting.Banner(INX)), InStrRev(Trim(Setting.Banner(INX)), "\") + 1)) : Exit Sub
            lblBanLoc(LDrag).Text = "" : Exit Sub
        End If
        If InStr(Setting.Banner(INX), "\ING_") > 0 Then lblBanLoc(INX).Text = UCase(Mid(Trim(Setting.Banner(INX)), InStrRev(Trim(Setting.Banner(INX)), "\ING_") + 5)) : Exit Sub
        If InStr(Setting.Banner(INX), "\") > 0 Then lblBanLoc(INX).Text = UCase(Mid(Trim(Setting.Banner(INX)), InStrRev(Trim(Setting.Banner(INX)), "\") + 1)) : Exit Sub
        lblBanLoc(INX).Text = ""
    End Sub
    ''' <summary>
    ''' Copies a chosen image into the media folder as a JPEG with an ING_ prefix, passed through
    ''' FitMyPic from picHold into imaBan, and makes it the slot's banner. For example, "promo.gif"
    ''' becomes "ING_promo.jpg", and a name that already starts with "ING_" keeps it. The image is
    ''' then cached in Pool.ImaPreLoad, which LoadMe and the timer display from, and the slot's URL
    ''' is cleared.
    ''' </summary>
    Private Sub LoadLogo(ByVal Index As Integer)
        Dim FS As System.IO.FileStream, TargetFile As String
        On Error GoTo CatchIt
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Image format (*.jpg;*.gif;*.bmp)|*.jpg;*.gif;*.bmp"
        OpenFileDialog1.InitialDirectory = GamePath & BannerPath
        ' Cancel leaves the slot untouched.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Mid(System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName), 1, 4) = "ING_" Then
            TargetFile = GamePath & MediaPath & System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName) & ".jpg"
        Else
            TargetFile = GamePath & MediaPath & "ING_" & System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName) & ".jpg"
        End If
        FS = New System.IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
        picHold.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(FS)) : FS.Close()
        Call FitMyPic(picHold, imaBan)
        FS = New System.IO.FileStream(TargetFile, IO.FileMode.Create)
        imaBan.Image.Save(FS, System.Drawing.Imaging.ImageFormat.Jpeg) : FS.Close()
        Setting.Banner(Index) = TargetFile
        Call SetBanLocText(Index)
        imaBan.BackgroundImage = imaBan.Image
        imaBan.Image = Nothing
        Pool.ImaPreLoad(Index).Image = imaBan.BackgroundImage
        ' If RemPass contains the slot number in parentheses, every parenthesis in RemPass is
        ' stripped.
        Call LoadMe(Index) : If InStr(Setting.RemPass, "(" & Trim(Str(Index)) & ")") Then Setting.RemPass = Setting.RemPass.Replace("(", "") : Setting.RemPass = Setting.RemPass.Replace(")", "")
        Newset.StringVar(Index + 20) = ""
        txtURL1.Text = "" : txtURL1.Visible = False
        Call SetArrowUp()
        Exit Sub
' Error numbers 32755 and 0 pass without changing the slot. Any other error gives the path an
' ERROR prefix, clears the cached image and the fill, and deselects the slot.
CatchIt:
        If FS IsNot Nothing Then FS.Close()
        If Err.Number <> 32755 And Err.Number <> 0 Then
            RC = MsgBox("Error loading your image.  Please ensure that format is of .BMP .GIF or .JPG, and that the image is available.", 0 + 0, GameName)
            Setting.Banner(Index) = "ERROR" & Trim(Setting.Banner(Index))
            Call SetBanLocText(Index)
            Pool.ImaPreLoad(Index).Image = Nothing
            Setting.BanFil(Index) = Color.Black.ToArgb : lblBack(Index).BackColor = Color.Black
            Picture1.BackColor = Color.Black : Setting.BanRatio(Index) = True : imaBan.Left = 0 : imaBan.Top = 0 : imaBan.Width = 234 : imaBan.Height = 60 : imaBan.BackgroundImage = Nothing

        End If
    End Sub
    ''' <summary>
    ''' Shows a slot in the 234 x 60 preview from the image cached in Pool.ImaPreLoad, with the
    ''' slot's fill color behind it. The box is reset to 234 x 60 before its offsets are computed,
    ''' so they come out as (234 - 234) / 2 = 0 and (60 - 60) / 2 = 0, and the size label reads 234W
    ''' x 60H. On error, the slot is marked ERROR, its cache and fill are cleared, and it is
    ''' deselected.
    ''' </summary>
    Private Sub LoadMe(ByVal Index As Integer, Optional ByVal GraphIt As Boolean = False)
        On Error GoTo ProblemHere
        lblError.Visible = False : SkipCode = True
        OptEdit(Index).Checked = True : SkipCode = False
        imaBan.Visible = False : imaBan.Left = 0 : imaBan.Top = 0 : imaBan.Width = 234 : imaBan.Height = 60 : imaBan.Refresh() : imaBan.SizeMode = PictureBoxSizeMode.CenterImage
        lblBack(Index).BackColor = Color.FromArgb(Setting.BanFil(Index))
        Picture1.BackColor = Color.FromArgb(Setting.BanFil(Index))
        imaBan.BackgroundImage = Pool.ImaPreLoad(Index).Image
        lblWidth.Text = "Image size: " & imaBan.Width & "W x " & imaBan.Height & "H"
        imaBan.Left = (234 - imaBan.Width) / 2
        imaBan.Top = (60 - imaBan.Height) / 2
        lblHeight.Text = "No Resize"
        imaBan.Visible = True : imaBan.Refresh()
        Exit Sub
ProblemHere:
        imaBan.Left = 0 : imaBan.Top = 0 : imaBan.Width = 234 : imaBan.Height = 60 : lblHeight.Text = "" : lblWidth.Text = ""
        Setting.Banner(Index) = "ERROR" & Trim(Setting.Banner(Index))
        Call SetBanLocText(Index)
        Pool.ImaPreLoad(Index).Image = Nothing : imaBan.BackgroundImage = Nothing : Setting.BanFil(Index) = Color.Black.ToArgb : lblBack(Index).BackColor = Color.Black
        Picture1.BackColor = Color.Black : Setting.BanRatio(Index) = True : lblError.Text = "Error loading banner " & CStr(Index) : lblError.Visible = True
    End Sub
    ''' <summary>
    ''' Clears the slot's display, cache, fill, selection and URL before the file is deleted, so the
    ''' slot ends up empty whether or not the deletion succeeds.
    ''' </summary>
    Private Sub DeletePic(ByVal GoPic As Integer)
        imaBan.Left = 0 : imaBan.Top = 0 : imaBan.Width = 234 : imaBan.Height = 60 : lblHeight.Text = "" : lblWidth.Text = "" : lblBanLoc(GoPic).Text = ""
        Pool.ImaPreLoad(GoPic).Image = Nothing : imaBan.BackgroundImage = Nothing : Setting.BanFil(GoPic) = Color.Black.ToArgb
        lblBack(GoPic).BackColor = Color.Black : Picture1.BackColor = Color.Black : Setting.BanRatio(GoPic) = True
        lblError.Text = "No banner at position " & CStr(GoPic) : lblError.Visible = True
        ' Same parenthesis stripping as in LoadLogo, keyed on this slot number.
        If InStr(Setting.RemPass, "(" & Trim(Str(GoPic)) & ")") Then Setting.RemPass = Setting.RemPass.Replace("(", "") : Setting.RemPass = Setting.RemPass.Replace(")", "")
        Newset.StringVar(GoPic + 20) = ""
        txtURL1.Text = "" : txtURL1.Visible = False
        ' Error trapping starts only here. If the file cannot be deleted, a message names it and
        ' the slot is still cleared and the icons refreshed.
        On Error GoTo CatchIt
        If IO.File.Exists(Setting.Banner(GoPic)) Then Kill(Setting.Banner(GoPic))
        Setting.Banner(GoPic) = ""
        Call ClearPic(GoPic)
        Call SetArrowUp()
' With no error, Err.Number is 0 and execution simply passes through this label.
CatchIt:
        If Err.Number <> 0 Then
            ' The message names the path before the next line blanks it.
            RC = MsgBox("Unable to delete the file " & Setting.Banner(GoPic) & ".", 0 + 0, GameName)
            Setting.Banner(GoPic) = ""
            Call ClearPic(GoPic)
            Call SetArrowUp()
        End If
    End Sub
    ''' <summary>
    ''' Resets only the preview and the slot's swatch to black; Setting.BanFil keeps its stored
    ''' value.
    ''' </summary>
    Private Sub ClearPic(ByVal x As Integer)
        imaBan.Left = 0 : imaBan.Top = 0 : imaBan.Width = 234 : imaBan.Height = 60 : imaBan.BackgroundImage = Nothing
        lblBack(x).BackColor = Color.Black : Picture1.BackColor = Color.Black
        lblHeight.Text = "" : lblWidth.Text = ""
    End Sub
    ''' <summary>
    ''' Selects the slot and shows it, or shows a status message instead when its path is empty or
    ''' marked ERROR.
    ''' </summary>
    Private Sub Loader(ByVal Index As Integer)
        SkipCode = True
        OptEdit(Index).Checked = True
        SkipCode = False
        If Trim(Setting.Banner(Index)) = "" Then
            Call ClearPic(Index)
            lblError.Text = "No banner at position " & CStr(Index)
            lblError.Visible = True
            Exit Sub
        ElseIf InStr(Setting.Banner(Index), "ERROR") Then
            Call ClearPic(Index)
            lblError.Text = "Error loading  " & CStr(Index)
            lblError.Visible = True
            Exit Sub
        End If
        Call LoadMe(Index)
    End Sub
    ''' <summary>
    ''' Leaves Counter as it is; cmdRun_Click sets it again on the next start.
    ''' </summary>
    Private Sub StopTimer()
        Timer1.Enabled = False
        cmdRun.Text = "Test"
    End Sub
    Private Sub Command1_Click()
        ' Stops the rotation before disposing the form.
        Call StopTimer()
        MyBase.Dispose()
    End Sub

    Private Sub imHelp_Click(ByVal Index As Integer)
        RC = MsgBox("Banner editor options..." & vbCrLf & vbCrLf & "-Try to select images within 234 x 60 (half banner) to avoid distortion." & vbCrLf & "-Drag and drop an Image path to switch position." & vbCrLf & "-Check the ratio option to preserve ratio of oversized images ." & vbCrLf & "-Select fill-color for images smaller than 234 x 60 (default black)." & vbCrLf & "-Delay between banners can be set from 2 to 30 seconds." & vbCrLf & "-A half second blank is inserted between banners when selected." & vbCrLf & "-All changes to advertising setup are saved automatically.", 0 + 0, GameName)
    End Sub
    ''' <summary>
    ''' Returns the checked slot, or 0 when no radio button is checked.
    ''' </summary>
    Private Function IsOn() As Integer
        Dim INDEX As Integer
        For INDEX = 1 To 20
            If OptEdit(INDEX).Checked Then IsOn = INDEX : Exit Function
        Next INDEX
    End Function
    ''' <summary>
    ''' Only a Label as drag data is accepted, which is what lblBanLocD_MouseDown passes.
    ''' </summary>
    Private Sub lblBanLocD_DragEnter(ByVal Sender As Object, ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(Label)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Swaps the drag source (LineDrag) with the drop target. The target's path, selection, URL,
    ''' fill and cached image are first copied into the source slot, then the snapshot taken at
    ''' MouseDown is written into the target. Dropping onto the source slot itself writes the
    ''' snapshot back, leaving the slot unchanged. The target is then shown in the preview.
    ''' </summary>
    Private Sub lblBanLocD_DragDrop(ByVal Sender As Object, ByVal e As DragEventArgs)
        Dim PicIs As String, Pick As Short
        On Error GoTo CatchIt
        PicIs = CStr(CType(Sender, Label).Tag)
        Pick = Val(PicIs)
        Setting.Banner(LineDrag) = Setting.Banner(Pick)
        Setting.BanRatio(LineDrag) = Setting.BanRatio(Pick)
        Newset.StringVar(LineDrag + 20) = Newset.StringVar(Pick + 20)
        ImaUp(LineDrag).Image = IIf(Setting.BanRatio(LineDrag) = False, lblImaSel.Image, lblImaGray.Image)
        Setting.BanFil(LineDrag) = Setting.BanFil(Pick)
        Pool.ImaPreLoad(LineDrag).Image = Pool.ImaPreLoad(Pick).Image
        Call SetBanLocText(Pick, LineDrag)
        lblBack(LineDrag).BackColor = Color.FromArgb(Setting.BanFil(Pick))
        Setting.Banner(Pick) = Dragging.Banner
        Setting.BanRatio(Pick) = Dragging.BanRatio
        Newset.StringVar(Pick + 20) = Dragging.URL1
        Setting.BanFil(Pick) = Dragging.BanFil.ToArgb
        Pool.ImaPreLoad(Pick).Image = imaSwap.Image
        Call SetBanLocText(Pick)
        lblBack(Pick).BackColor = Color.FromArgb(Setting.BanFil(Pick))
        Call SetArrowUp() : Call Loader(Pick) : Exit Sub
CatchIt:
        ' Reports the error and continues with the next statement, so the remaining steps of the
        ' swap still run.
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name) : Resume Next
    End Sub

    ''' <summary>
    ''' Saves the editor's text into the StringVar index held in its Tag and hides the editor;
    ''' nothing is saved while it is hidden.
    ''' </summary>
    Private Sub CloseText1(Optional ByVal DoArrow As Boolean = False)
        If txtURL1.Visible Then Newset.StringVar(CInt(txtURL1.Tag)) = Trim(txtURL1.Text) : txtURL1.Visible = False
        If DoArrow Then Call SetArrowUp()
    End Sub

    ''' <summary>
    ''' Commits any open URL edit and stores each message, or 150 spaces when a box is blank, before
    ''' the settings are saved.
    ''' </summary>
    Private Sub NewBanner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call CloseText1()
        If Trim(txtMyMess.Text) = "" Then
            txtMyMess.Text = ""
            Setting.Mess1 = Space(150)
        Else
            Setting.Mess1 = Trim(txtMyMess.Text)
        End If
        If Trim(txtMyMess1.Text) = "" Then
            txtMyMess1.Text = ""
            Setting.Mess2 = Space(150)
        Else
            Setting.Mess2 = Trim(txtMyMess1.Text)
        End If
        SaveSettings(False)
        SaveNewSet()
        DisposeLater(Me)
    End Sub

    Private Sub NewBanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Centers the form horizontally and places it a third of the way down, never above the top
        ' of the screen.
        Me.Left = (PrimeWidth - Me.Width) / 2 : Me.Top = (PrimeHeight - Me.Height) / 3 : If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / Advertising"
        ' Keeps RemPass only when it is an upload summary starting with "Last".
        If Mid(Setting.RemPass, 1, 4) <> "Last" Then Setting.RemPass = ""
        Counter = 0
        ' SkipCode is True during setup, which makes the message TextChanged handlers exit while
        ' the boxes are filled.
        SkipCode = True
        panUpload.Visible = NewUp
        Call LoadComp()
        For i = 1 To 20
            Call SetBanLocText(i) : lblBack(i).BackColor = Color.FromArgb(Setting.BanFil(i))
        Next i
        If NewUp Then Call SetArrowUp()
        chkBlank.Checked = IIf(Setting.BanBlank, 1, 0)
        SkipCode = False
        Label1.Text = CStr(Setting.BanDelay)
        HScroll1.Value = Setting.BanDelay
        ' The delay is in seconds: a stored delay of 5 gives a 5000 ms interval.
        Timer1.Interval = HScroll1.Value * 1000
        SkipCode = True
        txtMyMess.Text = Trim(Setting.Mess1)
        txtMyMess1.Text = Trim(Setting.Mess2)
        ' Counts trimmed characters against the 150-character limit.
        lblChar.Text = "(" & Len(Trim(txtMyMess.Text)) & "/150 chars)"
        lblChar1.Text = "(" & Len(Trim(txtMyMess1.Text)) & "/150 chars)"
        If Len(txtMyMess.Text) > 0 Then cmdClear.Enabled = True
        SkipCode = False
        PicGuard.Focus()
    End Sub
    ''' <summary>
    ''' Redraws every slot's upload and link icons from the settings. An empty or ERROR slot is
    ''' deselected and its icons hidden. The link icon shows as set when the URL is more than a bare
    ''' prefix. Both selected and unselected slots have a plain icon and an arrow variant, and the
    ''' arrow is used when the slot's label text appears in RemPass. Any selected slot makes the
    ''' refresh commit and hide an open URL editor.
    ''' </summary>
    Private Sub SetArrowUp()
        For i As Short = 1 To 20
            If Trim(Setting.Banner(i)) = "" Or InStr(Setting.Banner(i), "ERROR") Then Setting.BanRatio(i) = True : ImaLink(i).Visible = False : ImaUp(i).Visible = False : ImaUp(i).Image = lblImaGray.Image : Continue For
            If Trim(Newset.StringVar(i + 20)) <> "" And Trim(Newset.StringVar(i + 20)) <> "https://" And Trim(Newset.StringVar(i + 20)) <> "http://" Then ImaLink(i).Image = lblLinkBusy.Image Else ImaLink(i).Image = lblLinkEmpty.Image
            If Setting.BanRatio(i) = False Then
                Call CloseText1()
                If InStr(Setting.RemPass, lblBanLoc(i).Text) Then ImaUp(i).Image = lblImaSelAr.Image Else ImaUp(i).Image = lblImaSel.Image
            Else
                If InStr(Setting.RemPass, lblBanLoc(i).Text) Then ImaUp(i).Image = lblImaGrayAr.Image Else ImaUp(i).Image = lblImaGray.Image
            End If
            ImaUp(i).Visible = True : ImaLink(i).Visible = True

        Next i
        ' The last-upload label is enabled only while RemPass holds text.
        If Trim(Setting.RemPass) = "" Then lblLastUp.Enabled = False Else lblLastUp.Enabled = True
    End Sub

    ''' <summary>
    ''' Advances the preview rotation by one slot per tick, stepping over slots marked ERROR and
    ''' wrapping from 20 back to 1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Wrapped As Boolean = False
        Counter = (Counter + 1)
Jump3:
        If Counter > 20 Then Counter = 1
        If InStr(Setting.Banner(Counter), "ERROR") Then
            Counter = (Counter + 1)
            GoTo Jump3
        End If
        ' An empty slot sends the rotation back to slot 1, and from there past any empty slots to
        ' the first usable one, so only the banners before the next gap rotate. Slots after a gap
        ' are never shown here. Slots marked ERROR are stepped over instead.
        If Trim(Setting.Banner(Counter)) = "" Then
            If Wrapped Then Counter = Counter + 1 Else Counter = 1 : Wrapped = True
            GoTo Jump3
        End If
        ' With BanBlank set, ticks alternate. A tick at the normal interval blanks the preview for
        ' 500 ms and steps Counter back, so the next tick lands on the same slot and shows it. For
        ' example, with a 5-second delay slot 1 shows for 5 s, the preview goes black for 0.5 s,
        ' then slot 2 shows.
        If Setting.BanBlank = True Then
            If Timer1.Interval <> 500 Then
                Timer1.Interval = 500 : Counter = Counter - 1
                Picture1.BackColor = Color.Black : imaBan.Visible = False
            Else
                Call LoadMe(Counter, True) : Timer1.Interval = Setting.BanDelay * 1000
            End If
        Else
            Call LoadMe(Counter, True) : Timer1.Interval = Setting.BanDelay * 1000
        End If
    End Sub
    ''' <summary>
    ''' Restores the previously highlighted label to tan, highlights the sender's label and moves
    ''' the arrow 16 pixels to its left and 1 pixel above it. This runs on every CheckedChanged
    ''' event, whether the button became checked or unchecked.
    ''' </summary>
    Private Sub OptEditD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Short = Val(CStr(CType(sender, RadioButton).Tag))
        If CurIndex Then lblBanLoc(CurIndex).BackColor = Color.Tan
        lblBanLoc(Index).BackColor = Color.NavajoWhite
        lblArrRight.Left = lblBanLoc(Index).Left - 16 : lblArrRight.Top = lblBanLoc(Index).Top - 1
        lblArrRight.Visible = True : CurIndex = Index
    End Sub
    Private Sub cmdDeleteD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Short = Val(CStr(CType(sender, Button).Tag))
        ' Checking the slot's radio button highlights it, and IsOn then returns it for DeletePic.
        StopTimer() : OptEdit(Index).Checked = True
        If Trim(lblBanLoc(Index).Text) = "" Then Exit Sub
        ' The prompt appears only when the slot has a name; MsgBox style 4 is Yes/No, and 6 is
        ' Yes.
        RC = MsgBox("Delete " & lblBanLoc(Index).Text & " banner?", 4 + 0, GameName)
        If RC <> 6 Then Exit Sub
        Call DeletePic(IsOn())
    End Sub

    Private Sub cmdLoadD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Short = Val(CStr(CType(sender, Button).Tag))
        StopTimer() : OptEdit(Index).Checked = True
        Call LoadLogo(Index)
    End Sub

    ''' <summary>
    ''' Takes a snapshot of the pressed slot and its cached image before the drag starts, because
    ''' the drop handler overwrites this slot before writing its old values into the target.
    ''' DoDragDrop returns only when the drag ends.
    ''' </summary>
    Private Sub lblBanLocD_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Index As Short = Val(CStr(CType(sender, Label).Tag))
        StopTimer()
        Dragging.Banner = Setting.Banner(Index)
        Dragging.BanRatio = Setting.BanRatio(Index)
        Dragging.URL1 = Newset.StringVar(Index + 20)
        Dragging.BanFil = Color.FromArgb(Setting.BanFil(Index))
        imaSwap.Image = Pool.ImaPreLoad(Index).Image
        LineDrag = Index
        lblBanLoc(Index).DoDragDrop(lblBanLoc(Index), DragDropEffects.Copy)
    End Sub
    Private Sub chkBlank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBlank.CheckedChanged
        Setting.BanBlank = IIf(chkBlank.Checked = True, True, False)
    End Sub
    ''' <summary>
    ''' Toggles the preview rotation. Starting requires at least two usable banners (non-empty and
    ''' not marked ERROR); the first one is shown at once, and the interval is taken from Label1,
    ''' which holds the delay in seconds.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Dim x As Integer
        Dim NotOk As Integer = 0
        Call CloseText1(True)
        If Timer1.Enabled = True Then
            Timer1.Enabled = False : Counter = 0 : cmdRun.Text = "Test"
        Else
            For x = 1 To 20
                If Trim(Setting.Banner(x)) <> "" And InStr(Setting.Banner(x), "ERROR") = 0 Then NotOk = NotOk + 1
            Next x
            If NotOk = 0 Then
                RC = MsgBox("No banner available", 0 + 0, GameName) : Exit Sub
            ElseIf NotOk = 1 Then
                RC = MsgBox("Only one banner available", 0 + 0, GameName) : Exit Sub
            End If
            For x = 1 To 20
                If Trim(Setting.Banner(x)) <> "" And InStr(Setting.Banner(x), "ERROR") = 0 Then
                    ' Counter starts at the first usable slot, so the first tick moves on to the
                    ' next one.
                    Counter = x
                    Call LoadMe(Counter, True)
                    Exit For
                End If
            Next x
            Timer1.Interval = Val(Label1.Text) * 1000
            cmdRun.Text = "Stop"
            Timer1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps the label, the running timer's interval and the stored delay in step with the scroll
    ''' bar.
    ''' </summary>
    Private Sub HScroll1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
        Label1.Text = CStr(HScroll1.Value)
        Timer1.Interval = HScroll1.Value * 1000
        Setting.BanDelay = CShort(HScroll1.Value)
        If PicGuard.Visible Then PicGuard.Focus()
    End Sub
    ''' <summary>
    ''' Shows the slot, then lets the user pick its fill color, which is stored as an ARGB value.
    ''' Errors end the handler silently.
    ''' </summary>
    Private Sub lblBackD_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Short = Val(CStr(CType(sender, Control).Tag))
        StopTimer() : OptEdit(Index).Checked = True
        On Error GoTo CatchIt
        Call Loader(Index)
        If ColorDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Picture1.BackColor = ColorDialog1.Color
            Setting.BanFil(Index) = Picture1.BackColor.ToArgb
            lblBack(Index).BackColor = Picture1.BackColor
        End If
CatchIt:
    End Sub
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Call StopTimer()
        Me.Close()
    End Sub

    Private Sub lbldum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbldum1.Click

    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Clearing raises TextChanged, which resets the count label and disables this button.
        txtMyMess.Text = ""
    End Sub

    ''' <summary>
    ''' The scrolling messages are single-line, so Enter is refused and the typed character
    ''' replaced.
    ''' </summary>
    Private Sub txtMyMess_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMyMess.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            RC = MsgBox("The carriage return is not allowed in these 2 linear scrolling message.", 0 + 0, GameName)
            eventArgs.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' The count uses the trimmed length, while Clear is enabled by the untrimmed length: "  hi  "
    ''' shows (2/150 chars) and keeps Clear enabled.
    ''' </summary>
    Private Sub txtMyMess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyMess.TextChanged
        If SkipCode Then Exit Sub
        If Len(txtMyMess.Text) > 0 Then
            cmdClear.Enabled = True : lblChar.Text = "(" & Len(Trim(txtMyMess.Text)) & "/150 chars)"
        Else
            lblChar.Text = "(0/150 chars)" : cmdClear.Enabled = False
        End If
    End Sub
    Private Sub txtMyMess1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMyMess1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            RC = MsgBox("The carriage return is not allowed in these 2 linear scrolling message.", 0 + 0, GameName)
            eventArgs.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the first message, applied to the second box and its own Clear button.
    ''' </summary>
    Private Sub txtMyMess1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMyMess1.TextChanged
        If SkipCode Then Exit Sub
        If Len(txtMyMess1.Text) > 0 Then
            cmdClear1.Enabled = True : lblChar1.Text = "(" & Len(Trim(txtMyMess1.Text)) & "/150 chars)"
        Else
            lblChar1.Text = "(0/150 chars)" : cmdClear1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A name over 50 characters becomes "..." plus its last 45 characters, 48 in all. Setting that
    ''' text raises this handler again, but it stops at the length check.
    ''' </summary>
    Private Sub lblBanLocD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lbl As Label = CType(sender, Label)
        If Len(lbl.Text) > 50 Then
            SkipCode = True
            lbl.Text = "..." & Mid(lbl.Text, Len(lbl.Text) - 44, 45)
            SkipCode = False
        End If
    End Sub
    Private Sub PictureBox9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox9.Click
        Topics = "banner.html" : Pool.HelpMe(False, "", False)
    End Sub

    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        txtMyMess1.Text = ""
    End Sub

    Private Sub labSponsor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labSponsor.Click
        ' Commits any open URL edit and refreshes the icons before the sponsor dialog opens.
        Call CloseText1(True)
        frmSponsor.ShowDialog()
    End Sub

    Private Sub LabVid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabVid.Click
        ' Commits any open URL edit before the video opens.
        Call CloseText1(True)
        GoToVideo("16")
    End Sub
End Class
