' Handles the settings form's background choice, custom background image, Apply button and color
' scheme buttons. A cmbback selection puts a Pool image, solid black, no image (with PaintIt set)
' or the custom file backtemp.jpeg into picBack. OpenImage creates that file by scaling a chosen
' picture to the play area and saving it as JPEG, then reloads it through SafeImageFromFile.
' SafeImageFromFile reports success through the shared CustImageOK flag, so callers read the flag
' right after each call. Every change enables cmdApply, and its MouseUp calls SaveSetup and
' disables the button again.
Imports System.IO

Partial Friend Class frmSettings
	Inherits System.Windows.Forms.Form
	
	Private Sub cmbback_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbback.SelectedIndexChanged
        On Error GoTo ErrHandler

        ' RErr records which step is running so the handler can tell a failed delete of the bad
        ' custom file (10) from any other error; it becomes 11 once Kill succeeds.
        Dim RErr As Short = 1
        ' Reset first so that only entries 8 to 11 leave PaintIt True.
        PaintIt = False

        ' The custom-image label and help picture stay hidden unless entry 19 is chosen below.
        labIM.Visible = False
        picHelp44.Visible = False

        ' When the list holds 21 entries, Count - 2 is 19, the same entry the custom case below
        ' loads.
        If cmbback.SelectedIndex = cmbback.Items.Count - 2 Then
            'image stretching takes too long when stretching a custom jpeg on the fly, 
            'and sometimes n0 image is displayed until we resize the form. 
            'this is a workaround to always stretch the background image when selected custom (second to last element).
            picBack.BackgroundImageLayout = ImageLayout.Stretch
        Else
            picBack.BackgroundImageLayout = ImageLayout.Tile
        End If
        ' From index 12 on, the Pool picture number is the index minus 5 (12 gives picBack7, 18
        ' gives picBack13), skipping the five non-image entries 7 to 11; 20 takes picBack15, and
        ' picBack14 is filled by OpenImage instead.
        Select Case cmbback.SelectedIndex
            Case 0
                picBack.BackgroundImage = Pool.picBack0.Image
            Case 1
                picBack.BackgroundImage = Pool.picBack1.Image
            Case 2
                picBack.BackgroundImage = Pool.picBack2.Image
            Case 3
                picBack.BackgroundImage = Pool.picBack3.Image
            Case 4
                picBack.BackgroundImage = Pool.picBack4.Image
            Case 5
                picBack.BackgroundImage = Pool.picBack5.Image
            Case 6
                picBack.BackgroundImage = Pool.picBack6.Image
            Case 7
                PaintIt = False
                picBack.BackgroundImage = Nothing
                picBack.BackColor = Color.Black
            ' These entries clear the image and set PaintIt, but unlike entry 7 they do not set a
            ' BackColor here.
            Case 8, 9, 10, 11
                PaintIt = True
                picBack.BackgroundImage = Nothing
            Case 12
                picBack.BackgroundImage = Pool.picBack7.Image
            Case 13
                picBack.BackgroundImage = Pool.picBack8.Image
            Case 14
                picBack.BackgroundImage = Pool.picBack9.Image
            Case 15
                picBack.BackgroundImage = Pool.picBack10.Image
            Case 16
                picBack.BackgroundImage = Pool.picBack11.Image
            Case 17
                picBack.BackgroundImage = Pool.picBack12.Image
            Case 18
                picBack.BackgroundImage = Pool.picBack13.Image
            Case 19
                ' CustImageOK is set by SafeImageFromFile and must be read right after it; on
                ' failure the unreadable file is deleted with RErr at 10, so a failed Kill reaches
                ' the handler branch that falls back to black.
                If File.Exists(GamePath & MediaPath & "backtemp.jpeg") Then
                    picBack.BackgroundImage = Me.SafeImageFromFile(GamePath & MediaPath & "backtemp.jpeg")
                    If Not CustImageOK Then
                        RC = MsgBox("An error occur while loading your custom image.  Please select a new custom image.", MsgBoxStyle.OkOnly, GameName)
                        RErr = 10
                        Kill(GamePath & MediaPath & "backtemp.jpeg")
                        RErr = 11
                        picBack.BackgroundImage = Nothing
                    End If
                Else
                    picBack.BackgroundImage = Nothing
                End If
                labIM.Visible = True
                picHelp44.Visible = True
            Case 20
                picBack.BackgroundImage = Pool.picBack15.Image
        End Select

        picGuard.Focus()

        ' when using the form designer in VS, the tabs order have the textbox with a tab index on form load = 0 at the top. so I set the order to be on the textbox,
        ' and you can even see the cursor flashing on the textbox. But when form is shown, the focus grabbed by the last enabled tab index, which is (or happen to be now) the picguard control...
        ' I can not go to the setting page before selecting a different image in the combobox (textbox is disabled until combobox save change to config file), so there is no way the focus is the combobox when leaving the setting page... so this solution should work.
        picBack.Refresh()
        ' Any selection counts as an unsaved change; the button is disabled again after SaveSetup
        ' runs on MouseUp.
        cmdApply.Enabled = True

        ' The hint runs only when the user picks the custom entry, not while LoadingSet is True,
        ' and only while learn flag 14 is still False; DoEvents lets the new background paint
        ' first.
        If cmbback.SelectedIndex = cmbback.Items.Count - 2 And LoadingSet = False Then
            Application.DoEvents()
            If Setting.LearnFlag(14) = False Then DidYou.PrepMe(14, True, False, False)
        End If
        Exit Sub
ErrHandler:
        ' Falling back sets both the stored setting and the list to 7, the black entry; setting
        ' SelectedIndex raises this handler again for index 7.
        If RErr = 10 Then
            RC = MsgBox("Unable to delete the corrupted image at " & GamePath & MediaPath & "backtemp.jpeg. Please try deleting manually.  Returning to default Black background", MsgBoxStyle.OkOnly, GameName)
            picBack.BackgroundImage = Nothing
            Setting.BackCol = 7
            cmbback.SelectedIndex = 7
        Else
            ' Any other error is passed to ErrorNotice with the current method's name.
            ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End If
        Exit Sub
	End Sub

    ''' <summary>
    ''' The decoded bitmap is copied onto a new bitmap of the same size and pixel format, and the
    ''' stream is then closed, so the file can later be deleted or overwritten. On any error it
    ''' returns Nothing with CustImageOK False, so callers check the flag.
    ''' </summary>
    Private Function SafeImageFromFile(ByVal FilePath As String) As Image
        'Keeps an image from being locked the to the file
        On Error GoTo ErrHandler
        Dim safeImage As Bitmap = Nothing
        Dim fs As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
        Using ms As New Bitmap(fs)
            safeImage = New Bitmap(ms.Width, ms.Height, ms.PixelFormat)
            Using graphicsImage As Graphics = Graphics.FromImage(safeImage)
                graphicsImage.DrawImage(ms, Point.Empty)
                graphicsImage.Flush()
            End Using
        End Using
        fs.Close()
        ' The flag is set only after the copy is drawn and the stream is closed.
        CustImageOK = True
        Return safeImage
ErrHandler:
        CustImageOK = False
        ' fs is Nothing if the FileStream constructor itself failed, so it is closed only when it
        ' was opened.
        If fs IsNot Nothing Then fs.Close()
        Return Nothing
    End Function

    ''' <summary>
    ''' The picked image is scaled into a bitmap sized to the play area and saved as backtemp.jpeg,
    ''' then loaded into both the preview and Pool.picBack14. Afterwards it offers to copy the
    ''' source into the background folder.
    ''' </summary>
    Private Sub OpenImage()
        On Error GoTo ErrHandler
        ' RErr 8 marks the delete of the old file and 12 the copy; the handler gives each its own
        ' message and treats any other value as a load failure.
        Dim RErr As Short = 1
        Dim NewImage As Bitmap = Nothing
        Dim BackImage As Bitmap = Nothing
        With OpenFileDialog1
            .InitialDirectory = GamePath & BackgdPath
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "Background Image *.bmp *.gif *.jpg *.jpeg *.png|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
            .FileName = vbNullString
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only the file name is checked, not its folder; picking a file with the reserved
                ' output name stops at once.
                If Not OpenFileDialog1.SafeFileName = "backtemp.jpeg" Then
                Else
                    RC = MsgBox("File ""backtemp.jpeg"" is used and reserved for Seldato, please select the original image.", MsgBoxStyle.OkOnly, GameName)
                    Exit Sub
                End If

                ' Bitmap.FromFile keeps the source file locked until NewImage is disposed below.
                NewImage = Bitmap.FromFile(.FileName)
                ' The width is the screen width minus the table panel, e.g. an Lwidth of 1024 and
                ' a 224 pixel panel give an 800 pixel wide bitmap; the image is drawn one pixel
                ' larger than this in each direction.
                BackImage = New Bitmap(Lwidth - Pool.panTable.Width, Pool.PanScreen.Height)
                Using g As Graphics = Graphics.FromImage(BackImage)
                    g.DrawImage(NewImage, 0, 0, BackImage.Width + 1, BackImage.Height + 1)
                End Using
                ' The old file is deleted before writing; RErr 8 sends a failed delete to the
                ' handler, which resets to black.
                If File.Exists(GamePath & MediaPath & "backtemp.jpeg") Then
                    RErr = 8
                    Kill(GamePath & MediaPath & "backtemp.jpeg")
                    RErr = 9
                Else
                End If
                Dim Fs As New FileStream(GamePath & MediaPath & "backtemp.jpeg", FileMode.Create)
                ' The stream is closed before SafeImageFromFile reopens the same file.
                BackImage.Save(Fs, System.Drawing.Imaging.ImageFormat.Jpeg) : Fs.Close()
                BackImage.Dispose()
                NewImage.Dispose()
                ' Two separate loads give the preview and Pool.picBack14 their own Bitmap objects.
                picBack.BackgroundImage = Me.SafeImageFromFile(GamePath & MediaPath & "backtemp.jpeg")
                If CustImageOK Then
                    Pool.picBack14.Image = Me.SafeImageFromFile(GamePath & MediaPath & "backtemp.jpeg")
                    ' Pool.Enjoy receives 19, the same number as the custom entry in cmbback.
                    CurrentBackGround = -1
                    Pool.Enjoy(19)
                Else
                    RC = MsgBox("An error occur while loading your image.  Please ensure your image is a valid format and not corrupted.  Returning to default Black Background...", MsgBoxStyle.OkOnly, GameName)
                    picBack.BackgroundImage = Nothing
                    Setting.BackCol = 7
                    cmbback.SelectedIndex = 7
                    Exit Sub
                End If
                picBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
                Application.DoEvents()
                ' A trailing backslash is added to the chosen file's folder and the names are
                ' compared without case, so BackgdPath must end in a backslash for the match to
                ' succeed.
                If Not String.Equals(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\", GamePath & BackgdPath, StringComparison.OrdinalIgnoreCase) Then
                    RC = MsgBox("Would you like to make a copy of this image to Seldato's Background directory for future usage?", MsgBoxStyle.YesNo, GameName)
                    If RC = vbYes Then
                        If File.Exists(GamePath & BackgdPath & OpenFileDialog1.SafeFileName) Then
                            RC = MsgBox("A file named " & OpenFileDialog1.SafeFileName & " already exist in " & GamePath & BackgdPath & "." & vbNewLine & vbNewLine & "Copy operation aborted.", MsgBoxStyle.OkOnly, GameName)
                        Else
                            ' A failed copy goes to the handler with RErr 12, which only shows a
                            ' message because the custom background is already applied.
                            RErr = 12
                            FileCopy(OpenFileDialog1.FileName, GamePath & BackgdPath & OpenFileDialog1.SafeFileName)
                            RErr = 13

                        End If
                    End If
                End If
            End If
        End With
        Exit Sub
' These labels are reached only through Resume from the handler; the normal path leaves at the
' Exit Sub above.
ResetBackground:
        picBack.BackgroundImage = Nothing
        Setting.BackCol = 7
        cmbback.SelectedIndex = 7
ExitOpen:
        Exit Sub
ErrHandler:
        ' Disposing both bitmaps releases the lock that FromFile holds on the source file.
        If BackImage IsNot Nothing Then BackImage.Dispose()
        If NewImage IsNot Nothing Then NewImage.Dispose()
        If RErr = 8 Then
            RC = MsgBox("Unable to overwrite/deleted the current ""backtemp.jpeg"" image in " & GamePath & MediaPath & ".  The file may be in use by another application. Please check it out and retry, or try deleting the file manually.  Returning to default Black background.", MsgBoxStyle.OkOnly, GameName)
            Resume ResetBackground
        End If
        If RErr = 12 Then
            RC = MsgBox("An error occured while attempting to make a copy of the selected image to the background folder.", MsgBoxStyle.OkOnly, GameName)
            Resume ExitOpen
        End If
        ' Any other failure, including a failed JPEG save, shows a message and falls back to the
        ' black background.
        RC = MsgBox("An error occur while loading your image.  Please ensure your image is a valid format, not corrupted, and not open in another application. Returning to default Black background.", MsgBoxStyle.OkOnly, GameName)
        Resume ResetBackground
    End Sub

    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        ' cmdClear is a control array; GetIndex gives the pressed button's index, and that index
        ' picks the matching message text box.
        Dim Index As Short = cmdClear.GetIndex(eventSender)
        Me.txtMyMess(Index).Text = ""
    End Sub

    Private Sub cmdApply_MouseDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdApply.MouseDown
        ' The button moves down one pixel while pressed and back on release; DoEvents repaints it
        ' at once.
        cmdApply.Top = cmdApply.Top + 1
        Application.DoEvents()
    End Sub

    Private Sub cmdApply_MouseUp(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdApply.MouseUp
        cmdApply.Top = cmdApply.Top - 1
        Application.DoEvents()
        ' Saving happens on MouseUp, not Click, and the button stays disabled until another change
        ' enables it.
        SaveSetup()
        cmdApply.Enabled = False
    End Sub

    Private Sub RadioButtClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton0.Click, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click, RadioButton7.Click, RadioButton8.Click, RadioButton9.Click, RadioButton10.Click, RadioButton11.Click, RadioButton12.Click, RadioButton13.Click
        Dim Option1 As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        ' SkipCode is set around the reselect of RadioButton5 below, so any nested pass through
        ' this handler exits at once.
        If SkipCode = True Then Exit Sub
        PlayedWithColor = True
        ' Leaving scheme 5 with label colors that differ from the saved ARGB values asks first:
        ' Cancel checks RadioButton5 again and keeps the edits, Yes stores all seven colors and
        ' saves, No drops them.
        If Not Option1.Name = "RadioButton5" And CurColOn = 5 Then
            If Not (Setting.ByePlayer = lblColor(0).BackColor.ToArgb) Or Not (Setting.MatchToCome = lblColor(1).BackColor.ToArgb) Or Not (Setting.MatchInProgress = lblColor(2).BackColor.ToArgb) Or Not (Setting.Waiting = lblColor(3).BackColor.ToArgb) Or Not (Setting.Finished = lblColor(4).BackColor.ToArgb) Or Not (Setting.NoDraw = lblColor(5).BackColor.ToArgb) Or Not (Setting.ByeGuy = lblColor(6).BackColor.ToArgb) Then
                RC = MsgBox("Save new custom color settings?", MsgBoxStyle.YesNoCancel, GameName)
                If RC = vbCancel Then
                    SkipCode = True
                    RadioButton5.Checked = True
                    SkipCode = False
                    Exit Sub
                ElseIf RC = vbYes Then
                    Setting.ByePlayer = lblColor(0).BackColor.ToArgb
                    Setting.MatchToCome = lblColor(1).BackColor.ToArgb
                    Setting.MatchInProgress = lblColor(2).BackColor.ToArgb
                    Setting.Waiting = lblColor(3).BackColor.ToArgb
                    Setting.Finished = lblColor(4).BackColor.ToArgb
                    Setting.NoDraw = lblColor(5).BackColor.ToArgb
                    Setting.ByeGuy = lblColor(6).BackColor.ToArgb
                    SaveSettings(True)
                End If
            End If
        End If

        ' Each button's number becomes CurColOn and is passed to SetScheme.
        If Option1.Name = "RadioButton0" Then CurColOn = 0 : SetScheme(0)
        If Option1.Name = "RadioButton1" Then CurColOn = 1 : SetScheme(1)
        If Option1.Name = "RadioButton2" Then CurColOn = 2 : SetScheme(2)
        If Option1.Name = "RadioButton3" Then CurColOn = 3 : SetScheme(3)
        If Option1.Name = "RadioButton4" Then CurColOn = 4 : SetScheme(4)
        If Option1.Name = "RadioButton5" Then CurColOn = 5 : SetScheme(5)
        If Option1.Name = "RadioButton6" Then CurColOn = 6 : SetScheme(6)
        If Option1.Name = "RadioButton7" Then CurColOn = 7 : SetScheme(7)
        If Option1.Name = "RadioButton8" Then CurColOn = 8 : SetScheme(8)
        If Option1.Name = "RadioButton9" Then CurColOn = 9 : SetScheme(9)
        If Option1.Name = "RadioButton10" Then CurColOn = 10 : SetScheme(10)
        If Option1.Name = "RadioButton11" Then CurColOn = 11 : SetScheme(11)
        If Option1.Name = "RadioButton12" Then CurColOn = 12 : SetScheme(12)
        If Option1.Name = "RadioButton13" Then CurColOn = 13 : SetScheme(13)

        ' Schemes 0 to 5 clear the label images and show the ColHolder colors; 6 to 13 call
        ' SetPicSS with (CurColOn - 6) * 3, so 6 gives 0, 7 gives 3 and 13 gives 21.
        If CurColOn < 6 Then
            For i As Integer = 0 To 6
                lblColor(i).Image = Nothing
            Next
            lblColor(0).BackColor = ColHolder(0)
            lblColor(1).BackColor = ColHolder(1)
            lblColor(2).BackColor = ColHolder(2)
            lblColor(3).BackColor = ColHolder(3)
            lblColor(4).BackColor = ColHolder(4)
            lblColor(5).BackColor = ColHolder(5)
            lblColor(6).BackColor = ColHolder(6)
        Else
            SetPicSS(CShort((CurColOn - 6) * 3))
        End If

        ' Any scheme click counts as an unsaved change.
        cmdApply.Enabled = True
    End Sub

End Class
