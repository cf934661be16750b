Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Partial Module Module1
    ''' <summary>
    ''' Matches the abbreviation exactly and by case, so "al" or " AL" falls to the last branch. An
    ''' unknown code yields " Select State" with its leading space rather than an empty string.
    ''' </summary>
    Private Function FullState(TheAbbrev As String) As String
        Select Case TheAbbrev
            Case "AL"
                FullState = "Alabama"
            Case "AK"
                FullState = "Alaska"
            Case "AZ"
                FullState = "Arizona"
            Case "AR"
                FullState = "Arkansas"
            Case "CA"
                FullState = "California"
            Case "CO"
                FullState = "Colorado"
            Case "CT"
                FullState = "Connecticut"
            Case "DE"
                FullState = "Delaware"
            Case "FL"
                FullState = "Florida"
            Case "GA"
                FullState = "Georgia"

            Case "HI"
                FullState = "Hawaii"
            Case "ID"
                FullState = "Idaho"
            Case "IL"
                FullState = "Illinois"
            Case "IN"
                FullState = "Indiana"
            Case "IA"
                FullState = "Iowa"
            Case "KS"
                FullState = "Kansas"
            Case "KY"
                FullState = "Kentucky"
            Case "LA"
                FullState = "Louisiana"
            Case "ME"
                FullState = "Maine"
            Case "MD"
                FullState = "Maryland"
            Case "MA"
                FullState = "Massachusetts"
            Case "MI"
                FullState = "Michigan"
            Case "MN"
                FullState = "Minnesota"
            Case "MS"
                FullState = "Mississippi"
            Case "MO"
                FullState = "Missouri"
            Case "MT"
                FullState = "Montana"
            Case "NE"
                FullState = "Nebraska"
            Case "NV"
                FullState = "Nevada"
            Case "NH"
                FullState = "New Hampshire"
            Case "NJ"
                FullState = "New Jersey"
            Case "NM"
                FullState = "New Mexico"
            Case "NY"
                FullState = "New York"
            Case "NC"
                FullState = "North Carolina"
            Case "ND"
                FullState = "North Dakota"
            Case "OH"
                FullState = "Ohio"
            Case "OK"
                FullState = "Oklahoma"
            Case "OR"
                FullState = "Oregon"
            Case "PA"
                FullState = "Pennsylvania"
            Case "RI"
                FullState = "Rhode Island"
            Case "SC"
                FullState = "South Carolina"
            Case "SD"
                FullState = "South Dakota"
            Case "TN"
                FullState = "Tennessee"
            Case "TX"
                FullState = "Texas"
            Case "UT"
                FullState = "Utah"
            Case "VT"
                FullState = "Vermont"
            Case "VA"
                FullState = "Virginia"
            Case "WA"
                FullState = "Washington"
            Case "WV"
                FullState = "West Virginia"
            Case "WI"
                FullState = "Wisconsin"
            Case "WY"
                FullState = "Wyoming"
            Case "AS"
                FullState = "American Samoa"
            Case "DC"
                FullState = "Dist. of Columbia"
            Case "FM"
                FullState = "Micronesia"
            Case "GU"
                FullState = "Guam"
            Case "MH"
                FullState = "Marshall Islands"
            Case "MP"
                FullState = "Northern Mariana Islands"
            Case "PW"
                FullState = "Palau"
            Case "PR"
                FullState = "Puerto Rico"
            Case "VI"
                FullState = "Virgin Islands"
            Case Else
                FullState = " Select State"
        End Select
    End Function

    ''' <summary>
    ''' Reads the card from the trimmed tournament path plus ".rrc" and replaces RCard. A type
    ''' refused by CardBinder raises a SerializationException that leaves this method unhandled. The
    ''' Using block still closes the file when that happens.
    ''' </summary>
    Public Sub OPenCard()
        Dim B As BinaryFormatter = New BinaryFormatter()
        B.Binder = New CardBinder()
        Using AChar As FileStream = File.OpenRead(Trim(Tour.TourFullPath) & ".rrc")
            RCard = CType(B.Deserialize(AChar), RobinCard)
        End Using
    End Sub
    ' A card file holds a RobinCard and the arrays of its fields; any other type it names is refused.
    Private Class CardBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Accepts RobinCard itself, or any type declared by one of its public fields, compared by
        ''' full name. The assembly name is ignored.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(RobinCard).FullName Then Return GetType(RobinCard)
            For Each F As System.Reflection.FieldInfo In GetType(RobinCard).GetFields()
                If typeName = F.FieldType.FullName Then Return F.FieldType
            Next
            Throw New System.Runtime.Serialization.SerializationException("Not a tournament card: " & typeName)
        End Function
    End Class
    ''' <summary>
    ''' Writes RCard to the same path OPenCard reads. File.Create truncates any existing card first.
    ''' </summary>
    Public Sub SaveCard()
        Dim AChar As FileStream = File.Create(Trim(Tour.TourFullPath) & ".rrc")
        Dim B As BinaryFormatter = New BinaryFormatter()
        B.Serialize(AChar, RCard)
        AChar.Close()
    End Sub

    ''' <summary>
    ''' Sets UpLine(1..128) to the identity, then rotates the first slots when Player falls short of
    ''' the bracket size. Runtime errors are reported through ErrorNotice, and Resume Next carries
    ''' on with the following statement.
    ''' </summary>
    Public Sub SetByeLine(NumHead As Short)
        On Error GoTo ErrorHand
        Dim DotA As Short = 0
        Dim i, j, k, Z As Short
        For i = 1 To 128
            UpLine(i) = i
        Next i

        ' Z becomes the smallest power of two from 2 to 128 that holds NumHead. For example, 12
        ' gives 16, while exactly 64 gives 64 and 65 gives 128.
        If NumHead > 64 Then
            Z = 128
        ElseIf NumHead < 65 And NumHead > 32 Then
            Z = 64
        ElseIf NumHead < 33 And NumHead > 16 Then
            Z = 32
        ElseIf NumHead < 17 And NumHead > 8 Then
            Z = 16
        ElseIf NumHead < 9 And NumHead > 4 Then
            Z = 8
        ElseIf NumHead < 5 And NumHead > 2 Then
            Z = 4
        ElseIf NumHead < 3 Then
            Z = 2
        End If
        ' Tours with this definition value keep the plain identity order.
        If Tour.TDefinition(3) >= 3106 Then Exit Sub
        Dim Top, Fix As Short
        If NumHead < Z Then
            Fix = Z - Player
            Top = ((Player - Fix) / 2) + 1
            k = NumHead
            DotA = 1
            Dim DotB As Short
            For DotB = 1 To k
                UpLine(DotB) = DotB
            Next DotB

            'Top for no byes
            DotA = Top
            Dim DotC As Short = (Top + Fix) - 1
            For i = 1 To DotC
                UpLine(DotA) = i
                DotA += 1
                If i = Fix Then DotA = 1
            Next i
        End If
        Exit Sub
ErrorHand:
        ErrorNotice(Err().Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Expects text laid out as "hh:mm AM" or "hh:mm PM", reading the hour from characters 1-2, the
    ''' minutes from 4-5 and the marker from 7-8. Anything without "AM" there is treated as PM.
    ''' </summary>
    Public Function MakeTime(TimeVal As String) As String 'to military
        If TimeVal = "Noon" Then
            MakeTime = "1200"
        ElseIf TimeVal = "Midnight" Then
            MakeTime = "2359"
        ElseIf Mid(TimeVal, 7, 2) = "AM" Then
            ' Midnight hour maps to "00", so "12:15 AM" gives "0015".
            If Mid(TimeVal, 1, 2) = "12" Then
                MakeTime = "00" & Mid(TimeVal, 4, 2)
            Else
                MakeTime = Mid(TimeVal, 1, 2) & Mid(TimeVal, 4, 2)
            End If
        ElseIf Val(Mid(TimeVal, 1, 2)) < 12 Then
            ' PM hours below 12 gain 12, so "03:45 PM" gives "1545". "12:30 PM" falls to the next
            ' branch and stays "1230".
            MakeTime = Format(Val(Mid(TimeVal, 1, 2)) + 12, "00") & Mid(TimeVal, 4, 2)
        Else
            MakeTime = Mid(TimeVal, 1, 2) & Mid(TimeVal, 4, 2)
        End If
    End Function
#Disable Warning IDE1006 ' Naming Styles
    Public Sub GoToVideo(Optional VidNum As String = "")
        ' A non-empty VidNum is appended as a "vid" query parameter. When BuildLinks returns "X",
        ' nothing is opened and no message is shown.
        Dim URLname As String = BuildLinks("TUT", "", "", False) & IIf(VidNum <> "", "?vid=" & VidNum, "")
        If URLname <> "X" Then
            If IsConnectionAvailable() Then
                RunShellExecute("open", URLname, 0, 0, 1)
            Else
                RC = MsgBox("No Internet connection detected.  Unable to reach """ & PubWebName & """.  Check your connection and retry.", MsgBoxStyle.OkOnly, GameName)
            End If
        End If
    End Sub
#Enable Warning IDE1006 ' Naming Styles
    Public Sub LogFromFile()
        'Checking if a player's username, which was saved to .dat, matches one that has a membership, if one has expired, then auto sign out.

        If LASTADOBE > 0 And LASTADOBE <> 9999 Then
            If LASTADOBE >= TodayNum Then
                Pool.ToolTip1.SetToolTip(Pool.picLine, "User: " & SessionUser & " validated")
                Pool.picLine.Image = Pool.picCon.Image
                UserFileLogged = True
                SetStringVal = True  'Do not pass go unless pass user verification
            Else
                UserFileLogged = False
                SetStringVal = False
                ' Settings are saved here only if one of the three flags was on.
                If Setting.MiscBool(9) Or Setting.MiscBool(13) Or Setting.LearnFlag(30) Then
                    Setting.MiscBool(9) = False 'Music
                    Setting.MiscBool(13) = False 'Robin Mode
                    Setting.LearnFlag(30) = False 'Court View
                    SaveSettings(False)
                End If
                Pool.imaBCA.Image = Nothing
                Pool.labTwit.Visible = False
                MySMSadvanced = False
                Pool.labTwit.Visible = False
                Newset.ShortVar(16) = 0 'MySMSadvanced
                SaveNewSet()
                Pool.ToolTip1.SetToolTip(Pool.picLine, "No validated membership currently logged")
                Pool.picLine.Image = Pool.picDis.Image
            End If
        Else
            UserFileLogged = False
            SetStringVal = False
            Pool.ToolTip1.SetToolTip(Pool.picLine, "No validated membership currently logged")
            Pool.picLine.Image = Pool.picDis.Image
        End If
        Pool.lblMessExp.Image = Pool.labStripWhite.Image
        Pool.lblMessExp.ForeColor = Color.Black
        Pool.mnuTour.ForeColor = Color.Navy
        ' 3400 is shown as no expiry even though it can pass the validation check above.
        If LASTADOBE = 3400 Or LASTADOBE = 0 Or LASTADOBE = 9999 Then
            Adviser = "Expiry: N/A"
            Pool.mnuTour.BackColor = Color.Gold
            Pool.mnuTour.Text = Adviser
        ElseIf LASTADOBE >= TodayNum Then
            ' M is the number of whole days remaining, and the shown count adds one to include
            ' today. For example, an expiry two days ahead gives M 2, "3 day(s) left" and an
            ' OrangeRed menu. M 0 shows "LAST DAY TO RENEW".
            Dim M As Short = LASTADOBE - TodayNum
            If M > 30 Then
                Adviser = "Expires: " & MakeDate(LASTADOBE, True, False, False)
                Pool.mnuTour.Text = Adviser
                Pool.mnuTour.BackColor = Color.Silver
            ElseIf M > 15 Then
                Adviser = LASTADOBE - TodayNum + 1 & " day(s) left"
                Pool.mnuTour.Text = Adviser
                Pool.mnuTour.BackColor = Color.Silver
            ElseIf M <= 15 Then
                Pool.lblMessExp.Image = Pool.labStripYel.Image
                If LASTADOBE - TodayNum = 0 Then
                    Adviser = "LAST DAY TO RENEW"
                Else
                    Adviser = LASTADOBE - TodayNum + 1 & " day(s) left"
                End If
                If LASTADOBE - TodayNum < 4 Then
                    Pool.mnuTour.BackColor = Color.OrangeRed
                Else
                    Pool.mnuTour.BackColor = Color.Gold
                End If
                Pool.mnuTour.Text = Adviser
            End If
        ElseIf LASTADOBE < TodayNum Then
            Pool.lblMessExp.ForeColor = Color.DarkRed
            Adviser = "Expired: " & MakeDate(LASTADOBE, True, False, False)
            Pool.mnuTour.BackColor = Color.Gold
            Pool.mnuTour.Text = Adviser
        Else
            Adviser = "Expiry: N/A"
            Pool.mnuTour.BackColor = Color.Gold
            Pool.mnuTour.Text = Adviser
        End If
        Pool.lblMessExp.Text = Adviser
        Pool.mnuTour.Visible = True
        ' Both the expired case and the no-membership case reach this block. It clears the
        ' features again and saves both setting stores unconditionally.
        If Not UserFileLogged Then
            Pool.imaBCA.Image = Nothing
            Pool.labTwit.Visible = False
            MySMSadvanced = False
            Pool.labTwit.Visible = False
            Newset.ShortVar(16) = 0 'MySMSadvanced
            SaveNewSet()
            Setting.MiscBool(9) = False 'Music
            Setting.MiscBool(13) = False 'Robin Mode
            Setting.LearnFlag(30) = False 'Court View
            SaveSettings(False)
            ' During a running tour or a simulation, hides the 128 JoePic boxes and sets each Tag
            ' to 0. It then moves the odd-numbered ImaRack boxes to 22 pixels left of their
            ' PlayRoot boxes. The range ends at 505 when Tsingle is below 4, and at MODLast2
            ' otherwise.
            If (Pool.TourON() And Tour.Tstatus > 0) Or IsTourSim Then
                Dim DotB As Integer
                For DotB = 1 To 128
                    Pool.JoePic(DotB).Visible = False
                    Pool.JoePic(DotB).Tag = 0
                Next DotB
                If Tour.Tsingle < 4 Then
                    For DotB = 257 To 505 Step 2
                        Pool.ImaRack(DotB).Left = Pool.PlayRoot(DotB).Left - 22
                    Next DotB
                Else
                    For DotB = 257 To MODLast2 Step 2
                        Pool.ImaRack(DotB).Left = Pool.PlayRoot(DotB).Left - 22
                    Next DotB
                End If
            End If
            Pool.Validation()
            If TrueReg Then
                Pool.mnuTour.BackColor = Color.Silver
            Else
                Pool.mnuTour.BackColor = Color.Red
            End If
            Pool.mnuTour.Visible = True
        Else
            ' For a logged member without TrueReg, the skull image appears only when both
            ' IDnotRecordedAtBudtour and Suspicious hold.
            If Not TrueReg Then
                If IDnotRecordedAtBudtour And Suspicious Then
                    Pool.mnuTour.Image = Pool.LabSkull.Image
                Else
                    Pool.mnuTour.Image = Pool.labTrueMem.Image
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The scale is the smaller of the width and height ratios between the two boxes, capped at 1
    ''' so the image is never enlarged. The ratio comes from control sizes but is applied to the
    ''' image's pixel size. For example, a 200x100 target and a 400x100 source give 0.5, so an
    ''' 800x600 image becomes 400x300. Any exception, such as a missing source image, is swallowed
    ''' and leaves picSee unchanged.
    ''' </summary>
    Public Sub FitMyPic(PicFit As PictureBox, picSee As PictureBox)
        Try
            Dim DotA As Double
            Dim ChartPic As New PictureBox
            Dim sile As Short = 0
            Dim C, D As Double
            C = picSee.Width / PicFit.Width
            D = picSee.Height / PicFit.Height
            If C > 1 And D > 1 Then
                DotA = 1
            ElseIf C = D Then
                DotA = C
            ElseIf C < D Then
                DotA = C
            Else
                DotA = D
            End If
            ChartPic.Image = PicFit.Image
            ' Drawing from a copy lets the temporary box and bitmap be disposed while the new
            ' bitmap is kept as picSee's image.
            Dim TempImage As New Bitmap(ChartPic.Image)
            Dim newsize As New Bitmap(CInt(TempImage.Width * DotA), CInt(TempImage.Height * DotA))
            Dim ImageSurface As Graphics = Graphics.FromImage(newsize)
            ImageSurface.DrawImage(TempImage, 0, 0, newsize.Width + sile, newsize.Height + sile)
            ImageSurface.Dispose()
            TempImage.Dispose()
            ChartPic.Image = Nothing
            ChartPic.Dispose()
            picSee.Image = newsize
        Catch ex As Exception
        End Try
    End Sub

End Module
