' Builds what the upload form sends for a tournament: picture data and a champion record, along
' with the close and auto-upload handlers. Each picture is re-encoded as JPEG in a MemoryStream
' and converted to base64. That text is appended to one shared string (ImData64, or RawData64 in
' WinnerPic). Each picture also adds a CRLF-terminated index line "start,length,x,y,width,height",
' where start is the 1-based offset of its base64 text inside the combined string.
' Pool.GetRankString must run before Pool.first8 and Pool.first8Line are read, so every method
' that uses them calls it first.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing

Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Encodes the top-ranked player's picture file from GamePath &amp; PicPath into RawData64 and
    ''' adds its index line to Pos64. The x and y fields of that line are left empty, and width and
    ''' height come from the bitmap itself.
    ''' </summary>
    Private Sub WinnerPic()
        Dim x As Long, I As Long
        Dim p As Long
        Dim d As String
        Dim Bit As Bitmap
        ' Offsets are 1-based. If the base64 text is 1000 characters long, the next picture would
        ' start at 1001.
        Dim PosX As Long = 1
        Dim Pos64 As String = ""
        Dim Len64(2) As Long
        Dim TrimLen(2) As Long
        Dim LenTic As Short = 0
        Dim pgks As String
        ' GetRankString fills first8 and first8Line, which are read below.
        Call Pool.GetRankString(True, 0, 0)
        ' The loop covers only rank 1.
        For I = 1 To 1
            If Pool.first8(I) <> "Not set " Then
                If File.Exists(GamePath & PicPath & Trim(Pool.first8(I)) & ".jpg") Then
                    Dim Strimstring As New MemoryStream
                    ' Any failure from here jumps to SkipPic, which resumes at Skip14. An error
                    ' raised before the append leaves RawData64 and Pos64 unchanged.
                    On Error GoTo SkipPic
                    Dim Fs As New FileStream(GamePath & PicPath & Trim(Pool.first8(I)) & ".jpg", FileMode.Open, FileAccess.Read)
                    ' The bitmap is copied from the stream so the file can be closed straight
                    ' away, before the picture is re-encoded.
                    Bit = New System.Drawing.Bitmap(Image.FromStream(Fs)) : Fs.Close()
                    Bit.Save(Strimstring, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes2(CInt(Strimstring.Length) - 1) As Byte
                    Strimstring.Position = 0
                    Strimstring.Read(strmBytes2, 0, Strimstring.Length)
                    Strimstring.Close()
                    pgks = Convert.ToBase64String(strmBytes2)
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgks)
                    PosX = PosX + (Len(pgks))
                    RawData64 = RawData64 & pgks
                    Pos64 = Pos64 & Len64(LenTic) & "," & TrimLen(LenTic) & "," & "," & "," & Bit.Width & "," & Bit.Height & vbCrLf
                    Bit.Dispose()
                    Exit For
SkipPic:
                    Resume Skip14
                End If
            End If
Skip14:
        Next
    End Sub


    ''' <summary>
    ''' Builds the comma-separated champion record in champ. It stays empty unless this is not a
    ''' Tsingle 5 event and Tstatus is 2. Fields are padded to fixed widths of 12, 25, 25 and 20
    ''' characters, each followed by a comma.
    ''' </summary>
    Private Sub GetChampData()
        champ = ""
        If Tour.Tsingle = 5 Or Tour.Tstatus <> 2 Then Exit Sub
        ' GetRankString is called with a third argument of 1 here and in PicPlacement, but with 0
        ' in WinnerPic.
        Call Pool.GetRankString(True, 0, 1)
        ' When TRanMan is 4, the record holds the calc owner and wager address, then two blank
        ' padded fields. No rank is appended. If rank 1 is not set, champ stays empty.
        If Tour.TRanMan = 4 Then
            If Pool.first8(1) <> "Not set " Then
                ' "WINNER," marks a closed tournament and "WINUCF," one that is still open. Both
                ' branches below use the same rule.
                If Tour.Tclose = True Then
                    champ = "WINNER,"
                Else
                    champ = "WINUCF,"
                End If
                champ = champ & Trim(Tour.TCalcOwner(Pool.first8Line(1))).PadRight(12, " ") & ","
                champ = champ & Trim(Tour.TWagerAddress(Pool.first8Line(1))).PadRight(25, " ") & ","
                champ = champ & Trim("").PadRight(25, " ") & ","
                champ = champ & Trim("").PadRight(20, " ") & ","
                champ = champ
                Exit Sub
            End If
        Else
            If Pool.first8(1) <> "Not set " Then
                ' When IsRightDatabaseForTour(False) returns False, the record falls through to
                ' the names held in Tour with blank city and state. Otherwise it uses the player's
                ' stored record.
                If IsRightDatabaseForTour(False) = False Then
                    If Tour.Tclose = True Then
                        champ = "WINNER,"
                    Else
                        champ = "WINUCF,"
                    End If
                Else
                    ' Channel 4 is closed first so that FileOpen can reuse the number. The file is
                    ' then read as random-access records of Len(PlayM) bytes.
                    FileClose(4)
                    FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
                    ' Reads the record whose number is the winner's TPlayNameMainID into PlayM.
                    FileGet(4, PlayM, Tour.TPlayNameMainID(Pool.first8Line(1)))
                    FileClose(4)
                    If Tour.Tclose = True Then
                        champ = "WINNER,"
                    Else
                        champ = "WINUCF,"
                    End If
                    champ = champ & Trim(Tour.TPlayName(Pool.first8Line(1))).PadRight(12, " ") & ","
                    Dim FULLName As String
                    FULLName = Make25Max(RTFName(1, False), 25, False)
                    ' Make25Max can return more than 25 characters, so the name is cut to keep the
                    ' fixed column width.
                    If FULLName.Length > 25 Then FULLName = Mid(FULLName, 1, 25)
                    champ = champ & FULLName.PadRight(25, " ") & ","
                    ' A field made entirely of null characters is an unfilled fixed-length field,
                    ' so it is written as 25 spaces instead.
                    If PlayM.City = StrDup(25, vbNullChar) Then
                        champ = champ & StrDup(25, " ") & ","
                    Else
                        champ = champ & Trim(PlayM.City).PadRight(25, " ") & ","
                    End If
                    If PlayM.State = StrDup(20, vbNullChar) Then
                        champ = champ & StrDup(20, " ") & ","
                    Else
                        champ = champ & Trim(PlayM.State).PadRight(20, " ") & ","
                    End If
                    ' The last field is the winner's rank as shown by RTskillRankToShow. It has no
                    ' trailing comma.
                    champ = champ & Pool.RTskillRankToShow(Pool.first8Line(1), "", False, False, False, False)
                    Exit Sub
                End If
                champ = champ & Trim(Tour.TPlayName(Pool.first8Line(1))).PadRight(12, " ") & ","
                champ = champ & Make25Max(Tour.TPlayFullName(Pool.first8Line(1)), 25, False) & ","
                champ = champ & StrDup(25, " ") & ","
                champ = champ & StrDup(20, " ") & ","
                champ = champ & Pool.RTskillRankToShow(Pool.first8Line(1), "", False, False, False, False)
                Exit Sub
            Else
                ' No winner at rank 1 outside TRanMan 4 yields just "QUAL,".
                champ = "QUAL,"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills ImData64 with the visible bracket pictures and PicPos with one index line per picture.
    ''' Then, for a finished non-Tsingle 5 event, it appends a champion picture. BugTracer is set to
    ''' 21 through 25 as progress markers along the way.
    ''' </summary>
    Private Sub PicPlacement()
        Dim x As Long, I As Short
        Dim GoodR As Short
        Dim GoodB As Short
        BugTracer = 21
        PicPos = ""
        Dim Bit As Bitmap = Nothing
        Dim pgs As String
        Dim Len64(128) As Long
        Dim TrimLen(128) As Long
        Dim LenTic As Short = 0
        Dim PosX As Long = 1
        ' Adj is an x offset equal to the width of the first root control. It becomes a fixed 160
        ' for a Tsingle 5 event whose TRaceArr(3, 1) is 1.
        Dim Adj As Integer = Pool.PlayRoot(1).Width
        Dim m As Short = 0
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then Adj = 160

        ImData64 = ""
        ' Neither picture mode is enabled, so nothing is built and ImData64 and PicPos stay empty.
        If Setting.MiscBool(9) = False And Setting.MiscBool(13) = False Then Exit Sub
        If Tour.Tsingle = 5 Then   ' put up one pic per quali
            BugTracer = 22
            ' Tsingle 5 walks slots 1 through PassUboundWheel + 1 and places each picture at its
            ' own root position shifted right by Adj.
            For I = 1 To PassUboundWheel + 1
                If Pool.JoePic(I).Visible = True Then
                    If Pool.JoePic(I).Image Is Nothing Then Continue For
                    Dim Strimstring As New MemoryStream
                    Dim ProtAsp As Double = (Pool.JoePic(I).Image.Width / Pool.JoePic(I).Image.Height)
                    ' With MiscBool(9), the height equals RootHeight and the width follows the
                    ' image's aspect ratio. For example, RootHeight 40 with a 300x400 image gives
                    ' GoodR 40 and GoodB 30. With MiscBool(13), the width is three quarters of
                    ' RootHeight and the height is 0.6111 of that. RootHeight 40 gives GoodB 30
                    ' and GoodR 18, since assigning to a Short rounds the result.
                    If Setting.MiscBool(9) Then
                        GoodR = RootHeight * 1
                        GoodB = GoodR * ProtAsp
                    ElseIf Setting.MiscBool(13) Then
                        GoodB = (RootHeight / 4) * 3
                        GoodR = GoodB * 0.6111
                    End If
                    ' Errors jump to SkipPic, which resumes at NextPic. LenTic has already been
                    ' incremented by then, so the failed picture's slot in Len64 and TrimLen is
                    ' skipped.
                    On Error GoTo SkipPic
                    LenTic = LenTic + 1
                    ' When the root shows SchemeCol(3) and the wait state is hidden during Tstatus
                    ' 1 of such an event, the shared hidden picture is sent instead of the
                    ' player's own.
                    If ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) And (Tour.Tstatus = 1) And (Pool.PlayRoot(I).BackColor = SchemeCol(3)) And WaitIsHidden) Then
                        Bit = New System.Drawing.Bitmap(Pool.JoePicHidden.Image)
                    Else
                        Dim I2 As Short = 1
                        ' Scans the player list until it meets a TPlayNameMainID of 0. It takes
                        ' the picture of the first player whose trimmed name matches the root's
                        ' text.
                        Do While Tour.TPlayNameMainID(I2) <> 0
                            If Trim(Tour.TPlayName(I2)) = Pool.PlayRoot(I).Text Then
                                Bit = New System.Drawing.Bitmap(JoePicHolder(I2).Image)

                                Exit Do
                            End If
                            I2 = I2 + 1
                        Loop
                    End If
                    Bit.Save(Strimstring, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes(CInt(Strimstring.Length) - 1) As Byte
                    Strimstring.Position = 0
                    Strimstring.Read(strmBytes, 0, Strimstring.Length)
                    Strimstring.Close()
                    pgs = Convert.ToBase64String(strmBytes)
                    Bit.Dispose()
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgs)
                    PosX = PosX + Len(pgs)
                    ImData64 = ImData64 & pgs
                    ' The y offset subtracts m, which stays 0 here.
                    PicPos = PicPos & Len64(LenTic) & "," & TrimLen(LenTic) & "," & RootXY(I, 1) + Adj & "," & RootXY(I, 2) - m & "," & GoodB & "," & GoodR & vbCrLf
                    Continue For
SkipPic:
                    Resume NextPic
                End If
NextPic:
            Next
        Else        ' do the dance for Fargo, Round Robin, Vegas, RAPS, etc. 
            BugTracer = 23
            ' The other formats check all 128 picture slots. Each picture's Tag is the index of
            ' the root it belongs to in RootXY.
            For I = 1 To 128
                If Pool.JoePic(I).Visible = True Then
                    If Pool.JoePic(I).Image Is Nothing Then Continue For
                    Dim Strimstring As New MemoryStream
                    Dim ProtAsp As Double = (Pool.JoePic(I).Image.Width / Pool.JoePic(I).Image.Height)
                    If Setting.MiscBool(9) = True Then
                        ' Pictures whose Tag is NotCenterStart or higher are drawn at twice the
                        ' root height.
                        If Pool.JoePic(I).Tag < NotCenterStart Then
                            GoodR = RootHeight
                            GoodB = GoodR * ProtAsp
                        Else
                            GoodR = RootHeight * 2
                            GoodB = GoodR * ProtAsp
                        End If
                    ElseIf Setting.MiscBool(13) = True Then
                        GoodB = (RootHeight / 4) * 3
                        GoodR = GoodB * 0.6111
                    End If
                    On Error GoTo SkipPic2
                    LenTic = LenTic + 1
                    Bit = New System.Drawing.Bitmap(Pool.JoePic(I).Image)
                    Bit.Save(Strimstring, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes(CInt(Strimstring.Length) - 1) As Byte
                    Strimstring.Position = 0
                    Strimstring.Read(strmBytes, 0, Strimstring.Length)
                    Strimstring.Close()
                    pgs = Convert.ToBase64String(strmBytes)
                    Bit.Dispose()
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgs)
                    PosX = PosX + Len(pgs)
                    ImData64 = ImData64 & pgs
                    ' x is the root's x minus the picture width minus 2, so the picture ends 2
                    ' units before the root's x position.
                    PicPos = PicPos & Len64(LenTic) & "," & TrimLen(LenTic) & "," & RootXY(Pool.JoePic(I).Tag, 1) - GoodB - 2 & "," & RootXY(Pool.JoePic(I).Tag, 2) & "," & GoodB & "," & GoodR & vbCrLf
                    Continue For
SkipPic2:
                    Resume NextPic2
                End If
NextPic2:
            Next
        End If
        BugTracer = 24
        ' A champion picture is added only in the MiscBool(9) mode and only once the event has
        ' Tstatus 2.
        If Setting.MiscBool(9) = False Then Exit Sub
        If Tour.Tsingle <> 5 And Tour.Tstatus = 2 Then
            Dim Strimstring As New MemoryStream
            Call Pool.GetRankString(True, 0, 1)
            ' When TRanMan is 4, the champion picture is whatever picDouble currently shows. It is
            ' indexed at 0,0 with the bitmap's own size.
            If Tour.TRanMan = 4 Then
                If Pool.first8(1) <> "Not set " Then
                    On Error GoTo SkipPic4
                    LenTic = LenTic + 1
                    Bit = New System.Drawing.Bitmap(Pool.picDouble.Image)
                    Bit.Save(Strimstring, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes(CInt(Strimstring.Length) - 1) As Byte
                    Strimstring.Position = 0
                    Strimstring.Read(strmBytes, 0, Strimstring.Length)
                    Strimstring.Close()
                    pgs = Convert.ToBase64String(strmBytes)
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgs)
                    PosX = PosX + (Len(pgs))
                    ImData64 = ImData64 & pgs
                    PicPos = PicPos & Len64(LenTic) & "," & TrimLen(LenTic) & "," & 0 & "," & 0 & "," & Bit.Width & "," & Bit.Height & vbCrLf
                    Bit.Dispose()
' Success and error both end here. The error path resumes at this label through SkipPic4, so a
' failed champion picture simply ends the method.
SkipPic24:
                    Exit Sub
SkipPic4:
                    Resume SkipPic24
                End If
            Else
                ' Otherwise the winner's picture file is used when it exists. If not, a stock
                ' ImageList4 image is chosen by Tsex: 1, 2 or 3 map to images 40, 41 or 42.
                If Pool.first8(1) <> "Not set " Then
                    Dim PkgS As String
                    BugTracer = 25
                    On Error GoTo SkipPic3
                    LenTic = LenTic + 1
                    If Setting.MiscBool(9) = True Then
                        If File.Exists(GamePath & PicPath & Trim(Pool.first8(1)) & ".jpg") Then
                            Dim Fs As New FileStream(GamePath & PicPath & Trim(Pool.first8(1)) & ".jpg", FileMode.Open, FileAccess.Read)
                            Bit = New System.Drawing.Bitmap(Image.FromStream(Fs)) : Fs.Close()
                        Else
                            Select Case Tour.Tsex(Pool.first8Line(1))
                                Case 1
                                    Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(40))
                                Case 2
                                    Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(41))
                                Case 3
                                    Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(42))
                            End Select

                        End If
                    Else
                        Select Case Tour.Tsex(Pool.first8Line(1))
                            Case 1
                                Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(40))
                            Case 2
                                Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(41))
                            Case 3
                                Bit = New System.Drawing.Bitmap(Pool.ImageList4.Images(42))
                        End Select

                    End If
                    Bit.Save(Strimstring, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes(CInt(Strimstring.Length) - 1) As Byte
                    Strimstring.Position = 0
                    Strimstring.Read(strmBytes, 0, Strimstring.Length)
                    Strimstring.Close()
                    pgs = Convert.ToBase64String(strmBytes)
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgs)
                    PosX = PosX + (Len(pgs))
                    ImData64 = ImData64 & pgs
                    ' The champion line uses 0,0 as its position and the bitmap's own width and
                    ' height, like the TRanMan 4 case.
                    PicPos = PicPos & Len64(LenTic) & "," & TrimLen(LenTic) & "," & 0 & "," & 0 & "," & Bit.Width & "," & Bit.Height & vbCrLf
                    Bit.Dispose()
' SkipPic3 resumes here, so both success and failure exit at this point.
SkipPic34:
                    Exit Sub
SkipPic3:
                    Resume SkipPic34
                    If Pool.picWEB.Image Is Nothing Then Exit Sub
                    Dim Strimstring2 As New MemoryStream
                    On Error GoTo Skip14
                    LenTic = LenTic + 1
                    Bit = New System.Drawing.Bitmap(Pool.picWEB.Image)
                    Bit.Save(Strimstring2, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim strmBytes2(CInt(Strimstring2.Length)) As Byte
                    Strimstring2.Position = 0
                    Strimstring2.Read(strmBytes2, 0, Strimstring2.Length)
                    Strimstring2.Close()
                    pgs = Convert.ToBase64String(strmBytes2)
                    Len64(LenTic) = PosX
                    TrimLen(LenTic) = Len(pgs)
                    PosX = PosX + (Len(pgs))
                    ImData64 = ImData64 & pgs
                    PicPos = PicPos & Len64(LenTic) & "," & TrimLen(LenTic) & "," & -1 & "," & -1 & "," & Bit.Width & "," & Bit.Height & vbCrLf
                    Bit.Dispose()
                    Exit Sub
                    ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Resume Next
                End If
            End If
        End If
Skip14:
    End Sub

    ''' <summary>
    ''' Hides the form and, for a newly uploaded tournament not sent from the iframe, explains where
    ''' it can be viewed online. It then clears NewTourney and closes.
    ''' </summary>
    Private Sub LabClose_Click(sender As Object, e As EventArgs) Handles labclose.Click
        Me.Visible = False
        ' Lets the hide take effect on screen before the modal message box appears.
        Application.DoEvents()
        Dim URL As String = "https://" & PubWebsite & "letsroll?member=" & Trim(SessionUser)
        Dim URLS As String = vbCrLf & vbCrLf & "The easiest way to make all your events accessible online is to insert link " & URL & " on your site or social medias.  See menu ""Tool""-""Web Publishing Tools"" for more info."

        Dim title As String = ""
        ' The title depends on the event type. Tsingle 5 with TRaceArr(3, 1) equal to 1 is a CHIP
        ' session, any other Tsingle 5 is a round-robin tagged with RoundInPlay, and everything
        ' else is a tourney.
        If NewTourney = True And Not UploadFromIFrame Then
            If Tour.Tsingle = 5 Then
                If Tour.TRaceArr(3, 1) = 1 Then
                    If Tour.TRaceArr(3, 2) <> 0 Then
                        title = "CHIP Session """ & Trim(Tour.Tname) & """"
                    Else
                        title = "CHIP Session """ & Trim(Tour.Tname) & """"
                    End If
                Else
                    title = "ROUND-ROBIN " & Trim(Tour.Tname) & " Round # " & RoundInPlay
                End If
            Else
                title = "Tourney " & Trim(Tour.Tname)
            End If
            RC = MsgBox(title & " can now be viewed online using the hyperlink shown at the top-left of the bracket window, or visit " & PubWebName & "/letsroll, and enter the tourney code """ & Pool.RTtheTID("") & """ in the ""Event ID#"" box.   You may re-upload this event as often as you want to update the web status (until submitted to Fargorate)." & URLS, vbOKOnly, GameName)
        End If
        ' Reset so the message appears only after the first upload of a tournament.
        NewTourney = False
        Close()
    End Sub

    ''' <summary>
    ''' Toggles auto-upload on Pool. While SkipCode is set, a change to the box does nothing, so
    ''' code can set the box without prompting or switching auto-upload.
    ''' </summary>
    Private Sub chkUP_CheckedChanged(sender As Object, e As EventArgs) Handles chkUP.CheckedChanged
        If Not SkipCode Then
            ' The explanation is shown only when the box becomes checked. Unchecking switches
            ' auto-upload off silently.
            If chkUP.Checked Then RC = MsgBox("Seldato will attempt to upload this tournament everytime a bracket change forward occurs.  Correcting or ""Undoing"" matches will turn the Auto-upload OFF, turn it back-on when all your corrections are done.  If an upload fails, Seldato will turn the Auto-upload OFF and advise.  The upload arrow will turn ""Red"" when the Auto-upload is ON and an ""A"" icon appears in the ""LAST UPLOAD:"" field." & vbCrLf & vbCrLf &
                "To cancel the Auto-upload, click the red arrow to re-open this window and remove the Auto-upload checkmark. The Auto-update turns itself OFF when a tournament is closed.", vbOKOnly, GameName)
            Pool.SetAutoUpdate(chkUP.Checked)
        End If
    End Sub
End Class
