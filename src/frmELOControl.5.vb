' Maintains a player's Elo match log, kept as a CSV file, and builds match-history reports from
' folders of CSV files. EloRebuildCorrect replays the log row by row, keeping a running Elo for
' each alias, and either flags rows whose recorded pre-match Elo disagrees or rewrites them.
' EloCurrentFromVirtualCSV reads a log to get one alias's current Elo. Both pass a match to
' GetEloAdjust through the shared TrueStrSplit array (index 1 empty, 3 and 4 games won, 6 and 7
' pre-match Elos) and read the result back from AdjustElo1 and AdjustElo2, so TrueStrSplit must be
' filled before each call. The remaining handlers build player-history reports, pull text out of
' saved e-mail files and drive small form toggles.
Imports System.IO

Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replays InitialSingle\&lt;user&gt;_EloLog.csv in file order. With IntegrityCheck true it
    ''' writes nothing and only sets EloLogNeedCorrection. Otherwise it writes every rebuilt row to
    ''' a .cor file and, if any row changed, replaces the original with that file.
    ''' </summary>
    Private Sub EloRebuildCorrect(Optional ByVal IntegrityCheck As Boolean = False)
        'THIS MODULE DOCTORS THE SINGLE CSV FILE FOR ALL THE ELO MATCHES FOR EACH PLAYER
        'Module to correct CSV Log file that became mulched; 
        Dim CsvPath As String = Trim(txtEloUser.Text) + "_EloLog.csv"
        Dim CSMPath As String = Trim(txtEloUser.Text) + "_EloLog.csv.cor"
        ' Error 9 (subscript out of range, such as a row with fewer than 23 fields) resumes at
        ' SkipLine, so that row is left out of the rebuilt file. Any other error is reported and
        ' execution resumes at the next statement.
        On Error GoTo EloRebuildError
        Dim Repair As Boolean = False
        Dim Rec As String = ""

        If Not File.Exists(InitialSingle & "\" & CsvPath) Then
            RC = MsgBox("Elo-Log file does not exist, nothing to verify.", , GameName)
            Exit Sub
        End If
        Dim VirAlias As String = ""
        ' VirAliases and VirElos are parallel arrays of running state. Slot B holds an alias and
        ' its current Elo, slots fill from 1 upward, and the first empty alias marks the end of
        ' the list, which is why every search below stops there.
        Dim MaxPlayers As Int16 = 10000
        Dim MaxMatches As Short = 0
        Dim VirElos(MaxPlayers) As Short
        Dim VirAliases(MaxPlayers) As String
        Dim Player1Match As Short = 0
        Dim Player2Match As Short = 0

        Dim EloUser1 As StreamWriter
        Dim projectPath As New FileIO.TextFieldParser(InitialSingle & "\" & CsvPath)

        For V As Int16 = 1 To MaxPlayers
            VirAliases(V) = ""
            VirElos(V) = 0
        Next

        ' A .cor file left by an earlier run is deleted, so CreateText starts from an empty file.
        If File.Exists(InitialSingle & "\" & CSMPath) Then Kill(InitialSingle & "\" & CSMPath)
        Dim CsvColumns As String
        CsvColumns = "MatchDate/time,Match,Winner Name,Winner Alias,Elo-R,City,State,Cell,Email,Loser Name,Loser Alias,Elor-R,City,State,Cell,Email,Winner Games Won,Loser Games Won,Game,Hall,Event Name,Event Date,TID,,"

        ' In integrity-check mode EloUser1 is never opened, so every write and Close on it below
        ' is guarded by the same test.
        If Not IntegrityCheck Then
            EloUser1 = File.CreateText(InitialSingle & "\" & CSMPath)
            EloUser1.WriteLine(CsvColumns)
        End If

        ' Zero-based field positions of the winner and loser alias and pre-match Elo, matching the
        ' Winner Alias, Elo-R, Loser Alias and Elor-R columns of the header.
        Dim Player1_Alias As Int16 = 3
        Dim Player1_Elo As Int16 = 4
        Dim Player2_Alias As Int16 = 10
        Dim Player2_Elo As Int16 = 11
        Dim PlayerLine As String

        Player1Match = 0
        Player2Match = 0

        projectPath.TextFieldType = FileIO.FieldType.Delimited
        projectPath.Delimiters = New String() {","}
        projectPath.HasFieldsEnclosedInQuotes = False
        ' The first ReadFields consumes the header row, and its values are discarded.
        Dim CSVLine As String() = projectPath.ReadFields()
        ' TrueStrSplit is the shared input to GetEloAdjust; ReDim clears it to indexes 0 to 8.
        ReDim TrueStrSplit(8)
        While Not projectPath.EndOfData
            CSVLine = projectPath.ReadFields()
            PlayerLine = ""
            ' PlayerLine keeps the row's first 23 fields as read, for comparison with the rebuilt
            ' row after the Elo fields may have been rewritten.
            For A As Int16 = 0 To 22
                PlayerLine = PlayerLine & CSVLine(A) & ","
            Next
            Player1Match = 0
            Player2Match = 0

            For B As Int16 = 1 To MaxPlayers
                If VirAliases(B) = "" Then Exit For
                If CSVLine(Player1_Alias) = VirAliases(B) Then
                    ' For a known alias, an Elo field containing ForceEloChar is an override: Val
                    ' takes its leading number as the new running Elo and the field is kept.
                    ' Otherwise the field is overwritten with the running Elo, which is the
                    ' correction this routine makes.
                    If InStr(CSVLine(Player1_Elo), ForceEloChar) Then VirElos(B) = Val(CSVLine(Player1_Elo)) Else CSVLine(Player1_Elo) = Trim(Str(VirElos(B)))
                    Player1Match = B
                    If Player1Match > MaxMatches Then MaxMatches = Player1Match
                    Exit For
                End If
            Next

            ' Same lookup for the loser; Player2Match stays 0 for an alias not yet seen.
            For B As Int16 = 1 To MaxPlayers
                If VirAliases(B) = "" Then Exit For
                If CSVLine(Player2_Alias) = VirAliases(B) Then
                    If InStr(CSVLine(Player2_Elo), ForceEloChar) Then VirElos(B) = Val(CSVLine(Player2_Elo)) Else CSVLine(Player2_Elo) = Trim(Str(VirElos(B)))
                    Player2Match = B
                    If Player2Match > MaxMatches Then MaxMatches = Player2Match
                    Exit For
                End If
            Next

            ' An empty adjustment type makes GetEloAdjust store both players' changes in
            ' AdjustElo1 and AdjustElo2. The Elos passed are the corrected ones, so each
            ' correction carries into later rows.
            TrueStrSplit(1) = "" 'TrueStrSplit(1)  - ADJUSTMENT TYPE
            TrueStrSplit(6) = CSVLine(Player1_Elo) 'TrueStrSplit(6)  - P1 ELO -- Just look-up the pre-match ELO recorded for Element 4 or 11 in the CSV record line
            TrueStrSplit(7) = CSVLine(Player2_Elo)  'TrueStrSplit(7)  - P2 ELO
            TrueStrSplit(3) = CSVLine(16) 'TrueStrSplit(3) - P1 Match Count Win + Loss 
            TrueStrSplit(4) = CSVLine(17) 'TrueStrSplit(4) - P2 Match Count Win + Loss 

            GetEloAdjust(CSVLine(Player1_Alias))
            If Player1Match <> 0 Then
                VirElos(Player1Match) += AdjustElo1
            Else
                ' A new alias takes the first empty slot, starting from the Elo recorded in this
                ' row plus this match's change. For example, a winner at 1500 and a loser at 1500
                ' with games 5 and 3 give changes of +4 and -4, so the slots hold 1504 and 1496.
                For B As Int16 = 1 To MaxPlayers
                    If VirAliases(B) = "" Then
                        VirAliases(B) = CSVLine(Player1_Alias)
                        VirElos(B) = Val(CSVLine(Player1_Elo))
                        VirElos(B) += AdjustElo1
                        Exit For
                    End If
                Next
            End If

            If Player2Match <> 0 Then
                VirElos(Player2Match) += AdjustElo2
            Else
                For B As Int16 = 1 To MaxPlayers
                    If VirAliases(B) = "" Then
                        VirAliases(B) = CSVLine(Player2_Alias)
                        VirElos(B) = Val(CSVLine(Player2_Elo))
                        VirElos(B) += AdjustElo2
                        Exit For
                    End If
                Next
            End If

            ' The rebuilt row is joined the same way as PlayerLine, so a difference can only come
            ' from a rewritten Elo field.
            VirAlias = ""
            For A As Int16 = 0 To 22
                VirAlias = VirAlias & CSVLine(A) & ","
            Next
            If PlayerLine <> VirAlias Then
                If Not Repair Then
                    Repair = True
                End If
                ' A check needs only one mismatch, so it stops reading there.
                If IntegrityCheck Then Exit While
            End If
            If Not IntegrityCheck Then
                ' The extra comma makes the row end in two commas, like the header line.
                VirAlias = VirAlias & ","
                EloUser1.WriteLine(VirAlias)
            End If
SkipLine:
        End While

        If Not IntegrityCheck Then
            EloUser1.Close()
        End If
        projectPath.Close()

        ' After a repair the original is deleted and the .cor file is renamed to the .csv name.
        ' With no changes the .cor copy is deleted and the original kept.
        If Repair Then
            If IntegrityCheck Then
                EloLogNeedCorrection = True
            Else
                Kill(InitialSingle & "\" & CsvPath)
                My.Computer.FileSystem.RenameFile(InitialSingle & "\" & CSMPath, CsvPath) 'External File Name Neeed thereof - ALWAYS CSV
            End If
        Else
            If IntegrityCheck Then
                EloLogNeedCorrection = False
            Else
                If File.Exists(InitialSingle & "\" & CSMPath) Then Kill(InitialSingle & "\" & CSMPath)
            End If
        End If

        Exit Sub

EloRebuildError:
        If Err().Number = 9 Then Resume SkipLine
        ErrorNotice(Err().Number, System.Reflection.MethodInfo.GetCurrentMethod.Name) : Resume Next
    End Sub

    ''' <summary>
    ''' Computes an Elo change from the games each player won in one match, read from
    ''' TrueStrSplit(3) and (4), and their pre-match Elos in (6) and (7). K is 7 plus 4 per game
    ''' played, capped at 30. Expected share uses powers of 10 on a 333-point scale. Example: Elos
    ''' 1500 and 1500 with games 5 and 3 give K 7+32=39, capped to 30; expected share is 0.5 and
    ''' actual 0.625, so the new Elo is CInt(1503.75)=1504, adjust1 is 4 and adjust2 is -4.
    ''' </summary>
    Private Function GetEloAdjust(ByVal GetAdjustFor As String)
        Dim K1 As Short = 333
        Dim P1Elo As Short = 0
        Dim P2Elo As Short = 0
        Dim adjust1 As Short = 0
        Dim adjust2 As Short = 0
        Dim eff1 As Short = 0
        Dim E1 As Double = 0.0
        Dim E2 As Double = 0.0
        Dim EP1 As Double = 0.0
        Dim EP2 As Double = 0.0
        Dim AP1 As Double = 0.0
        Dim AP2 As Double = 0.0
        ' Val returns 0 for empty or non-numeric text, which sends the match to the no-games
        ' branch.
        Dim MatchesPlayed1 As Double = Val(TrueStrSplit(3))
        Dim MatchesPlayed2 As Double = Val(TrueStrSplit(4))

        ' With both counts zero this branch is skipped, which also avoids dividing by a zero total
        ' below.
        If MatchesPlayed1 > 0 Or MatchesPlayed2 > 0 Then
            KFactor1 = 7 + ((MatchesPlayed1 + MatchesPlayed2) * 4)
            If KFactor1 > 30 Then KFactor1 = 30
            KFactor2 = KFactor1
            P1Elo = Val(TrueStrSplit(6))
            P2Elo = Val(TrueStrSplit(7))
            EP1 = 10 ^ (P1Elo / K1)
            EP2 = 10 ^ (P2Elo / K1)
            E1 = EP1 / (EP1 + EP2)
            E2 = EP2 / (EP1 + EP2)
            ' XPerf holds the expected share and APerf the actual share as percentage text, so 0.5
            ' becomes 50%. These are module-level fields, not locals.
            XPerf1 = CStr(Math.Round(E1, 3) * 100) + "%"
            XPerf2 = CStr(Math.Round(E2, 3) * 100) + "%"
            AP1 = MatchesPlayed1 / (MatchesPlayed1 + MatchesPlayed2)
            AP2 = MatchesPlayed2 / (MatchesPlayed1 + MatchesPlayed2)
            APerf1 = CStr(Math.Round(AP1, 3) * 100) + "%"
            APerf2 = CStr(Math.Round(AP2, 3) * 100) + "%"
            ' CInt rounds to the nearest whole number, with halves going to the even neighbour.
            ' The change is the rounded new Elo minus the old one.
            eff1 = CInt(P1Elo + (KFactor1 * (AP1 - E1)))
            Dim eff2 As Short = CInt(P2Elo + (KFactor2 * (AP2 - E2)))
            adjust1 = eff1 - P1Elo
            adjust2 = eff2 - P2Elo
        Else
            XPerf1 = "----"
            XPerf2 = "----"
            APerf1 = "----"
            APerf2 = "----"
            adjust1 = 0
            adjust2 = 0
        End If
        ' An empty adjustment type stores both changes in AdjustElo1 and AdjustElo2 and returns 0.
        ' Otherwise nothing is stored and one change is returned: adjust1 when GetAdjustFor equals
        ' TrueStrSplit(1), adjust2 otherwise.
        If TrueStrSplit(1) = "" Then
            AdjustElo1 = adjust1
            AdjustElo2 = adjust2
            GetEloAdjust = 0
        ElseIf GetAdjustFor = TrueStrSplit(1) Then
            GetEloAdjust = adjust1
        Else
            GetEloAdjust = adjust2
        End If
    End Function

    ''' <summary>
    ''' Returns, as text, HisAlias's Elo after the last row of HallFile that mentions the alias.
    ''' That is the row's pre-match Elo for the alias plus the change GetEloAdjust computes for it;
    ''' with no matching row it returns 0.
    ''' </summary>
    Private Function EloCurrentFromVirtualCSV(ByVal HisAlias As String, ByVal HallFile As String) As String
        On Error GoTo EloCurrentError
        Dim CurrentElo As Int16 = 0
        Dim pstrCalculateLast As Short
        Dim GetLastEvent As Boolean = False
        Dim LastElos() As String
        Dim LastElo As String = ""
        Dim Hall As New StreamReader(HallFile)
        ' The first line read is the header and is discarded.
        Dim Rec As String = Hall.ReadLine()
        Do
            Rec = Hall.ReadLine()
            If Rec Is Nothing Or Trim(Rec) = "" Then Exit Do
            ' Wrapping the alias in commas finds it as a whole field anywhere in the row. The
            ' later test of field 3 decides whether it was the winner, and any other position is
            ' treated as the loser.
            If Rec.Contains("," & HisAlias & ",") Then

                LastElos = Split(Rec, ",")
                ' EloGamesLogged, EloLastGameLogged and EloLastEvent are only added to or raised
                ' here, never reset. The last-game value is the numeric value of the first four
                ' characters of the date/time field, and the event name comes from field 20.
                EloGamesLogged += 1
                If Val(Mid(LastElos(0), 1, 4)) > EloLastGameLogged Then EloLastGameLogged = Val(Mid(LastElos(0), 1, 4)) : EloLastEvent = LastElos(20)

                If Not GetLastEvent Then
                    GetLastEvent = True
                    If LastElos(3) = HisAlias Then
                        pstrCalculateLast = Val(LastElos(4))
                    Else
                        pstrCalculateLast = Val(LastElos(11))
                    End If
                End If
                ' Each match overwrites LastElo, so after the loop it holds the last matching row
                ' in file order.
                LastElo = Rec
            End If
SkipLine:
        Loop
        Hall.Close()
        If LastElo = "" Then
            GoTo EloDone
        End If
        LastElos = Split(LastElo, ",")

        ' TrueStrSplit is refilled from that row the same way EloRebuildCorrect fills it, so the
        ' computed change agrees with the rebuild.
        ReDim TrueStrSplit(8)
        TrueStrSplit(1) = "" 'TrueStrSplit(1)  - ADJUSTMENT TYPE
        TrueStrSplit(3) = LastElos(16) 'TrueStrSplit(3) - P1 Match Count Win + Loss 
        TrueStrSplit(4) = LastElos(17) 'TrueStrSplit(4) - P2 Match Count Win + Loss 
        TrueStrSplit(6) = LastElos(4) 'TrueStrSplit(6)  - P1 ELO -- Just look-up the pre-match ELO recorded for Element 4 or 11 in the CSV record line
        TrueStrSplit(7) = LastElos(11)  'TrueStrSplit(7)  - P2 ELO
        GetEloAdjust(HisAlias)

        ' CurrentElo is still 0 here, so it always starts from the row's recorded pre-match Elo.
        If LastElos(3) = HisAlias Then
            If CurrentElo = 0 Then CurrentElo = Val(LastElos(4))
            CurrentElo = CurrentElo + AdjustElo1
        Else
            If CurrentElo = 0 Then CurrentElo = Val(LastElos(11))
            CurrentElo = CurrentElo + AdjustElo2
        End If

EloDone:
        EloCurrentFromVirtualCSV = Trim(Str(CurrentElo))
        Exit Function

EloCurrentError:
        ' Error 9 from a short row jumps back into the loop at SkipLine, so the next line is read.
        If Err().Number = 9 Then Resume SkipLine
        ErrorNotice(Err().Number, System.Reflection.MethodInfo.GetCurrentMethod.Name) : Resume Next
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AddFargoZip()
    End Sub

    ''' <summary>
    ''' Collects, from every .eml file in a fixed folder, the text between the Organisation Info
    ''' marker and the words Please watch, one block per line in TestFile. ClientOutput.txt is
    ''' created or emptied at the start and closed at the end.
    ''' </summary>
    Private Sub FargoClient()
        Dim TestFile As String = ""
        Dim di As New DirectoryInfo("C:\Users\valdario\OneDrive\Ingenlab\FargoClient")
        Dim CliHtml As String = "C:\Users\valdario\OneDrive\Ingenlab\FargoClient\ClientOutput.txt"
        Dim StartHere As Integer
        Dim OneFile As String = ""
        Dim HowLong As Integer

        Dim Cli As String = CliHtml
        Dim NewFileCli As System.IO.StreamWriter
        NewFileCli = File.CreateText(Cli)
        Dim fi As FileInfo
        For Each fi In di.GetFiles()
            If RRight(fi.Name, 4) <> ".eml" Then Continue For
            OneFile = File.ReadAllText("C:\Users\valdario\OneDrive\Ingenlab\FargoClient\" & fi.Name)
            ' InStr is 1-based and returns 0 when the marker is missing, so StartHere is then 22.
            ' HowLong goes negative when Please watch is missing or comes before the start, and
            ' such files are skipped.
            StartHere = InStr(OneFile, "-""Organisation Info"".", CompareMethod.Binary) + 22
            HowLong = InStr(OneFile, "Please watch", CompareMethod.Binary) - StartHere
            If HowLong < 0 Then Continue For
            TestFile = TestFile & Mid(OneFile, StartHere, HowLong) & vbCrLf
        Next
        NewFileCli.Close()
    End Sub

    ''' <summary>
    ''' Builds a date-sorted report of every match for the name in txtFRPlayers across all .csv
    ''' files in a fixed folder. By default it writes HTML and opens it through the shell; with
    ''' AsCSV it writes comma text and opens it in Notepad.
    ''' </summary>
    Private Sub FargoPlayers(Optional ByVal AsCSV As Boolean = False)
        ' Any error is reported and execution resumes at the next statement, so a faulty row loses
        ' only the statement that failed instead of ending the report.
        On Error GoTo SkipRecord
        PRAH = ""
        Dim TestFile As String = ""
        Dim Delim As Char = ","
        Dim Clr As String = "#C6DEF4"
        Dim OutPutFile As String
        If AsCSV Then
            OutPutFile = "C:\Seldato\Fargo\PlayerHistory\output.text"
        Else
            OutPutFile = "C:\Seldato\Fargo\PlayerHistory\output.html"
        End If
        ' This check comes before CreateText, so an empty name leaves any earlier output file
        ' untouched.
        If Trim(txtFRPlayers.Text) = "" Then
            RC = MsgBox("Enter player Full Name", , GameName)
            Exit Sub
        End If

        Dim newframatch As System.IO.StreamWriter
        newframatch = File.CreateText(OutPutFile)
        Dim PlyrMatchCount As Short = 0
        Dim PlyrMatchTotal As Short = 0
        Dim PlyrTourCount As Short = 0
        ' Names are compared upper-cased, so the match ignores case, but extra inner spaces still
        ' count.
        Dim PlayerLook As String = UCase(Trim(txtFRPlayers.Text))
        Dim OneLine() As String
        Dim OneLine2 As String
        Dim Record2 As String
        Dim di As New DirectoryInfo("C:\Seldato\Fargo\PlayerHistory")
        Dim fi As FileInfo
        Dim reader2 As StreamReader
        Dim mytable As New DataTable()
        mytable.Columns.Add("Winner", GetType(String))
        mytable.Columns.Add("Loser", GetType(String))
        mytable.Columns.Add("Win", GetType(Integer))
        mytable.Columns.Add("Lost", GetType(Integer))
        mytable.Columns.Add("Date", GetType(String))
        mytable.Columns.Add("Game", GetType(String))
        mytable.Columns.Add("Hall", GetType(String))
        mytable.Columns.Add("State", GetType(String))
        ' DateSort holds the numeric key used only to order rows; it is never written out.
        mytable.Columns.Add("DateSort", GetType(Integer))

        If AsCSV Then
            TestFile = "player1,Player2,Won1,Won2,Event Date,Game,Table size,Pool Hall,State,Rating1,Rating2" & vbNewLine
        Else
            TestFile = "<HTML><HEAD><style>"
            TestFile = TestFile & "table {border-collapse:collapse;}"
            TestFile = TestFile & "TR {border:none;}"
            TestFile = TestFile & "H3 {color: maroon;}"
            TestFile = TestFile & "TD {font-size: 11px; border-right: solid 1px #76080B; border-left: solid 1px #76080B;}"
            TestFile = TestFile & "</style></HEAD><BODY>" & vbNewLine
            TestFile = TestFile & "<meta http-equiv='cache-control' content='no-cache'>" 'always fresh
            TestFile = TestFile & "<TABLE BORDER=1 FONTSIZE=1 CELLPADDING=2 align='center'>" & vbCrLf
            TestFile = TestFile & "<TR bgcolor='" & Clr & "'>" & vbCrLf
            TestFile = TestFile & "<TD nowrap colspan=2 valign='top'>Created on : " & Format(Now, "MMMM-dd-yyyy") & "</TD>" & vbCrLf
            TestFile = TestFile & "<TD nowrap colspan=6 align ='center' valign='top'>" & PlayerLook & " / All Match-Results / Submitted Tournaments. </TD>" & vbCrLf
            TestFile = TestFile & "</TR>" & vbCrLf
            TestFile = TestFile & "<TR bgcolor='" & Clr & "'><TD>Winner Full Name</TD><TD>Loser Full Name</TD><TD>Win</TD><TD>Lost</TD><TD>Date</TD><TD>Game</TD><TD>Hall</TD><TD>State</TD></TR>" & vbCrLf
        End If
        Dim dv As DataView

        For Each fi In di.GetFiles()
            If RRight(fi.Name, 4) <> ".csv" Then Continue For
            reader2 = New StreamReader("C:\Seldato\Fargo\PlayerHistory\" & fi.Name)
            ' The first line of each file is a header and is skipped.
            Record2 = reader2.ReadLine()
            Do
                Record2 = reader2.ReadLine()
                If Record2 Is Nothing Or Trim(Record2) = "" Then Exit Do
                OneLine = Split(Record2, ",")
                If UCase(OneLine(0)) = PlayerLook Or UCase(OneLine(1)) = PlayerLook Then
                    PlyrMatchCount = PlyrMatchCount + 1
                    ' Field 4 is read as two-digit parts at positions 1, 4 and 7, and the sort key
                    ' is Pool.makeNum of positions 4-5, 1-2 and 7-8 joined. The Date column
                    ' receives field 5 and the Game column a MonthID value plus characters 4 to 8
                    ' of field 4.
                    mytable.Rows.Add(OneLine(0), OneLine(1), UCase(OneLine(2)), UCase(OneLine(3)), UCase(OneLine(5)), MonthID(Val(Mid(OneLine(4), 1, 2))) & Mid(OneLine(4), 4, 5), OneLine(7), OneLine(8), Pool.makeNum(Mid(OneLine(4), 4, 2) & Mid(OneLine(4), 1, 2) & Mid(OneLine(4), 7, 2), False))
                End If
            Loop
            reader2.Close()
            ' A file counts as one submitted tournament when it holds at least one of the player's
            ' matches. Its per-file count is then added to the total and reset for the next file.
            If PlyrMatchCount > 0 Then PlyrMatchTotal = PlyrMatchTotal + PlyrMatchCount : PlyrTourCount = PlyrTourCount + 1
            PlyrMatchCount = 0
        Next
        dv = New DataView(mytable)
        ' Sorting the view by DateSort orders the output ascending by that key, whatever file
        ' order the rows came from.
        dv.Sort = "DateSort"

        If AsCSV Then
            For Each drv As DataRowView In dv
                ' The doubled delimiter leaves the Table size column empty and N/A,N/A fills the
                ' two rating columns, keeping eleven fields to match the header.
                OneLine2 = drv("Winner") & Delim & drv("Loser") & Delim & drv("Win") & Delim & drv("Lost") & Delim & drv("Game") & Delim & drv("Date") & Delim & Delim & drv("Hall") & Delim & drv("State") & Delim & "N/A,N/A" & vbCrLf
                TestFile = TestFile & OneLine2
            Next
        Else
            TestFile = TestFile & "<TR bgcolor='" & Clr & "'>"
            For Each drv As DataRowView In dv
                OneLine2 = "<TR><TD>" & drv("Winner") & "</TD><TD>" & drv("Loser") & "</TD><TD>" & drv("Win") & "</TD><TD>" & drv("Lost") & "</TD><TD>" & drv("Game") & "</TD><TD>" & drv("Date") & "</TD><TD>" & drv("Hall") & "</TD><TD>" & drv("State") & "</TD>" & vbCrLf
                TestFile = TestFile & OneLine2
            Next
            TestFile = TestFile & "</TR>" & vbCrLf
            TestFile = TestFile & "<TR bgcolor='" & Clr & "'><TD nowrap colspan=8 align ='center' valign='top'>Tournament Submitted: " & PlyrTourCount & "</TD></TR>" & vbCrLf
            TestFile = TestFile & "<TR bgcolor='" & Clr & "'><TD nowrap colspan=8 align ='center' valign='top'>" & PlayerLook & "'s Match Submitted: " & PlyrMatchTotal & "</TD></TR>" & vbCrLf
            TestFile = TestFile & "</BODY></HTML>"
        End If
        newframatch.WriteLine(TestFile)
        newframatch.Close()

        ' CSV output opens in Notepad; HTML output is passed to RunShellExecute with the open
        ' verb.
        If AsCSV Then
            System.Diagnostics.Process.Start("notepad.exe", OutPutFile)
        Else
            RunShellExecute("open", OutPutFile, 0&, 0&, SW_SHOWNORMAL)
        End If
        Exit Sub
SkipRecord:
        ErrorNotice(Err().Number, System.Reflection.MethodInfo.GetCurrentMethod.Name) : Resume Next
    End Sub

    ''' <summary>
    ''' Handles both radio buttons and does nothing while SkipCode is set. Otherwise Panel1 is shown
    ''' for RBFennerenUtil and hidden for RBFargoElo.
    ''' </summary>
    Private Sub RBFennerenUtil_CheckedChanged(sender As Object, e As EventArgs) Handles RBFennerenUtil.CheckedChanged, RBFargoElo.CheckedChanged
        If SkipCode Then Exit Sub
        If RBFennerenUtil.Checked = True Then
            Panel1.Visible = True
        ElseIf RBFargoElo.Checked = True Then
            Panel1.Visible = False
        End If

    End Sub

    Private Sub cmdReplacement_Click(sender As Object, e As EventArgs) Handles cmdReplacement.Click
        ' The button colour mirrors the flag: green when MgrPLRreplace is on, red when it is off.
        MgrPLRreplace = Not MgrPLRreplace
        If MgrPLRreplace Then cmdReplacement.BackColor = Color.Green Else cmdReplacement.BackColor = Color.Red
    End Sub

    Private Sub txtDate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDate.KeyPress
        ' Enter (code 13) is swallowed by setting KeyChar to 0. The label then shows the day
        ' number and millisecond time for the typed date.
        If Asc(e.KeyChar) = 13 Then
            e.KeyChar = ChrW(0)
            lblTodayNum.Text = txtDate.Text & " is day#: " + CStr(Pool.makeNum(txtDate.Text, False)) & " / TimeInMillisecond: " & RTtourTimeMil(txtDate.Text)
        End If
    End Sub

    Private Sub ButFargo_MouseDown(sender As Object, e As MouseEventArgs) Handles ButFargo.MouseDown
        ' Focus moves away and DoEvents lets the form repaint before the report work starts on the
        ' UI thread.
        panFocus.Focus()
        Application.DoEvents()
        ' A left click gives the HTML report; any other button gives the CSV form.
        If e.Button = MouseButtons.Left Then
            FargoPlayers()
        Else
            FargoPlayers(True)
        End If
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub labSMS_Click(sender As Object, e As EventArgs) Handles labSMS.Click
        frmSMSauto.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite the name Button4_Click, this handles cmdCleanCutELO.Click.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles cmdCleanCutELO.Click
        CleanCut()
    End Sub

End Class
