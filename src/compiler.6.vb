' Builds one HTML results report from every closed tournament file in the selected directory and
' opens it once written. ExportData walks the File1 list, loads each file through OpenTourFile and
' GetAllData, then reads the shared Tourd and MyHall state to write one row per placed player.
' Progress shows on PB1, and the CutItOut flag is polled between DoEvents calls so a run can stop
' early. Every path, whether finished, stopped or failed, closes the output and restores the
' cursor and progress controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class compiler
	Inherits System.Windows.Forms.Form
	

    ''' <summary>
    ''' Every field is a String, so values such as fees, dates and counts are held as text rather
    ''' than numbers.
    ''' </summary>
    Private Structure SQL
        Dim Name As String
        Dim MyDate As String
        Dim Time As String
        Dim Game As String
        Dim EntryFee As String
        Dim ProFee As String
        Dim ProCut As String
        Dim GreenFee As String
        Dim Status As String
        Dim Format As String
        Dim KickOut As String
        Dim KnockOut As String
        Dim SglTeam As String
        Dim Gender As String
        Dim Level As String
        Dim Regist As String
        Dim Handicap As String
        Dim Table As String
        Dim Calcutta As String
        Dim BreakPool As String
        Dim BreakFee As String
        Dim BreakSold As String
        Dim BreakDraw As String
        Dim BreakPot As String
        Dim BreakWin As String
        Dim MaxIn As String
        Dim MinIn As String
        Dim RanType As String
        Dim RaceType As String

    End Structure

    ''' <summary>
    ''' Writes a title row and a legend row first, then for each tournament a name row, a header row
    ''' and one data row for each player at each place.
    ''' </summary>
    Private Sub ExportData()

        '
        '  THIS WILL ONLY PICK UP CLOSED EVENTS!!
        '

        On Error GoTo EHdr

        Dim J As Integer
        Dim MaxBox As Short
        Dim LineOut As String
        Dim TGame As String
        Dim UpPath As String
        Dim Stufile As String
        Dim Cstuff38 As Boolean

        Dim Prize As Double

        Dim I As Integer
        Dim TmpS As String
        Dim F1 As StreamWriter

        Dim SBInFile As String
        Dim L As Integer
        Dim D As String
        Dim p1, P2 As Double
        Dim AF As String

        Dim P1check As Boolean

        ' An empty file list ends the export before any output file is created.
        If File1.Items.Count = 0 Then
            RC = MsgBox("No tournament data to export in current directory.", , GameName)
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub

        End If

        MaxBox = 0
        P1check = False
        Cstuff38 = False

        AF = ""

        SBInFile = "temp.html"

        SBInFile = "temp.html" '  THIS WILL GET YOU IN TROUBLE!!!!!!!!!!!!
        D = "&nbsp"
        RC = MsgBox("This report will output as " & SBInFile & vbCrLf & vbCrLf & _
        "Select ""File""-""Save as"" to save permanently with a meaningful name)", _
        , GameName)
        ' DoEvents lets the form repaint after the message box closes, before the wait cursor and
        ' progress bar appear.
        System.Windows.Forms.Application.DoEvents() 'RETURN THE CONTROL TO WINDOWS
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        PB1.Value = 0
        PB1.Visible = True
        labStop.Visible = True
        ' The maximum equals the file count, so the 1-based counter L fills the bar exactly on the
        ' last file.
        PB1.Maximum = File1.Items.Count
        System.Windows.Forms.Application.DoEvents()
        ' The flag is cleared first so that a stop from an earlier run does not end this one at
        ' once.
        CutItOut = False

        ' CreateText replaces any earlier temp.html, so each export overwrites the last unless it
        ' was saved under another name.
        F1 = File.CreateText(GamePath & HTMLPath & SBInFile) 'OPEN OUTPUT TO TEMP,HTML FILE

        LineOut = "<HTML><HEAD></HEAD><BODY>"
        F1.WriteLine(LineOut)


        LineOut = "<TABLE BORDER=1 FONTSIZE=-1 BGCOLOR=#e8e8e8 CELLPADDING=2>"
        F1.WriteLine(LineOut)

        UpPath = Dir1.Path
        UpPath = VB.Trim(UpPath)
        ' A trailing backslash is added so each file name can be appended directly to build a full
        ' path.
        If RRight(UpPath, 1) <> "\" Then
            UpPath = UpPath & "\"
        End If

        ' Eleven matches the number of column headers written for each tournament, so the spanning
        ' title rows cover the whole table.
        MaxBox = 11 'FORCE HEADER INFO

        Stufile = "FINAL RESULTS for all closed Tournaments in directory " & Dir1.Items.Item(DirectCast(Dir1, System.Windows.Forms.ListBox).SelectedIndex)


        LineOut = "<TR>" & vbCrLf
        LineOut = LineOut & " <TH nowrap colspan=" & MaxBox & " align='center'><font size='1'>" & VB.Trim(Stufile) & "</FONT></TH>" & vbCrLf
        LineOut = LineOut & "</TR>"
        F1.WriteLine(LineOut)
        LineOut = "<TR>" & vbCrLf
        LineOut = LineOut & " <TD nowrap colspan=" & CStr(MaxBox) & " align='left'><font size='1'>(F)ormat; ""S""ingle ""D""ouble ""M""ixed / (SK)ill / (PTS)Points</FONT></TD>" & vbCrLf
        LineOut = LineOut & "</TR>"
        F1.WriteLine(LineOut)

        ' File1 is indexed from zero, which is why each lookup uses L - 1.
        For L = 1 To File1.Items.Count 'COMPILE THE LIST BOXES
            PB1.Value = L
            PB1.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' DoEvents lets the form take input during the loop, so CutItOut can change between
            ' checks and the export stops at the next one.
            If CutItOut = True Then
                PB1.Visible = False
                labStop.Visible = False
                GoTo CloseOut
            End If

            'DO NOT PICK UP BU FILES
            If Mid(VB.Trim(File1.Items.Item(L - 1)), 1, 2) = "BU" Then GoTo LoopEnd

            TempOpen = UpPath & VB.Trim(File1.Items.Item(L - 1))
            Call OpenTourFile(TempOpen)

            'ONLY SHOW CLOSED TOURNAMENTS
            If Tourd.Tclose = False Then GoTo LoopEnd

            ' Takes the name from the file name, cutting at ".TMN" in any case: for "spring.tmn"
            ' InStr on the upper-cased text returns 7, and Mid keeps the first 6 characters,
            ' "spring".
            If Tourd.Tname <> Mid(File1.Items.Item(L - 1), 1, InStr(UCase(File1.Items.Item(L - 1)), ".TMN") - 1) Then
                Tourd.Tname = Mid(File1.Items.Item(L - 1), 1, InStr(UCase(File1.Items.Item(L - 1)), ".TMN") - 1)
            End If
            TGame = ""
            ' Type 1 gives 9-Ball and 3 gives 8-Ball. Type 2 uses the first ten characters of
            ' TGameSType, trimmed. Any other value leaves the column blank.
            Select Case Tourd.TGameType
                Case 1
                    TGame = "9-Ball"
                Case 3
                    TGame = "8-Ball"
                Case 2
                    TGame = VB.Trim(Mid(Tourd.TGameSType, 1, 10))
            End Select
            ' Player data has to be loaded before the rows below read it from Tourd.
            Call GetAllData()
            Stufile = UCase(Tourd.Tname)

            LineOut = "<TR>" & vbCrLf
            LineOut = LineOut & " <TH nowrap colspan=" & MaxBox & " align='center'><font size='1'>" & VB.Trim(Stufile) & "</FONT></TH>" & vbCrLf
            LineOut = LineOut & "</TR>"
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>TOURNEY</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>DATE</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>GAME</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>F</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>FULL NAME</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>ALIAS</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>SK</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>PRIZE</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>PTS</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)
            LineOut = "<TH nowrap align='center'><font size='1'>POSITION</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)

            LineOut = "<TH nowrap align='center'><font size='1'>ROSTER</FONT></TH>" & vbCrLf
            F1.WriteLine(LineOut)


            LineOut = "</TR>" & vbCrLf

            ' Tsingle = 1 reports 8 places, and any other value reports 13.
            For I = 1 To IIf(Tourd.Tsingle = 1, 8, 13)
                System.Windows.Forms.Application.DoEvents()
                If CutItOut = True Then
                    PB1.Visible = False
                    labStop.Visible = False
                    GoTo CloseOut
                End If

                ' The place label comes from DS for singles and from DR otherwise, indexed by the
                ' same place number.
                TmpS = IIf(Tourd.Tsingle = 1, DS(I), DR(I))
                If Tourd.Tsingle = 1 Then

                    ' Singles places 1 to 3 use PrizeD(1) to PrizeD(3), place 4 uses PrizeD(5),
                    ' and places 5 to 8 get 0.
                    Select Case I
                        Case 1 To 3
                            Prize = PrizeD(I)
                        Case 4
                            Prize = PrizeD(5)

                        Case Else
                            Prize = 0.0


                    End Select
                Else

                    ' Places 1 to 5 use PrizeD(1) to PrizeD(5), place 6 uses PrizeD(7), and later
                    ' places get 0.
                    Select Case I
                        Case 1 To 5
                            Prize = PrizeD(I)
                        Case 6
                            Prize = PrizeD(7)

                        Case Else
                            Prize = 0.0


                    End Select
                End If

                ' GetPrize supplies the amount shown in the PRIZE column for every player at this
                ' place.
                ThePrize = GetPrize(I)
                p1 = 0.0
                P2 = 0.0
                For J = 1 To HowMany
                    System.Windows.Forms.Application.DoEvents()
                    If CutItOut = True Then
                        PB1.Visible = False
                        labStop.Visible = False
                        GoTo CloseOut
                    End If
                    If Tourd.Tcompiled(J) = I Then

                        ' For a free entry the prize is halved and truncated, so 25 gives 12 to
                        ' each of p1 and P2. Otherwise P2 takes the whole prize. A zero
                        ' TCalcAmount leaves both at 0.
                        If Tourd.TCalcAmount(J) > 0.0 Then
                            If Tourd.TfreeBoolean(J) = True Then
                                p1 = Fix(Prize / 2)
                                P2 = p1
                            Else
                                P2 = Prize
                                p1 = 0.0
                            End If
                        End If
                        LineOut = "<TR>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & Tourd.Tname & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & MakeDate(Tourd.EventDate, True, False) & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & TGame & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        ' Tsingle 1 gives S and 2 gives D, and any other value gives M, as the
                        ' legend row explains.
                        LineOut = "<TD nowrap align='center'><font size='1'>" & IIf(Tourd.Tsingle = 1, "S", IIf(Tourd.Tsingle = 2, "D", "M")) & "</FONT></TD>" & vbCrLf

                        F1.WriteLine(LineOut)

                        ' An asterisk after the full name marks players flagged in IsSQLplayer,
                        ' and a space is written otherwise.
                        LineOut = "<TD nowrap align='center'><font size='1'>" & Tourd.TPlayFullName(J) & IIf(Tourd.IsSQLplayer(J), "*", " ") & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & Tourd.TPlayName(J) & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & Tourd.Tskill(J) & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        ' The prize is written with two decimals, so 12.5 appears as 12.50.
                        LineOut = "<TD nowrap align='center'><font size='1'>" & Format(ThePrize, "0.00") & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        ' Points come from MyHall by place, using HSP for singles and HDP
                        ' otherwise.
                        LineOut = "<TD nowrap align='center'><font size='1'>" & IIf(Tourd.Tsingle = 1, MyHall.HSP(I), MyHall.HDP(I)) & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & TmpS & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "<TD nowrap align='center'><font size='1'>" & HowMany & "</FONT></TD>" & vbCrLf
                        F1.WriteLine(LineOut)

                        LineOut = "</TR>" & vbCrLf
                        F1.WriteLine(LineOut)

                    End If

                Next


            Next


LoopEnd:

        Next

        ' Only a run that reaches the end of the file loop writes these closing tags.
        LineOut = "</TABLE></BODY></HTML>"

        F1.WriteLine(LineOut)


' A finished run and a stopped run both arrive here, so the file is closed and the progress
' controls hidden either way.
CloseOut:
        F1.Close()
        PB1.Visible = False
        labStop.Visible = False
        Cursor = System.Windows.Forms.Cursors.Default
        ' The report is handed to the shell's "open" verb, so it appears in whatever program
        ' handles HTML files.
        Call RunShellExecute("open", GamePath & HTMLPath & SBInFile, CType(0, Long), CType(0, Long), 1)
        System.Windows.Forms.Application.DoEvents()
        Exit Sub

        ' ******************************** ERROR HANDLING ROUTINES ***************************************

EHdr:
        ' The error number and the routine name are passed on so the notice can say where the
        ' failure happened.
        Call ErrorNotice(Err.Number, "ExportData")
        ' Any error is reported and the export ends, closing whatever output was opened.
        If F1 IsNot Nothing Then F1.Close()
        PB1.Visible = False
        labStop.Visible = False
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

End Class
