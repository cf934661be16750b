Imports System.IO
Partial Module Module1
    Public GameName$
    ''' <summary>
    ''' Scales by the ratio of the two controls' sizes, not the image's own size: it takes the
    ''' smaller of label-to-picture width and height ratios and never enlarges when both exceed 1.
    ''' For example, a 100x50 label and a 200x200 picture box give ratios 0.5 and 0.25, so a 400x400
    ''' image becomes 100x100. Any exception is swallowed and the label keeps its old image.
    ''' </summary>
    Public Sub FitMyJoePic(ByVal PicFit As PictureBox, ByVal picSee As Label)
        Try
            Dim sizr As Double, sizc As Double, sizt As Double, gPine As Bitmap
            Dim PicHold As New PictureBox, oldBM As Bitmap, SuperLight As Short = 0
            sizc = picSee.Width / PicFit.Width : sizr = picSee.Height / PicFit.Height
            If sizc > 1 And sizr > 1 Then sizt = 1 Else If sizc = sizr Then sizt = sizc Else If sizc < sizr Then sizt = sizc Else sizt = sizr
            PicHold.Image = PicFit.Image
            oldBM = New Bitmap(PicHold.Image)
            gPine = New Bitmap(CInt(oldBM.Width * sizt), CInt(oldBM.Height * sizt)) 'resize
            Dim g As Graphics = Graphics.FromImage(gPine)
            ' SuperLight is 0, so the destination rectangle exactly covers the new bitmap and the
            ' whole source is squeezed into it.
            g.DrawImage(oldBM, New Rectangle(0, 0, gPine.Width + SuperLight, gPine.Height + SuperLight))
            ' Only the graphics and the source copy are disposed; gPine must stay alive because it
            ' becomes the label's image.
            g.Dispose() : oldBM.Dispose()
            picSee.Image = gPine
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The result keeps the original's size, so drawing the image offset by borderWidth pushes its
    ''' right and bottom borderWidth pixels off the canvas. The pen is twice borderWidth wide and
    ''' centred on the bitmap's edges, so about borderWidth pixels of gray show inside each edge.
    ''' </summary>
    Public Function AppendBorder(ByVal original As Image, ByVal borderWidth As Integer) As Image
        Dim OutlineColor As Color = Color.Gray
        Dim outlinePen As Pen = New Pen(OutlineColor, borderWidth * 2)
        Dim bordered As Bitmap = New Bitmap(original.Width, original.Height)
        Dim canvas As Graphics = Graphics.FromImage(bordered)
        canvas.DrawImage(original, New Point(borderWidth, borderWidth))
        canvas.DrawRectangle(outlinePen, 0, 0, original.Width, original.Height)
        canvas.Dispose()
        Return bordered
    End Function
    ''' <summary>
    ''' BuildLinks returning "X" means there is nothing to open. Otherwise its result is started
    ''' through RunShellExecute, and any error is passed to ErrorNotice with this method's name.
    ''' </summary>
    Public Sub ReachMem()
        On Error GoTo ErrorRoutine
        Dim ProName As String = BuildLinks("MEM", "", "", False)
        If ProName = "X" Then Exit Sub
        RunShellExecute("open", ProName, 0, 0, 1)
ErrorRoutine:    If Err.Number <> 0 Then Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Only sFile is used: it is started as a process and the call blocks for at most two seconds
    ''' waiting for it to exit. Start failures are swallowed.
    ''' </summary>
    Public Sub RunShellExecute(ByVal sTopic As String, ByVal sFile As Object, ByVal sParams As Object, ByVal sDirectory As Object, ByVal nShowCmd As Long)
        Dim ExternalProcess As New Process()
        Dim psi As ProcessStartInfo, sEXE As String = CStr(sFile)
        Try
            psi = New ProcessStartInfo(sEXE)
            ExternalProcess.StartInfo = psi
            ExternalProcess.Start()
            ExternalProcess.WaitForExit(2000)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Blank input returns Nothing. Longer text is cut to MyLen-2 characters, trimmed and padded
    ''' with dots to MyLen, so "ABCDEFGHIJKL" with MyLen 10 gives "ABCDEFGH..". Shorter text is
    ''' padded with spaces. TrimOut strips only the spaces, so the dots survive.
    ''' </summary>
    Public Function Make25Max(ByVal MyXCut As String, Optional ByVal MyLen As Short = 25, Optional ByVal TrimOut As Boolean = False) As String
        Dim StrtX As String = Trim(MyXCut)
        If StrtX = "" Then Exit Function
        If Len(StrtX) > MyLen Then StrtX = Trim$(Mid$(StrtX, 1, MyLen - 2)).PadRight(MyLen, "."c) Else StrtX = StrtX.PadRight(MyLen, " "c)
        If TrimOut Then Make25Max = Trim(StrtX) Else Make25Max = StrtX
    End Function
    ''' <summary>
    ''' DType 1 reads PlayM and DType 2 reads PlayMan, with commas replaced by spaces so the name
    ''' can sit in comma-separated output. In the long form, GivenName and FamName are shared
    ''' variables, so any other DType reuses whatever they last held.
    ''' </summary>
    Public Function RTFName(ByVal DType As Short, Optional ByVal FargoCSVFormat As Boolean = False) As String
        If Not LongName Then
            Select Case DType
                Case 1 : RTFName = Trim$(PlayM.FullName).Replace(",", " ")
                Case 2 : RTFName = Trim$(PlayMan.FullName).Replace(",", " ")
            End Select
        Else
            Select Case DType
                Case 1 : GivenName = Trim$(PlayM.WagerIDinfo) : FamName = Trim$(PlayM.FullName)
                Case 2 : GivenName = Trim$(PlayMan.WagerIDinfo) : FamName = Trim$(PlayMan.FullName)
            End Select
            ' Null characters are removed from the given name so that an unfilled fixed-length
            ' field counts as empty in the next test.
            GivenName = GivenName.Replace(vbNullChar, "") : GivenName = GivenName.Replace(",", " ") : FamName = FamName.Replace(",", " ")
            If Not GivenName = "" Then RTFName = GivenName & " " & FamName Else RTFName = FamName
        End If
    End Function
    ''' <summary>
    ''' Counts the 128 tournament slots whose Tsex value is positive.
    ''' </summary>
    Public Function SignUpCount() As Short
        Dim Iloop As Integer = 1 : SignUpCount = 0
        While Iloop <= 128
            If Tour.Tsex(Iloop) > 0 Then SignUpCount += 1S
            Iloop += 1I
        End While
    End Function
    Public Function GetRandomNumber(Optional ByVal Low As Integer = 1, Optional ByVal High As Integer = 100) As Integer
        ' Random.Next excludes its upper bound, so High+1 makes the range inclusive: the defaults
        ' yield 1 through 100.
        Return objRandom.Next(Low, High + 1)
    End Function
    ''' <summary>
    ''' Reads up to three letters as a base-26 number with A=1 … Z=26, so "ab" becomes "AB" = 1*26+2
    ''' = 28 and "ABC" = 676+52+3 = 731. Input longer than three characters matches no case and
    ''' returns 0.
    ''' </summary>
    Public Function RTleagueNum(ByVal Chars3 As String) As Short
        Dim tee5 As String = UCase(Trim(Chars3)), ng1 As Short = 0, ng2 As Short = 0, ng3 As Short = 0
        Select Case Len(tee5)
            Case 3 : ng1 = (Asc(Mid$(tee5, 1, 1)) - 64S) * 676S : ng2 = (Asc(Mid$(tee5, 2, 1)) - 64S) * 26S : ng3 = Asc(Mid$(tee5, 3, 1)) - 64S
            Case 2 : ng2 = (Asc(Mid$(tee5, 1, 1)) - 64S) * 26S : ng3 = Asc(Mid$(tee5, 2, 1)) - 64S
            Case 1 : ng3 = Asc(Mid$(tee5, 1, 1)) - 64S
            Case 0 ' nothing
        End Select
        RTleagueNum = CShort(ng1 + ng2 + ng3)
    End Function
    ''' <summary>
    ''' Inverse of RTleagueNum, filling unused positions with spaces that are trimmed away at the
    ''' end. Tracing 731: it exceeds 702, so the first letter is Chr(Fix(704/676)+64) = "A" and 55
    ''' remains; 55 exceeds 26, so the second is Chr(Fix(54/26)+64) = "B" and 3 remains, giving
    ''' "ABC".
    ''' </summary>
    Public Function RTleagueC(ByVal num6 As Short) As String
        If num6 = 0S Then RTleagueC = "" : Exit Function
        Dim ng1 As Char = vbNullChar, ng2 As Char = vbNullChar, ng3 As Char = vbNullChar
        If num6 > 702S Then ng1 = Chr(Fix((num6 - 27S) / 676S) + 64S) : num6 = CShort(num6 - (Fix((num6 - 27S) / 676S) * 676S)) Else ng1 = " "
        If num6 > 26S Then ng2 = Chr(Fix((num6 - 1S) / 26S) + 64S) : num6 = CShort(num6 - (Fix((num6 - 1S) / 26S) * 26S)) Else ng2 = " "
        ng3 = Chr(num6 + 64S) : Return (Trim$(CStr(ng1)) & Trim$(CStr(ng2)) & Trim$(CStr(ng3)))
    End Function
    ''' <summary>
    ''' A remainder of 1 or 2 rounds down and 3 or 4 rounds up, because CInt(Rem5/5) is 0 for 0.2
    ''' and 0.4 and 1 for 0.6 and 0.8: 12 becomes 10 and 13 becomes 15. The zero check runs only
    ''' inside this branch, so 2 becomes 5 but an input of 0 stays 0.
    ''' </summary>
    Public Function RoundIntToNearest5(ByVal MyValue As Double) As Integer
        Dim Rem5 As Short = MyValue Mod 5
        If Rem5 > 0 Then MyValue -= Rem5 : MyValue += (CInt(Rem5 / 5S)) * 5S : If MyValue = 0 Then MyValue = 5
        RoundIntToNearest5 = CInt(MyValue)
    End Function
    ''' <summary>
    ''' Builds an ID of up to five characters from CapAndNick with spaces removed. If that is under
    ''' five characters, it uses the first five characters of the space-stripped alias instead.
    ''' </summary>
    Public Function MakeScotchName(ByVal TheAlias As String) As String
        Dim PlayerNameX As String = SQLbase.CapAndNick(TheAlias) : PlayerNameX = PlayerNameX.Replace(" ", "")
        If Len(PlayerNameX) > 5 Then PlayerNameX = Mid$(PlayerNameX, 1, 5) Else If Len(PlayerNameX) < 5 Then PlayerNameX = Mid$(TheAlias.Replace(" ", ""), 1, 5)
        Dim LoopIndex As Short = 1S, NumDup As Short = 0S, TstrX As String = PlayerNameX
        ' The scan stops at the first blank slot. After a collision the same slot is compared
        ' again with the new candidate, and the index only advances on a mismatch.
        While Not Trim(Tour.TWagerID(LoopIndex)) = ""
            If Tour.TWagerID(LoopIndex) = TstrX Then
                TstrX = PlayerNameX : NumDup += 1S
                ' The 5th character is replaced by the duplicate count: "SMITH" becomes "SMIT1"
                ' and then "SMIT2". Str adds a leading space, which Trim removes.
                If Len(TstrX) = 5 Then TstrX = Mid$(TstrX, 1, 4) & Trim(Str(NumDup)) Else TstrX = TstrX & Trim(Str(NumDup))
            Else
                ' Passing slot 128 returns the current candidate.
                LoopIndex += 1S : If LoopIndex > 128S Then Return TstrX
            End If
        End While
        PlayerNameX = TstrX
        Return PlayerNameX
    End Function
    ''' <summary>
    ''' File number 5 is shared with the other settings routines, hence the close first. The record
    ''' is written at byte 1, overwriting the start of the file. After an error, ErrorNotice is
    ''' shown and Resume Next continues with the following statement.
    ''' </summary>
    Public Sub SaveMainSet()
        On Error GoTo ErrorRoutine
        FileClose(5)
        FileOpen(5, FennerenRootPath & GameName & ".rnd", OpenMode.Binary, , OpenShare.Default, Len(MainSet))
        Seek(5, 1L)
        FilePut(5, MainSet)
        FileClose(5)
ErrorRoutine:    If Err.Number <> 0 Then Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Sub
    Public Sub GetMainSet()
        On Error GoTo ErrorRoutine
        FileClose(5)
        ' Opening a missing file in Binary mode creates it empty. EOF is then true, so MainSet
        ' keeps its current values.
        FileOpen(5, FennerenRootPath & GameName & ".rnd", OpenMode.Binary, , OpenShare.Default, Len(MainSet))
        If EOF(5) = True Then FileClose(5) : Exit Sub
        Seek(5, 1L)
        FileGet(5, MainSet) : FileClose(5)
' Error 5 is resumed silently; any other error is reported first and then resumed.
ErrorRoutine:    If Err.Number <> 0 Then If Err.Number = 5 Then Resume Next Else Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Sub
    Public Sub GetSettings(Optional ByVal IgnoreRanMan As Boolean = False)
        On Error GoTo ErrorRoutine
        FileClose(5)
        ' Same pattern as GetMainSet, but for Setting in settingpro.rnd under the data path.
        FileOpen(5, GamePath & DataPath & "settingpro.rnd", OpenMode.Binary, , OpenShare.Default, Len(Setting))
        If EOF(5) = True Then FileClose(5) : Exit Sub
        Seek(5, 1L)
        FileGet(5, Setting) : FileClose(5)
ErrorRoutine:    If Err.Number <> 0 Then If Err.Number = 5 Then Resume Next Else Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Sub
    Public Sub SaveSettings(Optional ByVal IgnoreRanMan As Boolean = False)
        On Error GoTo ErrorRoutine
        FileClose(5)
        ' Opened shared and read-write; the single Setting record overwrites the file from byte 1.
        FileOpen(5, GamePath & DataPath & "settingpro.rnd", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared, Len(Setting))
        Seek(5, 1L)
        FilePut(5, Setting)
        FileClose(5)
ErrorRoutine:    If Err.Number <> 0 Then Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name) : Resume Next
    End Sub
    Public Function RRight(ByVal s As String, ByVal i As Integer) As String
        ' Returns the last i characters, or the whole string if i reaches its length. A negative i
        ' makes Substring throw.
        If i >= s.Length Or s.Length < 1 Then Return s Else Return s.Substring(s.Length - i, i)
    End Function
    Public Function RTpathOkLenght(ByVal TheString) As String
        On Error GoTo ErrorRoutine
        Dim CC As String = ""
        Dim Counter As Short, MyCounter As Short = 0
        ' returns the path from the second-last backslash on
        For Counter = Len(TheString) To 1 Step -1
            CC = Mid$(TheString, Counter, 1)
            If CC = "\" Then
                MyCounter += 1
                ' For "C:\a\b\c.txt" the second backslash from the end is at position 5, so the
                ' last 12-5+1 = 8 characters, "\b\c.txt", are returned. With fewer than two
                ' backslashes the input comes back unchanged.
                If MyCounter = 2 Then Return RRight(TheString, Len(TheString) - Counter + 1)
            End If
        Next
        Return TheString
' Any error also yields the input unchanged.
ErrorRoutine:    Return TheString
    End Function
    ''' <summary>
    ''' Finds PAlias among the tournament slots and loads that player's record into the shared PlayM
    ''' from file 4. The file is left open for later calls. The output format is chosen in this
    ''' order: country, comma-free fields filled into FargoCSV, attendance line, HTML cells, plain
    ''' text.
    ''' </summary>
    Public Function GetContact(ByVal PAlias As String, Optional ByVal GetCountry As Boolean = False, Optional ByVal FileIsOpen As Boolean = False, Optional ByVal FargoFill1 As Boolean = False, Optional ByVal FargoFill2 As Boolean = False, Optional ByVal ForAttend As Boolean = False, Optional ByVal ForHTMLreport As Boolean = False, Optional ByVal ForCVSout As Boolean = False) As String
        Dim Str1 As String = "", Str2 As String = "", Str3 As String = ""
        On Error GoTo ErrorRoutine
        If FileIsOpen = False Then 'open files
            FileClose(4) : FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        End If
        Dim z2 As Short = 1S
        While Tour.TPlayNameMainID(z2) <> 0S
            ' Inside the loop, so a simulated tournament returns this only when slot 1 holds a
            ' player.
            If IsTourSim Then Return ("Simulated player, no contact info.")
            If Trim(Tour.TPlayName(z2)) = PAlias Then
                ' A record number past the database size cannot be read. The nickname check below
                ' also rejects a record that no longer belongs to this alias.
                If Tour.TPlayNameMainID(z2) > HowManyRecordInDatabase Then
                    If GetCountry Then Return ("XXX")
                    If FargoFill1 Or FargoFill2 Then Return ("XXX")
                    If ForHTMLreport Then Return ("<TD colspan=3>Unable to retrieve " & PAlias & " info.</TD>") Else Return ("Unable to retrieve " & PAlias & " info.")
                Else
                    FileGet(4, PlayM, Tour.TPlayNameMainID(z2))
                End If
                If Trim(PlayM.NickName) <> PAlias Then
                    If GetCountry Then Return ("XXX")
                    If FargoFill1 Or FargoFill2 Then Return ("XXX")
                    If ForHTMLreport Then Return ("<TD colspan=3>Unable to retrieve " & PAlias & " info.</TD>") Else Return ("Unable to retrieve " & PAlias & " info.")
                End If
                If GetCountry Then Return (Trim$(PlayM.Country))
                If FargoFill1 Or FargoFill2 Then
                    Dim RetStr As String = "OK"
                    If FargoFill1 Then
                        ' IIf evaluates both branches, so Replace runs even when the field is
                        ' blank.
                        FargoCSV.Player1City = IIf(Trim$(PlayM.City) = "", "?", Trim$(PlayM.City.Replace(",", " ")))
                        FargoCSV.Player1State = IIf(Trim$(PlayM.State) = "", "?", Trim$(PlayM.State.Replace(",", " ")))
                        ' A memo whose numeric value is 0 leaves the ID empty.
                        FargoCSV.Player1ID = IIf(Val(PlayM.WagerMemo) = 0, "", Trim$(PlayM.WagerMemo.Replace(",", " ")))
                        ' DType 1 is correct for both players because the record was just loaded
                        ' into PlayM.
                        FargoCSV.Player1Name = RTFName(1, ForCVSout)
                        FargoCSV.Player1Cell = IIf(PlayM.Hnumber = StrDup(15, vbNullChar), "?", Trim$(PlayM.Hnumber.Replace(",", " ")))
                        FargoCSV.Player1Email = IIf(PlayM.Email = StrDup(75, vbNullChar), "?", Trim$(PlayM.Email.Replace(",", " ")))
                        Return (RetStr)
                    Else
                        FargoCSV.Player2City = IIf(Trim$(PlayM.City) = "", "?", Trim$(PlayM.City.Replace(",", " ")))
                        FargoCSV.Player2State = IIf(Trim$(PlayM.State) = "", "?", Trim$(PlayM.State.Replace(",", " ")))
                        FargoCSV.Player2ID = IIf(Val(PlayM.WagerMemo) = 0, "", Trim$(PlayM.WagerMemo.Replace(",", " ")))
                        FargoCSV.Player2Name = RTFName(1, ForCVSout)
                        FargoCSV.Player2Cell = IIf(PlayM.Hnumber = StrDup(15, vbNullChar), "?", Trim$(PlayM.Hnumber.Replace(",", " ")))
                        FargoCSV.Player2Email = IIf(PlayM.Email = StrDup(75, vbNullChar), "?", Trim$(PlayM.Email.Replace(",", " ")))
                        Return (RetStr)
                    End If
                End If
                ' A field filled entirely with null characters has never been written and is
                ' treated as empty.
                If PlayM.Wextension = StrDup(6, vbNullChar) Then Str3 = "" Else Str3 = Trim$(PlayM.Wextension)
                If PlayM.Wnumber = StrDup(15, vbNullChar) Then Str2 = "" Else Str2 = Trim$(PlayM.Wnumber)
                If PlayM.Hnumber = StrDup(15, vbNullChar) Then Str1 = "" Else Str1 = Trim$(PlayM.Hnumber)
                If ForAttend Then
                    ' Work number plus any extension is padded to 20 characters, then "| " and the
                    ' home number padded to 12.
                    If Str3 = "" Then Return (Str2.PadRight(20, " "c) & "| " & Str1.PadRight(12, " "c)) Else Return ((Str2 & " Ext:" & Str3).PadRight(20, " "c) & "| " & Str1.PadRight(12, " "c))
                End If
                If ForHTMLreport Then
                    If Str3 = "" Then Return ("<TD>" & Str2.PadRight(20, " "c) & "</TD><TD>" & Str1.PadRight(12, " "c) & "</TD><TD>" & Trim$(PlayM.Email) & "</TD><TD>" & Trim$(Mid$(PlayM.AddInfo, 1, 70)) & "</TD>") Else Return ("<TD>" & (Str2 & " Ext:" & Str3).PadRight(20, " "c) & "</TD><TD>" & Str1.PadRight(12, " "c) & "</TD><TD>" & Trim$(PlayM.Email) & "</TD><TD>" & Trim$(Mid$(PlayM.AddInfo, 1, 70)) & "</TD>")
                End If
                Dim RetStrX As String
                ' Wider plain-text layout with email. Non-blank extra info, limited to 70
                ' characters, goes on a second line.
                If Str3 = "" Then RetStrX = Str2.PadRight(26, " "c) & "| " & Str1.PadRight(15, " "c) & "| " & Trim$(PlayM.Email) Else RetStrX = (Str2 & " Ext:" & Str3).PadRight(26, " "c) & "| " & Str1.PadRight(15, " "c) & "| " & Trim$(PlayM.Email)
                If Trim$(Mid$(PlayM.AddInfo, 1, 70)) = "" Then Return (RetStrX) Else Return (RetStrX & vbCrLf & "       OTHER INFO: " & Trim$(Mid$(PlayM.AddInfo, 1, 70)))
            End If
            ' After slot 128 the search ends and falls through to the not-found results.
            z2 += 1S : If z2 = 129 Then GoTo SkipSearchB
        End While
SkipSearchB:
        If GetCountry Then Return ("XXX")
        If FargoFill1 Or FargoFill2 Then Return ("XXX")
        If ForAttend Then Return ("Cannot fetch information")
        If ForHTMLreport Then Return ("<TD colspan=3>Cannot fetch information</TD>")
        Return ("Unable to retrieve " & PAlias & " info.")
' Errors such as a failed file open give "XXX" for country and FargoCSV callers; every other mode
' gets the plain error message.
ErrorRoutine:    If Err.Number <> 0 Then
            If GetCountry Then Return ("XXX")
            If FargoFill1 Or FargoFill2 Then Return ("XXX")
            Return ("Error retrieving " & PAlias & "'s info.")
        End If
    End Function
End Module
