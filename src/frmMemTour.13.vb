' Writes the registered players to an HTML table file, roster.html, under GamePath & HTMLPath,
' then opens that file with the shell. RosterToHTML reads the shared Tour, TourRR and Pool state
' and the count of List2. It picks one of four column layouts from the Calcutta and BreakPool
' flags. For each player it builds one fixed-width text line in the StringToPrint field and cuts
' that line into table cells by character offset. It adds up fee totals for a closing summary row.
Option Explicit On
Imports VB = Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmMemTour
    Inherits System.Windows.Forms.Form

#Region "Imports"
#End Region
#Region "Declarations"
    Private Const L As Short = 1
#End Region


    ''' <summary>
    ''' The header row, the per-player loop and the cell offsets all depend on the same
    ''' Calcutta/BreakPool branch. A column added to one of them must be added to all three, and the
    ''' offsets after it must be shifted.
    ''' </summary>
    Private Sub RosterToHTML()
        On Error GoTo Err_RosterToHTML
        ' An empty List2 ends the routine before any file is created, so an existing roster.html
        ' is left as it is.
        If List2.Items.Count = 0 Then
            RC = MsgBox("There are no registration to export.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        Dim Lines As Short = 0
        Dim MyOutput As String = ""
        Dim FeeTotal As Double = 0
        Dim FeeDueTotal As Double = 0
        Dim Warning As Boolean = False
        Dim I As Short
        Dim noname As String = "&nbsp"
        Dim mystream As System.IO.StreamWriter
        Dim MyData As String = ""

        ' Warning blocks the team-member rows for every player and brings up the explanation
        ' message only after the file has been written.
        If Tour.Tteam AndAlso Not CorrectDatabase Then
            Warning = True
        End If
        ' This note appears only for a starting team tournament of type 5 whose TRaceArr(3, 1) is
        ' still zero. The same zero test switches the last header below to "Rnd Fee" in the plain
        ' layout.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 And Tour.Tteam And Tour.Tstatus = Tournament_Status.Tmt_Starting Then
            RC = MsgBox("The Round-Robin Scoring-system & Handicap will be selected after the draw, skill in use will output as ""Skill-A"" for now.", MsgBoxStyle.OkOnly, GameName)
        End If
        Dim FileName As String = "roster.html"
        ' File.CreateText overwrites any existing roster.html, so each export replaces the
        ' previous one.
        mystream = System.IO.File.CreateText(GamePath & HTMLPath & FileName)
        ' The message box is modal, so the writer created above stays open while the user reads
        ' this.
        RC = MsgBox("This report will output as " & FileName & vbCrLf & vbCrLf & "Select ""File""-""Save as"" to save permanently with a meaningful name)", MsgBoxStyle.OkOnly, GameName)


        MyData = "<HTML><HEAD></HEAD><BODY>"
        mystream.WriteLine(MyData)
        MyData = "<TABLE BORDER=1 FONTSIZE=-1 BGCOLOR=#ffffff CELLPADDING=2>"
        mystream.WriteLine(MyData)
        MyData = "<TR>"
        mystream.WriteLine(MyData)
        MyData = "<TD align='center'><font size='1'>Pos</FONT></TD>"
        mystream.WriteLine(MyData)
        MyData = "<TD align='center'><font size='1'>Draw</FONT></TD>"
        mystream.WriteLine(MyData)
        MyData = "<TD align='center'><font size='1'>League</FONT></TD>"
        mystream.WriteLine(MyData)

        MyData = "<TD align='center'><font size='1'>Alias</FONT></TD>"
        mystream.WriteLine(MyData)
        MyData = "<TD align='center'><font size='1'>Full Name</FONT></TD>"
        mystream.WriteLine(MyData)
        MyData = "<TD align='center'><font size='1'>Fee +/-</FONT></TD>"
        mystream.WriteLine(MyData)

        ' The skill header is left out for type 5 with win-only scoring. Every row loop tests the
        ' same condition, so rows keep the same cell count as the header.
        If Not (Tour.Tsingle = 5 And TourRR.TScoringSystem = rrMatchResult.Win) Then
            MyData = "<TD align='center'><font size='1'>" & Pool.RTskillVar(False) & "</FONT></TD>"
            mystream.WriteLine(MyData)
        End If

        ' Each of the four branches tests both flags in full. A flag value other than 1 counts as
        ' "not", so exactly one branch runs.
        If Tour.Calcutta = 1 And Tour.BreakPool = 1 Then 'AUCTION
            MyData = "<TD align='center'><font size='1'>BP</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Fee Due</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Auction</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Owner</FONT></TD>"
            mystream.WriteLine(MyData)
        ElseIf Not Tour.Calcutta = 1 And Tour.BreakPool = 1 Then
            MyData = "<TD align='center'><font size='1'>BP</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Fee Due</FONT></TD>"
            mystream.WriteLine(MyData)
        ElseIf Tour.Calcutta = 1 And Not Tour.BreakPool = 1 Then 'AUCTION
            MyData = "<TD align='center'><font size='1'>Fee Due</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Auction</FONT></TD>"
            mystream.WriteLine(MyData)
            MyData = "<TD align='center'><font size='1'>Owner</FONT></TD>"
            mystream.WriteLine(MyData)
        ElseIf Not Tour.Calcutta = 1 And Not Tour.BreakPool = 1 Then
            ' This is the only layout where the last column header changes. The row cells below
            ' still take the fee-due amount from Mydue either way.
            If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 Then
                MyData = "<TD align='center'><font size='1'>Rnd Fee</FONT></TD>"
            Else
                MyData = "<TD align='center'><font size='1'>Fee Due</FONT></TD>"
            End If

            mystream.WriteLine(MyData)
        End If
        MyData = "</TR>"
        mystream.WriteLine(MyData)
        ' StringToPrint and Player are shared fields, not locals. After this routine they hold the
        ' last player's text line and the player count.
        StringToPrint = ""

        ' Players are taken as positions 1 to the List2 count, and those positions index the Tour
        ' arrays directly.
        Player = List2.Items.Count

        If Tour.Calcutta = 1 And Tour.BreakPool = 1 Then 'AUCTION
            For I = 1 To Player
                ' The paid fee is read from the TPlayFeePaid slot at I + 128, not at I. It is
                ' formatted straight into MyOutput rather than cut out of StringToPrint.
                MyOutput = Format(Tour.TPlayFeePaid(I + 128), "##0.00")
                FeeTotal += Tour.TPlayFeePaid(I + 128)
                FeeDueTotal += Mydue(I, False)
                ' Field layout by 1-based position: Pos 1-3, " / " 4-6, draw 7-9, league 13-15,
                ' alias 19-30, full name 32-66, skill 68-75, BP 77-78, fee due 80-87, auction
                ' 89-96, owner 98-122. PadLeft and PadRight only pad, so these offsets hold only
                ' while each value fits its width. Example: I = 7 with manual draw 12 gives "  7 /
                ' 12".
                StringToPrint = Format(I, "0").PadLeft(3, " ") & " / " & IIf(Tour.TRanMan = Draw_Type.Man, Format(Tour.TManDraw(I), "##0").PadLeft(3, " "), "---") & "   " _
                        & RTleagueC(Tour.TWorldStd(I)).PadLeft(3, " ") & "   " _
                        & Trim(Tour.TPlayName(I)).PadRight(12, " ") & " " _
                        & Make25Max(Tour.TPlayFullName(I), 35, False).PadRight(35, " ") & " " _
                        & Pool.RTskillRankToShow(I, "", True, True, False, False).PadRight(8, " ") & " " _
                                & Format(Tour.TBreakBought(I), "#0").PadLeft(2, " ") & " " _
                        & Format(Mydue(I, False), "0.00").PadLeft(8, " ") & " " _
                        & Format(Tour.TCalcAmount(I), "0.00").PadLeft(8, " ") & " " _
                        & Trim(Tour.TCalcOwner(I)).PadRight(25, " ") & "  ___________" & vbCrLf

                'This is the one to print Team member between each player and could be done for all others
                Lines = 11
                MyData = "<TR>"
                mystream.WriteLine(MyData)
                ' Mid is 1-based. For player 7 it returns "  7", and Mid(StringToPrint, 7, 3)
                ' returns " 12" for the draw. Under a random draw it returns "---".
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 1, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 7, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                ' A blank league code becomes noname ("&nbsp") so the cell still shows a border.
                ' The owner cell uses the same substitution.
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 13, 3)) = "", noname, Mid(StringToPrint, 13, 3)) & "</FONT></TD>" 'leag
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 19, 12) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 32, 35) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                ' Because the fee cell comes from MyOutput, no fee text is placed in
                ' StringToPrint, and the skill slice still begins at 68.
                MyData = "<TD align='center'><font size='1'>" & MyOutput & "</FONT></TD>"
                mystream.WriteLine(MyData)
                ' Lines holds the colspan of the footer, which is the number of cells actually
                ' written per row. In this layout it is 11, dropping to 10 when the skill cell is
                ' skipped.
                If Tour.Tsingle = 5 And TourRR.TScoringSystem = rrMatchResult.Win Then
                    Lines = 10
                Else
                    MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 68, 8) & "</FONT></TD>" 'Skill
                    mystream.WriteLine(MyData)
                End If
                ' Two characters at 77 hold TBreakBought formatted "#0". A value of three or more
                ' digits would push every later slice one place right.
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 77, 2) & "</FONT></TD>" 'BP
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 80, 8) & "</FONT></TD>" 'FeeDue
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 89, 8) & "</FONT></TD>" 'Auction
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 98, 25)) = "", noname, Mid(StringToPrint, 98, 25)) & "</FONT></TD>" 'Owner
                mystream.WriteLine(MyData)
                MyData = "</TR>"
                mystream.WriteLine(MyData)
                ' The team-member text from TeamStr is written as its own line right after the
                ' player's row. It gets this layout's full column count, 11, even when the skill
                ' cell was skipped.
                If Tour.Tteam And Not Warning Then
                    mystream.WriteLine(SQLbase.TeamStr(I, True, 11, False))
                End If

            Next I

            'Smaller table for break only
        ElseIf Not Tour.Calcutta = 1 And Tour.BreakPool = 1 Then
            For I = 1 To Player
                MyOutput = Format(Tour.TPlayFeePaid(I + 128), "##0.00")
                FeeTotal += Tour.TPlayFeePaid(I + 128)
                FeeDueTotal += Mydue(I, False)
                ' This layout matches the full one up to fee due, so BP is at 77-78 and fee due at
                ' 80-87. The trailing underscore run and vbCrLf lie past the last slice and never
                ' reach the HTML.
                StringToPrint = Format(I, "0").PadLeft(3, " ") & " / " & IIf(Tour.TRanMan = Draw_Type.Man, Format(Tour.TManDraw(I), "##0").PadLeft(3, " "), "---") & "   " _
                        & RTleagueC(Tour.TWorldStd(I)).PadLeft(3, " ") & "   " _
                        & Trim(Tour.TPlayName(I)).PadRight(12, " ") & " " _
                        & Make25Max(Tour.TPlayFullName(I), 35, False).PadRight(35, " ") & " " _
                        & Pool.RTskillRankToShow(I, "", True, True, False, False).PadRight(8, " ") & " " _
                                & Format(Tour.TBreakBought(I), "#0").PadLeft(2, " ") & " " _
                        & Format(Mydue(I, False), "0.00").PadLeft(8, " ") & " " _
                        & "  _____________________________________________" & vbCrLf

                'This is the one to print Team member between each player and could be done for all others
                Lines = 9
                MyData = "<TR>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 1, 3) & "</FONT></TD>"

                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 7, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                ' The offsets here match the full layout, because both lines are identical up to
                ' the fee-due field.
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 13, 3)) = "", noname, Mid(StringToPrint, 13, 3)) & "</FONT></TD>" 'leag
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 19, 12) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 32, 35) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & MyOutput & "</FONT></TD>"
                mystream.WriteLine(MyData)
                If Tour.Tsingle = 5 And TourRR.TScoringSystem = rrMatchResult.Win Then
                    Lines = 8
                Else
                    MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 68, 8) & "</FONT></TD>" 'Skill
                    mystream.WriteLine(MyData)
                End If
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 77, 2) & "</FONT></TD>" 'BP
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 80, 8) & "</FONT></TD>" 'FeeDue
                mystream.WriteLine(MyData)
                MyData = "</TR>"
                mystream.WriteLine(MyData)
                If Tour.Tteam And Not Warning Then
                    mystream.WriteLine(SQLbase.TeamStr(I, True, 9, False))
                End If

            Next I

        ElseIf Tour.Calcutta = 1 And Not Tour.BreakPool = 1 Then 'AUCTION
            For I = 1 To Player
                MyOutput = Format(Tour.TPlayFeePaid(I + 128), "##0.00")
                FeeTotal += Tour.TPlayFeePaid(I + 128)
                FeeDueTotal += Mydue(I, False)
                ' With no BP field, fee due moves to 77-84, auction to 86-93 and owner to 95-119,
                ' three places earlier than in the full layout.
                StringToPrint = Format(I, "0").PadLeft(3, " ") & " / " & IIf(Tour.TRanMan = Draw_Type.Man, Format(Tour.TManDraw(I), "##0").PadLeft(3, " "), "---") & "   " _
                        & RTleagueC(Tour.TWorldStd(I)).PadLeft(3, " ") & "   " _
                        & Trim(Tour.TPlayName(I)).PadRight(12, " ") & " " _
                        & Make25Max(Tour.TPlayFullName(I), 35, False).PadRight(35, " ") & " " _
                        & Pool.RTskillRankToShow(I, "", True, True, False, False).PadRight(8, " ") & " " _
                        & Format(Mydue(I, False), "0.00").PadLeft(8, " ") & " " _
                        & Format(Tour.TCalcAmount(I), "0.00").PadLeft(8, " ") & " " _
                        & Trim(Tour.TCalcOwner(I)).PadRight(25, " ") & "  ______________" & vbCrLf
                'This is the one to print Team member between each player and could be done for all others
                Lines = 10
                MyData = "<TR>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 1, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 7, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 13, 3)) = "", noname, Mid(StringToPrint, 13, 3)) & "</FONT></TD>" 'leag
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 19, 12) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 32, 35) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & MyOutput & "</FONT></TD>"
                mystream.WriteLine(MyData)
                If Tour.Tsingle = 5 And TourRR.TScoringSystem = rrMatchResult.Win Then
                    Lines = 9
                Else
                    MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 68, 8) & "</FONT></TD>" 'Skill
                    mystream.WriteLine(MyData)
                End If
                ' Without BP, fee due starts right after the space at 76. For a due of 15, "
                ' 15.00" fills 77-84.
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 77, 8) & "</FONT></TD>" 'FeeDue
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 86, 8) & "</FONT></TD>" 'Auction
                mystream.WriteLine(MyData)
                ' The owner slice is 25 characters from 95, matching the PadRight(25) width. A
                ' longer trimmed owner name is cut off at that point.
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 95, 25)) = "", noname, Mid(StringToPrint, 95, 25)) & "</FONT></TD>" 'Owner
                mystream.WriteLine(MyData)
                MyData = "</TR>"
                mystream.WriteLine(MyData)
                If Tour.Tteam And Not Warning Then
                    mystream.WriteLine(SQLbase.TeamStr(I, True, 10, False))
                End If
            Next I
        ElseIf Not Tour.Calcutta = 1 And Not Tour.BreakPool = 1 Then
            For I = 1 To Player
                MyOutput = Format(Tour.TPlayFeePaid(I + 128), "##0.00")
                FeeTotal += Tour.TPlayFeePaid(I + 128)
                FeeDueTotal += Mydue(I, False)
                ' This is the smallest line: fee due at 77-84, followed by the unused underscore
                ' run. Only 8 cells are written per row, or 7 without skill.
                StringToPrint = Format(I, "0").PadLeft(3, " ") & " / " & IIf(Tour.TRanMan = Draw_Type.Man, Format(Tour.TManDraw(I), "##0").PadLeft(3, " "), "---") & "   " _
                        & RTleagueC(Tour.TWorldStd(I)).PadLeft(3, " ") & "   " _
                        & Trim(Tour.TPlayName(I)).PadRight(12, " ") & " " _
                        & Make25Max(Tour.TPlayFullName(I), 35, False).PadRight(35, " ") & " " _
                        & Pool.RTskillRankToShow(I, "", True, True, False, False).PadRight(8, " ") & " " _
                        & Format(Mydue(I, False), "0.00").PadLeft(8, " ") & " " _
                        & "  ________________________________________________" & vbCrLf
                'This is the one to print Team member between each player and could be done for all others
                Lines = 8
                MyData = "<TR>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 1, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 7, 3) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & IIf(Trim(Mid(StringToPrint, 13, 3)) = "", noname, Mid(StringToPrint, 13, 3)) & "</FONT></TD>" 'leag
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 19, 12) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 32, 35) & "</FONT></TD>"
                mystream.WriteLine(MyData)
                MyData = "<TD align='center'><font size='1'>" & MyOutput & "</FONT></TD>"
                mystream.WriteLine(MyData)
                If Tour.Tsingle = 5 And TourRR.TScoringSystem = rrMatchResult.Win Then
                    Lines = 7
                Else
                    MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 68, 8) & "</FONT></TD>" 'Skill
                    mystream.WriteLine(MyData)
                End If
                ' Fee due is the last cell here, and in this layout it sits under the "Rnd Fee" or
                ' "Fee Due" header chosen earlier.
                MyData = "<TD align='center'><font size='1'>" & Mid(StringToPrint, 77, 8) & "</FONT></TD>" 'FeeDue
                mystream.WriteLine(MyData)
                MyData = "</TR>"
                mystream.WriteLine(MyData)
                If Tour.Tteam And Not Warning Then
                    ' The same TeamStr call as in the other layouts, with this layout's column
                    ' count of 8.
                    mystream.WriteLine(SQLbase.TeamStr(I, True, 8, False))
                End If
            Next I
        End If

        ' Lines is set only inside the loops, and List2 is never empty at this point, so the
        ' colspan always equals the last row's cell count. FeeTotal sums the I + 128 paid-fee
        ' slots, and FeeDueTotal sums Mydue for every listed player.
        MyData = "<TR><TD colspan=" & Lines & " align ='left'><font size='2'>Total +/- Extra Entry-Fee charged: " & Format(FeeTotal, "####0.00") & "<BR>Total Fee still to be collected: " & Format(FeeDueTotal, "####0.00") & "</font></TD></TR>"
        mystream.WriteLine(MyData)
        MyData = "</TABLE></BODY></HTML>"
        mystream.WriteLine(MyData)
        mystream.Close()
        ' The team warning is shown only after the stream is closed, so the file is already
        ' complete on disk.
        If Warning Then RC = MsgBox("The Team members will Not be listed since this tournament was Not " _
                & "created With the current database.", MsgBoxStyle.OkOnly, GameName)
        ' The finished file is handed to the shell's "open" verb, so it opens in whatever program
        ' handles .html files.
        RunShellExecute("open", GamePath & HTMLPath & FileName, 0, 0, 1)
        Exit Sub
' Any runtime error, including a failure to create the file, jumps here. ErrorNotice receives the
' error number and the routine name.
Err_RosterToHTML:
        ErrorNotice(Err.Number, "RosterToHtml")
    End Sub
End Class
