' Builds UpCVS, the comma-separated text that lays out the tournament chart for upload, by walking
' a blueprint text row by row. Rows whose first field contains "CSVX" open a section, and field 1
' names it. Each later row is handled by the branch for the current section: its layout fields are
' copied or adjusted, and a value read from the matching control on the Pool form is appended.
' MakeTour fills the shared RootHeight and RootXY while it works, and the SCHED branch reads
' RootXY(511) from the ROOTS rows, so ROOTS rows must come earlier in the blueprint. After the
' loop, champion data and picture positions are appended to the same text.
Imports FluentFTP
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Drawing.Printing
Imports System.Configuration

Imports System.Windows.Forms

Partial Class frmUpload
    Inherits System.Windows.Forms.Form

#Region " Make Tournament EM4 Upload-Download "

    ''' <summary>
    ''' TheBPrint, when given, replaces the usual blueprint source; with the default empty string
    ''' SetBluePrint chooses the blueprint instead.
    ''' </summary>
    Public Sub MakeTour(Optional TheBPrint As String = "")
        ' BugTracer records the last stage reached, so the handler at the end can report where an
        ' error happened.
        On Error GoTo ErrorHandler : BugTracer = 1
        Dim RLeng As Short = 0
        Dim RootWXY As Short
        Dim RemPnts As String
        Dim RootWeight As String
        Dim LastRootNumber As Short
        Dim Mainid As String
        Dim BACKMATCH As String
        Dim UpCVShold As String = ""
        Dim WorkArr() As String
        Dim Ronum As Int16
        Dim Rwei As Int16

        Dim DateStr As String = ""
        Dim DayStr As String = ""

        ' MakeDate is expected to return six digits: day in positions 0-1, month in 2-3 and a
        ' two-digit year in 4-5.
        DateStr = MakeDate(Tour.EventDate, False, False, False)
        ' The month digits index MonthID, and the year digits are added to 2000, giving text in
        ' the form "Month d/yyyy".
        DateStr = MonthID(Val(DateStr.Substring(2, 2))) & " " & Val(DateStr.Substring(0, 2)) & "/" & 2000 + Val(DateStr.Substring(4, 2))
        ' The weekday index is (EventDate - 2) Mod 7 + 1, which runs from 1 to 7; for EventDate 9
        ' it is 7 Mod 7 + 1 = 1.
        DayStr = WeekDN((Tour.EventDate - 2) Mod 7 + 1) & " " & DateStr

        BugTracer = 2 'Make Big Array - either blue print or conmem
        ' BluePrintText is pointed at TESTBPRINT, so the loop below reads the supplied text
        ' through the same reference SetBluePrint would set.
        If TheBPrint <> "" Then
            TESTBPRINT.Text = TheBPrint
            BluePrintText = TESTBPRINT
        Else
            SetBluePrint()
        End If

        BugTracer = 3
        ' RootHeight and UpCVS are shared, so they are reset here; otherwise output from an
        ' earlier call would be kept.
        RootHeight = 0
        UpCVS = ""

        BugTracer = 4
        ' Splitting on vbCr alone leaves any following line feed at the start of the next element,
        ' and copying field 0 carries that break into UpCVS.
        For Each Element As String In BluePrintText.Text.Split(CChar(vbCr))

            BugTracer = 5
            ' Trim removes spaces but not a line feed, so a row holding only the leftover line
            ' feed has length 1 and ends the blueprint; any rows after it are ignored.
            If Len(Trim(Element)) <= 1 Then
                Exit For
            End If

            ' Fields are indexed by position; most sections read fields 0 to 4, and CSVX, SETTINGS
            ' and LINES rows also read field 5.
            WorkArr = Split(Element, ",")

            BugTracer = 6
            ' InStr is used rather than equality because field 0 may begin with the leftover line
            ' feed.
            If InStr(WorkArr(0), "CSVX") Then
                For i As Integer = 0 To 5
                    UpCVS &= WorkArr(i) & IIf(i < 5, ",", "")
                Next
                ' The section name stays in force for every following row until the next CSVX row.
                UpCVShold = WorkArr(1)
            Else

                ' Field 0 of a data row is the control index on the Pool form; field 1 and field 2
                ' are the coordinates that RootXY later keeps for that index.
                Select Case UpCVShold '-----Continue here if WorkArr(0).InStr("CSVX") is false

                    Case "SETTINGS"
                        BugTracer = 7
                        ' Commas are stripped from the tournament and game names so they cannot
                        ' split the field. Mid(..., 2) drops the first character of field 0, which
                        ' is the leftover line break; this row supplies its own vbCrLf.
                        UpCVS &= vbCrLf & "TOURNAMENT: " & Trim(Tour.Tname).Replace(",", "") & " / " & My.Forms.Pool.ReturnGame().Replace(",", "") & " / " & Trim(Mid(WorkArr(0), 2)) & " / " & DayStr & " / " & Trim(MyHall.Hall) & ","
                        For i As Integer = 1 To 5
                            UpCVS &= WorkArr(i) & IIf(i < 5, ",", "")
                        Next

                    Case "TOPPOS"
                        BugTracer = 8
                        For i As Integer = 0 To 4
                            UpCVS &= WorkArr(i) & ","
                        Next
                        ' The row's index picks which lblPos label text is appended as the sixth
                        ' field.
                        UpCVS &= My.Forms.Pool.lblPos(WorkArr(0)).Text


                    Case "TOPDOL"

                        RemPnts = ""
                        BugTracer = 9
                        ' A hidden dollar label still writes the five layout fields, with an empty
                        ' last field.
                        If My.Forms.Pool.lblDol(WorkArr(0)).Visible Then
                            RemPnts = My.Forms.Pool.ToolTip1.GetToolTip(My.Forms.Pool.lblDol(WorkArr(0))).ToString
                            ' The tooltip is cut before its first "/", trimmed, has asterisks
                            ' removed and is prefixed with DolSign.
                            RemPnts = DolSign & Trim(Mid(RemPnts, 1, InStr(RemPnts, "/") - 1)).Replace("*", "")
                            For i As Integer = 0 To 4
                                UpCVS &= WorkArr(i) & ","
                            Next
                            UpCVS &= RemPnts
                        Else
                            For i As Integer = 0 To 4
                                UpCVS &= WorkArr(i) & ","
                            Next
                            UpCVS &= ""
                        End If

                    Case "LINES"
                        BugTracer = 10
                        ' In this race layout the row is rewritten with 250 in field 0 and 800 in
                        ' field 2 and starts its own line; other fields pass through.
                        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                            For i As Integer = 0 To 5
                                If i = 0 Then
                                    UpCVS &= vbCrLf & "250,"
                                ElseIf i = 2 Then
                                    UpCVS &= "800,"
                                Else
                                    UpCVS &= WorkArr(i) & IIf(i < 5, ",", "")
                                End If
                            Next
                        Else
                            For i As Integer = 0 To 5
                                UpCVS &= WorkArr(i) & IIf(i < 5, ",", "")
                            Next
                        End If

                    Case "ROOTS"
                        BugTracer = 11
                        ' The root's back colour is mapped to a weight from 1 to 7. A colour
                        ' outside these seven leaves Rwei at the value from the previous root row,
                        ' or 0 on the first.
                        Select Case My.Forms.Pool.PlayRoot(WorkArr(0)).BackColor
                            Case SchemeCol(5) : Rwei = 1
                            Case SchemeCol(0) : Rwei = 2
                            Case SchemeCol(1) : Rwei = 3
                            Case SchemeCol(2) : Rwei = 4
                            Case SchemeCol(3) : Rwei = 5
                            Case SchemeCol(4) : Rwei = 6
                            Case SchemeCol(6) : Rwei = 7
                        End Select

                        ' When Tsingle is 3, roots 256 and 510 get fixed weights of 7 and 1
                        ' whatever their colour.
                        If Tour.Tsingle = 3 And (WorkArr(0) = 256 Or WorkArr(0) = 510) Then
                            If WorkArr(0) = 256 Then Rwei = 7 Else Rwei = 1
                        End If
                        ' RLeng is measured once, from WhoIsXTop for NotCenterStart. Each root's
                        ' own WhoIsXTop is then compared with it to set field 3 to 124 and shift
                        ' field 1 by 20 in either direction.
                        If Tour.TRanMan = 4 And Tour.Tsingle <> 5 Then
                            If RLeng = 0 Then
                                My.Forms.Pool.WhoIs(NotCenterStart, 0, False, False, True)
                                RLeng = WhoIsXTop
                            End If
                            My.Forms.Pool.WhoIs(WorkArr(0), 0, False, False, True)
                            ' The branches are tested in order, so a root at 257 or above that
                            ' lies left of RLeng takes the -20 shift even when it is also past
                            ' NotCenterStart.
                            If WorkArr(0) >= 257 And WhoIsXTop < RLeng And Tour.Tsingle > 1 Then
                                WorkArr(3) = "124"
                                WorkArr(1) -= 20
                            ElseIf (WorkArr(0) >= FirstRootVisible And WorkArr(0) < NotCenterStart) Then
                                WorkArr(3) = "124"
                            ElseIf WorkArr(0) >= NotCenterStart Then
                                If WhoIsXTop = RLeng Then
                                    WorkArr(3) = "124"
                                    WorkArr(1) += 20
                                ElseIf WhoIsXTop > RLeng Then
                                    WorkArr(3) = "124"
                                    WorkArr(1) -= 20
                                End If
                            End If
                        End If

                        For i As Integer = 0 To 4

                            ' In the race layout field 1 is fixed: 730 or 700 for even roots,
                            ' depending on TRanMan, and 400 for odd roots. Field 3 becomes 190 or
                            ' 160. RootWXY keeps the x for RootXY below.
                            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                                If i = 1 Then
                                    If WorkArr(0) Mod 2 = 0 Then
                                        If Tour.TRanMan = 4 Then
                                            UpCVS &= "730,"
                                            RootWXY = 730
                                        Else
                                            UpCVS &= "700,"
                                            RootWXY = 700
                                        End If
                                    Else
                                        UpCVS &= "400,"
                                        RootWXY = 400
                                    End If
                                ElseIf i = 3 Then
                                    If Tour.TRanMan = 4 Then UpCVS &= "190," Else UpCVS &= "160,"
                                Else
                                    UpCVS &= WorkArr(i) & ","
                                End If

                            Else
                                UpCVS &= WorkArr(i) & ","
                            End If
                        Next

                        ' The weight is written as the sixth field, and the player text follows as
                        ' the seventh.
                        UpCVS &= Rwei & ","

                        BugTracer = 12
                        ' With TRanMan 4 outside the race layout, empty, bye and "N/A" names are
                        ' written as they are. Other names are converted by GetMainId, with " / "
                        ' replaced by "|".
                        If Tour.TRanMan = 4 And Tour.Tsingle <> 5 Then
                            If My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "" Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = ByeName Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "N/A" Then
                                Mainid = My.Forms.Pool.PlayRoot(WorkArr(0)).Text
                            Else
                                Mainid = My.Forms.Pool.GetMainId(My.Forms.Pool.PlayRoot(WorkArr(0)).Text, False, False, False, False)
                                Mainid = Mainid.Replace(" / ", "|")
                            End If
                        Else
                            ' CHIPresultsOUT text (BACKMATCH) is added only when both race flags
                            ' are set; in every other case it is cleared.
                            If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then

                                ' A weight-5 root in status 1 with the wait list hidden is written
                                ' as "Wait-list Hidden", skipping the lookup of the name.
                                If Tour.Tstatus = 1 And Rwei = 5 And WaitIsHidden = True Then
                                    Mainid = "Wait-list Hidden"
                                    GoTo Writeit

                                End If

                                BACKMATCH = My.Forms.Pool.CHIPresultsOUT(False, My.Forms.Pool.PlayRoot(WorkArr(0)).Text, False)
                                If Tour.TRanMan = 4 Then
                                    If My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "" Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = ByeName Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "N/A" Then
                                        Mainid = My.Forms.Pool.PlayRoot(WorkArr(0)).Text
                                    Else
                                        Mainid = My.Forms.Pool.GetMainId(My.Forms.Pool.PlayRoot(WorkArr(0)).Text, False, False, False, False)
                                        Mainid = Mainid.Replace(" / ", "|") & BACKMATCH
                                    End If
                                    GoTo Writeit
                                End If

                            Else
                                BACKMATCH = ""
                            End If

                            ' The converted id is used only when uploading the final Fargo or when
                            ' LearnFlag(42) is off; otherwise the displayed text is sent with
                            ' BACKMATCH added.
                            If UploadingFinalFargo = True Or Setting.LearnFlag(42) = False Then

                                If My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "" Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = ByeName Or _
                                    My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "N/A" Or My.Forms.Pool.PlayRoot(WorkArr(0)).Text = "CANCELLED" Then
                                    Mainid = My.Forms.Pool.PlayRoot(WorkArr(0)).Text
                                Else
                                    Mainid = My.Forms.Pool.GetMainId(My.Forms.Pool.PlayRoot(WorkArr(0)).Text, False, False, False, False) & BACKMATCH
                                End If
                            Else
                                Mainid = My.Forms.Pool.PlayRoot(WorkArr(0)).Text & BACKMATCH
                            End If
                        End If

Writeit:
                        BugTracer = 13
                        ' Knock-out display applies only when Tsingle is 3. Root 256 always shows
                        ' KNOCK-OUT, 510 shows N/A, and other roots show KNOCK-OUT when their
                        ' SelImage knock image is visible.
                        If Tour.Tsingle = 3 Then
                            If WorkArr(0) = 256 Or WorkArr(0) = 510 Then
                                If WorkArr(0) = 256 Then
                                    UpCVS &= "KNOCK-OUT"
                                Else
                                    UpCVS &= "N/A"
                                End If
                            Else
                                Dim k As Short = SelImage(WorkArr(0))
                                If k > 0 Then
                                    If My.Forms.Pool.imaKnock(k).Visible Then
                                        UpCVS &= "KNOCK-OUT"
                                    Else
                                        UpCVS &= Mainid
                                    End If
                                Else
                                    UpCVS &= Mainid
                                End If
                            End If
                        Else
                            UpCVS &= Mainid
                        End If

                        ' RootHeight is taken from field 4 of the first root row only.
                        If RootHeight = 0 Then RootHeight = WorkArr(4)

                        ' RootXY records the final x and y per root, including the race override
                        ' or the ±20 shift, for later use by SCHED.
                        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                            RootXY(WorkArr(0), 1) = RootWXY
                            RootXY(WorkArr(0), 2) = WorkArr(2)
                        Else
                            RootXY(WorkArr(0), 1) = WorkArr(1)
                            RootXY(WorkArr(0), 2) = WorkArr(2)
                        End If

                    Case "FLOW"

                        BugTracer = 14
                        ' Rows whose rank label is hidden write nothing at all, not even a line
                        ' break.
                        If My.Forms.Pool.NewRank(WorkArr(0)).Visible = True Then
                            If Tour.TRanMan = 4 And Tour.Tsingle <> 5 Then
                                If WorkArr(0) >= NotCenterStart Then
                                    My.Forms.Pool.WhoIs(WorkArr(0), 0, False, False, True)
                                    ' Roots past NotCenterStart at exactly RLeng shift 40 right.
                                    ' RLeng is only set by a ROOTS row under the same TRanMan 4
                                    ' condition.
                                    If WhoIsXTop = RLeng Then WorkArr(1) += 40
                                End If
                            End If
                            For i As Integer = 0 To 4
                                UpCVS &= WorkArr(i) & ","
                            Next
                            ' Line breaks in the rank text become spaces so the entry stays on one
                            ' CSV line.
                            UpCVS &= My.Forms.Pool.NewRank(WorkArr(0)).Text.Replace(vbCrLf, " ")
                        End If

                    Case "SCHED"
                        BugTracer = 15
                        For i As Integer = 0 To 4
                            ' In the race layout field 1 is replaced by 247. Otherwise roots past
                            ' NotCenterStart, except 255, whose WhoIsXTop is at least RLeng move
                            ' 20 right before field 1 is written.
                            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
                                If i = 1 Then
                                    UpCVS &= "247,"
                                Else
                                    UpCVS &= WorkArr(i) & ","
                                End If
                            Else
                                If Tour.TRanMan = 4 And Tour.Tsingle <> 5 And WorkArr(0) >= NotCenterStart And i = 1 Then
                                    My.Forms.Pool.WhoIs(WorkArr(0), 0, False, False, True)
                                    If WhoIsXTop >= RLeng And WorkArr(0) <> 255 Then WorkArr(1) += 20
                                End If
                                UpCVS &= WorkArr(i) & ","
                            End If
                        Next

                        ' Tsingle 5 writes the trimmed time text, or nothing when the label is
                        ' hidden or both race flags are set.
                        If Tour.Tsingle = 5 Then
                            BugTracer = 16
                            If My.Forms.Pool.PlayTime(WorkArr(0)).Visible Then
                                If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                                    UpCVS &= ""
                                Else
                                    UpCVS &= Trim(My.Forms.Pool.PlayTime(WorkArr(0)).Text)
                                End If
                            Else
                                UpCVS &= ""
                            End If
                        Else
                            'Single-Elm SkedTime in UpCVS
                            BugTracer = 17
                            ' In status 1, an odd root below 509 coloured SchemeCol(2) with no
                            ' rack image, and a hidden time label or a twin, gets the WhichTable
                            ' result for its player instead of a time.
                            If Tour.Tstatus = 1 Then
                                If WorkArr(0) < 509 And WorkArr(0) Mod 2 = 1 Then
                                    If My.Forms.Pool.PlayRoot(WorkArr(0)).BackColor = SchemeCol(2) And My.Forms.Pool.ImaRack(WorkArr(0)).Visible = False Then
                                        If My.Forms.Pool.PlayTime(WorkArr(0)).Visible = False Or _
                                            (My.Forms.Pool.PlayTime(WorkArr(0)).Visible = True And My.Forms.Pool.RootIsATwin(WorkArr(0))) Then
                                            UpCVS &= WhichTable(My.Forms.Pool.PlayRoot(WorkArr(0)).Text)
                                            GoTo WriteIt2
                                        End If
                                    End If
                                End If
                            End If

                            ' A hidden time label adds nothing to the row, which still ends after
                            ' the fifth field.
                            If My.Forms.Pool.PlayTime(WorkArr(0)).Visible = False Then
                            ElseIf My.Forms.Pool.PlayTime(WorkArr(0)).Height = PtimeDBLheight Then
                                If Tour.EnableScheduling = True And Tour.TimeLock <> 2 Then
                                    If InStr(My.Forms.Pool.PlayTime(WorkArr(0)).Text, "AM") Or InStr(My.Forms.Pool.PlayTime(WorkArr(0)).Text, "PM") Then
                                        UpCVS &= Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 1, 7) & "*" & Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 9)
                                    ElseIf InStr(My.Forms.Pool.PlayTime(WorkArr(0)).Text, ":") Then
                                        If My.Forms.Pool.PlayRoot(WorkArr(0)).BackColor <> SchemeCol(4) Then
                                            UpCVS &= Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 1, 5) & "*" & Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 7)
                                        Else
                                            UpCVS &= My.Forms.Pool.PlayTime(WorkArr(0)).Text.Replace(vbCrLf, "*")
                                        End If
                                    Else
                                        UpCVS &= My.Forms.Pool.PlayTime(WorkArr(0)).Text.Replace(vbCrLf, "*")
                                    End If
                                Else
                                    UpCVS &= My.Forms.Pool.PlayTime(WorkArr(0)).Text.Replace(vbCrLf, "*")
                                End If

                            ElseIf InStr(My.Forms.Pool.PlayTime(WorkArr(0)).Text, "AM") = 0 And InStr(My.Forms.Pool.PlayTime(WorkArr(0)).Text, "PM") = 0 Then
                                ' Single-height text without AM or PM is trimmed. With AM or PM
                                ' the eighth character is replaced by a space.
                                UpCVS &= Trim(My.Forms.Pool.PlayTime(WorkArr(0)).Text)
                            Else
                                UpCVS &= Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 1, 7) & " " & Mid(My.Forms.Pool.PlayTime(WorkArr(0)).Text, 9)
                            End If
WriteIt2:
                            ' After root 507, an extra row for time label 509 is added, placed
                            ' from RootXY(511): x + 20 and y - label height - 8. For (600, 300)
                            ' and height 30 this gives "509,620,262,,,".
                            If WorkArr(0) = 507 Then
                                If My.Forms.Pool.PlayTime(509).Text <> "" And My.Forms.Pool.RootIsATwin(509) = False Then
                                    UpCVS &= vbCrLf & "509," & RootXY(511, 1) + 20 & "," & RootXY(511, 2) - My.Forms.Pool.PlayTime(509).Height - 8 & ",,,"
                                    UpCVS &= My.Forms.Pool.PlayTime(509).Text.Replace(vbCrLf, "*")
                                ElseIf Tour.Tstatus = 1 Then
                                    ' With no own time text for 509, or when 509 is a twin, the
                                    ' table from WhichTable for root 256's player is written
                                    ' instead, under the same colour and rack test as above.
                                    If My.Forms.Pool.PlayRoot(256).BackColor = SchemeCol(2) And My.Forms.Pool.ImaRack(255).Visible = False Then
                                        If My.Forms.Pool.PlayTime(509).Visible = False Or _
                                            (My.Forms.Pool.PlayTime(509).Visible = True And My.Forms.Pool.RootIsATwin(509)) Then
                                            UpCVS &= vbCrLf & "509," & RootXY(511, 1) + 20 & "," & RootXY(511, 2) - My.Forms.Pool.PlayTime(509).Height - 8 & ",,,"
                                            UpCVS &= WhichTable(My.Forms.Pool.PlayRoot(256).Text)

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' Rows in any other section are dropped.
                    Case Else 'Not SETTINGS,TOPPOS,TOPDOL,LINES,ROOTS,FLOW,SCHED

                End Select
            End If

            LastRootNumber += 1
        Next

        ' An empty result becomes "Blueprint Error", and the champion and picture steps are
        ' skipped.
        If UpCVS = "" Then
            UpCVS = "Blueprint Error"
            Exit Sub
        End If
        BugTracer = 18
        ' Champion data is gathered only when Tstatus is 2.
        If Tour.Tstatus = 2 Then GetChampData()

        BugTracer = 19
        ' PicPlacement runs before PicPos is read, and its rows follow a new CSVX PLAYPIC header
        ' line.
        PicPlacement()
        UpCVS &= vbCrLf & "CSVX,PLAYPIC,,,," & vbCrLf
        UpCVS &= PicPos
        BugTracer = 20
        Exit Sub
ErrorHandler:
        ' The message carries the error number, the method name and the BugTracer stage.
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString & "/ Bugtracer: " & BugTracer)
        ' Resume Next continues after the failing statement, so a failed row can leave a partial
        ' line in UpCVS while the loop goes on.
        Resume Next
    End Sub
#End Region

End Class
