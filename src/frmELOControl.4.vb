' Builds Elo reports and runs log checks over the comma-separated match files kept in the
' InitialSingle folder. In those files the first line is skipped as a header. Each match row holds
' the winner in fields 2 to 6, the loser in fields 9 to 13, the two scores in 16 and 17, and game,
' hall, tour and tournament ID in 18 to 20 and 22. Each button handler moves focus to panFocus and
' calls DoEvents before handing off to a worker. The workers are a hall lookup that feeds a
' rating-sorted page written to temp.html and opened through the shell, a mass or single-user
' correction, and a count of files, tournaments, matches, games and players. Each correction calls
' EloRebuildCorrect first with True and then with False only when the shared EloLogNeedCorrection
' flag comes back set. EloCompile instead appends one player's match table to the shared PRAH
' string, and ratings come from EloCurrentFromVirtualCSV throughout.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.IO
Imports Microsoft.VisualBasic

Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the file named Username in the InitialSingle folder and keeps only rows where HisAlias
    ''' is the winner or the loser. It writes one table row per match, in file order, after a
    ''' two-row header, and appends everything to PRAH without clearing it first.
    ''' </summary>
    Private Sub EloCompile(ByVal FullName As String, ByVal HisAlias As String, ByVal Username As String)

        Dim csvSingle As String
        csvSingle = InitialSingle & "\" & Username

        Dim TheAdjust As String
        TheAdjust = ""

        Dim TheAdjust2 As String
        TheAdjust2 = ""

        Dim MyPromotedPlayerName1 As String

        Dim MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(csvSingle)
        Dim currentRow As String()
        Dim MatchHour As String
        MatchHour = ""
        Dim x As Short

        Dim HeaderText As String = ""
        Dim BrowserBackgroundColor As String = "#C6DEF4"

        ' This function is supposed to gather all Match-result files for the select player.
        ' Bring them all into a large HTML form showing data as is, BUT converting the date, time
        ' as needed, and also showing the Elo-Ratings of both players. The goal here is to prove
        ' what is being advertised in the FAQ section of the program. And ALSO UTILITE EXISTING
        ' PARTS OF THE CODE AND AVOID mere duplication.

        ' Also, use the Virtual CSV Elo Database.

        x = 0
        'This gets the last and latest Elo rating (aka Virtual CSV)
        MyPromotedPlayerName1 = EloCurrentFromVirtualCSV(HisAlias, csvSingle)

        ' The title row spans 3 + 15 + 3 = 21 columns, which matches the 21 column titles below
        ' and the 21 cells that each data row writes.
        HeaderText = "<HTML><HEAD><style>"
        HeaderText = HeaderText & "table {border-collapse:collapse;}"
        HeaderText = HeaderText & "TR {border:none;}"
        HeaderText = HeaderText & "H3 {color: maroon;}"
        HeaderText = HeaderText & "TD {font-size: 11px; border-right: solid 1px #76080B; border-left: solid 1px #76080B;}"
        HeaderText = HeaderText & "</style></HEAD><BODY>" & ControlChars.CrLf
        HeaderText = HeaderText & "<meta http-equiv='cache-control' content='no-cache'>"
        HeaderText = HeaderText & "<TABLE BORDER=1 FONTSIZE=1 CELLPADDING=2 align='center'>" & ControlChars.CrLf

        HeaderText = HeaderText & "<TR bgcolor='" & BrowserBackgroundColor & "'>"
        HeaderText = HeaderText & "<TD nowrap colspan=3 align ='right' valign='top'>Created on : " & Format(Now, "MMMM-dd-yyyy") & "</TD>" & ControlChars.CrLf
        ' MyPromotedPlayerName1 is the rating string returned by EloCurrentFromVirtualCSV above,
        ' shown in parentheses after the full name.
        HeaderText = HeaderText & "<TD nowrap colspan=15 align ='center' valign='top'>" & FullName & " (" & MyPromotedPlayerName1 & ") / All Match-Results / Completed Tournaments. (Log: " & Username & ")</TD>" & ControlChars.CrLf
        HeaderText = HeaderText & "<TD nowrap colspan=3 align ='right' valign='top'>&nbsp</TD>" & ControlChars.CrLf
        HeaderText = HeaderText & "</TR>" & ControlChars.CrLf

        MyReader.TextFieldType = FileIO.FieldType.Delimited
        MyReader.Delimiters = New String() {","}
        MyReader.HasFieldsEnclosedInQuotes = False
        ' This first read consumes the header line, so the loop starts at the first match row; the
        ' header fields are discarded.
        currentRow = MyReader.ReadFields()

        HeaderText = HeaderText & "<TR bgcolor='" & BrowserBackgroundColor & "'><TD>Match<br>Date</TD><TD>Match<br>Time</TD><TD>Match<br>Race</TD><TD>Winner Full Name</TD><TD>Elo<br>Rating</TD><TD>Expected<br>Win %</TD><TD>Actual<br>Win %</TD><TD>Elo<br>Adjust</TD><TD>State/Prov.</TD><TD></TD><TD>Loser Full Name</TD><TD>Elo<br>Rating</TD><TD>Expected<br>Win %</TD><TD>Actual<br>Win %</TD><TD>Elo<br>Adjust</TD><TD>State/Prov</TD><TD align='center'>Results<BR>(No Spot)</TD><TD>Game.</TD><TD>Hall</TD><TD>Tour</TD><TD>Tour ID#</TD></TR>" & ControlChars.CrLf
        PRAH = PRAH & HeaderText
        ReDim TrueStrSplit(8)

        While Not MyReader.EndOfData
            Try

                currentRow = MyReader.ReadFields()
                ' Field 3 is the winner's alias and field 10 the loser's. The string comparison is
                ' exact and case-sensitive under the default binary comparison.
                If currentRow(3) = HisAlias Or currentRow(10) = HisAlias Then



                    ' WINNER
                    ReDim TrueStrSplit(8)
                    ' TrueStrSplit is rebuilt for every row before GetEloAdjust runs: slots 3 and
                    ' 4 take the two scores, and slots 6 and 7 the winner's and loser's ratings.
                    TrueStrSplit(1) = ""
                    TrueStrSplit(3) = currentRow(16)
                    TrueStrSplit(4) = currentRow(17)

                    TrueStrSplit(6) = currentRow(4)
                    TrueStrSplit(7) = currentRow(11)

                    'CALCULATE ADJUST and  RESULT
                    GetEloAdjust(HisAlias) 'The values here do not carry back!!!!

                    ' A winner score of zero marks a forfeit. Every Elo cell on both sides then
                    ' shows dashes and the middle column reads BY FORFEIT, and these dashes
                    ' overwrite whatever GetEloAdjust left in the shared APerf and XPerf values.
                    If Val(currentRow(16)) = 0 Then
                        TheAdjust = "----"
                        TheAdjust2 = "----"
                        APerf1 = "----"
                        APerf2 = "----"
                        XPerf1 = "----"
                        XPerf2 = "----"
                    Else
                        ' AdjustElo1 fills the winner side and AdjustElo2 the loser side, both as
                        ' left by the GetEloAdjust call above.
                        TheAdjust = AdjustElo1.ToString
                        TheAdjust2 = AdjustElo2.ToString
                    End If

                    ' Field 0 packs a value in characters 1 to 4 that goes to MakeDate, the hour
                    ' in characters 5 and 6 and the minutes in 7 and 8. Hours past 23 are reduced
                    ' by 24, so characters 5 to 8 reading 2630 print as 02:30.
                    If Val(Mid(currentRow(0), 5, 2)) > 23 Then
                        MatchHour = Format(Val(Mid(currentRow(0), 5, 2)) - 24, "00")
                    Else
                        MatchHour = Mid(currentRow(0), 5, 2)
                    End If

                    ' Race text containing -1 prints as ---, and a winner score below 1 prints as
                    ' -- to -- instead of the score. Field 21 is never printed, so the last cell
                    ' is the tournament ID from field 22.
                    StringToPrint = "<TR><TD>" & MakeDate(CInt(Val(Mid(currentRow(0), 1, 4))), True, False, False) & "</TD><TD>" & MatchHour & ":" & Mid(currentRow(0), 7, 2) & "</TD><TD>" & IIf(InStr(currentRow(1), "-1") <> 0, "---", currentRow(1)) & "</TD><TD>" & currentRow(2) & "</TD><TD align='center'>" & currentRow(4) & "</TD><TD align='center'>" & XPerf1 & "</TD><TD align='center'>" & APerf1 & "</TD><TD align='center'>" & TheAdjust & "</TD><TD>" & currentRow(6) & "</TD><TD>" & IIf(Val(currentRow(16)) = 0, "BY FORFEIT", "DEFEATED") & "</TD><TD>" & currentRow(9) & "</TD><TD align='center'>" & currentRow(11) & "</TD><TD align='center'>" & XPerf2 & "</TD><TD align='center'>" & APerf2 & "</TD><TD align='center'>" & TheAdjust2 & "</TD><TD>" & currentRow(13) & "</TD><TD>" & IIf(Val(currentRow(16)) < 1, "-- to --", currentRow(16) & " to " & currentRow(17)) & "</TD><TD>" & currentRow(18) & "</TD><TD>" & currentRow(19) & "</TD><TD>" & currentRow(20) & "</TD><TD>" & currentRow(22) & "</TD></TR>" & ControlChars.CrLf

                    PRAH = PRAH & StringToPrint
                End If

            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                ' Malformed lines are skipped and counted in x. This Catch handles only that
                ' exception type, so other errors, such as a row with fewer than 23 fields, pass
                ' up out of the method.
                x = x + 1
            End Try

        End While

        ' Only the table is closed here; the BODY and HTML tags opened in the header are left for
        ' whoever finishes PRAH.
        PRAH = PRAH & "</TABLE><BR>"

        MyReader.Close()

    End Sub

    ''' <summary>
    ''' DoEvents processes pending window messages before the file scan runs on the form's thread.
    ''' </summary>
    Private Sub cmdHallRanking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHallRanking.Click
        panFocus.Focus()
        Application.DoEvents()
        PoolHallRanking()
    End Sub

    ''' <summary>
    ''' Looks through the files GetFiles returns, in that order, and stops at the first file with a
    ''' row whose field 19 matches the typed hall name in any case. That whole file is then ranked.
    ''' The file-name test is case-sensitive and accepts .csv anywhere in the name.
    ''' </summary>
    Private Sub PoolHallRanking()
        On Error GoTo PROC_ERR

        Dim CurrentALine As String
        Dim Part() As String
        Dim ThehallName As String


        ' A blank or all-space hall name ends the search with a message before any file is opened.
        If Trim(txtPoolHall.Text) = vbNullString Then

            RC = MsgBox("You must specify a pool hall.", 0)
            Exit Sub
        Else

            ThehallName = txtPoolHall.Text

            Dim FileDir As New System.IO.DirectoryInfo(InitialSingle)
            Dim Files() As System.IO.FileInfo
            Dim MyFile As System.IO.FileInfo
            Files = FileDir.GetFiles

            For Each MyFile In Files
                If InStr(MyFile.Name, ".csv") = 0 Then
                Else

                    Dim HallList As New System.IO.StreamReader(InitialSingle & "\" & MyFile.Name)
                    ' The first line of each file is read and dropped as a header.
                    CurrentALine = HallList.ReadLine()


                    Do

                        CurrentALine = HallList.ReadLine()
                        ' A missing or blank line ends the scan of this file, so rows after an
                        ' empty line are never checked.
                        If CurrentALine Is Nothing Or Trim(CurrentALine) = vbNullString Then
                            Exit Do
                        Else
                            Part = Split(CurrentALine, ",")

                            ' The bound check skips rows with fewer than 20 fields before field 19
                            ' is read.
                            If UBound(Part) >= 19 AndAlso UCase(Part(19)) = UCase(ThehallName) Then

                                'FOUND HIM, GO TO COMPILING
                                HallList.Close()
                                ' The reader is closed before RankingEloCompile reopens the same
                                ' file. The Exit Sub that follows means only the first matching
                                ' file is ever used.
                                RankingEloCompile(MyFile.Name, ThehallName)

                                Exit Sub

                            End If

                        End If

                    Loop
                    HallList.Close()

                End If
            Next

            ' Reached only when no file contains a row for the hall.
            RC = MsgBox("Hall not found")

            Exit Sub
        End If

PROC_ERR:

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Resume Next continues with the statement after the error. An error is reported
        ' and the scan goes on.
        Resume Next


    End Sub

    ''' <summary>
    ''' Collects each distinct alias that appears as winner or loser in the hall file. It looks up
    ''' each alias's current rating and activity, then writes them to temp.html as a table sorted by
    ''' rating and opens that page.
    ''' </summary>
    Private Sub RankingEloCompile(ByVal TheHallFile As String, ByVal TheHallName As String)
        On Error GoTo PROC_ERR

        Dim dtHall As New System.Data.DataTable
        Dim EloRateValue As String
        Dim IntEloRateValue As Integer

        Dim StreamPage As System.IO.StreamWriter
        Dim MyWorkingTitle As String = ""
        Dim BrowserBackgroundColor As String = "#FFFFC0" 'Golden
        Dim Item1 As Short

        ' Both lists are 1-based and indexed by Counter2, with slot 0 unused. A 2001st distinct
        ' alias raises an index error, which goes to PROC_ERR; that reports it and resumes at the
        ' next statement.
        Dim AliasList(2000) As String
        Dim NameList(2000) As String


        Dim Counter2 As Short = 0


        dtHall.Columns.Add("Alias", GetType(System.String))
        dtHall.Columns.Add("FullName", GetType(System.String))
        dtHall.Columns.Add("EloRating", GetType(System.Int32))
        dtHall.Columns.Add("Skill-A", GetType(System.Int32))
        dtHall.Columns.Add("GamesLog", GetType(System.Int32))
        dtHall.Columns.Add("LastLog", GetType(System.Int32))
        dtHall.Columns.Add("LastEvent", GetType(System.String))


        Dim rs As StreamReader
        rs = New StreamReader(InitialSingle & "\" & TheHallFile)


        Dim SR_Message As String

        Dim CurrentData() As String

        ' The header line is dropped, and as in the hall search, a blank line ends the read.
        SR_Message = rs.ReadLine()
        Do
            SR_Message = rs.ReadLine()
            If SR_Message Is Nothing Or Trim(SR_Message) = vbNullString Then
                Exit Do
            Else
                CurrentData = Split(SR_Message, ",")

                ' A linear search checks the winner alias in field 3; a new alias is appended with
                ' its full name from field 2. The first full name seen for an alias is the one
                ' kept.
                For Item1 = 1 To Counter2
                    If CurrentData(3) = AliasList(Item1) Then
                        GoTo NextRecord1
                    End If

                Next

                Counter2 = Counter2 + 1
                AliasList(Counter2) = CurrentData(3)
                NameList(Counter2) = CurrentData(2)

NextRecord1:

                ' The same search runs for the loser alias in field 10, with the name from field
                ' 9, so a player who has only lost is still listed.
                For Item1 = 1 To Counter2
                    If CurrentData(10) = AliasList(Item1) Then
                        GoTo NextRecord2
                    End If

                Next
                Counter2 = Counter2 + 1
                AliasList(Counter2) = CurrentData(10)
                NameList(Counter2) = CurrentData(9)
NextRecord2:

            End If
        Loop
        rs.Close()

        'v255 1.83.1 bug found, when list is not sorted properly.

        For Item1 = 1 To Counter2


            ' Elo Ratings are computed every pool-hall sort.

            EloGamesLogged = 0
            EloLastGameLogged = 0
            EloLastEvent = ""

            ' The shared EloGamesLogged, EloLastGameLogged and EloLastEvent values are cleared
            ' just above and read right after this call. Each row therefore carries what the call
            ' leaves for this alias, or zero and empty if it sets nothing.
            EloRateValue = EloCurrentFromVirtualCSV(AliasList(Item1), InitialSingle & "\" & TheHallFile)
            ' Val turns a non-numeric return into 0 instead of raising an error.
            IntEloRateValue = CInt(Val(EloRateValue))

            dtHall.Rows.Add(AliasList(Item1), NameList(Item1), IntEloRateValue, Pool.EloToSKA(CShort(EloRateValue)), EloGamesLogged, EloLastGameLogged, EloLastEvent)

        Next

        Dim dvSorted As DataView = New DataView(dtHall)
        ' Rows are listed highest rating first, with ties ordered by alias, so 1600 Bob, 1600 Al
        ' and 1500 Cy list as Al, Bob, Cy.
        dvSorted.Sort = "EloRating DESC, Alias"

        MyWorkingTitle = "<HTML><HEAD><style>"
        MyWorkingTitle = MyWorkingTitle & "table {border-collapse:collapse;}"
        MyWorkingTitle = MyWorkingTitle & "TR {border:none;}"
        MyWorkingTitle = MyWorkingTitle & "H3 {color: maroon;}"
        MyWorkingTitle = MyWorkingTitle & "TD {font-size: 11px; border-right: solid 1px #76080B; border-left: solid 1px #76080B;}"
        MyWorkingTitle = MyWorkingTitle & "</style></HEAD><BODY>" & ControlChars.CrLf
        MyWorkingTitle = MyWorkingTitle & "<meta http-equiv='cache-control' content='no-cache'>"
        MyWorkingTitle = MyWorkingTitle & "<TABLE BORDER=1 FONTSIZE=1 CELLPADDING=2 align='center'>" & ControlChars.CrLf

        MyWorkingTitle = MyWorkingTitle & "<TR bgcolor='" & BrowserBackgroundColor & "'>"
        ' The two title cells span 3 + 4 = 7 columns, the width of the seven-column table below.
        MyWorkingTitle = MyWorkingTitle & "<TD nowrap colspan=3 align ='left' valign='top'>Elo-Rate Standing / " & TheHallName & "</TD>" & ControlChars.CrLf
        MyWorkingTitle = MyWorkingTitle & "<TD nowrap colspan=4 align ='right' valign='top'>(" & TheHallFile & ") Report Created on : " & Format(Now, "MMMM-dd-yyyy") & "</TD>" & ControlChars.CrLf
        MyWorkingTitle = MyWorkingTitle & "</TR>" & ControlChars.CrLf

        Dim FileName As String
        FileName = GamePath & HTMLPath & "temp.html"
        ' CreateText replaces any existing temp.html, so each report overwrites the previous one.
        StreamPage = File.CreateText(FileName)


        MyWorkingTitle = MyWorkingTitle & "<TR bgcolor='" & BrowserBackgroundColor & "'><TD>Elo-Rate</TD><TD>Alias</TD><TD>Full Name</TD><TD align='center'>1->10<br>Conversion*</TD><TD align='center'># of Match<br>Logged</TD><TD>Last Log</TD><TD>Last Event</TD></TR>" & ControlChars.CrLf
        StreamPage.WriteLine(MyWorkingTitle)


        For Each drv As DataRowView In dvSorted
            ' LastLog goes through MakeDate the same way the match date does in EloCompile.
            StringToPrint = "<TR><TD align='center'>" & drv("EloRating") & "</TD><TD>" & drv("Alias") & "</TD><TD>" & drv("FullName") & "</TD><TD align='center'>" & drv("Skill-A") & "</TD><TD align='center'>" & drv("GamesLog") & "</TD><TD>" & MakeDate(CInt(Val(drv("LastLog"))), True, False, False) & "</TD><TD>" & drv("LastEvent") & "</TD></TR>" & ControlChars.CrLf
            StreamPage.WriteLine(StringToPrint)
        Next


        MyWorkingTitle = "<TR bgcolor='" & BrowserBackgroundColor & "'>"
        MyWorkingTitle = MyWorkingTitle & "<TD nowrap colspan=7 align ='left' valign='top'>(Does not include ""Startup"" rating from inactive players)</TD>" & ControlChars.CrLf
        MyWorkingTitle = MyWorkingTitle & "</TR>" & ControlChars.CrLf

        MyWorkingTitle = MyWorkingTitle & "<TR bgcolor='" & BrowserBackgroundColor & "'>"
        MyWorkingTitle = MyWorkingTitle & "<TD nowrap colspan=7 align ='left' valign='top'>*Straight conversion for reference only. Actual player's Skill-A may differ due to volatility factor.</TD>" & ControlChars.CrLf
        MyWorkingTitle = MyWorkingTitle & "</TR>" & ControlChars.CrLf

        StreamPage.WriteLine(MyWorkingTitle)

        StreamPage.WriteLine("</TABLE></BODY></HTML>")
        StreamPage.Close()

        dvSorted.Dispose()
        dtHall.Dispose()

        ' The page is opened only after the writer has been closed, so the complete file is
        ' written before it is shown.
        Call RunShellExecute("open", FileName, 0L, 0L, 1L)

        Exit Sub

PROC_ERR:

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next


    End Sub


    Private Sub cmdCorrectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorrectAll.Click
        panFocus.Focus()
        Application.DoEvents()
        EloMassCorrect()
    End Sub

    ''' <summary>
    ''' Checks every file in InitialSingle except those whose name contains INGENLAB in any case.
    ''' The user name is the part of the file name before the first underscore, so jdoe_hall.csv
    ''' gives jdoe. Each user found to need correction is corrected and listed in lstReporting; if
    ''' none is, a single line says so.
    ''' </summary>
    Private Sub EloMassCorrect()

        On Error GoTo PROC_ERR

        lstReporting.Items.Clear()

        Dim NumberAutoCorrected As Boolean = False
        Dim AlteredNumber As String = ""
        Dim BIGIN(2000) As String
        Dim userLength As Short
        Dim TempHolder As String

        Dim FileDir As New System.IO.DirectoryInfo(InitialSingle)
        Dim Files() As System.IO.FileInfo
        Dim MyFile As System.IO.FileInfo
        Files = FileDir.GetFiles

        For Each MyFile In Files

            labLooping.Text = "Checking & correcting " & MyFile.Name
            Application.DoEvents()
            If InStr(UCase(MyFile.Name), UCase("INGENLAB")) Then
            Else
                userLength = InStr(MyFile.Name, "_") - 1
                TempHolder = Mid(MyFile.Name, 1, userLength)
                ' The name is placed in txtEloUser before EloRebuildCorrect runs. This is the same
                ' box that holds the typed name when the single-user button calls it.
                txtEloUser.Text = TempHolder
                ' The flag is cleared before each check pass and read after it. The True pass only
                ' checks, and the False pass, which prints and saves, runs only when the flag was
                ' set.
                EloLogNeedCorrection = False
                EloRebuildCorrect(True)
                If EloLogNeedCorrection Then
                    NumberAutoCorrected = True
                    AlteredNumber = AlteredNumber & TempHolder & ControlChars.CrLf
                    EloRebuildCorrect(False) 'Print and save correction. 
                    lstReporting.Items.Add("Corrected: " & TempHolder)

                End If
            End If
        Next

        labLooping.Text = ""

        If NumberAutoCorrected = False Then
            lstReporting.Items.Add("No Correction required")
        End If

        Exit Sub

PROC_ERR:

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub

    Private Sub cmdCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCount.Click
        panFocus.Focus()
        Application.DoEvents()
        GetEloCount()
    End Sub

    ''' <summary>
    ''' Counts over every file in InitialSingle with no extension filter. The number of files is
    ''' shown as pool halls, rows with at least 23 fields as matches, and the sum of both scores as
    ''' games, so a 7 to 4 row adds 11. There is no error handler here, so a read error stops the
    ''' count.
    ''' </summary>
    Private Sub GetEloCount()

        'This function is but only to count the files and the unique file names.

        Dim TotalFiles As Integer = 0
        Dim TotalUniqueTournaments As Integer = 0
        Dim TotalMatches As Integer = 0
        Dim TotalGamesPlayed As Integer = 0
        Dim mysplit() As String
        Dim SR_Message As String
        Dim VeryUniqueFileName As String = ""

        Dim NewPlayerList(20000) As String
        Dim item1 As Short
        Dim TotalPlayers As Short = 0

        Dim FileDir As New System.IO.DirectoryInfo(InitialSingle)
        Dim Files() As System.IO.FileInfo
        Dim MyFile As System.IO.FileInfo
        Files = FileDir.GetFiles
        TotalFiles = Files.Count
        For Each MyFile In Files

            Dim rs As StreamReader
            rs = New StreamReader(InitialSingle & "\" & MyFile.Name)
            SR_Message = rs.ReadLine()
            Do
                SR_Message = rs.ReadLine()
                If SR_Message Is Nothing Or Trim(SR_Message) = vbNullString Then
                    Exit Do
                Else
                    mysplit = Split(SR_Message, ",")
                    ' Short rows are skipped before fields 16, 17 and 22 are read.
                    If UBound(mysplit) < 22 Then Continue Do
                    TotalMatches = TotalMatches + 1
                    TotalGamesPlayed = TotalGamesPlayed + (Val(mysplit(16)) + Val(mysplit(17)))

                    ' A tournament is counted whenever field 22 differs from the last value seen,
                    ' not per distinct value, and the last value carries across files. For
                    ' example, IDs A, A, B, A count as 3.
                    If VeryUniqueFileName = vbNullString Then
                        VeryUniqueFileName = mysplit(22)
                        TotalUniqueTournaments = TotalUniqueTournaments + 1
                    ElseIf VeryUniqueFileName <> mysplit(22) Then
                        VeryUniqueFileName = mysplit(22)
                        TotalUniqueTournaments = TotalUniqueTournaments + 1
                    End If


                    ' Players are counted by full name from fields 2 and 9, not by alias, using a
                    ' linear search of the 1-based list. Two players who share a full name
                    ' therefore count once.
                    For item1 = 1 To TotalPlayers
                        If NewPlayerList(item1) = mysplit(2) Then
                            GoTo IsAlreadyHere1
                        End If
                    Next
                    TotalPlayers = TotalPlayers + 1
                    NewPlayerList(TotalPlayers) = mysplit(2)
IsAlreadyHere1:

                    For item1 = 1 To TotalPlayers
                        If NewPlayerList(item1) = mysplit(9) Then
                            GoTo IsAlreadyHere2
                        End If
                    Next
                    TotalPlayers = TotalPlayers + 1
                    NewPlayerList(TotalPlayers) = mysplit(9)
IsAlreadyHere2:


                End If

            Loop

            rs.Close()

        Next

        RC = MsgBox(TotalFiles & " Pool Halls" & vbCrLf & TotalUniqueTournaments & " Tournaments" & vbCrLf & TotalMatches & " Matches" & vbCrLf & TotalGamesPlayed & " Games played" & vbCrLf & TotalPlayers & " unique players")


    End Sub

    ''' <summary>
    ''' Finds the first file with .csv in its name whose text before the first underscore equals the
    ''' typed user name in any case. It checks that user, corrects if needed, reports and returns.
    ''' If no file matches, the loop ends without adding anything to lstReporting.
    ''' </summary>
    Private Sub cmdCorrectSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorrectSingle.Click
        On Error GoTo PROC_ERR
        panFocus.Focus()
        Application.DoEvents()

        If Trim(txtEloUser.Text) = vbNullString Then
            ' No account name.   

            RC = MsgBox("Enter user name in the text box")

        Else


            Dim NumberAutoCorrected As String = ""
            Dim userLength As Short
            Dim TempHolder As String

            Dim FileDir As New System.IO.DirectoryInfo(InitialSingle)
            Dim Files() As System.IO.FileInfo
            Dim MyFile As System.IO.FileInfo

            Files = FileDir.GetFiles

            For Each MyFile In Files

                ' Unlike EloMassCorrect, this loop considers only files with .csv in the name,
                ' matched in any case.
                If InStr(UCase(MyFile.Name), ".CSV") = 0 Then
                Else

                    userLength = InStr(MyFile.Name, "_") - 1
                    TempHolder = Mid(MyFile.Name, 1, userLength)

                    If UCase(TempHolder) = UCase(txtEloUser.Text) Then
                        ' Same two-pass order as the mass run: clear the flag, check with True,
                        ' and save with False only when the flag comes back set.
                        EloLogNeedCorrection = False
                        EloRebuildCorrect(True)
                        If EloLogNeedCorrection Then
                            NumberAutoCorrected = NumberAutoCorrected & TempHolder & ControlChars.CrLf
                            EloRebuildCorrect(False) 'Print and save correction

                            lstReporting.Items.Add(txtEloUser.Text & " has been corrected.")
                            Exit Sub

                        Else
                            lstReporting.Items.Add(txtEloUser.Text & " does not need correction.")
                            Exit Sub
                        End If

                    End If

                End If

            Next

        End If

        Exit Sub

PROC_ERR:

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next


    End Sub


End Class
